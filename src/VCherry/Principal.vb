' Main window code that connects the embedded controls (file explorer, preview, song list,
' download centre and multimedia control) by passing each event on to another control or to the
' shared MuestraMensaje display. It also picks the monitor for the second screen, builds the
' settings page from Screen.AllScreens and the multimedia control's state, and sets the theme
' colour from sliders, number boxes or colour swatches. A one-shot timer runs start-up after the
' window is shown: it starts each control in a fixed order, loads the settings page, applies the
' theme, starts the usage clock and checks for updates. Closing the window saves the explorer and
' multimedia settings and the window position. Shared values such as ColorTema, TiempoEnUsoApp and
' the update flags are read and written across these handlers.
Imports VCherry.Funciones
Imports VCherry.Globales
Imports VCherry.Interfaz
Imports VcExplCtrl
Imports System.ComponentModel
Imports WndPosCfg
Imports System.Drawing.Drawing2D
Imports System.Xml.Serialization
Imports System.Windows.Forms.Control
Imports System.Xml.XPath
Imports System.Drawing.Imaging
Imports System.Media
Imports System.Net.Sockets
Imports System.Threading


Partial Public Class Principal
    Inherits MetroFramework.Forms.MetroForm

#Region "Globales"
    ''' <summary>
    ''' Each tick adds one to TiempoEnUsoApp, and the label treats that count as seconds, so the
    ''' shown time only matches real time if the timer fires once per second.
    ''' </summary>
    Private Sub TIEMPO_USO_Tick(sender As Object, e As EventArgs) Handles TIEMPO_USO.Tick

        'Obtiene y muestra uso de la app
        TiempoEnUsoApp = TiempoEnUsoApp + 1

        ' Any exception from the arithmetic or the label update is caught and ignored, so it never
        ' leaves the timer event; the counter has already been incremented by then.
        Try

            ' Example: TOT = 3725 gives HR = Floor(1.03) = 1, MIN = Floor((3725 - 3600) / 60) =
            ' Floor(2.08) = 2, SEG = 3725 - 3720 = 5, shown as "01:02:05". The "00" format sets a
            ' minimum of two digits, so 100 hours or more shows three.
            Dim TOT As Integer = TiempoEnUsoApp
            Dim HR As Integer = Math.Floor(TOT / 3600)
            Dim MIN As Integer = Math.Floor((TOT - HR * 3600) / 60)
            Dim SEG As Integer = TOT - (HR * 3600 + MIN * 60)
            Dim TXT As String = HR.ToString("00") & ":" & MIN.ToString("00") & ":" & SEG.ToString("00")
            Me.Label27.Text = TXT

        Catch ex As Exception
            'Nada
        End Try

    End Sub

    ''' <summary>
    ''' Runs when the version file download ends. The WebClient is disposed first, and on a download
    ''' error the method returns without touching ActualizacionDisponible.
    ''' </summary>
    Private Sub CLIENTE_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles CLIENTE.DownloadFileCompleted

        'Se descarga el archivo requerido
        CLIENTE.Dispose()
        If e.Error IsNot Nothing Then Exit Sub

        'Ahora se lee el archivo y se compara la versión actual con la publicada
        VERSION_NUEVA = My.Computer.FileSystem.ReadAllText(ArchivoTemporalRUTA)

        ' The downloaded text is compared with MI_VERSION_ACTUAL using the > operator; only a
        ' greater value sets the flag, and nothing here sets it back to False.
        If VERSION_NUEVA > MI_VERSION_ACTUAL Then

            'Actualización disponible
            ActualizacionDisponible = True

        End If

        ' The flag is tested rather than the comparison, so a True already set earlier also shows
        ' the message.
        If ActualizacionDisponible = True Then

            MuestraMensaje("Actualización disponible", "Existe una nueva actualización disponible para VCherry. Utilice el Centro de Descargas para obtenerla o vaya a la página web para descargarla")

        End If

    End Sub
#End Region

