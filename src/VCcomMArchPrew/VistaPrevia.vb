' Shows a 295×295 preview of a chosen file and raises events that the host handles. The picture
' drawn depends on the file's extension: video or audio cover art, a scaled image, the start of a
' text file, the first slide of a presentation XML, or a generic icon. Call Inicio first, after
' setting Idioma: it loads the UI and message strings from a language XML, and until then the
' messages are Nothing. MostarInfoArchivo is the entry point. It calls ObtieneCaratulaArchivo,
' which also sets LbNombeArchivo and Button10, and it records ArchivoActual, which Button10 later
' sends through EventoReproducir.
Imports System.ComponentModel
Imports System.Xml

Public Class VistaPrevia
    ''' <summary>
    ''' Language code used to build the language file path in CargaIdioma; set it before Inicio,
    ''' because a Nothing value makes ToUpper throw there.
    ''' </summary>
    Public Idioma As String
    ''' <summary>
    ''' Raised with an empty title and the ErrorCaratula text when building a preview throws past
    ''' ObtieneCaratulaArchivo's own handlers.
    ''' </summary>
    Public Event MostrarMensaje(Titulo As String, Mensaje As String)
    Public Event EventoReproducir(Archivo As String)
    Public Event EventoOcultar()
    Public Event IniciarMusicaAmbiente()
    Public Event MostrarCanciones()

    ''' <summary>
    ''' Set only when a preview was built without an exception, and cleared to "" when one escapes.
    ''' An empty path leaves it unchanged, but Button10 is disabled then.
    ''' </summary>
    Public ArchivoActual As String

    ''' <summary>
    ''' Localized texts filled from the language file by CargaIdioma; they stay Nothing until Inicio
    ''' runs.
    ''' </summary>
    Private SinTitulo, ErrorLeerArchivo, ArchivoNoSoportado, SeleccioneArchivo, ErrorCaratula As String

    Public Sub MostarInfoArchivo(Archivo As String)
        ' In VB a Nothing string compares equal to "", so a null path also takes this branch.
        If Archivo = "" Then
            LbNombeArchivo.Text = SeleccioneArchivo
            PictureBox2.BackgroundImage = Nothing
            Button10.Enabled = False
        Else
            ' Most read errors are caught inside ObtieneCaratulaArchivo, but failures in
            ' GetFileInfo or in loading the bundled images inside its fallback branches reach this
            ' Catch.
            Try
                PictureBox2.BackgroundImage = ObtieneCaratulaArchivo(Archivo)
                ArchivoActual = Archivo
            Catch ex As Exception
                RaiseEvent MostrarMensaje("", ErrorCaratula)
                ArchivoActual = ""
                LbNombeArchivo.Text = SeleccioneArchivo
                PictureBox2.BackgroundImage = Nothing
                Button10.Enabled = False
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Picks a branch by extension and always draws onto a new 295×295 bitmap. Extensions match
    ''' case-sensitively against three spellings each (lower, capitalized, upper), so ".Jpg" matches
    ''' while ".jPg" falls to the unsupported branch. Each branch's Catch builds a fallback icon
    ''' with the file name instead, and also sets the label and Button10 as a side effect.
    ''' </summary>
    Private Function ObtieneCaratulaArchivo(ARCHIVO_SELECCIONADO As String) As Bitmap
        ' Extension keeps the leading dot and the original case, e.g. "clip.MP4" gives ".MP4".
        Dim Extension As String = My.Computer.FileSystem.GetFileInfo(ARCHIVO_SELECCIONADO).Extension
        If Extension = ".mp4" Or Extension = ".Mp4" Or Extension = ".MP4" Or Extension = ".wmv" Or Extension = ".Wmv" Or Extension = ".WMV" Or Extension = ".mpg" Or Extension = ".Mpg" Or Extension = ".MPG" Or Extension = ".mpeg" Or Extension = ".Mpeg" Or Extension = ".MPEG" Or Extension = ".avi" Or Extension = ".Avi" Or Extension = ".AVI" Then
            Try
                ' Every video extension, including .wmv, .mpg and .avi, is opened with TagLib's
                ' MPEG-4 reader; any failure to parse drops to the generic video icon.
                Dim video As TagLib.Mpeg4.File = New TagLib.Mpeg4.File(ARCHIVO_SELECCIONADO)
                Dim Portada As Bitmap = New Bitmap(295, 295)
                Dim m_Graphic As System.Drawing.Graphics = Drawing.Graphics.FromImage(Portada)
                ' Pictures(0) throws when the tag carries no embedded picture, which also sends
                ' the file to the fallback.
                m_Graphic.DrawImage(GetImageFromByteArray(video.Tag.Pictures(0).Data.Data), 0, 0, 295, 295)
                Dim Title As String = ""
                Title = video.Tag.Title
                ' A missing title (Nothing also equals "" here) is replaced by the localized
                ' SinTitulo text.
                If Title = "" Then : Title = SinTitulo : End If
                ' The bar is 300×50 at y=125, so it overhangs the 295-wide bitmap by 5 px and is
                ' clipped; the 25 pt title is then drawn over it at (5,125).
                m_Graphic.DrawImage(Image.FromFile("C:/MelraTix/VCherry/Images/Barra.png"), 0, 125, 300, 50)
                m_Graphic.DrawString(Title, New Font("Segoe UI", 25, FontStyle.Regular, GraphicsUnit.Point), Brushes.White, 5, 125, StringFormat.GenericTypographic)
                Button10.Enabled = True
                LbNombeArchivo.Text = My.Computer.FileSystem.GetFileInfo(ARCHIVO_SELECCIONADO).Name
                Return Portada
            Catch ex As Exception
                Dim Portada As Bitmap = New Bitmap(295, 295)
                Dim m_Graphic As System.Drawing.Graphics = Drawing.Graphics.FromImage(Portada)
                m_Graphic.DrawImage(Image.FromFile("C:/MelraTix/VCherry/Images/Video.png"), 0, 0, 295, 295)
                m_Graphic.DrawImage(Image.FromFile("C:/MelraTix/VCherry/Images/Barra.png"), 0, 125, 300, 50)
                m_Graphic.DrawString(My.Computer.FileSystem.GetFileInfo(ARCHIVO_SELECCIONADO).Name, New Font("Segoe UI", 25, FontStyle.Regular, GraphicsUnit.Point), Brushes.White, 5, 125, StringFormat.GenericTypographic)
                Button10.Enabled = True
                LbNombeArchivo.Text = My.Computer.FileSystem.GetFileInfo(ARCHIVO_SELECCIONADO).Name
                Return Portada
            End Try
        ElseIf Extension = ".jpg" Or Extension = ".Jpg" Or Extension = ".JPG" Or Extension = ".jpeg" Or Extension = ".Jpeg" Or Extension = ".JPEG" Or Extension = ".png" Or Extension = ".Png" Or Extension = ".PNG" Or Extension = ".bmp" Or Extension = ".Bmp" Or Extension = ".BMP" Or Extension = ".gif" Or Extension = ".Gif" Or Extension = ".GIF" Then
            Try
                Dim Portada As Bitmap = New Bitmap(295, 295)
                Dim m_Graphic As System.Drawing.Graphics = Drawing.Graphics.FromImage(Portada)
                ' Using disposes the source image right after drawing so the file is not left
                ' locked. The image is stretched to 295×295 regardless of its aspect ratio.
                Using Imagen As Image = Image.FromFile(ARCHIVO_SELECCIONADO)
                    m_Graphic.DrawImage(Imagen, 0, 0, Portada.Width, Portada.Height)
                End Using
                m_Graphic.DrawImage(Image.FromFile("C:/MelraTix/VCherry/Images/Barra.png"), 0, 125, 300, 50)
                m_Graphic.DrawString(My.Computer.FileSystem.GetFileInfo(ARCHIVO_SELECCIONADO).Name, New Font("Segoe UI", 25, FontStyle.Regular, GraphicsUnit.Point), Brushes.White, 5, 125, StringFormat.GenericTypographic)
                Button10.Enabled = True
                LbNombeArchivo.Text = My.Computer.FileSystem.GetFileInfo(ARCHIVO_SELECCIONADO).Name
                Return Portada
            Catch ex As Exception
                Dim Portada As Bitmap = New Bitmap(295, 295)
                Dim m_Graphic As System.Drawing.Graphics = Drawing.Graphics.FromImage(Portada)
                ' Reached for corrupt or unreadable images: the generic image icon stands in.
                m_Graphic.DrawImage(Image.FromFile("C:/MelraTix/VCherry/Images/Imagen.png"), 0, 0, Portada.Width, Portada.Height)
                m_Graphic.DrawImage(Image.FromFile("C:/MelraTix/VCherry/Images/Barra.png"), 0, 125, 300, 50)
                m_Graphic.DrawString(My.Computer.FileSystem.GetFileInfo(ARCHIVO_SELECCIONADO).Name, New Font("Segoe UI", 25, FontStyle.Regular, GraphicsUnit.Point), Brushes.White, 5, 125, StringFormat.GenericTypographic)
                Button10.Enabled = True
                LbNombeArchivo.Text = My.Computer.FileSystem.GetFileInfo(ARCHIVO_SELECCIONADO).Name
                Return Portada
            End Try
        ElseIf Extension = ".mp3" Or Extension = ".Mp3" Or Extension = ".MP3" Or Extension = ".wma" Or Extension = ".Wma" Or Extension = ".WMA" Or Extension = ".aac" Or Extension = ".Aac" Or Extension = ".AAC" Or Extension = ".m4a" Or Extension = ".M4a" Or Extension = ".M4A" Or Extension = ".wav" Or Extension = ".Wav" Or Extension = ".WAV" Or Extension = ".ogg" Or Extension = ".Ogg" Or Extension = ".OGG" Then
            Try
                ' All audio extensions, not only .mp3, are read through the MP3 ID3 reader. The
                ' first artwork entry becomes the cover and the tag title the caption.
                Dim m_MP As ID3TagLibrary.MP3File = New ID3TagLibrary.MP3File(ARCHIVO_SELECCIONADO)
                Dim Portada As Bitmap = New Bitmap(295, 295)
                Dim m_Graphic As System.Drawing.Graphics = Drawing.Graphics.FromImage(Portada)
                m_Graphic.DrawImage(m_MP.Tag2.Artwork(0), 0, 0, 295, 295)
                m_Graphic.DrawImage(Image.FromFile("C:/MelraTix/VCherry/Images/Barra.png"), 0, 125, 300, 50)
                m_Graphic.DrawString(m_MP.Tag2.Title, New Font("Segoe UI", 25, FontStyle.Regular, GraphicsUnit.Point), Brushes.White, 5, 125, StringFormat.GenericTypographic)
                Button10.Enabled = True
                LbNombeArchivo.Text = My.Computer.FileSystem.GetFileInfo(ARCHIVO_SELECCIONADO).Name
                Return Portada
            Catch ex As Exception
                Dim m_MP As ID3TagLibrary.MP3File = New ID3TagLibrary.MP3File(ARCHIVO_SELECCIONADO)
                Dim Portada As Bitmap = New Bitmap(295, 295)
                Dim m_Graphic As System.Drawing.Graphics = Drawing.Graphics.FromImage(Portada)
                ' No readable artwork or tag: the generic music icon with the file name as
                ' caption.
                m_Graphic.DrawImage(Image.FromFile("C:/MelraTix/VCherry/Images/Musica.png"), 0, 0, 295, 295)
                m_Graphic.DrawImage(Image.FromFile("C:/MelraTix/VCherry/Images/Barra.png"), 0, 125, 300, 50)
                m_Graphic.DrawString(My.Computer.FileSystem.GetFileInfo(ARCHIVO_SELECCIONADO).Name, New Font("Segoe UI", 25, FontStyle.Regular, GraphicsUnit.Point), Brushes.White, 5, 125, StringFormat.GenericTypographic)
                Button10.Enabled = True
                LbNombeArchivo.Text = My.Computer.FileSystem.GetFileInfo(ARCHIVO_SELECCIONADO).Name
                Return Portada
            End Try
        ElseIf Extension = ".txt" Or Extension = ".Txt" Or Extension = ".TXT" Then
            Try
                Dim varCadenaNombre As String = ARCHIVO_SELECCIONADO
                Dim varCadenaEntrada As String = ""
                ' Encoding.Default reads the file with the system's default code page, and
                ' ReadToEnd loads the whole file even though only the top part fits on the bitmap.
                Dim Archivo As IO.StreamReader = New IO.StreamReader(varCadenaNombre, System.Text.Encoding.Default)
                varCadenaEntrada = Archivo.ReadToEnd
                Archivo.Close()
                Dim Portada As Bitmap = New Bitmap(295, 295)
                Dim m_Graphic As System.Drawing.Graphics = Drawing.Graphics.FromImage(Portada)
                m_Graphic.DrawImage(Image.FromFile("C:/MelraTix/VCherry/Images/Texto.png"), 0, 0, 295, 295)
                ' Upper-cased name in 15 pt at (10,5), then the contents in 10 pt from (10,40).
                ' Text past the bitmap's edge is simply cut off, and no bar is drawn in this
                ' branch.
                m_Graphic.DrawString(My.Computer.FileSystem.GetFileInfo(ARCHIVO_SELECCIONADO).Name.ToUpper, New Font("Segoe UI", 15, FontStyle.Regular, GraphicsUnit.Point), Brushes.White, 10, 5, StringFormat.GenericTypographic)
                m_Graphic.DrawString(varCadenaEntrada, New Font("Segoe UI", 10, FontStyle.Regular, GraphicsUnit.Point), Brushes.White, 10, 40, StringFormat.GenericTypographic)
                Button10.Enabled = True
                LbNombeArchivo.Text = My.Computer.FileSystem.GetFileInfo(ARCHIVO_SELECCIONADO).Name
                Return Portada
            Catch ex As Exception
                Dim Portada As Bitmap = New Bitmap(295, 295)
                Dim m_Graphic As System.Drawing.Graphics = Drawing.Graphics.FromImage(Portada)
                m_Graphic.DrawImage(Image.FromFile("C:/MelraTix/VCherry/Images/Texto.png"), 0, 0, 295, 295)
                m_Graphic.DrawImage(Image.FromFile("C:/MelraTix/VCherry/Images/Barra.png"), 0, 125, 300, 50)
                m_Graphic.DrawString(My.Computer.FileSystem.GetFileInfo(ARCHIVO_SELECCIONADO).Name, New Font("Segoe UI", 25, FontStyle.Regular, GraphicsUnit.Point), Brushes.White, 5, 125, StringFormat.GenericTypographic)
                Button10.Enabled = True
                ' The label gets the error prefix, e.g. ErrorLeerArchivo & " [notes.txt]".
                LbNombeArchivo.Text = ErrorLeerArchivo & " [" & My.Computer.FileSystem.GetFileInfo(ARCHIVO_SELECCIONADO).Name & "]"
                Return Portada
            End Try
        ElseIf Extension = ".ppvc" Or Extension = ".Ppvc" Or Extension = ".PPVC" Then
            Try
                Dim Diapositiva As Integer = 0
                Dim pr As XmlDocument = New XmlDocument()
                ' With no resolver, external DTDs and entities are not fetched while the file
                ' loads.
                pr.XmlResolver = Nothing
                pr.Load(ARCHIVO_SELECCIONADO)
                Dim xmlnodelist2 As XmlNodeList = Nothing
                ' When there is no VCherry element, item (0) is Nothing and the next line throws,
                ' which leads to the broken-presentation icon.
                Dim xmlelmnts As Xml.XmlElement = CType(pr.GetElementsByTagName("VCherry")(0), XmlElement)
                ' Diapositiva is never changed, so only "Diapositiva_0", the first slide, is
                ' looked up.
                xmlnodelist2 = xmlelmnts.GetElementsByTagName("Diapositiva_" & Diapositiva)
                ' The loop returns on the first matching element; later ones are never read.
                For Each xmlUnElemento As Xml.XmlElement In xmlnodelist2
                    Dim Portada As Bitmap = New Bitmap(295, 295)
                    Dim m_Graphic As System.Drawing.Graphics = Drawing.Graphics.FromImage(Portada)
                    m_Graphic.DrawImage(Image.FromFile("C:/MelraTix/VCherry/Images/Presentacion.png"), 0, 0, 295, 295)
                    ' The attribute strings are converted to Integer implicitly. Non-numeric text,
                    ' or a value outside 0–255, throws and leads to the fallback; e.g. R="30"
                    ' G="144" B="255" gives a blue header.
                    Dim Brocha As SolidBrush = New SolidBrush(Color.FromArgb(xmlUnElemento.GetAttribute("TemaColorR"), xmlUnElemento.GetAttribute("TemaColorG"), xmlUnElemento.GetAttribute("TemaColorB")))
                    ' Header band 295×33 in the theme color, with the upper-cased title at (10,3)
                    ' and the slide text in black from (10,40).
                    m_Graphic.FillRectangle(Brocha, New Rectangle(0, 0, 295, 33))
                    m_Graphic.DrawString(xmlUnElemento.GetAttribute("Titulo").ToUpper, New Font("Segoe UI", 13, FontStyle.Regular, GraphicsUnit.Point), Brushes.White, 10, 3, StringFormat.GenericTypographic)
                    m_Graphic.DrawString(xmlUnElemento.GetAttribute("Texto"), New Font("Segoe UI", 10, FontStyle.Regular, GraphicsUnit.Point), Brushes.Black, 10, 40, StringFormat.GenericTypographic)
                    Button10.Enabled = True
                    LbNombeArchivo.Text = My.Computer.FileSystem.GetFileInfo(ARCHIVO_SELECCIONADO).Name
                    Return Portada
                Next
                ' With no Diapositiva_0 element there is no slide to draw: read as a broken file.
                Throw New XmlException("Diapositiva_0")
            Catch ex As Exception
                Dim Portada As Bitmap = New Bitmap(295, 295)
                Dim m_Graphic As System.Drawing.Graphics = Drawing.Graphics.FromImage(Portada)
                ' Any load, parse or attribute error shows the second presentation icon and an
                ' error-prefixed label.
                m_Graphic.DrawImage(Image.FromFile("C:/MelraTix/VCherry/Images/Presentacion2.png"), 0, 0, 295, 295)
                m_Graphic.DrawImage(Image.FromFile("C:/MelraTix/VCherry/Images/Barra.png"), 0, 125, 300, 50)
                m_Graphic.DrawString(My.Computer.FileSystem.GetFileInfo(ARCHIVO_SELECCIONADO).Name, New Font("Segoe UI", 25, FontStyle.Regular, GraphicsUnit.Point), Brushes.White, 5, 125, StringFormat.GenericTypographic)
                Button10.Enabled = True
                LbNombeArchivo.Text = ErrorLeerArchivo & " [" & My.Computer.FileSystem.GetFileInfo(ARCHIVO_SELECCIONADO).Name & "]"
                Return Portada
            End Try
        Else
            ' No Try here, so a failure to load the bundled icons propagates to MostarInfoArchivo.
            Dim Portada As Bitmap = New Bitmap(295, 295)
            Dim m_Graphic As System.Drawing.Graphics = Drawing.Graphics.FromImage(Portada)
            m_Graphic.DrawImage(Image.FromFile("C:/MelraTix/VCherry/Images/Archivo.png"), 0, 0, 295, 295)
            m_Graphic.DrawImage(Image.FromFile("C:/MelraTix/VCherry/Images/Barra.png"), 0, 125, 300, 50)
            m_Graphic.DrawString(My.Computer.FileSystem.GetFileInfo(ARCHIVO_SELECCIONADO).Name, New Font("Segoe UI", 25, FontStyle.Regular, GraphicsUnit.Point), Brushes.White, 5, 125, StringFormat.GenericTypographic)
            ' The caller still stores the path in ArchivoActual, but the disabled button cannot
            ' send it on.
            Button10.Enabled = False
            LbNombeArchivo.Text = ArchivoNoSoportado & " [" & My.Computer.FileSystem.GetFileInfo(ARCHIVO_SELECCIONADO).Name & "]"
            Return Portada
        End If
    End Function

    ''' <summary>
    ''' The MemoryStream is left open on purpose: GDI+ needs the source stream to stay open for the
    ''' whole life of a bitmap read from it.
    ''' </summary>
    Private Function GetImageFromByteArray(ByVal bytes As Byte()) As Bitmap
        Return Bitmap.FromStream(New IO.MemoryStream(bytes))
    End Function

    ''' <summary>
    ''' Button10 is enabled only after a preview was produced, so the event carries the last
    ''' previewed path.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        RaiseEvent EventoReproducir(ArchivoActual)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        RaiseEvent EventoOcultar()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        RaiseEvent IniciarMusicaAmbiente()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        RaiseEvent MostrarCanciones()
    End Sub

    ''' <summary>
    ''' Must run before MostarInfoArchivo so the fallback and error texts exist; the label starts on
    ''' the "select a file" prompt.
    ''' </summary>
    Public Sub Inicio()
        CargaIdioma(Idioma)
        LbNombeArchivo.Text = SeleccioneArchivo
    End Sub

    ''' <summary>
    ''' The path is built from the Idioma field upper-cased, e.g. "es" gives ".../Lang/ES.xml".
    ''' Nothing is caught, so a missing file or a missing Idioma element throws to Inicio's caller.
    ''' </summary>
    Private Sub CargaIdioma(Idiom As String)
        Dim pr As XmlDocument = New XmlDocument()
        pr.Load("C:/MelraTix/VCherry/Lang/" & Idioma.ToUpper & ".xml")
        Dim xmlnodelist2 As XmlNodeList = Nothing
        Dim XD = CType(pr.GetElementsByTagName("Idioma")(0), XmlElement)
        xmlnodelist2 = XD.GetElementsByTagName("Elementos")
        ' Each Elementos element overwrites the same texts, so with duplicates the last one wins;
        ' missing attributes yield "".
        For Each xmlUnElemento As Xml.XmlElement In xmlnodelist2
            Label1.Text = xmlUnElemento.GetAttribute("VistaPrevia")
            Button10.Text = xmlUnElemento.GetAttribute("Mostrar")
            Button1.Text = xmlUnElemento.GetAttribute("OcultarTodo")
            Button2.Text = xmlUnElemento.GetAttribute("MusicaAmbiente")
            Button3.Text = xmlUnElemento.GetAttribute("Canciones")
            SinTitulo = xmlUnElemento.GetAttribute("SinTitulo")
            ErrorLeerArchivo = xmlUnElemento.GetAttribute("ErrorLeerArchivo")
            ArchivoNoSoportado = xmlUnElemento.GetAttribute("ArchivoNoSoportado")
            SeleccioneArchivo = xmlUnElemento.GetAttribute("SeleccioneArchivo")
            ErrorCaratula = xmlUnElemento.GetAttribute("ErrorCaratula")
        Next
    End Sub

    ''' <summary>
    ''' The getter reads Label1's text color; the setter applies one color to the label text and to
    ''' the backgrounds of all four buttons. Description and Category show in the designer's
    ''' property grid.
    ''' </summary>
    <Description("Cambia el color de la aplicación."), Category("Tema")> Public Property ColorTema() As Color
        Get
            Return Label1.ForeColor
        End Get
        Set(ByVal value As Color)
            Label1.ForeColor = value
            Button10.BackColor = value
            Button1.BackColor = value
            Button2.BackColor = value
            Button3.BackColor = value
        End Set
    End Property

End Class
