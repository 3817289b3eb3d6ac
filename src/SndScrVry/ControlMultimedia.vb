' Drives a second full-screen media window, FormMultimedia, from a control that holds playback
' buttons, a seek bar and a volume bar. Inicio loads settings from an XML file and then applies
' them, so it must run before other calls; applying the settings places the window on the chosen
' monitor and prepares the player. Each display request first calls OcultaTodo to clear the
' previous item. It then shows an image as the window background, or plays a file, a stream or a
' shuffled folder through the Windows Media Player control. Two timers share the player: one
' refreshes the time label and seek bar, and the other resets the window when a single file ends.
' Problems reach the host through the MostrarMensaje event rather than as exceptions.
Imports MetroFramework
Imports WMPLib

Public Class ControlMultimedia
    ''' <summary>
    ''' Line break joined into user messages and into the settings XML written by
    ''' GuardaConfiguraciones.
    ''' </summary>
    Public SLT As String = vbCrLf

#Region "Propiedades"
    Public Event MostrarMensaje(Titulo As String, Mensaje As String)
    Public Event ErrorFatal()
    ''' <summary>
    ''' When False the window stays shown but at zero opacity; see MostrarOcultarPantalla.
    ''' </summary>
    Public Mostrar As Boolean
    ''' <summary>
    ''' Zero-based index into Screen.AllScreens; MuevePantalla resets it to 0 when that index is not
    ''' available.
    ''' </summary>
    Public IDMonitor As Integer
    ''' <summary>
    ''' Stored as an integer and assigned straight to BackgroundImageLayout, so it holds an
    ''' ImageLayout value; for example 4 is Zoom.
    ''' </summary>
    Public ModoImagen As Integer
    ''' <summary>
    ''' Player volume on the 0 to 100 scale of the player settings, kept in step with the volume bar
    ''' so that it gets saved.
    ''' </summary>
    Public VolRep As Integer
    Public FondoAudio As Boolean
    Public OcultarBordesEnImagen As Boolean
    Public FondoEnMusicaAmbiente As Boolean
    Public MostrarTextoAno As Boolean
    Public RutaTextoAno As String
#End Region

#Region "Sus"

    ''' <summary>
    ''' True only while a shuffled playlist plays; Timer1_Tick checks it so the end-of-file check
    ''' never closes that playlist.
    ''' </summary>
    Dim MusicaAmbienteActivada As Boolean = False
    ''' <summary>
    ''' Order matters: AplicaConfiguraciones reads the fields that CargaConfiguraciones fills.
    ''' </summary>
    Public Sub Inicio()
        CargaConfiguraciones()
        AplicaConfiguraciones()
    End Sub
    ''' <summary>
    ''' Applies one theme color to this control's parts and to the monitor identification panel and
    ''' its labels on the media window.
    ''' </summary>
    Public Sub ColorTema(ByVal TemaColor As Color)
        Me.BackColor = TemaColor
        PanelReproduccion.BackColor = TemaColor
        Button2.BackColor = TemaColor
        Button3.BackColor = TemaColor

        Label1.BackColor = TemaColor
        Label2.BackColor = TemaColor
        MetroTrackBar1.BackColor = TemaColor
        MetroTrackBar2.BackColor = TemaColor

        FormMultimedia.PanelMonitor.BackColor = TemaColor
        FormMultimedia.LB1.BackColor = TemaColor
        FormMultimedia.LB2.BackColor = TemaColor

    End Sub
    ''' <summary>
    ''' Hides the window by opacity and moves it back to the first monitor.
    ''' </summary>
    Public Sub OcultaSegundaPantalla()
        Mostrar = False
        MostrarOcultarPantalla()
        MuevePantalla(0)
    End Sub
    ''' <summary>
    ''' Shows the window, moves it to Monitor and briefly displays its number so the user sees which
    ''' screen it landed on.
    ''' </summary>
    Public Sub MuestraSegundaPantalla(Monitor As Integer)
        Mostrar = True

        MostrarOcultarPantalla()
        MuevePantalla(Monitor)
        IdentificaPantalla()

    End Sub
    Public Sub IdentificaPantalla()

        ' Shown one-based, so monitor index 0 is labelled 1.
        FormMultimedia.LB2.Text = IDMonitor + 1

        FormMultimedia.PanelMonitor.Visible = True
        ' The identification panel stays up for 5000 ms, after which
        ' ControlPanelMonitorIdentificador_Tick hides it.
        ControlPanelMonitorIdentificador.Interval = 5000
        ControlPanelMonitorIdentificador.Start()

    End Sub
    ''' <summary>
    ''' Chooses the display path from the file's extension, which includes the leading dot.
    ''' </summary>
    Public Sub MostrarMultimedia(ByVal RutaArchivo As String)
        Dim Extencion As String = My.Computer.FileSystem.GetFileInfo(RutaArchivo).Extension

        ' The comparison is exact, so only the lower-case, capitalized and upper-case spellings
        ' listed match; ".mP4" or an unlisted extension falls through every branch, and nothing is
        ' shown or reported.
        If Extencion = ".mp4" Or Extencion = ".Mp4" Or Extencion = ".MP4" Or
        Extencion = ".wmv" Or Extencion = ".Wmv" Or Extencion = ".WMV" Or
        Extencion = ".mpg" Or Extencion = ".Mpg" Or Extencion = ".MPG" Or
        Extencion = ".mpeg" Or Extencion = ".Mpeg" Or Extencion = ".MPEG" Or
        Extencion = ".avi" Or Extencion = ".Avi" Or Extencion = ".AVI" Then

            MostrarVideo(RutaArchivo)

        ElseIf Extencion = ".jpg" Or Extencion = ".Jpg" Or Extencion = ".JPG" Or
            Extencion = ".jpeg" Or Extencion = ".Jpeg" Or Extencion = ".JPEG" Or
            Extencion = ".png" Or Extencion = ".Png" Or Extencion = ".PNG" Or
            Extencion = ".bmp" Or Extencion = ".Bmp" Or Extencion = ".BMP" Or
            Extencion = ".gif" Or Extencion = ".Gif" Or Extencion = ".GIF" Then

            MostrarImagen(RutaArchivo)

        ElseIf Extencion = ".mp3" Or Extencion = ".Mp3" Or Extencion = ".MP3" Or
            Extencion = ".wma" Or Extencion = ".Wma" Or Extencion = ".WMA" Or
            Extencion = ".aac" Or Extencion = ".Aac" Or Extencion = ".AAC" Or
            Extencion = ".m4a" Or Extencion = ".M4a" Or Extencion = ".M4A" Or
            Extencion = ".wav" Or Extencion = ".Wav" Or Extencion = ".WAV" Or
            Extencion = ".ogg" Or Extencion = ".Ogg" Or Extencion = ".OGG" Then

            MostrarAudio(RutaArchivo)

        End If

    End Sub
    ''' <summary>
    ''' Returns the window to its idle state. Every Mostrar method calls it first, so whatever the
    ''' previous item left behind is cleared: a visible player, running timers, playback and the
    ''' panel.
    ''' </summary>
    Public Sub OcultaTodo()

        ' Stopping Timer1 here keeps its end-of-file check from closing the next item.
        Timer1.Stop()


        MusicaAmbienteActivada = False

        ' Idle background: the configured year text image zoomed on black, or no image with the
        ' configured layout.
        If MostrarTextoAno Then
            FormMultimedia.BackgroundImage = Image.FromFile(RutaTextoAno)
            FormMultimedia.BackgroundImageLayout = ImageLayout.Zoom
            FormMultimedia.BackColor = Color.Black
        Else
            FormMultimedia.BackgroundImage = Nothing
            FormMultimedia.BackgroundImageLayout = ModoImagen
            FormMultimedia.BackColor = Color.Black
        End If


        FormMultimedia.AxWindowsMediaPlayer1.Visible = False
        CONTROL_REPRODUCCION.Enabled = False
        ' Stop can fail when nothing has been loaded; that failure is ignored so the reset still
        ' finishes.
        Try
            FormMultimedia.AxWindowsMediaPlayer1.Ctlcontrols.stop()
        Catch ex As Exception

        End Try
        PanelReproduccion.Visible = False
        ' Resets the toggle icon to Play, matching a stopped player.
        Button2.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/PlayButton.png")
        MetroProgressBar1.Visible = False

    End Sub

#Region "Funciones Espiciales"

    ''' <summary>
    ''' Runs every 100 ms while enabled (the interval is set in AplicaConfiguraciones), refreshing
    ''' the seek bar and the "position - duration" label from the player.
    ''' </summary>
    Private Sub CONTROL_REPRODUCCION_Tick(sender As Object, e As EventArgs) Handles CONTROL_REPRODUCCION.Tick

        Dim horas As Integer
        Dim minutos As Integer
        Dim segundos As Integer

        Dim Segundo As Integer

        Dim Play As String
        Dim Total As String
        Try

            ' Maximum is set before Value so the new position fits within the bar's range.
            MetroTrackBar1.Maximum = FormMultimedia.AxWindowsMediaPlayer1.currentMedia.duration
            MetroTrackBar1.Value = FormMultimedia.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition

            ' The position in seconds is rounded into an Integer and split into hours, minutes and
            ' seconds. For 3725: horas = Floor(3725 / 3600) = 1, minutos = Floor(125 / 60) = 2,
            ' segundos = 3725 - 3720 = 5, giving "01:02:05".
            Segundo = FormMultimedia.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition
            horas = Math.Floor(Segundo / 3600)
            minutos = Math.Floor((Segundo - (horas * 3600)) / 60)
            segundos = Segundo - ((horas * 3600) + (minutos * 60))
            Play = (horas.ToString("00") & ":" & minutos.ToString("00") & ":" & segundos.ToString("00"))

            ' The same split is applied to the total duration.
            Segundo = FormMultimedia.AxWindowsMediaPlayer1.currentMedia.duration
            horas = Math.Floor(Segundo / 3600)
            minutos = Math.Floor((Segundo - (horas * 3600)) / 60)
            segundos = Segundo - ((horas * 3600) + (minutos * 60))
            Total = (horas.ToString("00") & ":" & minutos.ToString("00") & ":" & segundos.ToString("00"))

            Label1.Text = Play & " - " & Total


            Try
                ' Player state 1 is stopped and 2 is paused, so the button shows Play in those
                ' states and Pause in any other; Button2_Click uses the same test.
                If FormMultimedia.AxWindowsMediaPlayer1.playState = 2 Or FormMultimedia.AxWindowsMediaPlayer1.playState = 1 Then
                    Button2.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/PlayButton.png")
                Else
                    Button2.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/PauseButton.png")
                End If

            Catch ex As Exception
                RaiseEvent MostrarMensaje("", "Error")
            End Try


        Catch ex As Exception
            ' When the player cannot be read, for instance with nothing loaded, the bar and label
            ' are zeroed instead of raising an error.
            MetroTrackBar1.Value = 0
            Label1.Text = "00:00:00 - 00:00:00"

        End Try

    End Sub

    ''' <summary>
    ''' Disabling the refresh timer during a drag keeps the tick from pulling the thumb back to the
    ''' playing position.
    ''' </summary>
    Private Sub metroTrackBar1_MouseDown(sender As Object, e As MouseEventArgs) Handles MetroTrackBar1.MouseDown
        CONTROL_REPRODUCCION.Enabled = False
    End Sub

    Private Sub metroTrackBar1_Scroll(sender As Object, e As EventArgs) Handles MetroTrackBar1.Scroll

        ' Previews only while a drag is in progress; scrolls that happen while the timer runs come
        ' from the tick and are ignored.
        If CONTROL_REPRODUCCION.Enabled = True Then
            Exit Sub
        End If

        Dim horas As Integer
        Dim minutos As Integer
        Dim segundos As Integer

        Dim Segundo As Integer

        Dim Play As String
        Dim Total As String
        Try

            ' The bar value is in seconds, since its Maximum is the media duration, so the same
            ' split as in the tick applies.
            Segundo = MetroTrackBar1.Value
            horas = Math.Floor(Segundo / 3600)
            minutos = Math.Floor((Segundo - (horas * 3600)) / 60)
            segundos = Segundo - ((horas * 3600) + (minutos * 60))
            Play = (horas.ToString("00") & ":" & minutos.ToString("00") & ":" & segundos.ToString("00"))

            Segundo = MetroTrackBar1.Maximum
            horas = Math.Floor(Segundo / 3600)
            minutos = Math.Floor((Segundo - (horas * 3600)) / 60)
            segundos = Segundo - ((horas * 3600) + (minutos * 60))
            Total = (horas.ToString("00") & ":" & minutos.ToString("00") & ":" & segundos.ToString("00"))

            Label1.Text = "Mover a: " & Play & " - " & Total
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The seek is applied only when the mouse is released, and then the timer resumes refreshing.
    ''' </summary>
    Private Sub metroTrackBar1_MouseUp(sender As Object, e As MouseEventArgs) Handles MetroTrackBar1.MouseUp

        Try
            FormMultimedia.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = MetroTrackBar1.Value
        Catch ex As Exception

        End Try

        CONTROL_REPRODUCCION.Enabled = True
    End Sub
    Private Sub MetroTrackBar2_Scroll(sender As Object, e As ScrollEventArgs) Handles MetroTrackBar2.Scroll
        ' Saving into VolRep lets GuardaConfiguraciones persist the last volume chosen.
        VolRep = MetroTrackBar2.Value
        FormMultimedia.AxWindowsMediaPlayer1.settings.volume = VolRep
        Label2.Text = "Volumen: " & VolRep
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        'Play y Pausa
        Try
            ' Plays when stopped or paused and pauses otherwise, matching the icon set by the
            ' tick.
            If FormMultimedia.AxWindowsMediaPlayer1.playState = 2 Or FormMultimedia.AxWindowsMediaPlayer1.playState = 1 Then
                FormMultimedia.AxWindowsMediaPlayer1.Ctlcontrols.play()
            Else
                FormMultimedia.AxWindowsMediaPlayer1.Ctlcontrols.pause()
            End If

        Catch ex As Exception
            RaiseEvent MostrarMensaje("", "Error")
        End Try


    End Sub
    ''' <summary>
    ''' Stop button: clears everything through OcultaTodo.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        OcultaTodo()
    End Sub
    Public Sub ReproducirVideoEnStream(URL_MEDIA As String)
        MostrarStreamingVideo(URL_MEDIA)
    End Sub
    ''' <summary>
    ''' Clears the current item before building the shuffled playlist.
    ''' </summary>
    Public Sub IniciarMusicaAmbiente(CarpetaCanciones As String)
        OcultaTodo()
        ReproduccionAleatoria(CarpetaCanciones)
    End Sub
    ''' <summary>
    ''' Collects the visible .mp4 files of the folder and hands them to CrearListaDeReproduccion;
    ''' any failure, such as a missing folder, is reported and the window reset.
    ''' </summary>
    Public Sub ReproduccionAleatoria(CarpetaCanciones As String)

        Dim LISTA As New List(Of String)

        Try
            Dim dInfo As IO.DirectoryInfo
            dInfo = New IO.DirectoryInfo(CarpetaCanciones)
            Dim infoArchivos As IO.FileInfo() = dInfo.GetFiles()

            For i As Integer = 0 To (infoArchivos.Length - 1) Step 1

                Dim Archivo As IO.FileInfo = infoArchivos(i)
                Dim Atributos As IO.FileAttributes
                Atributos = IO.File.GetAttributes(CarpetaCanciones & "/" & Archivo.Name)

                ' Hidden files are skipped by testing the Hidden bit of the file attributes.
                If (Atributos And IO.FileAttributes.Hidden) = IO.FileAttributes.Hidden Then
                    Continue For
                End If

                Dim Extencion As String = My.Computer.FileSystem.GetFileInfo(CarpetaCanciones & "/" & Archivo.Name).Extension

                ' Only the three listed spellings of .mp4 enter the list; other media files in the
                ' folder are left out.
                If Extencion = ".mp4" Or Extencion = ".Mp4" Or Extencion = ".MP4" Then
                    LISTA.Add(CarpetaCanciones & "/" & Archivo.Name)
                End If

            Next

            CrearListaDeReproduccion(LISTA)

        Catch ex As Exception
            Timer1.Stop()
            MusicaAmbienteActivada = False
            RaiseEvent MostrarMensaje("Error al acceder al directorio", "Error al acceder a << " & CarpetaCanciones & " >>")
            OcultaTodo()
        End Try

    End Sub
    ''' <summary>
    ''' With an empty list it only reports and returns, leaving the player as it was.
    ''' </summary>
    Public Sub CrearListaDeReproduccion(Lista As List(Of String))

        If Lista.Count = 0 Then
            Timer1.Stop()
            MusicaAmbienteActivada = False
            RaiseEvent MostrarMensaje("Lista de Repoducción", "No se encontró ninguna canción." & SLT & "Agrege mas canciones en la carpeta ""..\..\Documentos\VCherry\Canciones"" y vuelva a intetarlo")
            Exit Sub
        End If


        Try

            Dim Cadena As String

            ' The playlist name carries the current date and time to the second, so each call asks
            ' the player for a new playlist name.
            Cadena = DateTime.Now.Day.ToString("00") & "-" & DateTime.Now.Month.ToString("00") & "-" & DateTime.Now.Year.ToString & "_" & DateTime.Now.Hour.ToString("00") & "-" & DateTime.Now.Minute.ToString("00") & "-" & DateTime.Now.Second.ToString("00")
            Dim ListaReproduccion As IWMPPlaylist = FormMultimedia.AxWindowsMediaPlayer1.playlistCollection.newPlaylist("VCherry_PlayList_" & Cadena)

            Dim azar = New Random()
            Dim numero
            ' A copy, so removing drawn songs does not change the caller's list.
            Dim Restantes As New List(Of String)(Lista)

            For i = 0 To Lista.Count - 1
                ' Each song is drawn from those not yet added, so the playlist holds every song of
                ' Lista once, in random order. Next excludes its upper bound.
                numero = azar.Next(0, Restantes.Count)
                ListaReproduccion.appendItem(FormMultimedia.AxWindowsMediaPlayer1.newMedia(Restantes.Item(numero)))
                Restantes.RemoveAt(numero)
            Next

            ' Without background mode the video is shown. With it, the year text image replaces
            ' the video when that option is on; otherwise the video is still shown.
            If FondoEnMusicaAmbiente = False Then
                FormMultimedia.AxWindowsMediaPlayer1.Visible = True
                FormMultimedia.BackgroundImage = Nothing

            Else
                If MostrarTextoAno Then
                    FormMultimedia.BackgroundImage = Image.FromFile(RutaTextoAno)
                    FormMultimedia.BackgroundImageLayout = ImageLayout.Zoom
                    FormMultimedia.BackColor = Color.Black
                    FormMultimedia.AxWindowsMediaPlayer1.Visible = False
                Else
                    FormMultimedia.AxWindowsMediaPlayer1.Visible = True
                    FormMultimedia.BackgroundImage = Nothing
                End If

            End If
            ' Timer1 is stopped and the flag set so the end-of-file check does not close the
            ' playlist after its first song.
            Timer1.Stop()
            MusicaAmbienteActivada = True
            FormMultimedia.AxWindowsMediaPlayer1.currentPlaylist = ListaReproduccion
            FormMultimedia.AxWindowsMediaPlayer1.Ctlcontrols.play()

            ' Playlist playback gets the same seek bar and panel as a single file.
            CONTROL_REPRODUCCION.Enabled = True
            PanelReproduccion.Visible = True

        Catch ex As Exception
            Timer1.Stop()
            MusicaAmbienteActivada = False
            RaiseEvent MostrarMensaje("Lista de Repoducción", "Error al crear la lista de Reproducción.")
            OcultaTodo()
        End Try

    End Sub
    ''' <summary>
    ''' Acts for single files only: when the rounded position reaches one second before the rounded
    ''' duration, the window is reset. With a duration of 180 it closes at position 179; while
    ''' MusicaAmbienteActivada is True nothing happens.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        Dim P As Integer = FormMultimedia.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition
        Dim D As Integer = FormMultimedia.AxWindowsMediaPlayer1.currentMedia.duration

        If P = (D - 1) And MusicaAmbienteActivada = False Then
            Timer1.Stop()
            OcultaTodo()
        End If


    End Sub