#Region "Explorador Canciones"

    ''' <summary>
    ''' Selecting a file in the explorer only updates the preview's information; playing is a
    ''' separate event.
    ''' </summary>
    Private Sub ExploradorArchivos1_EventoSeleccion(Archivo As String) Handles ExploradorArchivos1.EventoSeleccion

        VistaPrevia1.MostarInfoArchivo(Archivo)

    End Sub

    Private Sub ExploradorArchivos1_MostrarMensaje(Titulo As String, Mensaje As String) Handles ExploradorArchivos1.MostrarMensaje

        MuestraMensaje(Titulo, Mensaje)

    End Sub

    ''' <summary>
    ''' End stops the process at once after the box is closed, so Principal_FormClosing, which saves
    ''' settings and the window position, does not run on this path.
    ''' </summary>
    Private Sub ExploradorArchivos1_ErrorFatal() Handles ExploradorArchivos1.ErrorFatal

        MsgBox("Ha ocurrido un error fatal y VCherry tiene que cerrarse", MsgBoxStyle.Critical)
        End

    End Sub

    Private Sub ExploradorArchivos1_EventoReproducir(Archivo As String) Handles ExploradorArchivos1.EventoReproducir

        ControlMultimedia1.MostrarMultimedia(Archivo)

    End Sub

    ''' <summary>
    ''' Form2 is the default instance. Its song folder and theme colours are set before ShowDialog,
    ''' because ShowDialog blocks this handler until the import window closes.
    ''' </summary>
    Private Sub ExploradorArchivos1_ImportarCanciones() Handles ExploradorArchivos1.ImportarCanciones

        Form2.DirectorioCanciones = ExploradorArchivos1.CarpetaCanciones

        Form2.Label2.ForeColor = ColorTema
        Form2.Label5.ForeColor = ColorTema
        Form2.Button10.BackColor = ColorTema
        Form2.Button1.BackColor = ColorTema
        Form2.BackColor = ColorTema
        Form2.Button2.BackColor = ColorTema
        Form2.ShowDialog()

    End Sub

    ''' <summary>
    ''' Ambient music always uses the explorer's current song folder, both from here and from the
    ''' preview.
    ''' </summary>
    Private Sub ExploradorArchivos1_MusicaAmbiente() Handles ExploradorArchivos1.MusicaAmbiente

        ControlMultimedia1.IniciarMusicaAmbiente(ExploradorArchivos1.CarpetaCanciones)

    End Sub
#End Region

#Region "Vista Previa"

    ''' <summary>
    ''' Hiding the preview hides everything the multimedia control is showing.
    ''' </summary>
    Private Sub VistaPrevia1_EventoOcultar() Handles VistaPrevia1.EventoOcultar

        ControlMultimedia1.OcultaTodo()

    End Sub

    Private Sub VistaPrevia1_EventoReproducir(Archivo As String) Handles VistaPrevia1.EventoReproducir

        ControlMultimedia1.MostrarMultimedia(Archivo)

    End Sub

    Private Sub VistaPrevia1_IniciarMusicaAmbiente() Handles VistaPrevia1.IniciarMusicaAmbiente

        ControlMultimedia1.IniciarMusicaAmbiente(ExploradorArchivos1.CarpetaCanciones)

    End Sub

    ''' <summary>
    ''' The preview and the song list share one area; these two handlers keep exactly one of them
    ''' visible.
    ''' </summary>
    Private Sub VistaPrevia1_MostrarCanciones() Handles VistaPrevia1.MostrarCanciones

        VistaPrevia1.Visible = False
        ControlCanciones1.Visible = True

    End Sub

    Private Sub VistaPrevia1_MostrarMensaje(Titulo As String, Mensaje As String) Handles VistaPrevia1.MostrarMensaje

        MuestraMensaje(Titulo, Mensaje)

    End Sub
#End Region

#Region "Control Canciones"

    Private Sub ControlCanciones1_EventoReproducir(Archivo As String) Handles ControlCanciones1.EventoReproducir

        ControlMultimedia1.MostrarMultimedia(Archivo)

    End Sub

    Private Sub ControlCanciones1_MostrarMensaje(Titulo As String, Mensaje As String) Handles ControlCanciones1.MostrarMensaje

        MuestraMensaje(Titulo, Mensaje)

    End Sub

    Private Sub ControlCanciones1_MostrarVistaPrevia() Handles ControlCanciones1.MostrarVistaPrevia

        VistaPrevia1.Visible = True
        ControlCanciones1.Visible = False

    End Sub
#End Region

#Region "Centro de Descargas"

    ''' <summary>
    ''' Reads the update number from Version.ini as an Integer, so text that is not a whole number
    ''' throws here. It then starts the updater in the folder named by that number and ends the
    ''' process without running FormClosing.
    ''' </summary>
    Private Sub CentroDescargas1_ActualizarVcherry() Handles CentroDescargas1.ActualizarVcherry

        Dim VersionActualizacion As Integer = My.Computer.FileSystem.ReadAllText("C:/MelraTix/VCherry/Updates/Version.ini")
        Process.Start(IO.Path.GetFullPath("C:/MelraTix/VCherry/Updates/" & VersionActualizacion & "/UpdateApp.exe"))
        End

    End Sub

    Private Sub CentroDescargas1_MostrarMensaje(Titulo As String, Mensaje As String) Handles CentroDescargas1.MostrarMensaje

        MuestraMensaje(Titulo, Mensaje)

    End Sub

    ''' <summary>
    ''' The URL from the download centre is passed unchanged to the multimedia control for
    ''' streaming.
    ''' </summary>
    Private Sub CentroDescargas1_ReproducirStreaming(URL_Media As String) Handles CentroDescargas1.ReproducirStreaming

        ControlMultimedia1.ReproducirVideoEnStream(URL_Media)

    End Sub
