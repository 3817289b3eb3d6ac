' Stand-in for ID3TagLibrary's MP3File (the library is not served by any registry).
' It reads a file's ID3v2 tag through TagLibSharp: the title and the attached pictures.

Public Class MP3File
    Public ReadOnly Tag2 As ID3v2Tag

    ''' <summary>Throws when the file is missing or cannot be read as a media file.</summary>
    Public Sub New(Archivo As String)
        Using Medio As TagLib.File = TagLib.File.Create(Archivo)
            Tag2 = New ID3v2Tag(Medio.GetTag(TagLib.TagTypes.Id3v2))
        End Using
    End Sub
End Class

Public Class ID3v2Tag
    Private ReadOnly Etiqueta As TagLib.Tag

    Friend Sub New(Etiqueta As TagLib.Tag)
        Me.Etiqueta = Etiqueta
    End Sub

    ''' <summary>Empty when the file has no ID3v2 tag.</summary>
    Public ReadOnly Property Title As String
        Get
            If Etiqueta Is Nothing Then Return ""
            Return Etiqueta.Title
        End Get
    End Property

    ''' <summary>The picture at that index; throws when the tag holds no such picture.</summary>
    Public ReadOnly Property Artwork(Indice As Integer) As Image
        Get
            Return Image.FromStream(New IO.MemoryStream(Etiqueta.Pictures(Indice).Data.Data))
        End Get
    End Property
End Class
