Imports System.Xml

Module Funciones
    ''' <summary>
    ''' Starts downloading the published version number from the address that the language's
    ''' configuration names. Principal.CLIENTE_DownloadFileCompleted compares it when it arrives.
    ''' </summary>
    Sub BuscaActualizacion()
        Dim Doc As New XmlDocument
        Doc.XmlResolver = Nothing
        Doc.Load("C:/MelraTix/VCherry/Lang/S_Config.xml")
        Dim Direccion As String = CType(Doc.GetElementsByTagName("CentroDescargas")(0), XmlElement).GetAttribute("Version")
        Principal.CLIENTE.DownloadFileAsync(New Uri(Direccion), ArchivoTemporalRUTA)
    End Sub
End Module
