Imports System.Xml
Imports System.ComponentModel
Imports System.Net
Public Class DescargarVariosArchivos
    Public Event MostrarMensaje(Titulo As String, Mensaje As String)
    Public Event CerrarDialogo()

    Dim SLT As String = vbCrLf ''saltos de linea
    Private LISTA_URLS As New List(Of String)
    Private LISTA_NOMBRES As New List(Of String)
    Private DIRECTORIO As String
    Private TOTAL_ARCHIVOS As Integer
    Private RUTA_FINAL As String
    Private MODO_NOMBRE As Integer
    Private ArchivoTemporal As String
    Private TamanoArchivoOnline As Long
    Private ListaDetenida As Boolean
    Private Contador As Integer
    Private WithEvents CLIENTE As New WebClient
    Private Tamano1 As Long
    Private tamano2 As Long
    Private controltiempo As Integer
    ''''Variables de idiomas
    Public Idioma As String
    Private CalculandoT As String
    Private ConectandoT As String
    Private DescargadoT As String
    Private DeT As String
    Private Descargando1Archivo As String
    Private EspereT As String
    Private CopiandoT As String
    Private ArchivosT As String
    Private ArchivosRestantesT As String
    Private InizializandoT As String

    Public Sub DescargarVariosArchivosM(ByVal URL_MEDIA_ARCHIVOS As List(Of String), _
                                    ByVal DIRECTORIO_DESCARGA As String, Optional ByVal MODO_NOMBRADO As Integer = 0, Optional ByVal NOMBRE_ARCHIVOS As List(Of String) = Nothing)
        Dim Lista_completa As New List(Of String)
        Dim LISTA_NOMBRES_COMP As New List(Of String)
        ''''''''''''''''filtrar existentes    
        For I As Integer = 0 To URL_MEDIA_ARCHIVOS.Count - 1
            Dim RUTA As String
            If MODO_NOMBRADO = 0 Then
                RUTA = DIRECTORIO_DESCARGA & "/" & NOMBRE_ARHIVO_ONLINE(URL_MEDIA_ARCHIVOS(I))
            Else
                RUTA = DIRECTORIO_DESCARGA & "/" & NOMBRE_ARCHIVOS(I)
            End If
            If My.Computer.FileSystem.FileExists(RUTA) Then


            Else
                Lista_completa.Add(URL_MEDIA_ARCHIVOS(I))
                If MODO_NOMBRADO = 1 Then
                    LISTA_NOMBRES_COMP.Add(NOMBRE_ARCHIVOS(I))
                End If
            End If
        Next

        If Lista_completa.Count = 0 Then
            ''ENCONTRAR LINGUAJE
            Dim doc As New XmlDocument
            doc.XmlResolver = Nothing
            doc.Load("C:/MelraTix/VCherry/Lang/" & Idioma.ToUpper() & ".xml")

            ''CARGAR ELEMENTO
            Dim elemento1 As XmlNodeList = DirectCast(doc.GetElementsByTagName("Idioma")(0), XmlElement).GetElementsByTagName("Elementos")

            'relleno datos
            Dim hijo As XmlElement

            For Each hijo In elemento1
                RaiseEvent MostrarMensaje(hijo.GetAttribute("ArchivoDescargado1"), hijo.GetAttribute("ArchivoDescargado2"))
            Next

            RaiseEvent CerrarDialogo()
            Exit Sub

        End If

        LISTA_URLS = Lista_completa

        LISTA_NOMBRES = LISTA_NOMBRES_COMP
        DIRECTORIO = DIRECTORIO_DESCARGA
        TOTAL_ARCHIVOS = LISTA_URLS.Count
        MODO_NOMBRE = MODO_NOMBRADO
        Label3.Text = InizializandoT
        Contador = 0
        ListaDetenida = False

        ESPERA_INICIAL.Start()

    End Sub

    Private Sub ESPERA_INICIAL_Tick(sender As Object, e As EventArgs) Handles ESPERA_INICIAL.Tick
        ESPERA_INICIAL.Stop()
        MetodoDescarga(LISTA_URLS(0), DIRECTORIO)

    End Sub

    Public Sub MetodoDescarga(ByVal DIRECCION_URL As String, _
                                 ByVal CARPETA_DESCARGAS As String)
        Try
            ''iniciar progresos 
            PROGRESO1.Start()
            VELOCIDAD.Start()
            MetroProgressBar1.Maximum = TOTAL_ARCHIVOS
            MetroProgressBar1.Value = Contador + 1
            Label3.Text = DescargadoT & " " & TOTAL_ARCHIVOS & " " & ArchivosT & " - " & TOTAL_ARCHIVOS - Contador & " " & ArchivosRestantesT
            ListaDetenida = False

            ArchivoTemporal = "C:/MelraTix/VCherry/DownloadTempFiles/0/" &
            "Temp_" & TimeOfDay.Day & TimeOfDay.Month & TimeOfDay.Year & TimeOfDay.Hour & TimeOfDay.Minute & TimeOfDay.Second & TimeOfDay.Millisecond & ".temp"

            If MODO_NOMBRE = 0 Then
                RUTA_FINAL = CARPETA_DESCARGAS & "/" & NOMBRE_ARHIVO_ONLINE(DIRECCION_URL)
            Else
                RUTA_FINAL = CARPETA_DESCARGAS & "/" & LISTA_NOMBRES(0)
            End If

            ''''===== OBTENER TAMAÑO =========

            Dim request As WebRequest = WebRequest.Create(DIRECCION_URL)
            Dim resp As WebResponse = request.GetResponse
            TamanoArchivoOnline = resp.ContentLength
            resp.Close()

            CLIENTE.DownloadFileAsync(New Uri(DIRECCION_URL), ArchivoTemporal)
            Label2.Text = DIRECCION_URL

        Catch ex As Exception
            PROGRESO1.Stop()
            VELOCIDAD.Stop()
            ListaDetenida = True
            Label2.Text = "..."
            Label1.Text = "..."
            Label3.Text = "..."
            Label4.Text = "..."

            ''ENCONTRAR LINGUAJE
            Dim doc As New XmlDocument
            doc.XmlResolver = Nothing
            doc.Load("C:/MelraTix/VCherry/Lang/" & Idioma.ToUpper() & ".xml")

            ''CARGAR ELEMENTO
            Dim elemento1 As XmlNodeList = DirectCast(doc.GetElementsByTagName("Idioma")(0), XmlElement).GetElementsByTagName("Elementos")

            'relleno datos
            Dim hijo As XmlElement

            For Each hijo In elemento1
                RaiseEvent MostrarMensaje(hijo.GetAttribute("ErrorDescarga"), hijo.GetAttribute("ErrorDescargaMensaje1"))
            Next

            RaiseEvent CerrarDialogo()

        End Try


    End Sub

    Private Sub CLIENTE_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs) Handles CLIENTE.DownloadProgressChanged
        MetroProgressBar2.Value = e.ProgressPercentage

    End Sub

    Private Sub CLIENTE_DownloadFileCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles CLIENTE.DownloadFileCompleted
        CLIENTE.Dispose()
        PROGRESO1.Stop()
        VELOCIDAD.Stop()

        If ListaDetenida = False And e.Error Is Nothing Then
            LISTA_URLS.RemoveAt(0)
            If MODO_NOMBRE = 1 Then
                LISTA_NOMBRES.RemoveAt(0)
            End If

            ''''iniciar copia del archivo
            Label2.Text = CopiandoT & " <<" & RUTA_FINAL & ">>"
            Label1.Text = "..."
            Label3.Text = "..."
            Label4.Text = "..."
            Contador = Contador + 1
            COPIA.Start()
        ElseIf ListaDetenida = False Then
            ''la descarga falló: nada que copiar, la lista termina con el error
            Dim doc As New XmlDocument
            doc.XmlResolver = Nothing
            doc.Load("C:/MelraTix/VCherry/Lang/" & Idioma.ToUpper() & ".xml")
            Dim elemento1 As XmlNodeList = DirectCast(doc.GetElementsByTagName("Idioma")(0), XmlElement).GetElementsByTagName("Elementos")
            For Each hijo As XmlElement In elemento1
                RaiseEvent MostrarMensaje(hijo.GetAttribute("ErrorDescarga"), hijo.GetAttribute("ErrorDescargaMensaje1"))
            Next
            RaiseEvent CerrarDialogo()
        Else

        End If


    End Sub

    Private Sub COPIA_Tick(sender As Object, e As EventArgs) Handles COPIA.Tick
        COPIA.Stop()
        Try
            My.Computer.FileSystem.CopyFile(Me.ArchivoTemporal,
                 Me.RUTA_FINAL, True)
            My.Computer.FileSystem.DeleteFile(Me.ArchivoTemporal)

        Catch ex As Exception
            ''continuar de todos modos
        End Try
        Label2.Text = EspereT

        TIEMPO_ESPERA.Start()

    End Sub

    Private Sub TIEMPO_ESPERA_Tick(sender As Object, e As EventArgs) Handles TIEMPO_ESPERA.Tick
        TIEMPO_ESPERA.Stop()
        ''Continuar o terminar lista
        If LISTA_URLS.Count = 0 Then
            PROGRESO1.Stop()
            VELOCIDAD.Stop()
            Label2.Text = "..."
            Label1.Text = "..."
            Label3.Text = "..."
            Label4.Text = "..."
            MetroProgressBar1.Value = 0
            MetroProgressBar2.Value = 0
            ''''mensaje de acompletado
            ''ENCONTRAR LINGUAJE
            Dim doc As New XmlDocument
            doc.XmlResolver = Nothing
            doc.Load("C:/MelraTix/VCherry/Lang/" & Idioma.ToUpper() & ".xml")

            ''CARGAR ELEMENTO
            Dim elemento1 As XmlNodeList = DirectCast(doc.GetElementsByTagName("Idioma")(0), XmlElement).GetElementsByTagName("Elementos")

            'relleno datos
            Dim hijo As XmlElement

            For Each hijo In elemento1
                RaiseEvent MostrarMensaje(hijo.GetAttribute("ArchivoDescargado"), hijo.GetAttribute("PuedeBuscarlo") & " <<" & DIRECTORIO & ">>.")
            Next

            RaiseEvent CerrarDialogo()

        Else
            MetodoDescarga(LISTA_URLS(0), DIRECTORIO)

        End If

    End Sub

    Private Sub PROGRESO1_Tick(sender As Object, e As EventArgs) Handles PROGRESO1.Tick
        Try
            Dim FILEEXIST As New IO.FileInfo(ArchivoTemporal)
            Label1.Text = DescargadoT & " " & ConvertirAMB(FILEEXIST.Length) & " " & DeT & " " & ConvertirAMB(TamanoArchivoOnline)

        Catch ex As Exception
            Label1.Text = ConectandoT
        End Try
    End Sub

    Public Function ConvertirAMB(ByVal Tamano As Long) As String
        If Tamano / 1024 > 1024 Then
            Return Math.Round(Tamano / 1024 / 1024, 2).ToString & " MB"
        Else
            Return Math.Round(Tamano / 1024, 2).ToString & " KB"
        End If
    End Function

    Private Sub VELOCIDAD_Tick(sender As Object, e As EventArgs) Handles VELOCIDAD.Tick
        Dim Val1 As Long
        Dim Val2 As Long
        Try
            Dim FILEEXIST2 As New System.IO.FileInfo(ArchivoTemporal)

            If controltiempo = 0 Then
                controltiempo = 1
                Tamano1 = FILEEXIST2.Length
            Else
                controltiempo = 0
                tamano2 = FILEEXIST2.Length
            End If

            If Tamano1 > tamano2 Then
                Val1 = Tamano1 - tamano2
                Label4.Text = ConvertirAMB(Val1) & "/s"
            Else
                Val2 = tamano2 - Tamano1
                Label4.Text = ConvertirAMB(Val2) & "/s"
            End If

        Catch ex As Exception
            Label4.Text = CalculandoT
        End Try


    End Sub
    Private Function NOMBRE_ARHIVO_ONLINE(ByVal URL_MEDIA As String) As String
        ''' obtener nombre de la URL
        Dim LUGAR As Integer = URL_MEDIA.LastIndexOf("/")
        Dim NOMBRE_ARCHIVO = URL_MEDIA.Substring(LUGAR + 1)
        Return NOMBRE_ARCHIVO
    End Function

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ListaDetenida = True
        Try
            CLIENTE.CancelAsync()
            CLIENTE.Dispose()

            My.Computer.FileSystem.DeleteFile(ArchivoTemporal)

        Catch ex As Exception

        End Try
        PROGRESO1.Stop()
        VELOCIDAD.Stop()
        Label2.Text = "..."
        Label1.Text = "..."
        Label3.Text = "..."
        Label4.Text = "..."
        MetroProgressBar1.Value = 0
        MetroProgressBar2.Value = 0
        RaiseEvent CerrarDialogo()


    End Sub
    <ComponentModel.Category("Tema"), _
    ComponentModel.Description("Cambia el color de la aplicación.")>
    Public Property ColorTema As System.Drawing.Color
        Get
            Return Me.Lab_Descarga.ForeColor

        End Get
        Set(value As System.Drawing.Color)
            Me.Lab_Descarga.ForeColor = value
            Me.Button2.BackColor = value


        End Set
    End Property
    Public Sub Inicio()
        '''''ENCONTRAR LINGUAJE
        Dim doc As New XmlDocument
        doc.XmlResolver = Nothing
        doc.Load("C:/MelraTix/VCherry/Lang/" & Idioma.ToUpper() & ".xml")

        ''CARGAR ELEMENTO
        Dim elemento1 As XmlNodeList = DirectCast(doc.GetElementsByTagName("Idioma")(0), XmlElement).GetElementsByTagName("Elementos")

        'relleno datos
        Dim hijo As XmlElement

        For Each hijo In elemento1

            Me.Lab_Descarga.Text = hijo.GetAttribute("Descargando")
            Me.Lab_Porc.Text = hijo.GetAttribute("DescargandoEspera")

            Me.Button2.Text = hijo.GetAttribute("Cancelar")

            CalculandoT = hijo.GetAttribute("CalculandoT")
            ConectandoT = hijo.GetAttribute("ConectandoT")
            DescargadoT = hijo.GetAttribute("DescargadoT")
            DeT = hijo.GetAttribute("DeT")
            Descargando1Archivo = hijo.GetAttribute("Descargando1Archivo")
            EspereT = hijo.GetAttribute("EspereT")
            CopiandoT = hijo.GetAttribute("CopiandoT")
            ArchivosT = hijo.GetAttribute("ArchivosT")
            ArchivosRestantesT = hijo.GetAttribute("ArchivosRestantesT")
            InizializandoT = hijo.GetAttribute("InizializandoT")


        Next

    End Sub
End Class