#End Region

#Region "Control Multimedia"

    ''' <summary>
    ''' Same shutdown as the explorer's fatal error: nothing is saved before End.
    ''' </summary>
    Private Sub ControlMultimedia1_ErrorFatal() Handles ControlMultimedia1.ErrorFatal

        MsgBox("Ha ocurrido un error fatal y VCherry tiene que cerrarse", MsgBoxStyle.Critical)
        End

    End Sub

    Private Sub ControlMultimedia1_MostrarMensaje(Titulo As String, Mensaje As String) Handles ControlMultimedia1.MostrarMensaje

        MuestraMensaje(Titulo, Mensaje)

    End Sub

#End Region

    ''' <summary>
    ''' Button5 to Button8 select monitor index 0 to 3, the same indexes as Screen.AllScreens in
    ''' CargarConfiguraciones. TopMost is switched back off right after, so the main window does not
    ''' stay above other windows.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        Me.TopMost = True  'Necesario para que se visualice la segunda pantalla
        ControlMultimedia1.MuestraSegundaPantalla(0)
        Me.TopMost = False
        Resaltar()

    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click

        Me.TopMost = True  'Necesario para que se visualice la segunda pantalla
        ControlMultimedia1.MuestraSegundaPantalla(1)
        Me.TopMost = False
        Resaltar()

    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click

        Me.TopMost = True  'Necesario para que se visualice la segunda pantalla
        ControlMultimedia1.MuestraSegundaPantalla(2)
        Me.TopMost = False
        Resaltar()

    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click

        Me.TopMost = True  'Necesario para que se visualice la segunda pantalla
        ControlMultimedia1.MuestraSegundaPantalla(3)
        Me.TopMost = False
        Resaltar()

    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        ControlMultimedia1.IdentificaPantalla()
    End Sub

    ''' <summary>
    ''' Button4 and RadioButton1 both hide the second screen and then move the highlight to Button4.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click, RadioButton1.Click

        ControlMultimedia1.OcultaSegundaPantalla()
        Resaltar()

    End Sub

    ''' <summary>
    ''' Highlights exactly one of Button4 to Button8 with the selected-option image. Button4 is
    ''' highlighted when Mostrar is False; otherwise it is Button5 plus IDMonitor, for example
    ''' IDMonitor = 2 highlights Button7. If Mostrar is True and IDMonitor is outside 0 to 3, no
    ''' branch runs and the old images stay.
    ''' </summary>
    Sub Resaltar()

        If ControlMultimedia1.Mostrar = True Then
            If ControlMultimedia1.IDMonitor = 0 Then
                Button4.BackgroundImage = Nothing
                Button5.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/SelectedOption.png")
                Button6.BackgroundImage = Nothing
                Button7.BackgroundImage = Nothing
                Button8.BackgroundImage = Nothing
            End If

            If ControlMultimedia1.IDMonitor = 1 Then
                Button4.BackgroundImage = Nothing
                Button5.BackgroundImage = Nothing
                Button6.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/SelectedOption.png")
                Button7.BackgroundImage = Nothing
                Button8.BackgroundImage = Nothing
            End If

            If ControlMultimedia1.IDMonitor = 2 Then
                Button4.BackgroundImage = Nothing
                Button5.BackgroundImage = Nothing
                Button6.BackgroundImage = Nothing
                Button7.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/SelectedOption.png")
                Button8.BackgroundImage = Nothing
            End If

            If ControlMultimedia1.IDMonitor = 3 Then
                Button4.BackgroundImage = Nothing
                Button5.BackgroundImage = Nothing
                Button6.BackgroundImage = Nothing
                Button7.BackgroundImage = Nothing
                Button8.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/SelectedOption.png")
            End If
        Else
            Button4.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/SelectedOption.png")
            Button5.BackgroundImage = Nothing
            Button6.BackgroundImage = Nothing
            Button7.BackgroundImage = Nothing
            Button8.BackgroundImage = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Draws a preview the full pixel size of the monitor. Example for 1920x1080: the background
    ''' fills the bitmap, a 600x400 window sits at x = 1270, y = 50, a 50-pixel taskbar starts at y
    ''' = 1030, and a 300x400 start menu starts at y = 630, so it ends right on top of the taskbar.
    ''' </summary>
    Public Function ObtImgMiniaturaMonitor(Monitor As Screen) As Image

        Try

            Dim I As New Bitmap(Monitor.Bounds.Size.Width, Monitor.Bounds.Size.Height)
            Dim G As Graphics = Graphics.FromImage(I)

            G.DrawImage(Image.FromFile("C:/MelraTix/VCherry/Images/Monitor.png"), 0, 0, Monitor.Bounds.Size.Width, Monitor.Bounds.Size.Height)
            G.DrawImage(Image.FromFile("C:/MelraTix/VCherry/Images/Window.png"), Monitor.Bounds.Size.Width - 650, 50, 600, 400)
            G.DrawImage(Image.FromFile("C:/MelraTix/VCherry/Images/TaskBar.png"), 0, Monitor.Bounds.Size.Height - 50, Monitor.Bounds.Size.Width, 50)
            G.DrawImage(Image.FromFile("C:/MelraTix/VCherry/Images/StartMenu.png"), 0, Monitor.Bounds.Size.Height - 450, 300, 400)

            Return I

        Catch ex As Exception

            ' Returns Nothing on any failure, such as an image file that cannot be read, and the
            ' callers then show a panel with no thumbnail.
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Fills the four monitor slots and brings every option on the settings page in line with
    ''' ControlMultimedia1. BotonesPagina_Click calls it each time the settings page opens, and so
    ''' do start-up and Button12.
    ''' </summary>
    Sub CargarConfiguraciones()

        Pic1.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/NoMostrar.png") 'Este lo hago independientemente porque así lo dice el juego de palabras xD

        ' Slot N shows Monitores(N - 1). Each slot has its own Try, so when fewer monitors are
        ' connected, indexing past the end of the array throws and that slot shows "Desconectado"
        ' with its option disabled. With two monitors, slots 3 and 4 are disconnected. A fifth or
        ' later monitor is never listed.
        Dim Monitores() = Screen.AllScreens

        Try
            Lb1.Text = Monitores(0).DeviceName
            Lb5.Text = Monitores(0).Bounds.Size.Width & "x" & Monitores(0).Bounds.Size.Height & " px"
            If Monitores(0).Primary = True Then
                Lb9.Text = "Monitor Principal"
            Else
                Lb9.Text = "Monitor Secundario"
            End If

            Pic2.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/Monitor1.png")
            Pn2.BackgroundImage = ObtImgMiniaturaMonitor(Monitores(0))
            Op1.Enabled = True
        Catch ex As Exception
            Lb1.Text = "Desconectado"
            Lb5.Text = ""
            Lb9.Text = ""
            Pic2.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/NoMonitor.png")
            Pn2.BackgroundImage = Nothing
            Op1.Enabled = False
        End Try

        Try
            Lb2.Text = Monitores(1).DeviceName
            Lb6.Text = Monitores(1).Bounds.Size.Width & "x" & Monitores(1).Bounds.Size.Height & " px"
            If Monitores(1).Primary = True Then
                Lb10.Text = "Monitor Principal"
            Else
                Lb10.Text = "Monitor Secundario"
            End If

            Pic3.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/Monitor2.png")
            Pn3.BackgroundImage = ObtImgMiniaturaMonitor(Monitores(1))
            Op2.Enabled = True
        Catch ex As Exception
            Lb2.Text = "Desconectado"
            Lb6.Text = ""
            Lb10.Text = ""
            Pic3.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/NoMonitor.png")
            Pn3.BackgroundImage = Nothing
            Op2.Enabled = False
        End Try

        Try
            ' The third slot writes its device name to Label5, not to an Lb label like the other
            ' slots.
            Label5.Text = Monitores(2).DeviceName
            Lb7.Text = Monitores(2).Bounds.Size.Width & "x" & Monitores(2).Bounds.Size.Height & " px"
            If Monitores(2).Primary = True Then
                Lb11.Text = "Monitor Principal"
            Else
                Lb11.Text = "Monitor Secundario"
            End If

            Pic4.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/Monitor3.png")
            Pn4.BackgroundImage = ObtImgMiniaturaMonitor(Monitores(2))
            Op3.Enabled = True
        Catch ex As Exception
            Label5.Text = "Desconectado"
            Lb7.Text = ""
            Lb11.Text = ""
            Pic4.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/NoMonitor.png")
            Pn4.BackgroundImage = Nothing
            Op3.Enabled = False
        End Try

        Try
            Lb4.Text = Monitores(3).DeviceName
            Lb8.Text = Monitores(3).Bounds.Size.Width & "x" & Monitores(3).Bounds.Size.Height & " px"

            If Monitores(3).Primary = True Then
                Lb12.Text = "Monitor Principal"
            Else
                Lb12.Text = "Monitor Secundario"
            End If

            Pic5.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/Monitor4.png")
            Pn5.BackgroundImage = ObtImgMiniaturaMonitor(Monitores(3))
            Op4.Enabled = True
        Catch ex As Exception
            Lb4.Text = "Desconectado"
            Lb8.Text = ""
            Lb12.Text = ""
            Pic5.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/NoMonitor.png")
            Pn5.BackgroundImage = Nothing
            Op4.Enabled = False
        End Try

        ' Op0 stands for "not showing". Otherwise the checked option is Op(IDMonitor + 1), which
        ' matches the Button5 to Button8 mapping in Resaltar.
        If ControlMultimedia1.Mostrar = False Then
            Op0.Checked = True
        Else
            If ControlMultimedia1.IDMonitor = 0 Then Op1.Checked = True
            If ControlMultimedia1.IDMonitor = 1 Then Op2.Checked = True
            If ControlMultimedia1.IDMonitor = 2 Then Op3.Checked = True
            If ControlMultimedia1.IDMonitor = 3 Then Op4.Checked = True
        End If

        CheckBox1.Checked = ControlMultimedia1.FondoAudio

        CheckBox2.Checked = ControlMultimedia1.OcultarBordesEnImagen

        ' ModoImagen holds an ImageLayout: None, Tile, Center, Stretch and Zoom map to RadioButton6,
        ' 2, 3, 4 and 5 in that order. None is not RadioButton1.
        If ControlMultimedia1.ModoImagen = ImageLayout.None Then RadioButton6.Checked = True
        If ControlMultimedia1.ModoImagen = ImageLayout.Tile Then RadioButton2.Checked = True
        If ControlMultimedia1.ModoImagen = ImageLayout.Center Then RadioButton3.Checked = True
        If ControlMultimedia1.ModoImagen = ImageLayout.Stretch Then RadioButton4.Checked = True
        If ControlMultimedia1.ModoImagen = ImageLayout.Zoom Then RadioButton5.Checked = True

        'Tema de la app
        Panel6.BackColor = ColorTema
        Panel7.BackColor = ColorTema
        ' The sliders and the number boxes are both loaded from ColorTema because the Scroll and
        ' KeyDown handlers build the preview colour from all three number boxes together.
        MetroTrackBar1.Value = ColorTema.R
        MetroTrackBar2.Value = ColorTema.G
        MetroTrackBar3.Value = ColorTema.B
        NumericUpDown1.Value = ColorTema.R
        NumericUpDown2.Value = ColorTema.G
        NumericUpDown3.Value = ColorTema.B

        CheckBox3.Checked = ControlMultimedia1.MostrarTextoAno
        ' If RutaTextoAno does not point to a readable image, Image.FromFile throws, and CheckBox4
        ' is left as it was.
        Panel17.BackgroundImage = Image.FromFile(ControlMultimedia1.RutaTextoAno)
        CheckBox4.Checked = ControlMultimedia1.FondoEnMusicaAmbiente

    End Sub

    ''' <summary>
    ''' Same as Button4: hide the second screen and highlight Button4.
    ''' </summary>
    Private Sub Op0_Click(sender As Object, e As EventArgs) Handles Op0.Click
        ControlMultimedia1.OcultaSegundaPantalla()
        Resaltar()
    End Sub

    ''' <summary>
    ''' Op1 to Op4 repeat Button5 to Button8 with monitor indexes 0 to 3.
    ''' </summary>
    Private Sub Op1_Click(sender As Object, e As EventArgs) Handles Op1.Click

        Me.TopMost = True  'Necesario para que se visualice la segunda pantalla
        ControlMultimedia1.MuestraSegundaPantalla(0)
        Me.TopMost = False
        Resaltar()

    End Sub

    Private Sub Op2_Click(sender As Object, e As EventArgs) Handles Op2.Click

        Me.TopMost = True  'Necesario para que se visualice la segunda pantalla
        ControlMultimedia1.MuestraSegundaPantalla(1)
        Me.TopMost = False
        Resaltar()

    End Sub

    Private Sub Op3_Click(sender As Object, e As EventArgs) Handles Op3.Click

        Me.TopMost = True  'Necesario para que se visualice la segunda pantalla
        ControlMultimedia1.MuestraSegundaPantalla(2)
        Me.TopMost = False
        Resaltar()

    End Sub

    Private Sub Op4_Click(sender As Object, e As EventArgs) Handles Op4.Click

        Me.TopMost = True  'Necesario para que se visualice la segunda pantalla
        ControlMultimedia1.MuestraSegundaPantalla(3)
        Me.TopMost = False
        Resaltar()

    End Sub

    ''' <summary>
    ''' Lets the user pick an image for the year text, copies it into the program's image folder
    ''' under a new name, and makes the copy the multimedia control's year-text image.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click

        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Title = "Texto del año"
        OpenFileDialog1.Filter = "Archivos de imagen (*.JPG;*.JPEG;*.PNG;*.BMP;*.GIF)|*.JPG;*.JPEG;*.PNG;*.BMP;*.GIF|Todos los archivos (*.*)|*.*"
        OpenFileDialog1.ShowDialog()

        ' Cancelling the dialog leaves FileName as "", which fails FileExists and falls through to
        ' the ElseIf branch below.
        If My.Computer.FileSystem.FileExists(OpenFileDialog1.FileName) = True Then

            ' The new name joins the date and time parts with no separators or zero padding, then
            ' adds the extension of the chosen file.
            Dim nombre As String = "C:/MelraTix/VCherry/ImagenTexto/" & TimeOfDay.Day & TimeOfDay.Month & TimeOfDay.Year & TimeOfDay.Hour & TimeOfDay.Minute & TimeOfDay.Second & TimeOfDay.Millisecond & My.Computer.FileSystem.GetFileInfo(OpenFileDialog1.FileName).Extension

            'Se copia la imagen en la carpeta correspondiente
            My.Computer.FileSystem.CopyFile(OpenFileDialog1.FileName, nombre)
            ' The copy's path is stored, not the original's, so the image no longer depends on
            ' where the user picked it from.
            ControlMultimedia1.RutaTextoAno = nombre

            ' The second screen is reset and the settings page reloaded so the new image shows in
            ' Panel17 and takes effect.
            ControlMultimedia1.OcultaTodo()
            CargarConfiguraciones()

        ElseIf OpenFileDialog1.FileName = "" Then
            'Operación cancelada
            MuestraMensaje("", "No se seleccionó ningún archivo o el archivo no existe")
        Else
            'Error 
            MuestraMensaje("", "Error al procesar la imagen solicitada")
        End If

    End Sub

    ''' <summary>
    ''' Dragging a slider only previews the colour in Panel7. Releasing the mouse commits it: the
    ''' interface is recoloured and the colour is stored as ColorTema.
    ''' </summary>
    Private Sub MetroTrackBar1_MouseUp(sender As Object, e As MouseEventArgs) Handles MetroTrackBar1.MouseUp
        CambiaColorElementosInterfazGrafica(Panel7.BackColor)
        ColorTema = Panel7.BackColor
    End Sub

    Private Sub MetroTrackBar2_MouseUp(sender As Object, e As MouseEventArgs) Handles MetroTrackBar2.MouseUp
        CambiaColorElementosInterfazGrafica(Panel7.BackColor)
        ColorTema = Panel7.BackColor
    End Sub

    Private Sub MetroTrackBar3_MouseUp(sender As Object, e As MouseEventArgs) Handles MetroTrackBar3.MouseUp
        CambiaColorElementosInterfazGrafica(Panel7.BackColor)
        ColorTema = Panel7.BackColor
    End Sub

    ''' <summary>
    ''' Copies the slider value into its number box, then rebuilds the preview from all three boxes
    ''' so the other two channels keep their values.
    ''' </summary>
    Private Sub MetroTrackBar1_Scroll(sender As Object, e As ScrollEventArgs) Handles MetroTrackBar1.Scroll
        NumericUpDown1.Value = MetroTrackBar1.Value
        Panel7.BackColor = Color.FromArgb(NumericUpDown1.Value, NumericUpDown2.Value, NumericUpDown3.Value)

    End Sub

    Private Sub MetroTrackBar2_Scroll(sender As Object, e As ScrollEventArgs) Handles MetroTrackBar2.Scroll
        NumericUpDown2.Value = MetroTrackBar2.Value
        Panel7.BackColor = Color.FromArgb(NumericUpDown1.Value, NumericUpDown2.Value, NumericUpDown3.Value)

    End Sub

    Private Sub MetroTrackBar3_Scroll(sender As Object, e As ScrollEventArgs) Handles MetroTrackBar3.Scroll
        NumericUpDown3.Value = MetroTrackBar3.Value
        Panel7.BackColor = Color.FromArgb(NumericUpDown1.Value, NumericUpDown2.Value, NumericUpDown3.Value)

    End Sub

    ''' <summary>
    ''' Typing in a number box changes nothing until Enter is pressed. Enter syncs the slider,
    ''' rebuilds the preview and commits the colour in one step.
    ''' </summary>
    Private Sub NumericUpDown1_KeyDown(sender As Object, e As KeyEventArgs) Handles NumericUpDown1.KeyDown

        If e.KeyValue = Keys.Enter Then
            MetroTrackBar1.Value = NumericUpDown1.Value
            Panel7.BackColor = Color.FromArgb(NumericUpDown1.Value, NumericUpDown2.Value, NumericUpDown3.Value)
            CambiaColorElementosInterfazGrafica(Panel7.BackColor)
            ColorTema = Panel7.BackColor
        End If

    End Sub

    Private Sub NumericUpDown2_KeyDown(sender As Object, e As KeyEventArgs) Handles NumericUpDown2.KeyDown
        If e.KeyValue = Keys.Enter Then
            MetroTrackBar2.Value = NumericUpDown2.Value
            Panel7.BackColor = Color.FromArgb(NumericUpDown1.Value, NumericUpDown2.Value, NumericUpDown3.Value)
            CambiaColorElementosInterfazGrafica(Panel7.BackColor)
            ColorTema = Panel7.BackColor
        End If
    End Sub

    Private Sub NumericUpDown3_KeyDown(sender As Object, e As KeyEventArgs) Handles NumericUpDown3.KeyDown
        If e.KeyValue = Keys.Enter Then
            MetroTrackBar3.Value = NumericUpDown3.Value
            Panel7.BackColor = Color.FromArgb(NumericUpDown1.Value, NumericUpDown2.Value, NumericUpDown3.Value)
            CambiaColorElementosInterfazGrafica(Panel7.BackColor)
            ColorTema = Panel7.BackColor
        End If

    End Sub

    ''' <summary>
    ''' Sets all six controls from the swatch, then recolours the interface. Panel7 is rebuilt from
    ''' the boxes with the three-argument FromArgb, so ColorTema always has full opacity even if the
    ''' swatch colour had transparency.
    ''' </summary>
    Private Sub AplicaColor(Col As Color)
        MetroTrackBar1.Value = Col.R
        MetroTrackBar2.Value = Col.G
        MetroTrackBar3.Value = Col.B
        NumericUpDown1.Value = Col.R
        NumericUpDown2.Value = Col.G
        NumericUpDown3.Value = Col.B

        CambiaColorElementosInterfazGrafica(Col)

        Panel7.BackColor = Color.FromArgb(NumericUpDown1.Value, NumericUpDown2.Value, NumericUpDown3.Value)
        ColorTema = Panel7.BackColor
    End Sub

    ''' <summary>
    ''' Each swatch panel passes its own BackColor. Panel6 is set to ColorTema in
    ''' CargarConfiguraciones, so clicking it applies the current theme again.
    ''' </summary>
    Private Sub Panel5_Click() Handles Panel5.Click
        AplicaColor(Panel5.BackColor)
    End Sub

    Private Sub Panel6_Click() Handles Panel6.Click
        AplicaColor(Panel6.BackColor)
    End Sub

    Private Sub Panel8_Click() Handles Panel8.Click
        AplicaColor(Panel8.BackColor)
    End Sub

    Private Sub Panel9_Click() Handles Panel9.Click
        AplicaColor(Panel9.BackColor)
    End Sub

    Private Sub Panel10_Click() Handles Panel10.Click
        AplicaColor(Panel10.BackColor)
    End Sub

    Private Sub Panel11_Click() Handles Panel11.Click
        AplicaColor(Panel11.BackColor)
    End Sub

    Private Sub Panel12_Click() Handles Panel12.Click
        AplicaColor(Panel12.BackColor)
    End Sub

    Private Sub Panel13_Click() Handles Panel13.Click
        AplicaColor(Panel13.BackColor)
    End Sub

    Private Sub Panel14_Click() Handles Panel14.Click
        AplicaColor(Panel14.BackColor)
    End Sub

    Private Sub Panel15_Click() Handles Panel15.Click
        AplicaColor(Panel15.BackColor)
    End Sub

    Private Sub Panel16_Click() Handles Panel16.Click
        AplicaColor(Panel16.BackColor)
    End Sub

    ''' <summary>
    ''' Panel17 is not a swatch; it holds the year-text image set in CargarConfiguraciones.
    ''' </summary>
    Private Sub Panel18_Click() Handles Panel18.Click
        AplicaColor(Panel18.BackColor)
    End Sub

    Private Sub Panel19_Click() Handles Panel19.Click
        AplicaColor(Panel19.BackColor)
    End Sub

    Private Sub Panel20_Click() Handles Panel20.Click
        AplicaColor(Panel20.BackColor)
    End Sub

    Private Sub Panel21_Click() Handles Panel21.Click
        AplicaColor(Panel21.BackColor)
    End Sub

    Private Sub Panel22_Click() Handles Panel22.Click
        AplicaColor(Panel22.BackColor)
    End Sub

    Private Sub Panel23_Click() Handles Panel23.Click
        AplicaColor(Panel23.BackColor)
    End Sub

    Private Sub Panel24_Click() Handles Panel24.Click
        AplicaColor(Panel24.BackColor)
    End Sub

    Private Sub Panel25_Click() Handles Panel25.Click
        AplicaColor(Panel25.BackColor)
    End Sub

    Private Sub Panel26_Click() Handles Panel26.Click
        AplicaColor(Panel26.BackColor)
    End Sub

    Private Sub Panel27_Click() Handles Panel27.Click
        AplicaColor(Panel27.BackColor)
    End Sub

    Private Sub Panel28_Click() Handles Panel28.Click
        AplicaColor(Panel28.BackColor)
    End Sub

