''' <summary>
''' Values shared by the main window and the modules.
''' </summary>
Module Globales
    ''' <summary>Seconds the program has been in use; TIEMPO_USO adds one a second.</summary>
    Public TiempoEnUsoApp As Integer
    Public ColorTema As Color = Color.FromArgb(145, 27, 90)
    ''' <summary>Versions are whole numbers: the published one is read into VERSION_NUEVA.</summary>
    Public VERSION_NUEVA As Integer
    Public Const MI_VERSION_ACTUAL As Integer = 1
    Public ArchivoTemporalRUTA As String = "C:/MelraTix/VCherry/DownloadTempFiles/0/Version.txt"
    Public ActualizacionDisponible As Boolean
End Module
