' Builds a media browser: handlers on five buttons switch between file lists for two weekly
' subfolders, a broadcasting folder, a song catalogue read from XML, and an embedded download
' control. Folder lists go through CargarArchivos, which fills ArchivosEnCarpeta and adds one
' clickable panel per file, naming each panel after its index so that BtC_Click can map a click
' back to a path and raise EventoReproducir. Song panels carry the song number in their name
' instead, and BtC_Click_Cancion rebuilds the video path from it. Events from the embedded control
' are forwarded to the host, and each of the five handlers reports the new location through
' CarpetaActual. The folder fields must be set before Inicio runs, because Inicio copies them into
' the embedded control.
Imports System.IO, ID3TagLibrary, System.Xml

Public Class CompartirVentana
    ''' <summary>
    ''' Paths of the listed files, in panel order: panel "PanelControl" &amp; i shows entry i, so
    ''' this list must not be reordered between CargarArchivos and a click.
    ''' </summary>
    Public ArchivosEnCarpeta As New List(Of String)
    Public CarpetaCanciones As String
    Public CarpetaMultimedia As String
    Public CarpetaBroadcasting As String
    ''' <summary>
    ''' Root folder of the current week; BT1_Click and BT2_Click append fixed subfolder names to it.
    ''' </summary>
    Public EstaSemana As String
    Public ProximaSemana As String
    Public Event MostrarMensaje(ByVal Titulo As String, ByVal Mensaje As String)
    Public Event ErrorFatal()
    Public Event EventoReproducir(ByVal Archivo As String)
    Public Event CarpetaActual(ByVal RutaCarpeta As String)
    ''' <summary>
    ''' Forwards the embedded control's ActualizarVcherry event to the host without arguments.
    ''' </summary>
    Public Event CentroDescargas1_ActualizarVcherry_Sharing_Window()
    ''' <summary>
    ''' Numero and Nombre are parallel lists filled from the same XML elements in BT3_Click, so
    ''' entry i of each describes the same song.
    ''' </summary>
    Private Numero As New List(Of String)
    Private Nombre As New List(Of String)

    Private Sub PanelPrincipal_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelPrincipal.Paint

    End Sub

    Private Sub CentroDescargas1_ActualizarVcherry() Handles CentroDescargas1.ActualizarVcherry
        RaiseEvent CentroDescargas1_ActualizarVcherry_Sharing_Window()
    End Sub
    Private Sub CentroDescargas1_MostrarMensaje(ByVal Titulo As String, ByVal Mensaje As String) Handles CentroDescargas1.MostrarMensaje
        RaiseEvent MostrarMensaje(Titulo, Mensaje)
    End Sub
    ''' <summary>
    ''' Streaming playback is not offered here, so the URL is ignored and the host only receives an
    ''' explanatory message.
    ''' </summary>
    Private Sub CentroDescargas1_ReproducirStreaming(ByVal URL_Media As String) Handles CentroDescargas1.ReproducirStreaming
        RaiseEvent MostrarMensaje("", "Esta función no esta disponible en 'Sharing Window'. Utilize VCherry para este fin.")
    End Sub

    ''' <summary>
    ''' The embedded control's language, folders and theme color are assigned before its own Inicio
    ''' call, so they are in place when it starts; the file list is then cleared and shown with no
    ''' button marked as selected.
    ''' </summary>
    Public Sub Inicio()
        CentroDescargas1.Idioma = "S"
        CentroDescargas1.CarpetaBroadcasting = CarpetaBroadcasting
        CentroDescargas1.CarpetaCanciones = CarpetaCanciones
        CentroDescargas1.CarpetaMultimedia = CarpetaMultimedia
        CentroDescargas1.ColorTema = Color.FromArgb(20, 20, 20)
        CentroDescargas1.Inicio()
        FlowLayoutPanel1.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/ShWndCtrlData/Images/InicioImg.png")
        ' Clearing the list is wrapped so that a failure here does not stop the rest of the reset.
        Try
            FlowLayoutPanel1.Controls.Clear()
        Catch ex As Exception
        End Try

        FlowLayoutPanel1.Visible = True
        CentroDescargas1.Visible = False
        BT1.BackgroundImage = Nothing
        BT2.BackgroundImage = Nothing
        BT3.BackgroundImage = Nothing
        BT4.BackgroundImage = Nothing
        BT5.BackgroundImage = Nothing
    End Sub

    ''' <summary>
    ''' Lists every non-hidden file in a folder as a 400x100 panel whose background is a drawn
    ''' banner with a thumbnail, title, size and shortened path. Any exception, such as a missing
    ''' folder, is caught once for the whole method and reported through MostrarMensaje; panels
    ''' added before the failure stay on screen.
    ''' </summary>
    Public Sub CargarArchivos(ByVal CarpetaAExaminar As String)
        Try
            FlowLayoutPanel1.Controls.Clear()
            ArchivosEnCarpeta.Clear()
            Dim dirInfo As New DirectoryInfo(CarpetaAExaminar)
            For Each foundFile As FileInfo In dirInfo.GetFiles()
                ' The path is rebuilt with "/" and its attributes are read again so that hidden
                ' files can be skipped; skipped files get no index, so the numbering stays dense.
                Dim attributes As FileAttributes = System.IO.File.GetAttributes(CarpetaAExaminar & "/" & foundFile.Name)
                If (attributes And FileAttributes.Hidden) = FileAttributes.Hidden Then
                Else
                    ArchivosEnCarpeta.Add(CarpetaAExaminar & "/" & foundFile.Name)
                End If
            Next

            ' An empty result shows the placeholder image and leaves before CarpetaActual is
            ' raised, so the host is not notified for an empty folder.
            If ArchivosEnCarpeta.Count = 0 Then
                FlowLayoutPanel1.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/ShWndCtrlData/Images/NoElements.png")
                Exit Sub
            Else
                FlowLayoutPanel1.BackgroundImage = Nothing
            End If

            For i As Integer = 0 To ArchivosEnCarpeta.Count - 1
                Dim BtC As New Panel
                BtC.Name = "PanelControl" & i
                BtC.BackColor = Color.FromArgb(20, 20, 20)
                BtC.Size = New Size(400, 100)
                BtC.Cursor = Cursors.Hand

                Dim myFileType As String, BM As Bitmap, graphic As Graphics, archivoVideo As TagLib.Mpeg4.File, TT As String
                ' The extension is matched only in its lowercase, capitalized or uppercase
                ' spelling, such as ".mp4", ".Mp4" or ".MP4". A mixed form like ".mP4", or any
                ' other type, falls through every branch and still gets a clickable panel, but
                ' with no banner.
                myFileType = My.Computer.FileSystem.GetFileInfo(ArchivosEnCarpeta.Item(i)).Extension
                If myFileType = ".mp4" Or myFileType = ".Mp4" Or myFileType = ".MP4" Or
                    myFileType = ".wmv" Or myFileType = ".Wmv" Or myFileType = ".WMV" Or
                    myFileType = ".mpg" Or myFileType = ".Mpg" Or myFileType = ".MPG" Or
                    myFileType = ".mpeg" Or myFileType = ".Mpeg" Or myFileType = ".MPEG" Or
                    myFileType = ".avi" Or myFileType = ".Avi" Or myFileType = ".AVI" Then
                    ' All video extensions are read through the MPEG-4 tag reader. If reading
                    ' fails or there is no picture at index 0, the catch draws a generic video
                    ' icon and the file name instead.
                    Try
                        archivoVideo = New TagLib.Mpeg4.File(ArchivosEnCarpeta.Item(i))
                        Dim Titulo As String = archivoVideo.Tag.Title
                        ' An empty tag title is replaced with a fixed placeholder so that the
                        ' banner never shows a blank title line.
                        If Titulo = "" Then
                            Titulo = "Sin Título"
                        End If
                        ' Banner layout shared by every branch: a 100x100 thumbnail at the left,
                        ' text starting at x=110 with the title at y=13, size at 43 and path at
                        ' 63, then a mask image drawn over the full 500x100.
                        BM = New Bitmap(500, 100) ' Creates a bitmap the size of the banner.
                        graphic = Graphics.FromImage(BM)
                        graphic.DrawImage(GetImageFromByteArray(archivoVideo.Tag.Pictures(0).Data.Data), 0, 0, 100, 100)
                        graphic.DrawString(Titulo, New Font("Segoe UI", 15), Brushes.White, 110, 13, StringFormat.GenericTypographic)
                        graphic.DrawString(ObtieneTamanoEnMB(ArchivosEnCarpeta.Item(i)), New Font("Segoe UI", 10), Brushes.White, 110, 43, StringFormat.GenericTypographic)
                        ' The user's Documents folder prefix in the path is replaced with "C:\..."
                        ' to shorten the displayed path.
                        TT = ArchivosEnCarpeta.Item(i).Replace(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "C:\...")
                        graphic.DrawString(TT, New Font("Segoe UI", 10), Brushes.White, 110, 63, StringFormat.GenericTypographic)
                        graphic.DrawImage(Image.FromFile("C:/MelraTix/VCherry/ShWndCtrlData/Images/mask2.png"), 0, 0, 500, 100)
                        BtC.BackgroundImage = BM
                    Catch ex As Exception
                        BM = New Bitmap(500, 100) ' Creates a bitmap the size of the banner.
                        graphic = Graphics.FromImage(BM)
                        graphic.DrawImage(Image.FromFile("C:/MelraTix/VCherry/ShWndCtrlData/Images/Video.png"), 0, 0, 100, 100)
                        graphic.DrawString(My.Computer.FileSystem.GetFileInfo(ArchivosEnCarpeta.Item(i)).Name, New Font("Segoe UI", 15), Brushes.White, 110, 13, StringFormat.GenericTypographic)
                        graphic.DrawString(ObtieneTamanoEnMB(ArchivosEnCarpeta.Item(i)), New Font("Segoe UI", 10), Brushes.White, 110, 43, StringFormat.GenericTypographic)
                        TT = ArchivosEnCarpeta.Item(i).Replace(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "C:\...")
                        graphic.DrawString(TT, New Font("Segoe UI", 10), Brushes.White, 110, 63, StringFormat.GenericTypographic)
                        graphic.DrawImage(Image.FromFile("C:/MelraTix/VCherry/ShWndCtrlData/Images/mask2.png"), 0, 0, 500, 100)
                        BtC.BackgroundImage = BM
                    End Try

                ElseIf myFileType = ".jpg" Or myFileType = ".Jpg" Or myFileType = ".JPG" Or
                    myFileType = ".jpeg" Or myFileType = ".Jpeg" Or myFileType = ".JPEG" Or
                    myFileType = ".png" Or myFileType = ".Png" Or myFileType = ".PNG" Or
                    myFileType = ".bmp" Or myFileType = ".Bmp" Or myFileType = ".BMP" Or
                    myFileType = ".gif" Or myFileType = ".Gif" Or myFileType = ".GIF" Then
                    BM = New Bitmap(500, 100) ' Creates a bitmap the size of the banner.
                    graphic = Graphics.FromImage(BM)
                    ' The source image is disposed right after drawing its thumbnail, so the file
                    ' is not held open by the listing.
                    Using Imagen As Image = Image.FromFile(ArchivosEnCarpeta.Item(i))
                        graphic.DrawImage(Imagen, 0, 0, 100, 100)
                    End Using
                    graphic.DrawString(My.Computer.FileSystem.GetFileInfo(ArchivosEnCarpeta.Item(i)).Name, New Font("Segoe UI", 15), Brushes.White, 110, 13, StringFormat.GenericTypographic)
                    ' Images show their size in KB, while video and audio use MB.
                    graphic.DrawString(ObtieneTamanoEnKB(ArchivosEnCarpeta.Item(i)), New Font("Segoe UI", 10), Brushes.White, 110, 43, StringFormat.GenericTypographic)
                    TT = ArchivosEnCarpeta.Item(i).Replace(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "C:\...")
                    graphic.DrawString(TT, New Font("Segoe UI", 10), Brushes.White, 110, 63, StringFormat.GenericTypographic)
                    graphic.DrawImage(Image.FromFile("C:/MelraTix/VCherry/ShWndCtrlData/Images/mask2.png"), 0, 0, 500, 100)
                    BtC.BackgroundImage = BM
                ElseIf myFileType = ".mp3" Or myFileType = ".Mp3" Or myFileType = ".MP3" Or
                    myFileType = ".wma" Or myFileType = ".Wma" Or myFileType = ".WMA" Or
                    myFileType = ".aac" Or myFileType = ".Aac" Or myFileType = ".AAC" Or
                myFileType = ".m4a" Or myFileType = ".M4a" Or myFileType = ".M4A" Or
                myFileType = ".wav" Or myFileType = ".Wav" Or myFileType = ".WAV" Or
                myFileType = ".ogg" Or myFileType = ".Ogg" Or myFileType = ".OGG" Then
                    ' Audio cover art and title come from the MP3File tag reader; if that throws,
                    ' for example because there is no artwork, a generic music icon and the file
                    ' name are drawn.
                    Try
                        Dim TFile As MP3File = New MP3File(ArchivosEnCarpeta.Item(i))
                        BM = New Bitmap(500, 100) ' Creates a bitmap the size of the banner.
                        graphic = Graphics.FromImage(BM)
                        graphic.DrawImage(TFile.Tag2.Artwork(0), 0, 0, 100, 100)
                        graphic.DrawString(TFile.Tag2.Title(), New Font("Segoe UI", 15), Brushes.White, 110, 13, StringFormat.GenericTypographic)
                        graphic.DrawString(ObtieneTamanoEnMB(ArchivosEnCarpeta.Item(i)), New Font("Segoe UI", 10), Brushes.White, 110, 43, StringFormat.GenericTypographic)
                        TT = ArchivosEnCarpeta.Item(i).Replace(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "C:\...")
                        graphic.DrawString(TT, New Font("Segoe UI", 10), Brushes.White, 110, 63, StringFormat.GenericTypographic)
                        graphic.DrawImage(Image.FromFile("C:/MelraTix/VCherry/ShWndCtrlData/Images/mask2.png"), 0, 0, 500, 100)
                        BtC.BackgroundImage = BM
                    Catch ex As Exception
                        BM = New Bitmap(500, 100) ' Creates a bitmap the size of the banner.
                        graphic = Graphics.FromImage(BM)
                        graphic.DrawImage(Image.FromFile("C:/MelraTix/VCherry/ShWndCtrlData/Images/Musica.png"), 0, 0, 100, 100)
                        graphic.DrawString(My.Computer.FileSystem.GetFileInfo(ArchivosEnCarpeta.Item(i)).Name, New Font("Segoe UI", 15), Brushes.White, 110, 13, StringFormat.GenericTypographic)
                        graphic.DrawString(ObtieneTamanoEnMB(ArchivosEnCarpeta.Item(i)), New Font("Segoe UI", 10), Brushes.White, 110, 43, StringFormat.GenericTypographic)
                        TT = ArchivosEnCarpeta.Item(i).Replace(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "C:\...")
                        graphic.DrawString(TT, New Font("Segoe UI", 10), Brushes.White, 110, 63, StringFormat.GenericTypographic)
                        graphic.DrawImage(Image.FromFile("C:/MelraTix/VCherry/ShWndCtrlData/Images/mask2.png"), 0, 0, 500, 100)
                        BtC.BackgroundImage = BM
                    End Try
                End If

                ' The handlers are attached per panel; BtC_Click relies on the "PanelControl" & i
                ' name set above to find the file.
                AddHandler BtC.Click, AddressOf BtC_Click
                AddHandler BtC.MouseMove, AddressOf BtC_MouseMove
                AddHandler BtC.MouseLeave, AddressOf BtC_MouseLeave

                FlowLayoutPanel1.Controls.Add(BtC)
            Next
            ' Raised only after every panel has been added successfully.
            RaiseEvent CarpetaActual(CarpetaAExaminar)
        Catch ex As Exception
            RaiseEvent MostrarMensaje("Error al acceder al directorio", "Error al acceder a << " & CarpetaAExaminar & " >>")
        End Try
    End Sub

    ''' <summary>
    ''' Bytes divided twice by 1024 and formatted with two decimals in the current culture, e.g.
    ''' 5,242,880 bytes gives "5.00 MB"; a missing file makes GetFileInfo's Length throw to the
    ''' caller.
    ''' </summary>
    Public Function ObtieneTamanoEnMB(ByVal Archivo As String) As String
        Dim Longitud As Long = My.Computer.FileSystem.GetFileInfo(Archivo).Length
        Return (Longitud / 1024 / 1024).ToString("0.00") & " MB"
    End Function

    ''' <summary>
    ''' Same as ObtieneTamanoEnMB but divided once, e.g. 1,536 bytes gives "1.50 KB".
    ''' </summary>
    Public Function ObtieneTamanoEnKB(ByVal Archivo As String) As String
        Dim Longitud As Long = My.Computer.FileSystem.GetFileInfo(Archivo).Length
        Return (Longitud / 1024).ToString("0.00") & " KB"
    End Function

    ''' <summary>
    ''' The stream is left open because the returned image is decoded from it and may still read
    ''' from it later.
    ''' </summary>
    Public Function GetImageFromByteArray(ByVal bytes As Byte()) As Bitmap
        Dim ms As New MemoryStream(bytes)
        Return Image.FromStream(ms)
    End Function

    ''' <summary>
    ''' Recovers the list index from the panel name, e.g. "PanelControl3" becomes "3", which is
    ''' converted to index 3 of ArchivosEnCarpeta. A bad sender or index lands in the catch and is
    ''' reported as a missing or moved file.
    ''' </summary>
    Private Sub BtC_Click(sender As Object, e As EventArgs)
        Try
            Dim P As Panel = TryCast(sender, Panel)
            Dim Name As String = P.Name
            Dim Numeric As String = Name.Replace("PanelControl", "")
            RaiseEvent EventoReproducir(ArchivosEnCarpeta.Item(Numeric))
        Catch ex As Exception
            RaiseEvent MostrarMensaje("Error al abrir archivo", "Se produjo un error al procesar el archivo. Puede que el archivo se haya movido o eliminado.")
        End Try
    End Sub
    ''' <summary>
    ''' Song panels are named "Cancion" plus the XML Num value; stripping the prefix gives that
    ''' number, which rebuilds the same file path BT3_Click checked before it created the panel.
    ''' Panels without the prefix are ignored.
    ''' </summary>
    Private Sub BtC_Click_Cancion(sender As Object, e As EventArgs)
        Try
            Dim P As Panel = TryCast(sender, Panel)
            Dim Name As String = P.Name
            If Name.Contains("Cancion") Then
                Dim Numeric As String = Name.Replace("Cancion", "")
                Dim ARC As String = CarpetaCanciones & "/sjjm_S" & "_" & Numeric & "_r720p.mp4"
                RaiseEvent EventoReproducir(ARC)
            End If

        Catch ex As Exception
            RaiseEvent MostrarMensaje("Error al abrir archivo", "Se produjo un error al procesar el archivo. Puede que el archivo se haya movido o eliminado.")
        End Try
    End Sub
    ''' <summary>
    ''' Hover highlight: lighten on mouse move and restore the base color 20,20,20 on leave; both
    ''' assume the sender is a Panel.
    ''' </summary>
    Private Sub BtC_MouseMove(sender As Object, e As EventArgs)
        Dim PA As Panel = TryCast(sender, Panel)
        PA.BackColor = Color.FromArgb(40, 40, 40)
    End Sub
    Private Sub BtC_MouseLeave(sender As Object, e As EventArgs)
        Dim PA As Panel = TryCast(sender, Panel)
        PA.BackColor = Color.FromArgb(20, 20, 20)
    End Sub
    ''' <summary>
    ''' Uses the DayOfWeek value (Sunday = 0) as an index into the offsets, so weeks run Monday to
    ''' Sunday. Wednesday (3) subtracts 2 days and Sunday (0) subtracts 6, both reaching the Monday;
    ''' the time of day is kept.
    ''' </summary>
    Public Function GetFirstDayOfWeek(ByVal currentDate As Date) As Date
        Dim esMX As New System.Globalization.CultureInfo("es-MX")
        Dim diaSemana As DayOfWeek = esMX.Calendar.GetDayOfWeek(currentDate)
        Dim difference() As Integer = {6, 0, 1, 2, 3, 4, 5}
        Dim dayDifference = difference(diaSemana)
        Dim Diff As New TimeSpan(dayDifference, 0, 0, 0)
        Return currentDate.Subtract(Diff)
    End Function
    ''' <summary>
    ''' Counterpart of GetFirstDayOfWeek: Monday (1) adds 6 days and Sunday (0) adds none, so the
    ''' result is the Sunday ending that week.
    ''' </summary>
    Public Function GetLastDayOfWeek(ByVal currentDate As Date) As Date
        Dim esMX As New System.Globalization.CultureInfo("es-MX")
        Dim diaSemana As DayOfWeek = esMX.Calendar.GetDayOfWeek(currentDate)
        Dim difference() As Integer = {0, 6, 5, 4, 3, 2, 1}
        Dim dayDifference = difference(diaSemana)
        Dim Diff As New TimeSpan(dayDifference, 0, 0, 0)
        Return currentDate.Add(Diff)
    End Function
    ''' <summary>
    ''' Shows the weekly subfolder "Vida y Ministerio Cristianos", creating it first if it is
    ''' missing. If creation fails, the user is told the application must close and ErrorFatal is
    ''' raised.
    ''' </summary>
    Private Sub BT1_Click(sender As Object, e As EventArgs) Handles BT1.Click
        FlowLayoutPanel1.Visible = True
        CentroDescargas1.Visible = False
        If My.Computer.FileSystem.DirectoryExists(EstaSemana & "/Vida y Ministerio Cristianos") Then
            CargarArchivos(EstaSemana & "/Vida y Ministerio Cristianos")
            BT1.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/ShWndCtrlData/Images/SelectedOption.png")
            BT2.BackgroundImage = Nothing
            BT3.BackgroundImage = Nothing
            BT4.BackgroundImage = Nothing
            BT5.BackgroundImage = Nothing
        Else
            Try
                My.Computer.FileSystem.CreateDirectory(EstaSemana & "/Vida y Ministerio Cristianos")
                CargarArchivos(EstaSemana & "/Vida y Ministerio Cristianos")
                BT1.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/ShWndCtrlData/Images/SelectedOption.png")
                BT2.BackgroundImage = Nothing
                BT3.BackgroundImage = Nothing
                BT4.BackgroundImage = Nothing
                BT5.BackgroundImage = Nothing
            Catch ex As Exception
                MsgBox("Error al crear la carpeta '" & EstaSemana & "\Vida y Ministerio Cristianos'. VCherry no puede continuar y debe cerrarse.", MsgBoxStyle.Critical, "ERROR_CREAR_CARPETA")
                RaiseEvent ErrorFatal()
            End Try
        End If
        ' Raised even after a failure. CargarArchivos also raises CarpetaActual for a non-empty
        ' folder, so the host may receive the same path twice.
        RaiseEvent CarpetaActual(EstaSemana & "/Vida y Ministerio Cristianos")
    End Sub
    ''' <summary>
    ''' Same flow as BT1_Click for the weekly subfolder "Estudio de la Atalaya", including creating
    ''' it if missing and raising ErrorFatal if creation fails.
    ''' </summary>
    Private Sub BT2_Click(sender As Object, e As EventArgs) Handles BT2.Click
        FlowLayoutPanel1.Visible = True
        CentroDescargas1.Visible = False
        If My.Computer.FileSystem.DirectoryExists(EstaSemana & "/Estudio de la Atalaya") Then
            CargarArchivos(EstaSemana & "/Estudio de la Atalaya")
            BT1.BackgroundImage = Nothing
            BT2.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/ShWndCtrlData/Images/SelectedOption.png")
            BT3.BackgroundImage = Nothing
            BT4.BackgroundImage = Nothing
            BT5.BackgroundImage = Nothing
        Else
            Try
                My.Computer.FileSystem.CreateDirectory(EstaSemana & "/Estudio de la Atalaya")
                CargarArchivos(EstaSemana & "/Estudio de la Atalaya")
                BT1.BackgroundImage = Nothing
                BT2.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/ShWndCtrlData/Images/SelectedOption.png")
                BT3.BackgroundImage = Nothing
                BT4.BackgroundImage = Nothing
                BT5.BackgroundImage = Nothing
            Catch ex As Exception
                MsgBox("Error al crear la carpeta '" & EstaSemana & "\Estudio de la Atalaya'. VCherry no puede continuar y debe cerrarse.", MsgBoxStyle.Critical, "ERROR_CREAR_CARPETA")
                RaiseEvent ErrorFatal()
            End Try
        End If
        RaiseEvent CarpetaActual(EstaSemana & "/Estudio de la Atalaya")
    End Sub
    ''' <summary>
    ''' Builds the song list from the catalogue XML rather than from a folder scan.
    ''' </summary>
    Private Sub BT3_Click(sender As Object, e As EventArgs) Handles BT3.Click
        FlowLayoutPanel1.Visible = True
        CentroDescargas1.Visible = False
        BT1.BackgroundImage = Nothing
        BT2.BackgroundImage = Nothing
        BT3.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/ShWndCtrlData/Images/SelectedOption.png")
        BT4.BackgroundImage = Nothing
        BT5.BackgroundImage = Nothing

        Dim cont As Integer = 0
        FlowLayoutPanel1.Controls.Clear()
        Numero.Clear()
        Nombre.Clear()
        Dim xNode As XmlNodeList
        Dim doc As New XmlDocument
        doc.Load("C:/MelraTix/VCherry/Lang/" & "S_Canciones.xml")
        ' Only the first element with the tag "VCcomMArchPrew" is read; if it is absent the
        ' indexer yields Nothing and the call on it throws, which this handler does not catch.
        xNode = (CType(doc.GetElementsByTagName("VCcomMArchPrew")(0), XmlElement)).GetElementsByTagName("Cancion")
        For Each X As XmlElement In xNode
            Numero.Add(X.GetAttribute("Num"))
            Nombre.Add(X.GetAttribute("Nombre"))
        Next
        For i As Integer = 0 To Numero.Count - 1
            ' A song gets a panel only if its video file exists, so gaps in the catalogue are
            ' skipped and cont counts only the panels that were actually shown.
            Dim ARC As String = CarpetaCanciones & "/sjjm_S" & "_" & Numero.Item(i) & "_r720p.mp4"
            If My.Computer.FileSystem.FileExists(ARC) Then
                Dim BtC As New Panel
                BtC.Name = "Cancion" & Numero.Item(i)
                BtC.BackColor = Color.FromArgb(20, 20, 20)
                BtC.Size = New Size(400, 100)
                BtC.Cursor = Cursors.Hand
                Dim BM As Bitmap = New Bitmap(500, 100) ' Creates a bitmap the size of the banner.
                Dim graphic As Graphics = Graphics.FromImage(BM)
                ' The thumbnail name uses the number converted to an integer while the video path
                ' uses the raw attribute text, so a Num of "007" would look for "Can_Min_7.jpg"
                ' next to a path containing "_007_".
                graphic.DrawImage(Image.FromFile("C:/MelraTix/VCherry/ShWndCtrlData/Images/Can_Min_" & CInt(Numero.Item(i)) & ".jpg"), 0, 0, 100, 100)
                graphic.DrawString(Nombre.Item(i), New Font("Segoe UI", 15), Brushes.White, 110, 13, StringFormat.GenericTypographic)
                graphic.DrawImage(Image.FromFile("C:/MelraTix/VCherry/ShWndCtrlData/Images/mask2.png"), 0, 0, 500, 100)
                BtC.BackgroundImage = BM
                AddHandler BtC.Click, AddressOf BtC_Click_Cancion
                AddHandler BtC.MouseMove, AddressOf BtC_MouseMove
                AddHandler BtC.MouseLeave, AddressOf BtC_MouseLeave
                FlowLayoutPanel1.Controls.Add(BtC)
                cont = cont + 1
            End If
        Next
        ' cont rather than Numero.Count decides whether to show the empty placeholder, since a
        ' catalogue whose files are all missing must still look empty.
        If cont = 0 Then
            FlowLayoutPanel1.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/ShWndCtrlData/Images/NoElements.png")
        Else
            FlowLayoutPanel1.BackgroundImage = Nothing
        End If
        RaiseEvent CarpetaActual(CarpetaCanciones)
    End Sub
    ''' <summary>
    ''' Lists the broadcasting folder through CargarArchivos, marking this button as selected.
    ''' </summary>
    Private Sub BT4_Click(sender As Object, e As EventArgs) Handles BT4.Click
        FlowLayoutPanel1.Visible = True
        CentroDescargas1.Visible = False
        BT1.BackgroundImage = Nothing
        BT2.BackgroundImage = Nothing
        BT3.BackgroundImage = Nothing
        BT4.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/ShWndCtrlData/Images/SelectedOption.png")
        BT5.BackgroundImage = Nothing
        CargarArchivos(CarpetaBroadcasting)
        RaiseEvent CarpetaActual(CarpetaBroadcasting)
    End Sub
    ''' <summary>
    ''' Hides the file list and shows the embedded download control; CarpetaActual receives a
    ''' display label instead of a folder path.
    ''' </summary>
    Private Sub BT5_Click(sender As Object, e As EventArgs) Handles BT5.Click
        CentroDescargas1.Visible = True
        FlowLayoutPanel1.Visible = False
        BT1.BackgroundImage = Nothing
        BT2.BackgroundImage = Nothing
        BT3.BackgroundImage = Nothing
        BT4.BackgroundImage = Nothing
        BT5.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/ShWndCtrlData/Images/SelectedOption.png")
        RaiseEvent CarpetaActual("Centro de Descargas de VCherry")
    End Sub
End Class