#Region "Ventana"

    ''' <summary>
    ''' The start-up runs once, after the window is shown: its position is restored, then every
    ''' part gets its language, folders and theme and is started.
    ''' </summary>
    Private Sub TiempoInicio_Tick(sender As Object, e As EventArgs) Handles TiempoInicio.Tick
        ' Stopping the timer first makes start-up run only once. The explorer starts before the
        ' song list and the download centre because its folders are copied into them. The
        ' multimedia control starts before CargarConfiguraciones and Resaltar, which read its
        ' state. The usage clock and the update check come last.
        TiempoInicio.Stop()
        Posicion.MueveFormularioAPosicion(Me, "C:/MelraTix/VCherry/Settings/PrincipalPosicion.xml")
        ExploradorArchivos1.Inicio()
        VistaPrevia1.Idioma = "S"
        VistaPrevia1.Inicio()
        ControlCanciones1.Idioma = "S"
        ControlCanciones1.CarpetaCanciones = ExploradorArchivos1.CarpetaCanciones
        ControlCanciones1.Inicio()
        ControlMultimedia1.Inicio()
        CentroDescargas1.Idioma = "S"
        CentroDescargas1.CarpetaCanciones = ExploradorArchivos1.CarpetaCanciones
        CentroDescargas1.CarpetaMultimedia = ExploradorArchivos1.CarpetaMultimedia
        CentroDescargas1.CarpetaBroadcasting = ExploradorArchivos1.CarpetaBroadcasting
        CentroDescargas1.ColorTema = ColorTema
        CentroDescargas1.Inicio()
        CargarConfiguraciones()
        CambiaColorElementosInterfazGrafica(ColorTema)
        Resaltar()
        TIEMPO_USO.Start()
        BuscaActualizacion()
    End Sub

    ''' <summary>
    ''' The settings are saved only on a normal close; the End calls in the fatal-error and update
    ''' handlers skip this.
    ''' </summary>
    Private Sub Principal_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ExploradorArchivos1.GuardaConfiguraciones()
        ControlMultimedia1.GuardaConfiguraciones()
        Posicion.GuardaPosicionFormulario(Me, "C:/MelraTix/VCherry/Settings/PrincipalPosicion.xml")
    End Sub

    ''' <summary>
    ''' One-shot timer: on its first tick it stops itself and hides the message panel Panel4.
    ''' </summary>
    Private Sub TiempoMensaje_Tick(sender As Object, e As EventArgs) Handles TiempoMensaje.Tick
        TiempoMensaje.Stop()
        Panel4.Visible = False
    End Sub

    Private Sub BtClose_Click(sender As Object, e As EventArgs) Handles BtClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' Switches between maximized and normal; a minimized window is maximized.
    ''' </summary>
    Private Sub BtMax_Click(sender As Object, e As EventArgs) Handles BtMax.Click
        If WindowState = FormWindowState.Maximized Then
            WindowState = FormWindowState.Normal
        Else
            WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub BtMin_Click(sender As Object, e As EventArgs) Handles BtMin.Click
        WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Each page button shows its page and hides the others. The settings page is brought in line
    ''' with the current state each time it is opened.
    ''' </summary>
    Private Sub BotonesPagina_Click(sender As Object, e As EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button10.Click, Button11.Click
        ' Is compares references, so only the panel that belongs to the clicked button stays
        ' visible and the rest are hidden, whatever their state before.
        PanelPrincipal.Visible = sender Is Button1
        PNMultimedia.Visible = sender Is Button2
        PNDescargas.Visible = sender Is Button3
        PNConfiguraciones.Visible = sender Is Button10
        PNAcercaDe.Visible = sender Is Button11
        If sender Is Button10 Then CargarConfiguraciones()
    End Sub

    ''' <summary>
    ''' The display settings are copied to ControlMultimedia1 on each click (ModoImagen by the
    ''' mapping in CargarConfiguraciones), and the second screen is reset so they show at once.
    ''' They are saved when the window closes.
    ''' </summary>
    Private Sub OpcionesPantalla_Click(sender As Object, e As EventArgs) Handles CheckBox1.Click, CheckBox2.Click, CheckBox3.Click, CheckBox4.Click,
            RadioButton2.Click, RadioButton3.Click, RadioButton4.Click, RadioButton5.Click, RadioButton6.Click
        ' Every setting is copied on each click, not just the one clicked, so ControlMultimedia1
        ' always matches the whole page. RadioButton1 is not handled here but by Button4_Click.
        ControlMultimedia1.FondoAudio = CheckBox1.Checked
        ControlMultimedia1.OcultarBordesEnImagen = CheckBox2.Checked
        ControlMultimedia1.MostrarTextoAno = CheckBox3.Checked
        ControlMultimedia1.FondoEnMusicaAmbiente = CheckBox4.Checked
        If RadioButton6.Checked Then ControlMultimedia1.ModoImagen = ImageLayout.None
        If RadioButton2.Checked Then ControlMultimedia1.ModoImagen = ImageLayout.Tile
        If RadioButton3.Checked Then ControlMultimedia1.ModoImagen = ImageLayout.Center
        If RadioButton4.Checked Then ControlMultimedia1.ModoImagen = ImageLayout.Stretch
        If RadioButton5.Checked Then ControlMultimedia1.ModoImagen = ImageLayout.Zoom
        ' The second screen is reset so the new options take effect at once.
        ControlMultimedia1.OcultaTodo()
    End Sub

#End Region

End Class
