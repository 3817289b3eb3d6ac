' A download dialog that fetches one URL into a temporary file with a WebClient, then copies it
' into a chosen directory under the file name taken from the response's final address.
' DescargarArchivoM starts both timers and probes the URL synchronously. It then either starts the
' async download or shows Panel1 to ask about overwriting; Button3 resumes and Button4 abandons.
' Progress events and the timers drive the bars, the size label and a rate label, and Finalizar
' copies or deletes the temp file, reports through MostrarMensaje and raises CerrarDialogo. Inicio
' must run after Idioma is set, since it loads all captions from the language XML.
Imports System.Xml
Imports System.Net
Imports System.IO

Public Class DescargarArchivo
    ''' <summary>
    ''' MostrarMensaje carries a title and a text read from the language file; CerrarDialogo asks
    ''' the host to close the dialog.
    ''' </summary>
    Public Event MostrarMensaje(ByVal Titulo As String, ByVal Mensaje As String)
    Public Event CerrarDialogo()

    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Dim SLT As String = vbCrLf
    ''' <summary>
    ''' Rebuilt on each DescargarArchivoM call from the current time's fields joined with no
    ''' separators.
    ''' </summary>
    Dim ArchivoTemporalRUTA As String
    ''' <summary>
    ''' Taken from the response header; WebResponse reports -1 when the server sends no length.
    ''' </summary>
    Dim TamanoArchivoOnline As Long
    Dim Respuesta As String
    Dim NOMBRE As String
    ''' <summary>
    ''' Set by Button2 and Button4; when True, Finalizar skips the copy and only removes a leftover
    ''' temp file.
    ''' </summary>
    Dim Cancelacion As Boolean
    ''' <summary>
    ''' Error handed over by the async completion; Finalizar rethrows it and later tests it for
    ''' Nothing to pick the error text.
    ''' </summary>
    Dim FalloDescarga As Exception
    Dim DirDescarga As String
    Dim URL_ONLINE As String
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

    Private WithEvents CLIENTE As New WebClient()
    ''' <summary>
    ''' Alternating samples of the temp file's length taken by Timer2; controltiempo says which slot
    ''' the next tick fills.
    ''' </summary>
    Dim Tamano1, tamano2 As Long, controltiempo As Integer
    Public Idioma As String
    ''' <summary>
    ''' Localized status texts, filled by Inicio.
    ''' </summary>
    Dim CalculandoT, ConectandoT, DescargadoT, DeT, Descargando1Archivo As String

    ''' <summary>
    ''' GetResponse runs synchronously, so an unreachable URL fails here before any download starts.
    ''' The response is closed by Using before the async download opens its own connection.
    ''' </summary>
    Public Sub DescargarArchivoM(ByVal URL_MEDIA As String, ByVal DIRECTORIO_DESCARGA As String)
        Timer1.Start()
        Timer2.Start()
        Try
            DirDescarga = DIRECTORIO_DESCARGA
            URL_ONLINE = URL_MEDIA
            ArchivoTemporalRUTA = "C:/MelraTix/VCherry/DownloadTempFiles/0/Temp_" & TimeOfDay.Day & TimeOfDay.Month & TimeOfDay.Year & TimeOfDay.Hour & TimeOfDay.Minute & TimeOfDay.Second & TimeOfDay.Millisecond & ".temp"
            ' ---> Empezar a descargar
            Dim Peticion As WebRequest = WebRequest.Create(URL_MEDIA)
            Using RTA As WebResponse = Peticion.GetResponse()
                Respuesta = RTA.ResponseUri.ToString
                NOMBRE = NOMBRE_ARHIVO_ONLINE(Respuesta)
                MetroProgressBar1.Maximum = 100
                MetroProgressBar2.Maximum = 100
                MetroProgressBar1.Value = 0
                MetroProgressBar2.Value = 0
                TamanoArchivoOnline = RTA.ContentLength
                Label3.Text = Descargando1Archivo
                Cancelacion = False
                ' An existing target pauses here: nothing downloads until Button3 is clicked.
                If My.Computer.FileSystem.FileExists(DirDescarga & "/" & NOMBRE) Then
                    Label7.Text = DirDescarga & " \ " & NOMBRE
                    Panel1.Visible = True
                Else
                    ' Returns at once; progress and the end of the transfer arrive through the
                    ' CLIENTE event handlers.
                    CLIENTE.DownloadFileAsync(New Uri(URL_MEDIA), ArchivoTemporalRUTA)
                End If
            End Using
            ' <--- Empezar a descargar
        Catch ex As Exception
            ' <--- Enviar error de descarga  :  No se Encuentra
            Dim DOC As New XmlDocument()
            ' The file name is Idioma in upper case, e.g. "es" loads ES.xml. Each "Elementos"
            ' element under the first "Idioma" element raises one message.
            DOC.Load("C:/MelraTix/VCherry/Lang/" & Idioma.ToUpper & ".xml")
            Dim RootElements As XmlNodeList = CType(DOC.GetElementsByTagName("Idioma")(0), XmlElement).GetElementsByTagName("Elementos")
            For Each Element As XmlElement In RootElements
                RaiseEvent MostrarMensaje(Element.GetAttribute("ErrorDescarga"), Element.GetAttribute("ErrorDescargaMensaje1"))
            Next
            RaiseEvent CerrarDialogo()
        End Try
    End Sub
    ''' <summary>
    ''' The "yes, download again" answer: starts the download that DescargarArchivoM deferred, using
    ''' the URL and temp path it stored.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Panel1.Visible = False
        Try
            CLIENTE.DownloadFileAsync(New Uri(URL_ONLINE), ArchivoTemporalRUTA)
        Catch ex As Exception
            ' <--- Enviar error de descarga  :  No se Encuentra
            Dim DOC As New XmlDocument()
            DOC.Load("C:/MelraTix/VCherry/Lang/" & Idioma.ToUpper & ".xml")
            Dim RootElements As XmlNodeList = CType(DOC.GetElementsByTagName("Idioma")(0), XmlElement).GetElementsByTagName("Elementos")
            For Each Element As XmlElement In RootElements
                RaiseEvent MostrarMensaje(Element.GetAttribute("ErrorDescarga"), Element.GetAttribute("ErrorDescargaMensaje1"))
            Next
            RaiseEvent CerrarDialogo()
        End Try
    End Sub
    ''' <summary>
    ''' The "no" answer: Finalizar sees Cancelacion and skips the copy, so only the reset and
    ''' CerrarDialogo take effect.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Panel1.Visible = False
        Cancelacion = True
        Finalizar()
    End Sub
    Private Function NOMBRE_ARHIVO_ONLINE(ByVal URL_MEDIA As String) As String
        ' With no "/" LastIndexOf gives -1, and Substring(0) returns the whole string.
        Dim LSTINDEX As Integer = URL_MEDIA.LastIndexOf("/")
        Dim NOMBRE As String = URL_MEDIA.Substring(LSTINDEX + 1)
        Return NOMBRE
    End Function
    ''' <summary>
    ''' ProgressPercentage runs 0 to 100, matching the Maximum of 100 set on both bars.
    ''' </summary>
    Private Sub CLIENTE_DownloadProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles CLIENTE.DownloadProgressChanged
        MetroProgressBar1.Value = e.ProgressPercentage
        MetroProgressBar2.Value = e.ProgressPercentage
    End Sub
    Private Sub CLIENTE_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles CLIENTE.DownloadFileCompleted
        CLIENTE.Dispose()
        ' A download that failed (a cancel sets Cancelacion first) leaves no whole file to copy.
        FalloDescarga = e.Error
        Finalizar()
    End Sub
    ''' <summary>
    ''' Before the first response, or before the temp file exists, the property read or
    ''' FileInfo.Length throws, and the labels show ConectandoT instead.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            Label2.Text = Respuesta
        Catch ex As Exception
            Label2.Text = ConectandoT
        End Try
        Try
            Dim Info As New FileInfo(ArchivoTemporalRUTA)
            Label1.Text = DescargadoT & " " & ConvertirAMB(Info.Length) & " " & DeT & " " & ConvertirAMB(TamanoArchivoOnline)
        Catch ex As Exception
            Label1.Text = ConectandoT
        End Try
    End Sub
    ''' <summary>
    ''' Sizes over 1024 KB are shown in MB, otherwise in KB, rounded to two decimals. For example,
    ''' 1,572,864 bytes is 1536 KB, giving "1.5 MB"; exactly 1,048,576 bytes is 1024 KB, not over
    ''' the limit, giving "1024 KB".
    ''' </summary>
    Public Function ConvertirAMB(ByVal Tamano As Long) As String
        If (Tamano / 1024) > 1024 Then
            Return Math.Round(Tamano / 1024 / 1024, 2).ToString + " MB"
        Else
            Return Math.Round(Tamano / 1024, 2).ToString + " KB"
        End If
    End Function
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Cancelacion = True
        Try
            ' A running download still holds its temp file: its completion (Finalizar) deletes it.
            If CLIENTE.IsBusy Then CLIENTE.CancelAsync() : Exit Sub
            ' Reached only when no transfer is running; a missing temp file makes DeleteFile
            ' throw, and the catch closes the dialog.
            My.Computer.FileSystem.DeleteFile(ArchivoTemporalRUTA)
        Catch ex As Exception
            RaiseEvent CerrarDialogo()
        End Try
    End Sub
    ''' <summary>
    ''' The rate is the growth of the temp file between two consecutive ticks, labelled per second.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Try
            Dim Info As New FileInfo(ArchivoTemporalRUTA)
            If controltiempo = 0 Then
                controltiempo = 1
                Tamano1 = Info.Length
            Else
                controltiempo = 0
                tamano2 = Info.Length
            End If
            ' The newer sample swaps slots every tick, so both branches take the absolute
            ' difference. For example, 300000 then 500000 bytes gives 200000, shown as "195.31
            ' KB/s".
            If Tamano1 > tamano2 Then
                Dim Resta As Long = Tamano1 - tamano2
                Label4.Text = ConvertirAMB(Resta) + "/s"
            Else
                Dim Resta As Long = tamano2 - Tamano1
                Label4.Text = ConvertirAMB(Resta) + "/s"
            End If
        Catch ex As Exception
            Label4.Text = CalculandoT
        End Try
    End Sub
    ''' <summary>
    ''' Stops the timers and clears the labels and bars on every path, so a finished dialog shows no
    ''' stale progress.
    ''' </summary>
    Private Sub Finalizar()
        Timer1.Stop()
        Timer2.Stop()
        Label2.Text = "..."
        Label3.Text = "..."
        Label1.Text = "..."
        Label4.Text = "..."
        MetroProgressBar1.Maximum = 100
        MetroProgressBar2.Maximum = 100
        MetroProgressBar1.Value = 0
        MetroProgressBar2.Value = 0
        Try
            If Cancelacion = False Then
                ' Rethrowing sends a failed download to the catch below without copying a partial
                ' file.
                If FalloDescarga IsNot Nothing Then Throw FalloDescarga
                ' Overwrite is True, so a target the user agreed to replace is overwritten rather
                ' than raising an error.
                My.Computer.FileSystem.CopyFile(ArchivoTemporalRUTA, DirDescarga & "/" & NOMBRE, True)
                Try
                    ' A temp file that cannot be removed is ignored, because the copy has already
                    ' succeeded.
                    My.Computer.FileSystem.DeleteFile(ArchivoTemporalRUTA)
                Catch ex As Exception

                End Try
                ' -- Archivo Descargado
                Dim DOC As New XmlDocument()
                DOC.Load("C:/MelraTix/VCherry/Lang/" & Idioma.ToUpper & ".xml")
                Dim RootElements As XmlNodeList = CType(DOC.GetElementsByTagName("Idioma")(0), XmlElement).GetElementsByTagName("Elementos")
                For Each Element As XmlElement In RootElements
                    RaiseEvent MostrarMensaje(Element.GetAttribute("ArchivoDescargado"), Element.GetAttribute("PuedeBuscarlo") & " <<" & DirDescarga & ">>.")
                Next
            ElseIf My.Computer.FileSystem.FileExists(ArchivoTemporalRUTA) Then
                ' A cancelled download: its client has released the temp file by now.
                My.Computer.FileSystem.DeleteFile(ArchivoTemporalRUTA)
            End If
        Catch ex As Exception
            ' -- The download failed, or the file could not be saved in DirDescarga
            Dim DOC As New XmlDocument()
            DOC.Load("C:/MelraTix/VCherry/Lang/" & Idioma.ToUpper & ".xml")
            Dim RootElements As XmlNodeList = CType(DOC.GetElementsByTagName("Idioma")(0), XmlElement).GetElementsByTagName("Elementos")
            For Each Element As XmlElement In RootElements
                ' FalloDescarga being Nothing means the download worked but the copy or success
                ' step failed, so Mensaje2 names the directory; otherwise Mensaje1 reports the
                ' download error.
                RaiseEvent MostrarMensaje(Element.GetAttribute("ErrorDescarga"), If(FalloDescarga Is Nothing, Element.GetAttribute("ErrorDescargaMensaje2") & " <<" & DirDescarga & ">>.", Element.GetAttribute("ErrorDescargaMensaje1")))
            Next
        End Try
        ' Raised on every path: completed, cancelled, failed download or failed copy.
        RaiseEvent CerrarDialogo()
    End Sub
    <System.ComponentModel.Category("Tema"), System.ComponentModel.Description("Cambia el color de la aplicación.")>
    Public Property ColorTema() As Color
        Get
            ' The getter reads Label5's colour; the setter paints all themed controls alike.
            Return Label5.ForeColor
        End Get
        Set(ByVal value As Color)
            Label5.ForeColor = value
            Lab_Descarga.ForeColor = value
            Button2.BackColor = value
            Button3.BackColor = value
            Button4.BackColor = value
        End Set
    End Property
    ''' <summary>
    ''' Must run before DescargarArchivoM; otherwise the status strings stay Nothing.
    ''' </summary>
    Public Sub Inicio()
        Dim DOC As New XmlDocument()
        DOC.Load("C:/MelraTix/VCherry/Lang/" & Idioma.ToUpper & ".xml")
        Dim RootElements As XmlNodeList = CType(DOC.GetElementsByTagName("Idioma")(0), XmlElement).GetElementsByTagName("Elementos")
        For Each Element As XmlElement In RootElements
            ' With several "Elementos" elements, each pass overwrites the texts, so the last one
            ' wins.
            Label5.Text = Element.GetAttribute("ArchivoExiste")
            Label6.Text = Element.GetAttribute("DescargarDeNuevo")
            Button3.Text = Element.GetAttribute("Si")
            Button4.Text = Element.GetAttribute("No")
            Lab_Descarga.Text = Element.GetAttribute("Descargando")
            Lab_Porc.Text = Element.GetAttribute("DescargandoEspera")
            Button2.Text = Element.GetAttribute("Cancelar")
            CalculandoT = Element.GetAttribute("CalculandoT")
            ConectandoT = Element.GetAttribute("ConectandoT")
            DescargadoT = Element.GetAttribute("DescargadoT")
            DeT = Element.GetAttribute("DeT")
            Descargando1Archivo = Element.GetAttribute("Descargando1Archivo")
        Next
    End Sub
End Class
