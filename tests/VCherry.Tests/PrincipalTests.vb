Imports System.IO
Imports Xunit
Imports VCherry

''' <summary>What the main window does, through the window as the program builds and starts it.</summary>
<Collection("Programa")>
Public Class PrincipalTests

    <Fact>
    Public Sub Inicio_RestauraPosicion_ArrancaLasPartes_YGuardaAlCerrar()
        EnUI(Sub()
                 Ventana().Close()
                 RestauraDatos()
                 File.WriteAllText(Datos & "/Settings/PrincipalPosicion.xml", "<Ventana><Posicion Width=""1000"" Height=""700"" LocX=""30"" LocY=""40"" ModoVentana=""0""/></Ventana>")
                 Dim P As Principal = Ventana()
                 Assert.Equal(New Point(30, 40), P.Location)
                 Assert.Equal("Favoritos de VCherry", Busca(Of TreeView)(P.ExploradorArchivos1, "TreeView1").Nodes(0).Text)
                 Assert.Equal("Seleccione un archivo", Busca(Of Label)(P.VistaPrevia1, "LbNombeArchivo").Text)
                 Assert.Equal("Canciones", Busca(Of Label)(P.ControlCanciones1, "Label3").Text)
                 Assert.Equal(P.ExploradorArchivos1.CarpetaCanciones, P.CentroDescargas1.CarpetaCanciones)
                 Assert.True(Multimedia().Visible)
                 P.Location = New Point(12, 14)
                 P.Close()
                 Dim Guardado As String = File.ReadAllText(Datos & "/Settings/PrincipalPosicion.xml")
                 Assert.Contains("LocX=""12"" LocY=""14""", Guardado)
                 Assert.Contains("DistanciaDivisor=", File.ReadAllText(Datos & "/Settings/VcExplCtrlConfig.xml"))
             End Sub)
    End Sub

    <Fact>
    Public Sub Posicion_UnModoDistintoDeNormalAbreMaximizada()
        EnUI(Sub()
                 Dim Archivo As String = Documentos & "/posicion.xml"
                 File.WriteAllText(Archivo, "<Ventana><Posicion Width=""500"" Height=""400"" LocX=""5"" LocY=""6"" ModoVentana=""1""/></Ventana>")
                 Dim Formulario As New Form()
                 WndPosCfg.Posicion.MueveFormularioAPosicion(Formulario, Archivo)
                 Assert.Equal(FormWindowState.Maximized, Formulario.WindowState)
             End Sub)
    End Sub

    <Fact>
    Public Sub Explorador_ListaPorGrupos_CargaLaRutaConEnter_YGuardaLaVista()
        EnUI(Sub()
                 Dim P As Principal = Ventana()
                 Dim E As VcExplCtrl.ExploradorArchivos = P.ExploradorArchivos1
                 Dim Arbol As TreeView = Busca(Of TreeView)(E, "TreeView1")
                 Dim Lista As ListView = Busca(Of ListView)(E, "ListaMultimedia")
                 Dim Semana As TreeNode = Arbol.Nodes(0).Nodes(1).Nodes(0)
                 Assert.Equal("Esta semana", Semana.Text)
                 For Each Viejo As String In Directory.GetFiles(E.EstaSemana) : File.Delete(Viejo) : Next
                 File.Copy(Raiz & "/stubs/servidor/media/sjjm_S_1_r720p.mp4", E.EstaSemana & "/video.mp4")
                 File.Copy(Datos & "/Images/Imagen.png", E.EstaSemana & "/foto.png")
                 File.WriteAllText(E.EstaSemana & "/datos.xyz", "x")
                 Dispara(Arbol, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(Semana, MouseButtons.Left, 1, 0, 0))
                 Assert.Equal(3, Lista.Items.Count)
                 Dim Video As ListViewItem = Lista.Items.Cast(Of ListViewItem).First(Function(I) I.Text = "video")
                 Assert.Equal(E.EstaSemana & "/video.mp4", Video.SubItems(4).Text)
                 Assert.Same(Lista.Groups(1), Video.Group)
                 Assert.Same(Lista.Groups(2), Lista.Items.Cast(Of ListViewItem).First(Function(I) I.Text = "foto").Group)
                 Assert.Same(Lista.Groups(6), Lista.Items.Cast(Of ListViewItem).First(Function(I) I.Text = "datos").Group)
                 Assert.True(Lista.LargeImageList.Images.ContainsKey(E.EstaSemana & "/foto.png"))

                 Dim Ruta As TextBox = Busca(Of TextBox)(E, "TextBox1")
                 Ruta.Text = Datos & "/Lang"
                 Tecla(Ruta, Keys.Enter)
                 Assert.Equal(Datos & "/Lang", E.RutaActual)
                 Ruta.Text = Datos & "/NoExiste"
                 Tecla(Ruta, Keys.Enter)
                 Assert.Equal("Directorio no valido", P.Label11.Text)
                 Assert.Equal(Datos & "/Lang", E.RutaActual)

                 Busca(Of ComboBox)(E, "ComboBox4").SelectedIndex = 3
                 Assert.Equal(View.List, Lista.View)
                 E.GuardaConfiguraciones()
                 Assert.Contains("Vista=""3""", File.ReadAllText(Datos & "/Settings/VcExplCtrlConfig.xml"))
             End Sub)
    End Sub

    <Fact>
    Public Sub Explorador_CuadriculaDeCanciones_UnBotonPorVideo_YSuClicLoMuestraEnLaVistaPrevia()
        EnUI(Sub()
                 Dim P As Principal = Ventana()
                 For Each Viejo As String In Directory.GetFiles(Documentos & "/Canciones") : File.Delete(Viejo) : Next
                 CopiaCancion(1)
                 CopiaCancion(3)
                 Dim Arbol As TreeView = Busca(Of TreeView)(P.ExploradorArchivos1, "TreeView1")
                 Dispara(Arbol, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(Arbol.Nodes(0).Nodes(0), MouseButtons.Left, 1, 0, 0))
                 Dim Cuadricula As FlowLayoutPanel = Busca(Of FlowLayoutPanel)(P.ExploradorArchivos1, "FlowLayoutPanel1")
                 Assert.Equal({"BT_mp4_1", "BT_mp4_3"}, Cuadricula.Controls.Cast(Of Control).Select(Function(B) B.Name).ToArray())
                 Clic(Cuadricula.Controls(1))
                 Assert.Equal(Documentos & "/Canciones/sjjm_S_3_r720p.mp4", P.VistaPrevia1.ArchivoActual)
             End Sub)
    End Sub

    <Fact>
    Public Sub VistaPrevia_UnaPortadaPorTipo_YMostrarLoReproduce()
        EnUI(Sub()
                 Dim P As Principal = Ventana()
                 Dim V As VCcomMArchPrew.VistaPrevia = P.VistaPrevia1
                 Dim Nombre As Label = Busca(Of Label)(V, "LbNombeArchivo")
                 Dim Mostrar As Button = Busca(Of Button)(V, "Button10")
                 Dim Carpeta As String = Documentos & "/Vista"
                 Directory.CreateDirectory(Carpeta)
                 File.Copy(Raiz & "/tests/VCherry.Tests/Datos/cancion.mp3", Carpeta & "/cancion.mp3", True)
                 File.Copy(Datos & "/Images/Imagen.png", Carpeta & "/foto.png", True)
                 File.WriteAllText(Carpeta & "/nota.txt", "Texto de la nota")
                 File.WriteAllText(Carpeta & "/diapositivas.ppvc", "<VCherry><Diapositiva_0 Titulo=""Uno"" Texto=""Hola"" TemaColorR=""10"" TemaColorG=""20"" TemaColorB=""30""/></VCherry>")
                 File.WriteAllText(Carpeta & "/roto.ppvc", "<VCherry><Diapositiva_0 TemaColorR=""rojo""/></VCherry>")
                 File.WriteAllText(Carpeta & "/otro.xyz", "x")
                 For Each Archivo As String In {"cancion.mp3", "foto.png", "nota.txt", "diapositivas.ppvc"}
                     V.MostarInfoArchivo(Carpeta & "/" & Archivo)
                     Assert.Equal(Archivo, Nombre.Text)
                     Assert.True(Mostrar.Enabled)
                     Assert.NotNull(Busca(Of PictureBox)(V, "PictureBox2").BackgroundImage)
                 Next
                 V.MostarInfoArchivo(Carpeta & "/roto.ppvc")
                 Assert.Equal("Error al leer el archivo [roto.ppvc]", Nombre.Text)
                 V.MostarInfoArchivo(Carpeta & "/otro.xyz")
                 Assert.Equal("Archivo no soportado [otro.xyz]", Nombre.Text)
                 Assert.False(Mostrar.Enabled)

                 CopiaCancion(2)
                 V.MostarInfoArchivo(Documentos & "/Canciones/sjjm_S_2_r720p.mp4")
                 Clic(Mostrar)
                 Assert.Equal(Documentos & "/Canciones/sjjm_S_2_r720p.mp4", Reproductor().URL)
                 Assert.True(Reproductor().Visible)
                 Assert.Equal(3, Reproductor().playState)
             End Sub)
    End Sub

    <Fact>
    Public Sub SegundaPantalla_Video_PausaSigueBuscaVolumenYDetiene()
        EnUI(Sub()
                 Dim P As Principal = Ventana()
                 Dim M As SndScrVry.ControlMultimedia = P.ControlMultimedia1
                 CopiaCancion(1)
                 M.MostrarMultimedia(Documentos & "/Canciones/sjjm_S_1_r720p.mp4")
                 Dim Reproducir As Button = Busca(Of Button)(M, "Button2")
                 Clic(Reproducir)
                 Assert.Equal(2, Reproductor().playState)
                 Clic(Reproducir)
                 Assert.Equal(3, Reproductor().playState)
                 Dim Barra As MetroFramework.Controls.MetroTrackBar = Busca(Of MetroFramework.Controls.MetroTrackBar)(M, "MetroTrackBar1")
                 Assert.True(Espera(Function() Barra.Maximum = 3))
                 Dispara(Barra, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, Barra.Width - 3, 5, 0))
                 Assert.StartsWith("Mover a: 00:00:03", Busca(Of Label)(M, "Label1").Text)
                 Dispara(Barra, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, Barra.Width - 3, 5, 0))
                 Assert.Equal(3.0, Reproductor().Ctlcontrols.currentPosition, 1)
                 Dim Volumen As MetroFramework.Controls.MetroTrackBar = Busca(Of MetroFramework.Controls.MetroTrackBar)(M, "MetroTrackBar2")
                 Dispara(Volumen, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 3, 5, 0))
                 Assert.Equal(0, Reproductor().settings.volume)
                 Assert.Equal("Volumen: 0", Busca(Of Label)(M, "Label2").Text)
                 Clic(Busca(Of Button)(M, "Button3"))
                 Assert.False(Reproductor().Visible)
                 Assert.Equal(1, Reproductor().playState)
             End Sub)
    End Sub

    <Fact>
    Public Sub SegundaPantalla_AudioConYSinFondo_ImagenConBordesOcultos_IdentificaYOcultaTodo()
        EnUI(Sub()
                 Dim P As Principal = Ventana()
                 Dim M As SndScrVry.ControlMultimedia = P.ControlMultimedia1
                 Dim Audio As String = Documentos & "/cancion.mp3"
                 File.Copy(Raiz & "/tests/VCherry.Tests/Datos/cancion.mp3", Audio, True)
                 M.MostrarTextoAno = False
                 M.FondoAudio = True
                 M.MostrarMultimedia(Audio)
                 Assert.NotNull(Multimedia().BackgroundImage)
                 Assert.Equal(Audio, Reproductor().URL)
                 M.FondoAudio = False
                 M.MostrarMultimedia(Audio)
                 Assert.Null(Multimedia().BackgroundImage)

                 Dim Imagen As String = Documentos & "/borde.png"
                 Using Dibujo As New Bitmap(20, 20)
                     Dibujo.SetPixel(0, 0, Color.FromArgb(255, 10, 200, 30))
                     Dibujo.Save(Imagen, Imaging.ImageFormat.Png)
                 End Using
                 M.OcultarBordesEnImagen = True
                 M.ModoImagen = 3
                 M.MostrarMultimedia(Imagen)
                 Assert.Equal(Color.FromArgb(255, 10, 200, 30).ToArgb(), Multimedia().BackColor.ToArgb())
                 Assert.Equal(ImageLayout.Stretch, Multimedia().BackgroundImageLayout)
                 Assert.NotNull(Multimedia().BackgroundImage)

                 Clic(P.Button9)
                 Assert.True(Busca(Of Panel)(Multimedia(), "PanelMonitor").Visible)
                 Clic(Busca(Of Button)(P.VistaPrevia1, "Button1"))
                 Assert.Null(Multimedia().BackgroundImage)
                 M.MostrarMultimedia(Documentos & "/no-existe.mp4")
                 Assert.Equal("Archivo no encontrado", P.Label11.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub MusicaAmbiente_ListaAlAzarDeLosVideosDeCanciones()
        EnUI(Sub()
                 Dim P As Principal = Ventana()
                 For Each Viejo As String In Directory.GetFiles(Documentos & "/Canciones") : File.Delete(Viejo) : Next
                 Clic(Busca(Of Button)(P.ExploradorArchivos1, "Button3"))
                 Assert.Equal("Lista de Repoducción", P.Label11.Text)
                 CopiaCancion(1)
                 CopiaCancion(2)
                 File.Copy(Raiz & "/tests/VCherry.Tests/Datos/cancion.mp3", Documentos & "/Canciones/sjjm_S_2.mp3", True)
                 Clic(Busca(Of Button)(P.ExploradorArchivos1, "Button3"))
                 Dim Lista As WMPLib.IWMPPlaylist = Reproductor().currentPlaylist
                 Assert.Equal(2, Lista.count)
                 Assert.All(Enumerable.Range(0, 2), Sub(I) Assert.EndsWith("_r720p.mp4", Lista.Item(I).sourceURL))
                 Assert.Equal(3, Reproductor().playState)
                 Assert.True(Espera(Function() Reproductor().URL <> Lista.Item(0).sourceURL OrElse Reproductor().Ctlcontrols.currentPosition < 2.5 AndAlso Reproductor().Ctlcontrols.currentPosition > 0.2, 6))
             End Sub)
    End Sub

    <Fact>
    Public Sub ListasDeCanciones_InicioIntermedioYFinal_SinSeleccionAvisa()
        EnUI(Sub()
                 Dim P As Principal = Ventana()
                 CopiaCancion(1)
                 File.Copy(Raiz & "/tests/VCherry.Tests/Datos/cancion.mp3", Documentos & "/Canciones/sjjm_S_2.mp3", True)
                 Dim C As VCcomMArchPrew.ControlCanciones = P.ControlCanciones1
                 Clic(Busca(Of Button)(P.VistaPrevia1, "Button3"))
                 Assert.True(C.Visible)
                 Clic(Busca(Of Button)(C, "Button11"))
                 Dim Inicio As ComboBox = Busca(Of ComboBox)(C, "ComboBox1")
                 Assert.Contains("1. Canción uno", Inicio.Items.Cast(Of String))
                 Assert.Contains("Audio [2. Canción dos]", Inicio.Items.Cast(Of String))
                 Inicio.SelectedItem = "Audio [2. Canción dos]"
                 Clic(Busca(Of Button)(C, "Button9"))
                 Assert.Equal(Documentos & "/Canciones/sjjm_S_2.mp3", Reproductor().URL)
                 Busca(Of ComboBox)(C, "ComboBox3").SelectedItem = "1. Canción uno"
                 Clic(Busca(Of Button)(C, "Button7"))
                 Assert.Equal(Documentos & "/Canciones/sjjm_S_1_r720p.mp4", Reproductor().URL)
                 Busca(Of ComboBox)(C, "ComboBox2").SelectedIndex = -1
                 Clic(Busca(Of Button)(C, "Button8"))
                 Assert.Equal("Ninguna canción seleccionada", P.Label11.Text)
                 Clic(Busca(Of Button)(C, "Button1"))
                 Assert.True(P.VistaPrevia1.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub Monitores_ElegirMuestraYResalta_LosQueFaltanQuedanDesactivados()
        EnUI(Sub()
                 Dim P As Principal = Ventana()
                 Assert.Equal(2, Screen.AllScreens.Length)
                 Assert.True(P.Op2.Enabled)
                 Assert.False(P.Op3.Enabled)
                 Assert.Equal("Desconectado", P.Lb4.Text)
                 Assert.NotNull(P.Pn3.BackgroundImage)
                 Clic(P.Op2)
                 Assert.True(P.ControlMultimedia1.Mostrar)
                 Assert.Equal(1, P.ControlMultimedia1.IDMonitor)
                 Assert.Equal(1.0, Multimedia().Opacity)
                 Assert.NotNull(P.Button6.BackgroundImage)
                 Assert.Null(P.Button4.BackgroundImage)
                 Clic(P.Button8)
                 Assert.Equal("Monitor no disponible", P.Label11.Text)
                 Assert.Equal(0, P.ControlMultimedia1.IDMonitor)
                 Assert.NotNull(P.Button5.BackgroundImage)
                 Clic(P.Op0)
                 Assert.False(P.ControlMultimedia1.Mostrar)
                 Assert.Equal(0.0, Multimedia().Opacity)
                 Assert.NotNull(P.Button4.BackgroundImage)
                 Assert.Null(P.Button5.BackgroundImage)
                 Clic(P.Button6)
                 Clic(P.Button10)
                 Assert.True(P.Op2.Checked)
                 Clic(P.Button4)
             End Sub)
    End Sub

    <Fact>
    Public Sub OpcionesDePantalla_CambianLaSegundaPantalla_YSobrevivenAlReinicio()
        EnUI(Sub()
                 Dim P As Principal = Ventana()
                 Dim FondoAudio As Boolean = P.CheckBox1.Checked
                 Clic(P.CheckBox1)
                 Assert.Equal(Not FondoAudio, P.ControlMultimedia1.FondoAudio)
                 Clic(P.RadioButton3)
                 Assert.Equal(2, P.ControlMultimedia1.ModoImagen)
                 Assert.Equal(ImageLayout.Center, Multimedia().BackgroundImageLayout)
                 If P.CheckBox3.Checked Then Clic(P.CheckBox3)
                 Clic(P.CheckBox3)
                 Assert.True(P.ControlMultimedia1.MostrarTextoAno)
                 Assert.NotNull(Multimedia().BackgroundImage)
                 Clic(P.CheckBox3)
                 P.Close()
                 Assert.Contains("ModoImagen=""2""", File.ReadAllText(Datos & "/Settings/SndScrVryConfig.xml"))
                 P = Ventana()
                 Assert.Equal(Not FondoAudio, P.CheckBox1.Checked)
                 Assert.True(P.RadioButton3.Checked)
             End Sub)
    End Sub

    <Fact>
    Public Sub TextoDelAno_LaImagenElegidaSeCopiaYSeMuestra_SinEleccionAvisa()
        EnUI(Sub()
                 Dim P As Principal = Ventana()
                 AlAbrirseDialogo(Function(F) Not TypeOf F Is Principal AndAlso Not TypeOf F Is SndScrVry.FormMultimedia,
                                  Sub(F)
                                      P.OpenFileDialog1.FileName = Datos & "/Images/Imagen.png"
                                      F.Close()
                                  End Sub)
                 Clic(P.Button12)
                 Assert.StartsWith("C:/MelraTix/VCherry/ImagenTexto/", P.ControlMultimedia1.RutaTextoAno)
                 Assert.True(File.Exists(P.ControlMultimedia1.RutaTextoAno))
                 Assert.NotNull(P.Panel17.BackgroundImage)
                 AlAbrirseDialogo(Function(F) Not TypeOf F Is Principal AndAlso Not TypeOf F Is SndScrVry.FormMultimedia, Sub(F) F.Close())
                 Clic(P.Button12)
                 Assert.Equal("No se seleccionó ningún archivo o el archivo no existe", P.Label12.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub ColorDelTema_MuestraBarraYNumero_RecoloreanCadaParte()
        EnUI(Sub()
                 Dim P As Principal = Ventana()
                 Dim Comprueba As Action(Of Color) = Sub(Esperado)
                                                          Assert.Equal(Esperado.ToArgb(), Globales.ColorTema.ToArgb())
                                                          Assert.Equal(Esperado.ToArgb(), Busca(Of Button)(P.ExploradorArchivos1, "Button1").BackColor.ToArgb())
                                                          Assert.Equal(Esperado.ToArgb(), P.VistaPrevia1.ColorTema.ToArgb())
                                                          Assert.Equal(Esperado.ToArgb(), P.ControlCanciones1.ColorTema.ToArgb())
                                                          Assert.Equal(Esperado.ToArgb(), P.ControlMultimedia1.BackColor.ToArgb())
                                                          Assert.Equal(Esperado.ToArgb(), P.CentroDescargas1.ColorTema.ToArgb())
                                                          Assert.Equal(Esperado.ToArgb(), P.Panel2.BackColor.ToArgb())
                                                      End Sub
                 Clic(P.Panel12)
                 Comprueba(P.Panel12.BackColor)
                 Dispara(P.MetroTrackBar1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 3, 5, 0))
                 Assert.Equal(0D, P.NumericUpDown1.Value)
                 Dispara(P.MetroTrackBar1, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 3, 5, 0))
                 Comprueba(Color.FromArgb(0, P.Panel12.BackColor.G, P.Panel12.BackColor.B))
                 P.NumericUpDown3.Value = 7
                 Tecla(P.NumericUpDown3, Keys.Enter)
                 Comprueba(Color.FromArgb(0, P.Panel12.BackColor.G, 7))
                 Assert.Equal(7, P.MetroTrackBar3.Value)
             End Sub)
    End Sub

    <Fact>
    Public Sub Actualizacion_UnaVersionMayorSeAnuncia_IgualONingunServidorNo()
        Dim Publicada As String = Path.Combine(Path.GetTempPath(), "publicada")
        Directory.CreateDirectory(Publicada)
        Dim Servidor As Process = IniciaServidor(Publicada, 8766)
        Try
            For Each Caso As String In {"1", "sin servidor", "2"}
                EnUI(Sub()
                         RestauraDatos()
                         File.WriteAllText(Publicada & "/Version.txt", Caso)
                         Dim Configuracion As String = File.ReadAllText(Datos & "/Lang/S_Config.xml")
                         File.WriteAllText(Datos & "/Lang/S_Config.xml", Configuracion.Replace("8765/Version.txt", If(Caso = "sin servidor", "1/Version.txt", "8766/Version.txt")))
                         Globales.ActualizacionDisponible = False
                         Dim Anterior As Principal = Ventana()
                         Anterior.Close()
                         Dim P As Principal = Ventana()
                         Dim Anunciada As Boolean = Espera(Function() P.Label11.Text = "Actualización disponible", 3)
                         Assert.Equal(Caso = "2", Anunciada)
                     End Sub)
            Next
        Finally
            TerminaProceso(Servidor)
            EnUI(Sub() RestauraDatos())
        End Try
    End Sub

    ''' <summary>
    ''' The update action ends the program (End), so it runs in a program of its own on an X server of
    ''' its own, started as the README starts it and clicked through with xdotool. Every step waits
    ''' for what it needs: the X server, the start-up done (the usage time counts), the button shown.
    ''' </summary>
    <Fact>
    Public Sub Actualizar_IniciaElActualizadorQueNombraVersionIni_YCierraElPrograma()
        RestauraDatos()
        Dim Registro As String = Datos & "/Updates/2/UpdateApp.log"
        File.Delete(Registro)
        Dim Pantalla As String = ":" & (200 + Process.GetCurrentProcess().Id Mod 500)
        Dim Servidor As Process = Process.Start("Xvfb", Pantalla & " -noreset -screen 0 1280x800x24")
        Dim Programa As Process = Nothing
        Dim Xdotool As Func(Of String, String()) = Function(Orden)
                                                       Dim Llamada As New ProcessStartInfo("xdotool", Orden) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
                                                       Llamada.EnvironmentVariables("DISPLAY") = Pantalla
                                                       Dim Salida As Process = Process.Start(Llamada)
                                                       Dim Texto As String = Salida.StandardOutput.ReadToEnd()
                                                       Salida.StandardError.ReadToEnd()
                                                       Salida.WaitForExit()
                                                       Return Texto.Split({ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
                                                   End Function
        Dim Hasta As Func(Of Func(Of Boolean), Boolean) = Function(Condicion)
                                                              Dim Limite As DateTime = DateTime.Now.AddSeconds(30)
                                                              Do Until Condicion() OrElse DateTime.Now > Limite
                                                                  Threading.Thread.Sleep(200)
                                                              Loop
                                                              Return Condicion()
                                                          End Function
        Dim VentanaPrincipal As String = Nothing
        ' The second screen, hidden at start-up, lies over the main window: it is raised before each click.
        Dim Pulsa As Action(Of String) = Sub(Nombre)
                                             Dim Busqueda As String = "search --onlyvisible --name ""^" & Nombre & "$"""
                                             Assert.True(Hasta(Function() Xdotool(Busqueda).Length > 0))
                                             Xdotool("windowraise " & VentanaPrincipal)
                                             Xdotool("mousemove --window " & Xdotool(Busqueda)(0) & " 10 10 click 1")
                                         End Sub
        Try
            Assert.True(Hasta(Function() Xdotool("getdisplaygeometry").Length > 0))
            Dim Inicio As New ProcessStartInfo("mono", """" & Raiz & "/src/VCherry/bin/Debug/VCherry.exe""") With {.UseShellExecute = False, .WorkingDirectory = Trabajo}
            Inicio.EnvironmentVariables("DISPLAY") = Pantalla
            Programa = Process.Start(Inicio)
            Assert.True(Hasta(Function() Xdotool("search --onlyvisible --name ""^00:00:0[1-9]$""").Length > 0))
            ' The main window is the first window that the program creates.
            VentanaPrincipal = Xdotool("search --maxdepth 1 --name ""^VCherry$""").Min(Function(Id) CLng(Id)).ToString()
            Pulsa("Descargas")
            Pulsa("Actualizar VCherry")
            Assert.True(Programa.WaitForExit(15000))
            Assert.True(Hasta(Function() File.Exists(Registro)))
        Finally
            If Programa IsNot Nothing AndAlso Not Programa.HasExited Then
                Programa.Kill()
                Programa.WaitForExit()
            End If
            ' Ending the X server also ends the updater that runs on it.
            TerminaProceso(Servidor)
        End Try
    End Sub

    <Fact>
    Public Sub ImportarCanciones_LosArchivosElegidosLleganALaCarpetaYSeListan_SinEleccionNoCopia()
        EnUI(Sub()
                 Dim P As Principal = Ventana()
                 Dim Origen As String = Documentos & "/Importar"
                 Directory.CreateDirectory(Origen)
                 File.Copy(Raiz & "/stubs/servidor/media/sjjm_S_1_r720p.mp4", Origen & "/sjjm_S_4_r720p.mp4", True)
                 File.Copy(Raiz & "/tests/VCherry.Tests/Datos/cancion.mp3", Origen & "/sjjm_S_5.mp3", True)
                 For Each Viejo As String In Directory.GetFiles(Documentos & "/Canciones") : File.Delete(Viejo) : Next
                 AlAbrirseDialogo(Function(F) TypeOf F Is Form2,
                                  Sub(F)
                                      P.ExploradorArchivos1.Tag = Form2Ventana(F).DirectorioCanciones
                                      Form2Ventana(F).ListBox1.Items.AddRange(Directory.GetFiles(Origen))
                                      Clic(Form2Ventana(F).Button1)
                                  End Sub)
                 Clic(Busca(Of Button)(P.ExploradorArchivos1, "Button2"))
                 Assert.Equal(P.ExploradorArchivos1.CarpetaCanciones, P.ExploradorArchivos1.Tag)
                 Assert.True(File.Exists(Documentos & "/Canciones/sjjm_S_4_r720p.mp4"))
                 Assert.True(File.Exists(Documentos & "/Canciones/sjjm_S_5.mp3"))
                 Assert.Contains("Se copiaron 2 archivos", P.Label12.Text)
                 Clic(Busca(Of Button)(P.ExploradorArchivos1, "Button5"))
                 Assert.NotNull(Busca(Of FlowLayoutPanel)(P.ExploradorArchivos1, "FlowLayoutPanel1").Controls("BT_mp4_4"))
                 Clic(Busca(Of Button)(P.ControlCanciones1, "Button11"))
                 Dim Lista As ComboBox = Busca(Of ComboBox)(P.ControlCanciones1, "ComboBox1")
                 Assert.Equal({"4. Canción cuatro", "Audio [5. Canción cinco]"}, Lista.Items.Cast(Of String).ToArray())

                 AlAbrirseDialogo(Function(F) TypeOf F Is Form2, Sub(F) Clic(Form2Ventana(F).Button1))
                 Clic(Busca(Of Button)(P.ExploradorArchivos1, "Button2"))
                 Assert.Equal(2, Directory.GetFiles(Documentos & "/Canciones").Length)
                 Assert.StartsWith("No se seleccionó ninguna canción", P.Label12.Text)
             End Sub)
    End Sub

    Private Shared Function Form2Ventana(F As Form) As Form2
        Return CType(F, Form2)
    End Function

    <Fact>
    Public Sub TiempoDeUso_CuentaSegundosEnHorasMinutosYSegundos()
        EnUI(Sub()
                 Dim P As Principal = Ventana()
                 Globales.TiempoEnUsoApp = 3723
                 Assert.True(Espera(Function() P.Label27.Text = "01:02:05", 3))
             End Sub)
    End Sub

    <Fact>
    Public Sub Mensajes_SeMuestranYSeOcultanTrasUnTiempo()
        EnUI(Sub()
                 Dim P As Principal = Ventana()
                 Interfaz.MuestraMensaje("Título", "Texto del mensaje")
                 Assert.True(P.Panel4.Visible)
                 Assert.Equal("Título", P.Label11.Text)
                 Assert.Equal("Texto del mensaje", P.Label12.Text)
                 Assert.True(Espera(Function() Not P.Panel4.Visible, 8))
             End Sub)
    End Sub

End Class