#End Region

#End Region

#Region "Configuraciones"
    'Carga y guarda las configuraciones

    Public Sub CargaConfiguraciones()
        ' Reads the fixed settings file; a missing file or element throws out of this method to
        ' the caller, since there is no handler here.
        Dim xDoc As New System.Xml.XmlDocument
        xDoc.Load("C:/MelraTix/VCherry/Settings/SndScrVryConfig.xml")

        Dim xElem As Xml.XmlNodeList

        ' Takes the Config elements under the first SndScrVry element.
        xElem = CType(xDoc.GetElementsByTagName("SndScrVry")(0), Xml.XmlElement).GetElementsByTagName("Config")

        Dim config As Xml.XmlElement

        ' Each Config element overwrites every field, so with several elements the last one wins;
        ' attribute text is converted implicitly to Boolean or Integer.
        For Each config In xElem
            Mostrar = config.GetAttribute("Mostrar")
            IDMonitor = config.GetAttribute("IDMonitor")
            ModoImagen = config.GetAttribute("ModoImagen")
            VolRep = config.GetAttribute("VolRep")
            FondoAudio = config.GetAttribute("FondoAudio")

            OcultarBordesEnImagen = config.GetAttribute("OcultarBordesEnImagen")
            FondoEnMusicaAmbiente = config.GetAttribute("FondoEnMusicaAmbiente")

            MostrarTextoAno = config.GetAttribute("MostrarTextoAno")
            RutaTextoAno = config.GetAttribute("RutaTextoAno")

        Next

    End Sub
    ''' <summary>
    ''' Rebuilds the whole settings file from the current fields and overwrites it; booleans are
    ''' written as True or False, which CargaConfiguraciones converts back.
    ''' </summary>
    Public Sub GuardaConfiguraciones()
        ' Only RutaTextoAno is escaped, as it is the only free-text value; the other values are
        ' numbers or booleans.
        Dim Datos As String = "<?xml version=""1.0"" encoding=""utf-8""?>" & SLT & " <SndScrVry>" & SLT & " <!--" & SLT &
            "     Archivo de configuracion para el control Multimedia de VCherry" & SLT &
            "     Autor: MelraTix 2020" & SLT & " -->" & SLT &
            " <Config Mostrar=""" & Mostrar & """ IDMonitor=""" & IDMonitor & """ ModoImagen=""" & ModoImagen & """ VolRep=""" & VolRep & """ FondoAudio=""" & FondoAudio & """ OcultarBordesEnImagen=""" & OcultarBordesEnImagen & """ FondoEnMusicaAmbiente=""" & FondoEnMusicaAmbiente & """ MostrarTextoAno=""" & MostrarTextoAno & """ RutaTextoAno=""" & System.Security.SecurityElement.Escape(RutaTextoAno) & """/>" & SLT &
            "</SndScrVry>"
        My.Computer.FileSystem.WriteAllText("C:/MelraTix/VCherry/Settings/SndScrVryConfig.xml", Datos, False)
    End Sub

    ''' <summary>
    ''' Must run after CargaConfiguraciones, since it uses IDMonitor, MostrarTextoAno, ModoImagen
    ''' and VolRep.
    ''' </summary>
    Public Sub AplicaConfiguraciones()

        FormMultimedia.PanelMonitor.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/FondoID_MONITOR.png")

        MostrarOcultarPantalla()
        MuevePantalla(IDMonitor)
        IdentificaPantalla()


        If MostrarTextoAno Then
            FormMultimedia.BackgroundImage = Image.FromFile(RutaTextoAno)
            FormMultimedia.BackgroundImageLayout = ImageLayout.Zoom
            FormMultimedia.BackColor = Color.Black

        Else
            FormMultimedia.BackgroundImage = Nothing
            FormMultimedia.BackgroundImageLayout = ModoImagen
            FormMultimedia.BackColor = Color.Black
        End If

        ' Start enables the timer and the next line disables it again, leaving it set to 100 ms
        ' but idle until a Mostrar method enables it.
        CONTROL_REPRODUCCION.Interval = 100
        CONTROL_REPRODUCCION.Start()
        CONTROL_REPRODUCCION.Enabled = False

        ' Hides the player's own controls, since this control's panel replaces them.
        FormMultimedia.AxWindowsMediaPlayer1.uiMode = "none"

        FormMultimedia.AxWindowsMediaPlayer1.Visible = False

        FormMultimedia.AxWindowsMediaPlayer1.stretchToFit = True
        ' The volume bar, the player and the label are all set from the one loaded value so they
        ' agree at start.
        MetroTrackBar2.Value = VolRep
        FormMultimedia.AxWindowsMediaPlayer1.settings.volume = VolRep
        Label2.Text = "Volumen: " & VolRep

        Button3.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/StopButton.png")

    End Sub

#End Region

#Region "Pantalla"

    ''' <summary>
    ''' The window is always shown so it keeps its place on the monitor; visibility is switched
    ''' through opacity 1 or 0.
    ''' </summary>
    Public Sub MostrarOcultarPantalla()
        FormMultimedia.Show()
        If Mostrar = True Then
            FormMultimedia.Opacity = 1
        Else
            FormMultimedia.Opacity = 0
        End If

    End Sub

    ''' <summary>
    ''' Places the window on the given monitor; an index outside Screen.AllScreens falls back to the
    ''' first monitor after a message.
    ''' </summary>
    Public Sub MuevePantalla(ByRef NumeroMonitor As Integer)

        Dim screens() As Screen

        ' Switching to Normal state with borders first lets the new Location take effect;
        ' maximizing afterwards fills the monitor that contains that point.
        FormMultimedia.FormBorderStyle = FormBorderStyle.Sizable
        FormMultimedia.WindowState = FormWindowState.Normal

        Try
            screens = Screen.AllScreens

            FormMultimedia.Location = New Point(screens(NumeroMonitor).Bounds.X, screens(NumeroMonitor).Bounds.Y)
            FormMultimedia.FormBorderStyle = FormBorderStyle.None
            FormMultimedia.WindowState = FormWindowState.Maximized

            ' IDMonitor is updated only after the move succeeds.
            IDMonitor = NumeroMonitor

        Catch ex As Exception
            RaiseEvent MostrarMensaje("Monitor no disponible", "El monitor " & (NumeroMonitor + 1) & " no se encuentra disponible. Compruebe que conectado y/o encendido y vuelva a intentarlo")
            IDMonitor = 0
            FormMultimedia.Location = New Point(0, 0)
            FormMultimedia.FormBorderStyle = FormBorderStyle.None
            FormMultimedia.WindowState = FormWindowState.Maximized
        End Try


    End Sub
    ''' <summary>
    ''' One-shot: the timer stops itself when it hides the identification panel.
    ''' </summary>
    Private Sub ControlPanelMonitorIdentificador_Tick(sender As Object, e As EventArgs) Handles ControlPanelMonitorIdentificador.Tick
        ControlPanelMonitorIdentificador.Stop()
        FormMultimedia.PanelMonitor.Visible = False
    End Sub

#End Region

#Region "Funciones"

    ''' <summary>
    ''' Plays a local video file and starts Timer1 so the window resets when the file ends.
    ''' </summary>
    Public Sub MostrarVideo(RutaArchivo As String)
        OcultaTodo()
        ' A missing file is reported without touching the player, after the reset above.
        If My.Computer.FileSystem.FileExists(RutaArchivo) Then
            Try
                FormMultimedia.AxWindowsMediaPlayer1.Visible = True
                FormMultimedia.AxWindowsMediaPlayer1.URL = RutaArchivo
                FormMultimedia.AxWindowsMediaPlayer1.Ctlcontrols.play()
                CONTROL_REPRODUCCION.Enabled = True
                PanelReproduccion.Visible = True
                Timer1.Start()
                MusicaAmbienteActivada = False
            Catch ex As Exception
                OcultaTodo()
                RaiseEvent MostrarMensaje("Error al mostrar el video", "Es posible que el archivo de video tenga un formato incorrecto o se haya eliminado.")
            End Try
        Else
            OcultaTodo()
            RaiseEvent MostrarMensaje("Archivo no encontrado", "El archivo solicitado no existe")

        End If

    End Sub
    ''' <summary>
    ''' Shows an image as the window background with the configured layout, while the player stays
    ''' hidden.
    ''' </summary>
    Public Sub MostrarImagen(RutaArchivo As String)

        OcultaTodo()

        If My.Computer.FileSystem.FileExists(RutaArchivo) Then
            Try

                FormMultimedia.BackgroundImageLayout = ModoImagen

                If OcultarBordesEnImagen Then

                    Try
                        'Obtengo el color del pixel 0,0 para poner el formulario de este color y asi evitar los bordes
                        Using Imagen As New Bitmap(RutaArchivo)
                            FormMultimedia.BackColor = Imagen.GetPixel(0, 0)
                        End Using
                    Catch ex As Exception
                        ' en caso de error pongo el color negro
                        FormMultimedia.BackColor = Color.Black
                    End Try

                    ' The bitmap above is disposed before this separate load, so the file is
                    ' opened again for the background.
                    FormMultimedia.BackgroundImage = Image.FromFile(RutaArchivo)
                Else
                    FormMultimedia.BackgroundImage = Image.FromFile(RutaArchivo)
                End If

            Catch ex As Exception
                OcultaTodo()
                RaiseEvent MostrarMensaje("Error al mostrar imagen", "Es posible que la imagen tenga un formato incorrecto o se haya eliminado.")
            End Try

        Else
            OcultaTodo()
            RaiseEvent MostrarMensaje("Archivo no encontrado", "El archivo solicitado no existe")
        End If

    End Sub
    ''' <summary>
    ''' Plays an audio file with the player hidden, over either a generated background or the idle
    ''' background.
    ''' </summary>
    Public Sub MostrarAudio(RutaArchivo As String)

        OcultaTodo()

        If My.Computer.FileSystem.FileExists(RutaArchivo) Then
            Try

                If FondoAudio Then
                    ' ImageLayout.None draws the picture unscaled from the top-left corner; the
                    ' picture is built at the form's current width and height.
                    FormMultimedia.BackgroundImageLayout = ImageLayout.None
                    FormMultimedia.BackgroundImage = Dibujo.FondoReproductorAudio(RutaArchivo, FormMultimedia.Width, FormMultimedia.Height)
                Else
                    If MostrarTextoAno Then
                        FormMultimedia.BackgroundImage = Image.FromFile(RutaTextoAno)
                        FormMultimedia.BackgroundImageLayout = ImageLayout.Zoom
                        FormMultimedia.BackColor = Color.Black
                    Else
                        FormMultimedia.BackgroundImage = Nothing
                        FormMultimedia.BackgroundImageLayout = ModoImagen
                        FormMultimedia.BackColor = Color.Black
                    End If

                End If

                FormMultimedia.AxWindowsMediaPlayer1.URL = RutaArchivo
                FormMultimedia.AxWindowsMediaPlayer1.Ctlcontrols.play()

                CONTROL_REPRODUCCION.Enabled = True
                PanelReproduccion.Visible = True
                Timer1.Start()
                MusicaAmbienteActivada = False
            Catch ex As Exception
                OcultaTodo()
                RaiseEvent MostrarMensaje("Error al reproducir el audio", "Es posible que el archivo de audio tenga un formato incorrecto o se haya eliminado.")
            End Try

        Else
            OcultaTodo()
            RaiseEvent MostrarMensaje("Archivo no encontrado", "El archivo solicitado no existe")
        End If

    End Sub
    ''' <summary>
    ''' Unlike MostrarVideo, there is no file check and Timer1 is not started, so a stream stays on
    ''' screen until OcultaTodo is called.
    ''' </summary>
    Public Sub MostrarStreamingVideo(URL_MEDIA As String)
        OcultaTodo()
        Try
            FormMultimedia.AxWindowsMediaPlayer1.Visible = True
            FormMultimedia.AxWindowsMediaPlayer1.URL = URL_MEDIA
            FormMultimedia.AxWindowsMediaPlayer1.Ctlcontrols.play()
            CONTROL_REPRODUCCION.Enabled = True
            PanelReproduccion.Visible = True
        Catch ex As Exception
            OcultaTodo()
            RaiseEvent MostrarMensaje("Error al mostrar el video", "Compruebe su conexión a Internet e intentelo de nuevo.")
        End Try
    End Sub

#End Region

End Class
