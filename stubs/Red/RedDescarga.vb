' Stand-in for one member of My.Computer.Network: DownloadFile(..., showUI:=True, ...).
' Under Mono that call always throws (its progress dialog is never initialised), so the parts that
' call it compile this file in: their own My.Computer.Network answers it, downloads the file and
' honours the timeout and the overwrite flag. No progress window is shown.

Namespace My

    Partial Friend Class MyComputer
        Private ReadOnly RedDescarga As New RedConDescarga

        Public Shadows ReadOnly Property Network As RedConDescarga
            Get
                Return RedDescarga
            End Get
        End Property
    End Class

    Friend Class RedConDescarga
        Inherits Microsoft.VisualBasic.Devices.Network

        Public Shadows Sub DownloadFile(address As String, destinationFileName As String, userName As String, password As String,
                                        showUI As Boolean, connectionTimeout As Integer, overwrite As Boolean,
                                        onUserCancel As Microsoft.VisualBasic.FileIO.UICancelOption)
            If Not overwrite AndAlso IO.File.Exists(destinationFileName) Then
                Throw New IO.IOException("El archivo " & destinationFileName & " ya existe.")
            End If
            Dim Peticion As Net.WebRequest = Net.WebRequest.Create(address)
            Peticion.Timeout = connectionTimeout
            If userName <> "" Then Peticion.Credentials = New Net.NetworkCredential(userName, password)
            Using Respuesta As Net.WebResponse = Peticion.GetResponse()
                Using Origen As IO.Stream = Respuesta.GetResponseStream(), Destino As IO.Stream = IO.File.Create(destinationFileName)
                    Origen.CopyTo(Destino)
                End Using
            End Using
        End Sub
    End Class

End Namespace
