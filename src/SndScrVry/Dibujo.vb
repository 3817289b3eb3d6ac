Imports ID3TagLibrary

Public Class Dibujo
    ''' <summary>
    ''' Función para generar el fondo del reproductor de música
    ''' </summary>
    ''' <param name="ArchivoMP3">Ubicación y Nombre del archivo .mp3</param>
    ''' <param name="Ancho">Ancho del Fondo</param>
    ''' <param name="Alto">Alto del Fondo</param>
    Public Shared Function FondoReproductorAudio(ArchivoMP3 As String, Ancho As Integer, Alto As Integer) As System.Drawing.Image
        ' Both tag readers open the file first; a missing or unreadable file throws here, outside
        ' any Try, and reaches the caller.
        Dim Archivo As TagLib.File = TagLib.File.Create(ArchivoMP3)
        Dim MP3File As MP3File = New MP3File(ArchivoMP3)
        Dim Nombre As String = My.Computer.FileSystem.GetFileInfo(ArchivoMP3).Name()
        Dim Titulo As String = ""
        Dim Interprete As String = ""

        ' If the ID3v2 title cannot be read, it falls back to "Sin Título", as an empty title does
        ' below.
        Try
            Dim Etiqueta As TagLib.Tag = Archivo.GetTag(TagLib.TagTypes.Id3v2)
            Titulo = Etiqueta.Title
        Catch ex As Exception
            Titulo = "Sin Título"
        End Try


        If Titulo = "" Then
            Titulo = "Sin Título"
        End If

        ' Interprete takes the album name; if it cannot be read, it stays empty and an empty line
        ' is drawn.
        Try
            Dim Etiqueta As TagLib.Tag = Archivo.GetTag(TagLib.TagTypes.Id3v2)
            Interprete = Etiqueta.Album
        Catch ex As Exception
        End Try

        Dim img As Bitmap = New Bitmap(Ancho, Alto)
        Dim img2 As Bitmap = New Bitmap(Ancho, Alto)
        Dim FuenteTitulo As Font = New Font("Segoe UI", 15, FontStyle.Regular, GraphicsUnit.Point)
        Dim Brocha As Brush = Brushes.White

        Try
            ' A file without cover art throws here, so the Catch block draws everything again with
            ' Musica.png.
            img2 = MP3File.Tag2.Artwork(0)
            Dim g As Graphics = Graphics.FromImage(img)
            ' Drawn 100 pixels wider and taller than the canvas; the part past the edges is
            ' clipped.
            g.DrawImage(Drawing.Image.FromFile("C:/MelraTix/VCherry/Images/FondoReproductor.jpg"), 0, 0, Ancho + 100, Alto + 100)
            ' A 1x1 thumbnail stretched to full size fills the canvas with one colour taken from
            ' the cover.
            g.DrawImage(img2.GetThumbnailImage(1, 1, Nothing, Nothing), 0, 0, Ancho, Alto)
            ' Text starts at x=360, just right of the cover drawn below from x=50 to x=350.
            g.DrawString(Titulo, New Font("Segoe UI", 40, FontStyle.Regular, GraphicsUnit.Point), Brocha, 360, 35)
            g.DrawString(Interprete, FuenteTitulo, Brocha, 365, 100)
            g.DrawImage(img2, 50, 50, 300, 300)
        Catch ex As Exception
            img2 = Drawing.Image.FromFile("C:/MelraTix/VCherry/Images/Musica.png")

            Dim g As Graphics = Graphics.FromImage(img)
            g.DrawImage(Drawing.Image.FromFile("C:/MelraTix/VCherry/Images/FondoReproductor.jpg"), 0, 0, Ancho + 100, Alto + 100)
            g.DrawImage(img2.GetThumbnailImage(1, 1, Nothing, Nothing), 0, 0, Ancho, Alto)
            ' Same layout as with a cover, but the title is 30 points.
            g.DrawString(Titulo, New Font("Segoe UI", 30, FontStyle.Regular, GraphicsUnit.Point), Brocha, 360, 35)
            g.DrawString(Interprete, FuenteTitulo, Brocha, 365, 100)
            g.DrawImage(img2, 50, 50, 300, 300)
        End Try

        Return img

    End Function
    ''' <summary>
    ''' Redimensiona una imagen .bmp a una determinada interpolación y tamaño.
    ''' </summary>
    ''' <param name="bmp">Imagen Bitmap a redimensionar</param>
    ''' <param name="tamaño">Objeto Rectangle conteniendo el tamaño de la imagen a la que se desea redimensionar</param>
    ''' <param name="interpolación">Modo de interpolación</param>
    ''' <returns>Devuelve un objeto Bitmap</returns>
    Public Shared Function Redimensionar(ByVal bmp As Bitmap, ByVal tamaño As Rectangle, Optional ByVal interpolación As Drawing2D.InterpolationMode = Drawing2D.InterpolationMode.Default) As Bitmap
        'obtener mapa de bits original
        Dim bmp_original As New Bitmap(bmp)

        'crear nuevo mapa de bits (imagen) a una nueva resolución
        Dim bmp_redimensionado As New Bitmap(tamaño.Width, tamaño.Height)

        'obtener graphics desde el nuevo mapa de bits redimensionado
        Dim gr_redimensionado As Graphics = Graphics.FromImage(bmp_redimensionado)

        'establecer modo de interpolación
        gr_redimensionado.InterpolationMode = interpolación

        'dibujar el mapa de bits original redimensionado en el graphics del nuevo mapa de bits redimensionado
        gr_redimensionado.DrawImage(bmp_original, tamaño, New Rectangle(0, 0, bmp.Width, bmp.Height), GraphicsUnit.Pixel)
        gr_redimensionado.Dispose()
        bmp_original.Dispose()

        'devolver el mapa de bits 
        Return bmp_redimensionado
    End Function
End Class
