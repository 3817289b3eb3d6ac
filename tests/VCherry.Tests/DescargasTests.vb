Imports System.IO
Imports Xunit
Imports VCherry

''' <summary>What the download center does, through CentroDescargas as the main window joins it.</summary>
<Collection("Programa")>
Public Class DescargasTests

    Private Shared Function Centro() As DwnlMng.CentroDescargas
        Dim P As Principal = Ventana()
        Clic(P.Button3)
        Return P.CentroDescargas1
    End Function

    Private Shared Sub Limpia(Carpeta As String)
        Directory.CreateDirectory(Carpeta)
        For Each Viejo As String In Directory.GetFiles(Carpeta) : File.Delete(Viejo) : Next
    End Sub

    <Fact>
    Public Sub Canciones_CatalogoConMiniaturas_DescargaUna_YVerEnLineaLaReproduce()
        EnUI(Sub()
                 Limpia(Documentos & "/Canciones")
                 Dim C As DwnlMng.CentroDescargas = Centro()
                 Clic(Busca(Of Button)(Busca(Of Panel)(C, "PanelMenu"), "Button1"))
                 Dim Catalogo As CancionesLibDwnlMng.DescargarCanciones = Busca(Of CancionesLibDwnlMng.DescargarCanciones)(C, "DescargarCanciones1")
                 Dim Filas As FlowLayoutPanel = Busca(Of FlowLayoutPanel)(Catalogo, "FlowLayoutPanel1")
                 Assert.Equal(3, Filas.Controls.Count)
                 Assert.Equal("2. Canción dos", Busca(Of Label)(Filas, "Label_1_1").Text)
                 Assert.True(File.Exists(Datos & "/DownloadTempFiles/Canciones/sjjm_S_2.jpg"))
                 Assert.NotNull(Busca(Of PictureBox)(Filas, "PictureBox_1").BackgroundImage)

                 Clic(Busca(Of Button)(Filas, "Button_1"))
                 Dim Destino As String = Documentos & "/Canciones/sjjm_S_2_r720p.mp4"
                 Assert.True(Espera(Function() File.Exists(Destino) AndAlso Ventana().Label11.Text = "Archivo descargado"))
                 Assert.Equal(File.ReadAllBytes(Raiz & "/stubs/servidor/media/sjjm_S_2_r720p.mp4"), File.ReadAllBytes(Destino))
                 Assert.False(Busca(Of DwnlControl.DescargarArchivo)(C, "DescargarArchivo1").Visible)

                 Clic(Busca(Of Button)(Filas, "Button2_0"))
                 Assert.Equal("http://127.0.0.1:8765/media/sjjm_S_1_r720p.mp4", Reproductor().URL)
                 Clic(Busca(Of Button)(Catalogo, "Button2"))
                 Assert.True(Busca(Of Panel)(C, "PanelMenu").Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub Canciones_DescargarTodo_SoloLasQueFaltan_UnaTrasOtra()
        EnUI(Sub()
                 Limpia(Documentos & "/Canciones")
                 File.WriteAllText(Documentos & "/Canciones/sjjm_S_1_r720p.mp4", "ya estaba")
                 Dim C As DwnlMng.CentroDescargas = Centro()
                 Clic(Busca(Of Button)(Busca(Of Panel)(C, "PanelMenu"), "Button1"))
                 Dim Catalogo As CancionesLibDwnlMng.DescargarCanciones = Busca(Of CancionesLibDwnlMng.DescargarCanciones)(C, "DescargarCanciones1")
                 Clic(Busca(Of Button)(Catalogo, "Button1"))
                 Dim Varios As DwnlControl.DescargarVariosArchivos = Busca(Of DwnlControl.DescargarVariosArchivos)(C, "DescargarVariosArchivos1")
                 Assert.True(Varios.Visible)
                 Assert.True(Espera(Function() Not Varios.Visible, 30))
                 Assert.Equal("Archivo descargado", Ventana().Label11.Text)
                 Assert.Equal("ya estaba", File.ReadAllText(Documentos & "/Canciones/sjjm_S_1_r720p.mp4"))
                 Assert.True(File.Exists(Documentos & "/Canciones/sjjm_S_2_r720p.mp4"))
                 Assert.True(File.Exists(Documentos & "/Canciones/sjjm_S_3_r720p.mp4"))

                 Clic(Busca(Of Button)(Catalogo, "Button1"))
                 Assert.False(Varios.Visible)
                 Assert.Equal("Nada que descargar", Ventana().Label11.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub VariosArchivos_CancelarDetieneLaDescargaEnCurso()
        EnUI(Sub()
                 Limpia(Documentos & "/Canciones")
                 Dim C As DwnlMng.CentroDescargas = Centro()
                 Clic(Busca(Of Button)(Busca(Of Panel)(C, "PanelMenu"), "Button1"))
                 Dim Varios As DwnlControl.DescargarVariosArchivos = Busca(Of DwnlControl.DescargarVariosArchivos)(C, "DescargarVariosArchivos1")
                 Dim Direccion As Label = Busca(Of Label)(Varios, "Label2")
                 Dim Cancela As EventHandler = Sub()
                                                   If Direccion.Text.StartsWith("http") Then Clic(Busca(Of Button)(Varios, "Button2"))
                                               End Sub
                 AddHandler Direccion.TextChanged, Cancela
                 Try
                     Clic(Busca(Of Button)(Busca(Of CancionesLibDwnlMng.DescargarCanciones)(C, "DescargarCanciones1"), "Button1"))
                     Assert.True(Espera(Function() Not Varios.Visible))
                 Finally
                     RemoveHandler Direccion.TextChanged, Cancela
                 End Try
                 Espera(Function() False, 3)
                 Assert.Empty(Directory.GetFiles(Documentos & "/Canciones"))
             End Sub)
    End Sub

    <Fact>
    Public Sub Broadcasting_CatalogoDescargaUnoYVerEnLinea()
        EnUI(Sub()
                 Limpia(Documentos & "/Broadcasting")
                 Dim C As DwnlMng.CentroDescargas = Centro()
                 Clic(Busca(Of Button)(Busca(Of Panel)(C, "PanelMenu"), "Button2"))
                 Dim Catalogo As BrodcastingLibDwnlMng.DescargarBroadcasting = Busca(Of BrodcastingLibDwnlMng.DescargarBroadcasting)(C, "DescargarBroadcasting1")
                 Dim Filas As FlowLayoutPanel = Busca(Of FlowLayoutPanel)(Catalogo, "FlowLayoutPanel1")
                 Assert.Equal(2, Filas.Controls.Count)
                 Assert.StartsWith("Tamaño: 7 KB", Busca(Of Label)(Filas, "Label_2_0").Text)
                 Clic(Busca(Of Button)(Filas, "Button_1"))
                 Assert.True(Espera(Function() File.Exists(Documentos & "/Broadcasting/programa_2_r720p.mp4") AndAlso Ventana().Label11.Text = "Archivo descargado"))
                 Clic(Busca(Of Button)(Filas, "Button2_0"))
                 Assert.Equal("http://127.0.0.1:8765/media/programa_1_r720p.mp4", Reproductor().URL)
             End Sub)
    End Sub

    <Fact>
    Public Sub UnArchivo_SiYaExistePregunta_NoLoConserva_SiLoDescargaDeNuevo_CancelarNoDejaNada()
        EnUI(Sub()
                 Dim C As DwnlMng.CentroDescargas = Centro()
                 Dim Uno As DwnlControl.DescargarArchivo = Busca(Of DwnlControl.DescargarArchivo)(C, "DescargarArchivo1")
                 Dim Carpeta As String = Documentos & "/UnArchivo"
                 Limpia(Carpeta)
                 Dim Destino As String = Carpeta & "/sjjm_S_3_r720p.mp4"
                 File.WriteAllText(Destino, "copia vieja")
                 Uno.Idioma = "S"
                 Uno.Inicio()
                 Assert.Equal("El archivo ya existe", Busca(Of Label)(Uno, "Label5").Text)
                 Uno.Visible = True
                 Uno.DescargarArchivoM("http://127.0.0.1:8765/media/sjjm_S_3_r720p.mp4", Carpeta)
                 Dim Pregunta As Panel = Busca(Of Panel)(Uno, "Panel1")
                 Assert.True(Pregunta.Visible)
                 Clic(Busca(Of Button)(Uno, "Button4"))
                 Assert.False(Uno.Visible)
                 Assert.Equal("copia vieja", File.ReadAllText(Destino))

                 Uno.Visible = True
                 Uno.DescargarArchivoM("http://127.0.0.1:8765/media/sjjm_S_3_r720p.mp4", Carpeta)
                 Clic(Busca(Of Button)(Uno, "Button3"))
                 Assert.True(Espera(Function() Not Uno.Visible))
                 Assert.Equal(File.ReadAllBytes(Raiz & "/stubs/servidor/media/sjjm_S_3_r720p.mp4"), File.ReadAllBytes(Destino))
                 Assert.Equal("Puede buscarlo en <<" & Carpeta & ">>.", Ventana().Label12.Text)

                 Uno.Visible = True
                 Uno.DescargarArchivoM("http://127.0.0.1:8765/media/sjjm_S_1_r720p.mp4", Carpeta)
                 Clic(Busca(Of Button)(Uno, "Button2"))
                 Assert.True(Espera(Function() Not Uno.Visible))
                 Assert.False(File.Exists(Carpeta & "/sjjm_S_1_r720p.mp4"))
             End Sub)
    End Sub

    <Fact>
    Public Sub Catalogos_UnaMiniaturaQueNoSeDescarga_SoloSuFilaMuestraLaImagenDeError()
        Dim Catalogos As String = Path.Combine(Path.GetTempPath(), "catalogos")
        Directory.CreateDirectory(Catalogos)
        File.WriteAllText(Catalogos & "/Canciones.xml", File.ReadAllText(Raiz & "/stubs/servidor/Canciones.xml").Replace("sjjm_S_3.jpg", "no-existe.jpg").Replace("""sjjm_S_3""", """no-existe"""))
        File.WriteAllText(Catalogos & "/Broadcasting.xml", File.ReadAllText(Raiz & "/stubs/servidor/Broadcasting.xml").Replace("programa_2.jpg", "no-existe.jpg").Replace("""programa_2""", """no-existe"""))
        Dim Servidor As Process = IniciaServidor(Catalogos, 8766)
        Try
            EnUI(Sub()
                     Dim Configuracion As String = File.ReadAllText(Datos & "/Lang/S_Config.xml")
                     File.WriteAllText(Datos & "/Lang/S_Config.xml", Configuracion.Replace("8765/Canciones.xml", "8766/Canciones.xml").Replace("8765/Broadcasting.xml", "8766/Broadcasting.xml"))
                     Dim C As DwnlMng.CentroDescargas = Centro()
                     For Each Caso As Tuple(Of String, String, Integer) In {Tuple.Create("Button1", "DescargarCanciones1", 3), Tuple.Create("Button2", "DescargarBroadcasting1", 2)}
                         Clic(Busca(Of Button)(Busca(Of Panel)(C, "PanelMenu"), Caso.Item1))
                         Dim Filas As FlowLayoutPanel = Busca(Of FlowLayoutPanel)(Busca(Of UserControl)(C, Caso.Item2), "FlowLayoutPanel1")
                         Assert.Equal(Caso.Item3, Filas.Controls.Count)
                         Assert.Null(Filas.BackgroundImage)
                         Assert.NotNull(Busca(Of PictureBox)(Filas, "PictureBox_" & (Caso.Item3 - 1)).BackgroundImage)
                     Next
                 End Sub)
        Finally
            TerminaProceso(Servidor)
            EnUI(Sub() RestauraDatos())
        End Try
    End Sub

    ''' <summary>
    ''' A server of this test's own on this machine: it counts the requests it takes, answers the first
    ''' of each pair (the length) with a file that claims 3 GB and the second (the download) with a
    ''' server error. Then a target name that a folder holds.
    ''' </summary>
    <Fact>
    Public Sub UnoYVarios_UnArchivoDeMasDe2GBQueFallaAlDescargar_OQueNoSePuedeGuardar_AvisanDelError()
        Dim Escucha As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Escucha.Start()
        Dim Peticiones As Integer = 0
        Dim Atiende As New Threading.Thread(Sub()
                                                Try
                                                    Do
                                                        Using Cliente As Net.Sockets.TcpClient = Escucha.AcceptTcpClient(), Flujo As Net.Sockets.NetworkStream = Cliente.GetStream()
                                                            Dim Estado As String = If(Threading.Interlocked.Increment(Peticiones) Mod 2 = 1, "200 OK", "500 Error")
                                                            Dim Lector As New StreamReader(Flujo)
                                                            Do While Lector.ReadLine() <> "" : Loop
                                                            Dim Respuesta As Byte() = Text.Encoding.ASCII.GetBytes("HTTP/1.1 " & Estado & vbCrLf & "Content-Length: 3000000000" & vbCrLf & "Connection: close" & vbCrLf & vbCrLf & "primeros bytes")
                                                            Flujo.Write(Respuesta, 0, Respuesta.Length)
                                                        End Using
                                                    Loop
                                                Catch ex As Exception
                                                    ' The listener is stopped at the end of the test.
                                                End Try
                                            End Sub) With {.IsBackground = True}
        Atiende.Start()
        Dim Url As String = "http://127.0.0.1:" & CType(Escucha.LocalEndpoint, Net.IPEndPoint).Port & "/grande.mp4"
        Dim Fallo As String = "No se pudo descargar el archivo. Compruebe su conexión a Internet."
        Try
            EnUI(Sub()
                     Dim C As DwnlMng.CentroDescargas = Centro()
                     Dim Carpeta As String = Documentos & "/Fallos"
                     Limpia(Carpeta)
                     Dim Uno As DwnlControl.DescargarArchivo = Busca(Of DwnlControl.DescargarArchivo)(C, "DescargarArchivo1")
                     Uno.Idioma = "S"
                     Uno.Inicio()
                     Uno.Visible = True
                     Interfaz.MuestraMensaje("", "")
                     Uno.DescargarArchivoM(Url, Carpeta)
                     Assert.True(Espera(Function() Not Uno.Visible))
                     Assert.Equal(2, Peticiones)
                     Assert.Equal(Fallo, Ventana().Label12.Text)
                     Assert.False(File.Exists(Carpeta & "/grande.mp4"))

                     Dim Varios As DwnlControl.DescargarVariosArchivos = Busca(Of DwnlControl.DescargarVariosArchivos)(C, "DescargarVariosArchivos1")
                     Varios.Idioma = "S"
                     Varios.Inicio()
                     Varios.Visible = True
                     Interfaz.MuestraMensaje("", "")
                     Varios.DescargarVariosArchivosM(New List(Of String) From {Url}, Carpeta)
                     Assert.True(Espera(Function() Not Varios.Visible))
                     Assert.Equal(4, Peticiones)
                     Assert.Equal(Fallo, Ventana().Label12.Text)
                     Assert.False(File.Exists(Carpeta & "/grande.mp4"))

                     Directory.CreateDirectory(Carpeta & "/sjjm_S_1_r720p.mp4")
                     Uno.Visible = True
                     Interfaz.MuestraMensaje("", "")
                     Uno.DescargarArchivoM("http://127.0.0.1:8765/media/sjjm_S_1_r720p.mp4", Carpeta)
                     Assert.True(Espera(Function() Not Uno.Visible))
                     Assert.Equal("Error de descarga", Ventana().Label11.Text)
                     Assert.Equal("No se pudo guardar el archivo en <<" & Carpeta & ">>.", Ventana().Label12.Text)
                 End Sub)
        Finally
            Escucha.Stop()
            Atiende.Join()
        End Try
    End Sub

    <Fact>
    Public Sub SinServidor_LosCatalogosMuestranLaImagenSinConexion()
        EnUI(Sub()
                 Try
                     Dim Configuracion As String = File.ReadAllText(Datos & "/Lang/S_Config.xml")
                     File.WriteAllText(Datos & "/Lang/S_Config.xml", Configuracion.Replace("127.0.0.1:8765", "127.0.0.1:1"))
                     Dim C As DwnlMng.CentroDescargas = Centro()
                     For Each Boton As String In {"Button1", "Button2"}
                         Clic(Busca(Of Button)(Busca(Of Panel)(C, "PanelMenu"), Boton))
                     Next
                     For Each Catalogo As UserControl In {Busca(Of UserControl)(C, "DescargarCanciones1"), Busca(Of UserControl)(C, "DescargarBroadcasting1")}
                         Dim Filas As FlowLayoutPanel = Busca(Of FlowLayoutPanel)(Catalogo, "FlowLayoutPanel1")
                         Assert.Empty(Filas.Controls)
                         Assert.NotNull(Filas.BackgroundImage)
                     Next
                 Finally
                     RestauraDatos()
                 End Try
             End Sub)
    End Sub

End Class
