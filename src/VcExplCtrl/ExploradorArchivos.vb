Imports System.IO
Imports System.ComponentModel
Imports System.Globalization
Imports System.Xml
Imports MetroFramework

Public Class ExploradorArchivos
    ''' <summary>
    ''' Line break used when writing the configuration XML.
    ''' </summary>
    Public SLT As String = vbCrLf
    Public Vista As Integer
    Public DistanciaDivisor As Integer
    'Rutas usadas por la aplicación
    Public CarpetaCanciones As String
    Public CarpetaMultimedia As String
    Public CarpetaBroadcasting As String
    Public ArchivosEnCarpeta As New List(Of String)
    Public RutaActual As String
    Public ArchivoSeleccionado As String
    'Colores de la interfaz
    Private RGBColor_COLOR As Color
    'Rutas semanas
    Public EstaSemana As String
    Public ProximaSemana As String
    Private Numero As New List(Of String)
#Region "Eventos"
    Event MostrarMensaje(Titulo As String, Mensaje As String)
    Event ErrorFatal()
    Event EventoSeleccion(Archivo As String)
    Event EventoReproducir(Archivo As String)
    Event ImportarCanciones()
    Event MusicaAmbiente()
#End Region
    ''' <summary>
    ''' Must run before the tree or the list is used. The configuration is loaded first. The week
    ''' folders are set before the tree is built, because the Multimedia node shows only folders
    ''' equal to EstaSemana or ProximaSemana. The order of the image adds below fixes the fallback
    ''' indexes used by MetodoDeCargaDeArchivos: 0 music, 1 document, 2 video, 3 image, 4 system
    ''' file, 5 text. Large keeps the same order.
    ''' </summary>
    Sub Inicio()
        FlowLayoutPanel1.Visible = False
        ListaMultimedia.Visible = True
        Label1.Text = "Seleccione un archivo"
        ListaMultimedia.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/Bienvenida.png")
        Small.Images.Add(Image.FromFile("C:/MelraTix/VCherry/Images/IconMusic.png"), Color.Transparent)
        Small.Images.Add(Image.FromFile("C:/MelraTix/VCherry/Images/IconDocument.png"), Color.Transparent)
        Small.Images.Add(Image.FromFile("C:/MelraTix/VCherry/Images/IconVideo.png"), Color.Transparent)
        Small.Images.Add(Image.FromFile("C:/MelraTix/VCherry/Images/IconImage.png"), Color.Transparent)
        Small.Images.Add(Image.FromFile("C:/MelraTix/VCherry/Images/IconSystemFile.png"), Color.Transparent)
        Small.Images.Add(Image.FromFile("C:/MelraTix/VCherry/Images/IconTxt.png"), Color.Transparent)
        Large.Images.Add(Image.FromFile("C:/MelraTix/VCherry/Images/LargeIconMusic.png"), Color.Transparent)
        Large.Images.Add(Image.FromFile("C:/MelraTix/VCherry/Images/LargeIconDocument.png"), Color.Transparent)
        Large.Images.Add(Image.FromFile("C:/MelraTix/VCherry/Images/LargeIconVideo.png"), Color.Transparent)
        Large.Images.Add(Image.FromFile("C:/MelraTix/VCherry/Images/LargeIconImage.png"), Color.Transparent)
        Large.Images.Add(Image.FromFile("C:/MelraTix/VCherry/Images/LargeIconSystemFile.png"), Color.Transparent)
        Large.Images.Add(Image.FromFile("C:/MelraTix/VCherry/Images/LargeIconTxt.png"), Color.Transparent)
        IconoCarpeta.Images.Add(Image.FromFile("C:/MelraTix/VCherry/Images/IconoCarpeta.png"))
        ItemRepMost.Enabled = False
        ItemAbrAppPre.Enabled = False
        TextBox1.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        TextBox1.AutoCompleteSource = AutoCompleteSource.FileSystem
        '--------CARGAMOS LA CONFIGURACION-----------
        CargaConfiguraciones()
        '----------Definimos las rutas y los directorios---------
        CarpetaCanciones = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "/VCherry/Canciones"
        CarpetaMultimedia = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "/VCherry/Multimedia"
        CarpetaBroadcasting = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "/VCherry/Broadcasting"
        My.Computer.FileSystem.CreateDirectory(CarpetaCanciones)
        My.Computer.FileSystem.CreateDirectory(CarpetaMultimedia)
        My.Computer.FileSystem.CreateDirectory(CarpetaBroadcasting)
        '--------Verificamos que exista el directorio (esta semana)----------
        Dim semanaActual() As String = {"CONTROL", "Enero", "Febrero", "Marzo", "Abril", "Mayo", "Junio", "Julio", "Agosto", "Septiembre", "Octubre", "Noviembre", "Diciembre"}
        Dim ruta As String = ""
        Try
            'Crear la ruta de la semana actual
            Dim StartWeek As DateTime = Now
            Dim StartOfWeek As DateTime = GetFirstDayOfWeek(StartWeek)
            Dim EndOfWeek As DateTime = GetLastDayOfWeek(StartWeek)
            ' The split expects three parts: day, month and year, without leading zeros. Index 1
            ' is the month number and index 2 the year.
            Dim CalendarioS() As String = Format(StartOfWeek, "d/M/yyyy").Split("/"c)
            Dim CalendarioE() As String = Format(EndOfWeek, "d/M/yyyy").Split("/"c)

            'Dial del formato de la ruta
            'Deso de del msismo ano y el mimo mes (iguales)
            If CalendarioS(2) = CalendarioE(2) Then
                If CalendarioS(1) = CalendarioE(1) Then
                    ruta = CarpetaMultimedia & "/Semana del " &
                           CalendarioS(0) & " al " &
                           CalendarioE(0) & " de " &
                           semanaActual(CInt(CalendarioS(1))) & " del " &
                           CalendarioS(2)
                Else
                    ruta = CarpetaMultimedia & "/Semana del " &
                           CalendarioS(0) & " de " &
                           semanaActual(CInt(CalendarioS(1))) & " al " &
                           CalendarioE(0) & " de " &
                           semanaActual(CInt(CalendarioE(1))) & " del " &
                           CalendarioS(2)
                End If
            Else
                ruta = CarpetaMultimedia & "/Semana del " &
                       CalendarioS(0) & " de " &
                       semanaActual(CInt(CalendarioS(1))) & " del " &
                       CalendarioS(2) & " al " &
                       CalendarioE(0) & " de " &
                       semanaActual(CInt(CalendarioE(1))) & " del " &
                       CalendarioE(2)
            End If
            My.Computer.FileSystem.CreateDirectory(ruta)
            EstaSemana = ruta
        Catch ex As Exception
            MsgBox("Error al crear la carpeta " & ruta & ". VCherry no puede continuar y debe cerrarse.", MsgBoxStyle.Critical, "ERROR_CREAR_CARPETA")
            ' Execution goes on after the event is raised, so the next-week folder and the tree
            ' are still built.
            RaiseEvent ErrorFatal()
        End Try
        '--------Verificamos que exista el directorio (proxima semana)----------
        Dim FechaProxSemana As Date = Now.Add(New TimeSpan(7, 0, 0, 0))
        Try
            'Crear la ruta de la próxima semana
            Dim StartWeek As DateTime = FechaProxSemana
            Dim StartOfWeek As DateTime = GetFirstDayOfWeek(StartWeek)
            Dim EndOfWeek As DateTime = GetLastDayOfWeek(StartWeek)
            Dim CalendarioS() As String = Format(StartOfWeek, "d/M/yyyy").Split("/"c)
            Dim CalendarioE() As String = Format(EndOfWeek, "d/M/yyyy").Split("/"c)
            'Dial del formato de la ruta
            If CalendarioS(2) = CalendarioE(2) Then
                If CalendarioS(1) = CalendarioE(1) Then
                    ruta = CarpetaMultimedia & "/Semana del " &
                           CalendarioS(0) & " al " &
                           CalendarioE(0) & " de " &
                           semanaActual(CInt(CalendarioS(1))) & " del " &
                           CalendarioS(2)
                Else
                    ruta = CarpetaMultimedia & "/Semana del " &
                           CalendarioS(0) & " de " &
                           semanaActual(CInt(CalendarioS(1))) & " al " &
                           CalendarioE(0) & " de " &
                           semanaActual(CInt(CalendarioE(1))) & " del " &
                           CalendarioS(2)
                End If
            Else
                ruta = CarpetaMultimedia & "/Semana del " &
                       CalendarioS(0) & " de " &
                       semanaActual(CInt(CalendarioS(1))) & " del " &
                       CalendarioS(2) & " al " &
                       CalendarioE(0) & " de " &
                       semanaActual(CInt(CalendarioE(1))) & " del " &
                       CalendarioE(2)
            End If
            My.Computer.FileSystem.CreateDirectory(ruta)
            ProximaSemana = ruta
        Catch ex As Exception
            MsgBox("Error al crear la carpeta " & ruta & ". VCherry no puede continuar y debe cerrarse.", MsgBoxStyle.Critical, "ERROR_CREAR_CARPETA")
            RaiseEvent ErrorFatal()
        End Try
        '----Carga el directorio en el TreeView principal---------
        CargaDirectorioEnTreeView()
    End Sub
    'Metodo para cambiar todos los colores
    Public Sub CambiaColor(ByVal RGBColor As Color)
        Button5.BackColor = RGBColor
        Button4.BackColor = RGBColor
        Button3.BackColor = RGBColor
        Button2.BackColor = RGBColor
        Button1.BackColor = RGBColor
        RGBColor_COLOR = RGBColor
    End Sub
    'Metodo para cargar las configuraciones
    Sub CargaConfiguraciones()
        'LECTURA DEL ARCHIVO XML
        Dim xmlDOC As New XmlDocument
        ' With no resolver, external DTDs and entities are not fetched while loading.
        xmlDOC.XmlResolver = Nothing
        xmlDOC.Load("C:/MelraTix/VCherry/Settings/VcExplCtrlConfig.xml")
        ' Only the first VcExplCtrl element is read. If it holds several Config elements, the last
        ' one wins. A missing file or root element throws.
        Dim xlmNODEs As XmlNodeList = DirectCast(xmlDOC.GetElementsByTagName("VcExplCtrl")(0), XmlElement).GetElementsByTagName("Config")
        For Each XE As XmlElement In xlmNODEs
            ' The attributes convert implicitly to Integer. A missing attribute gives an empty
            ' string, and that conversion throws.
            Vista = XE.GetAttribute("Vista")
            DistanciaDivisor = XE.GetAttribute("DistanciaDivisor")
        Next
        'Cargamos los datos
        ComboBox4.SelectedIndex = Vista
        SplitContainer1.SplitterDistance = DistanciaDivisor
    End Sub
    Sub GuardaConfiguraciones()
        ' Vista needs no refresh here, because the combo handler keeps it current.
        DistanciaDivisor = SplitContainer1.SplitterDistance
        '-------HACEMOS EL STRING XML----------
        Dim FileStringConfig As String
        ' The text must keep the shape CargaConfiguraciones reads: a VcExplCtrl root with a Config
        ' element carrying both attributes.
        FileStringConfig = "<?xml version=""1.0"" encoding=""utf-8""?>" & SLT &
                   " <VcExplCtrl>" & SLT &
                   " <!--" & SLT &
                   "     Archivo de configuracion para el control explorador de VCherry" & SLT &
                   "     Autor: MelraTix 2019" & SLT &
                   " -->" & SLT &
                   " <Config Vista=""" & Vista & """ DistanciaDivisor=""" & DistanciaDivisor & """/>" & SLT &
                   "</VcExplCtrl>"
        '-------ESCRIBIMOS EN EL ARCHIVO XML-------
        My.Computer.FileSystem.WriteAllText("C:/MelraTix/VCherry/Settings/VcExplCtrlConfig.xml", FileStringConfig, False)
    End Sub
    ''' <summary>
    ''' Returns the Monday of the week that contains currentDate. Only the day of week is read from
    ''' the calendar; the culture's own first day of week is not used.
    ''' </summary>
    Public Function GetFirstDayOfWeek(ByVal currentDate As DateTime) As DateTime
        Dim cultInfo As CultureInfo = New CultureInfo("es-MX")
        Dim currDayOfWeek As DayOfWeek = cultInfo.Calendar.GetDayOfWeek(currentDate)
        ' The array is indexed by DayOfWeek, where Sunday is 0, and gives the days to go back to
        ' Monday. Sunday goes back 6 and Monday 0, so a Wednesday (3) subtracts 2 and lands on
        ' Monday. The time of day is kept.
        Dim offset As Integer() = New Integer(6) {6, 0, 1, 2, 3, 4, 5}
        Dim numberDaysToSubtract As TimeSpan = New TimeSpan(offset(currDayOfWeek), 0, 0, 0)
        Return currentDate.Subtract(numberDaysToSubtract)
    End Function
    Public Function GetLastDayOfWeek(ByVal currentDate As DateTime) As DateTime
        Dim cultInfo As CultureInfo = New CultureInfo("es-MX")
        Dim currDayOfWeek As DayOfWeek = cultInfo.Calendar.GetDayOfWeek(currentDate)
        ' Days forward to Sunday, indexed the same way. Monday adds 6 and Sunday adds 0, so a
        ' Wednesday adds 4. Together with GetFirstDayOfWeek this gives a Monday-to-Sunday week.
        Dim offset As Integer() = New Integer(6) {0, 6, 5, 4, 3, 2, 1}
        Dim numberDaysToAdd As TimeSpan = New TimeSpan(offset(currDayOfWeek), 0, 0, 0)
        Return currentDate.Add(numberDaysToAdd)
    End Function

#Region "Carga del directorio"
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        CargaDirectorioEnTreeView()
    End Sub
    Public Sub CargaDirectorioEnTreeView()
        TreeView1.Nodes.Clear()
        Dim nodoFavoritos As TreeNode = TreeView1.Nodes.Add("Favoritos de VCherry")
        ' "NOTHING" marks header nodes that have no folder. The click handler only resets the view
        ' for them.
        nodoFavoritos.Tag = "NOTHING"
        '------ CARPETAS DE raiz ----------
        nodoFavoritos.Nodes.Add("Canciones")
        ' These tags are keywords, not paths, and the click handler maps them to the folder
        ' fields. Tags from GetDirectories are always full paths, so the two kinds cannot collide.
        nodoFavoritos.LastNode.Tag = "Canciones"

        nodoFavoritos.Nodes.Add("Multimedia")
        nodoFavoritos.LastNode.Tag = "Multimedia"
        CargarSubcarpetasMultimedia(CarpetaMultimedia, nodoFavoritos.LastNode)
        nodoFavoritos.LastNode.Expand()

        nodoFavoritos.Nodes.Add("Broadcasting")
        nodoFavoritos.LastNode.Tag = "Broadcasting"
        CargarSubcarpetas(CarpetaBroadcasting, nodoFavoritos.LastNode)

        nodoFavoritos.Expand()
        '-----------BIBLIOTECAS--------------
        Dim nodoBibliotecas As TreeNode = TreeView1.Nodes.Add("Bibliotecas de Windows")
        nodoBibliotecas.Tag = "NOTHING"

        nodoBibliotecas.Nodes.Add("Descargas")
        ' The Downloads path is derived from the Desktop path, so "...\Desktop" becomes
        ' "...\Downloads". This relies on both folders sitting in the same profile folder.
        nodoBibliotecas.LastNode.Tag = My.Computer.FileSystem.SpecialDirectories.Desktop.Replace("Desktop", "Downloads")
        CargarSubcarpetas(My.Computer.FileSystem.SpecialDirectories.Desktop.Replace("Desktop", "Downloads"), nodoBibliotecas.LastNode)

        nodoBibliotecas.Nodes.Add("Documentos")
        nodoBibliotecas.LastNode.Tag = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        CargarSubcarpetas(My.Computer.FileSystem.SpecialDirectories.MyDocuments, nodoBibliotecas.LastNode)

        nodoBibliotecas.Nodes.Add("Escritorio")
        nodoBibliotecas.LastNode.Tag = My.Computer.FileSystem.SpecialDirectories.Desktop
        CargarSubcarpetas(My.Computer.FileSystem.SpecialDirectories.Desktop, nodoBibliotecas.LastNode)

        nodoBibliotecas.Nodes.Add("Música")
        nodoBibliotecas.LastNode.Tag = My.Computer.FileSystem.SpecialDirectories.MyMusic
        CargarSubcarpetas(My.Computer.FileSystem.SpecialDirectories.MyMusic, nodoBibliotecas.LastNode)

        nodoBibliotecas.Nodes.Add("Imágenes")
        nodoBibliotecas.LastNode.Tag = My.Computer.FileSystem.SpecialDirectories.MyPictures
        CargarSubcarpetas(My.Computer.FileSystem.SpecialDirectories.MyPictures, nodoBibliotecas.LastNode)

        nodoBibliotecas.Nodes.Add("Videos")
        nodoBibliotecas.LastNode.Tag = My.Computer.FileSystem.SpecialDirectories.Desktop.Replace("Desktop", "Videos")
        CargarSubcarpetas(My.Computer.FileSystem.SpecialDirectories.Desktop.Replace("Desktop", "Videos"), nodoBibliotecas.LastNode)


        nodoBibliotecas.Expand()
        '----------DISCOS-----------
        Dim nodoDisco As TreeNode = TreeView1.Nodes.Add("Equipo")
        nodoDisco.Tag = "NOTHING"

        Dim unidades As System.Collections.ObjectModel.ReadOnlyCollection(Of IO.DriveInfo) = My.Computer.FileSystem.Drives
        For Each unidad As System.IO.DriveInfo In unidades
            Try
                ' VolumeLabel throws for a drive that is not ready. That happens before the node
                ' is added, so such drives are left out.
                nodoDisco.Nodes.Add(unidad.Name & " [" & unidad.VolumeLabel & "]")
                nodoDisco.LastNode.Tag = unidad.Name
                CargarSubcarpetas(unidad.Name, nodoDisco.LastNode)
            Catch ex As Exception
            End Try
        Next
        nodoDisco.Expand()
    End Sub
    'Carga los directorios
    Public Sub CargarSubcarpetas(ByVal rutaRaiz As String, ByVal nodoTree As TreeNode)
        On Error Resume Next
        ' A node that already has children is not reloaded, so children load once until the tree
        ' is rebuilt. Unreadable folders are skipped by On Error Resume Next.
        If nodoTree.Nodes.Count = 0 Then
            Dim dirActual As String
            For Each dirActual In My.Computer.FileSystem.GetDirectories(rutaRaiz)
                Dim dirInfo As New IO.DirectoryInfo(dirActual)
                nodoTree.Nodes.Add(dirInfo.Name)
                nodoTree.LastNode.Tag = dirActual
                nodoTree.LastNode.ImageIndex = 0
            Next
        End If
    End Sub
    Public Sub CargarSubcarpetasMultimedia(ByVal rutaRaiz As String, ByVal nodoTree As TreeNode)
        On Error Resume Next
        If nodoTree.Nodes.Count = 0 Then
            Dim dirActual As String
            For Each dirActual In My.Computer.FileSystem.GetDirectories(rutaRaiz)
                Dim dirInfo As New IO.DirectoryInfo(dirActual)
                ' The match is exact and case-sensitive against the paths built in Inicio. Any
                ' other subfolder of Multimedia is not shown.
                Select Case dirActual
                    Case EstaSemana
                        nodoTree.Nodes.Add("Esta semana")
                        nodoTree.LastNode.Tag = dirActual
                        nodoTree.LastNode.ImageIndex = 0
                    Case ProximaSemana
                        nodoTree.Nodes.Add("Próxima semana")
                        nodoTree.LastNode.Tag = dirActual
                        nodoTree.LastNode.ImageIndex = 0
                    Case Else
                End Select
            Next
        End If
    End Sub
    Private Sub TreeView1_AfterExpand(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterExpand
        ' Loading the children of each child lets the tree show the expand mark one level ahead.
        For Each nodo As TreeNode In e.Node.Nodes
            CargarSubcarpetas(nodo.Tag, nodo)
        Next
    End Sub

    Private Sub TreeView1_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        Dim NodoDeTree As TreeNode = e.Node
        If NodoDeTree.Tag.ToString = "NOTHING" Then
            FlowLayoutPanel1.Visible = False
            ListaMultimedia.Visible = True
            Button4.Visible = True
            ComboBox4.Visible = True
            TreeView1.Enabled = True
            TextBox1.Enabled = True
            Button4.Enabled = True
            ComboBox4.Enabled = True
            TextBox1.ReadOnly = False
        Else
            If NodoDeTree.Tag.ToString = "" Then
                CargaArchivosEnListView(NodoDeTree.Tag.ToString)
                TextBox1.Text = NodoDeTree.Tag.ToString
                FlowLayoutPanel1.Visible = False
                ListaMultimedia.Visible = True
                Button4.Visible = True
                ComboBox4.Visible = True
                TreeView1.Enabled = True
                TextBox1.Enabled = True
                Button4.Enabled = True
                ComboBox4.Enabled = True
                TextBox1.ReadOnly = False
            Else
                If NodoDeTree.Tag.ToString = "Canciones" Then
                    ListaMultimedia.Items.Clear()
                    Label1.Text = ""
                    TextBox1.Text = "Cantemos con gozo (para las reuniones)"
                    FlowLayoutPanel1.Visible = True
                    ListaMultimedia.Visible = False
                    TextBox1.ReadOnly = True
                    CargaCancionesEnPrincipal()
                Else
                    If NodoDeTree.Tag.ToString = "Multimedia" Then
                        CargaArchivosEnListView(CarpetaMultimedia)
                        TextBox1.Text = "Archivos multimedia para las reuniones"
                        FlowLayoutPanel1.Visible = False
                        ListaMultimedia.Visible = True
                        Button4.Visible = True
                        ComboBox4.Visible = True
                        TreeView1.Enabled = True
                        TextBox1.Enabled = True
                        Button4.Enabled = True
                        ComboBox4.Enabled = True
                        TextBox1.ReadOnly = True
                    Else
                        If NodoDeTree.Tag.ToString = "Broadcasting" Then
                            CargaArchivosEnListView(CarpetaBroadcasting)
                            TextBox1.Text = "Programas mensuales de JW Broadcasting"
                            FlowLayoutPanel1.Visible = False
                            ListaMultimedia.Visible = True
                            Button4.Visible = True
                            ComboBox4.Visible = True
                            TreeView1.Enabled = True
                            TextBox1.Enabled = True
                            Button4.Enabled = True
                            ComboBox4.Enabled = True
                            TextBox1.ReadOnly = True

                        Else
                            CargaArchivosEnListView(NodoDeTree.Tag.ToString)
                            TextBox1.Text = NodoDeTree.Tag.ToString
                            FlowLayoutPanel1.Visible = False
                            ListaMultimedia.Visible = True
                            Button4.Visible = True
                            ComboBox4.Visible = True
                            TreeView1.Enabled = True
                            TextBox1.Enabled = True
                            Button4.Enabled = True
                            ComboBox4.Enabled = True
                            TextBox1.ReadOnly = False
                        End If
                    End If
                End If
            End If
        End If
    End Sub
#End Region
#Region "Cargar Archivos List View"
    Public Sub CargaArchivosEnListView(ByVal Directorio As String)
        ListaMultimedia.Items.Clear()
        ArchivosEnCarpeta.Clear()
        Try
            Dim DS_INFO As New System.IO.DirectoryInfo(Directorio)
            Dim ARCHIVOS() As FileInfo = DS_INFO.GetFiles
            For I As Integer = 0 To ARCHIVOS.Length - 1
                Dim ArchivoX As FileInfo = ARCHIVOS(I)
                ' Hidden files are left out of both ArchivosEnCarpeta and the list.
                Dim Attribute As FileAttributes = File.GetAttributes(Directorio & "/" & ArchivoX.Name)
                If (Attribute And FileAttributes.Hidden) = FileAttributes.Hidden Then
                Else
                    ArchivosEnCarpeta.Add(Directorio & "/" & ArchivoX.Name)
                End If

            Next
            If ArchivosEnCarpeta.Count = 0 Then
                ListaMultimedia.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/DirectorioVacio.png")
                Label1.Text = "0 elementos en " & Directorio
            Else
                ListaMultimedia.BackgroundImage = Nothing
                Label1.Text = ArchivosEnCarpeta.Count & " elementos en " & Directorio
                MetodoDeCargaDeArchivos()
            End If
            ' RutaActual changes only after a successful read. On error it keeps the previous
            ' folder.
            RutaActual = Directorio
        Catch ex As Exception
            ListaMultimedia.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/ErrorDirectorioFondo.png")
            RaiseEvent MostrarMensaje("Error al acceder al directorio", "Error al acceder a << " & Directorio & " >>")
            Label1.Text = "Error al acceder al directorio [" & Directorio & "]"
            ListaMultimedia.Items.Clear()
        End Try
    End Sub
    Public Sub MetodoDeCargaDeArchivos()
        ListaMultimedia.BackgroundImage = Nothing
        ListaMultimedia.Items.Clear()
        For i As Integer = 0 To ArchivosEnCarpeta.Count - 1
            ' Extensions match by exact spelling. Only the lower, capitalised and upper forms
            ' listed are recognised; any other casing, such as ".mP4", falls to Case Else.
            Select Case My.Computer.FileSystem.GetFileInfo(ArchivosEnCarpeta(i)).Extension
                '---- VIDEOS
                Case ".mp4", ".Mp4", ".MP4", ".wmv", ".Wmv", ".WMV", ".mpg", ".Mpg", ".MPG", ".mpeg", ".Mpeg", ".MPEG", ".avi", ".Avi", ".AVI"
                    Try
                        ' Any error goes to the catch, including a video with no embedded picture,
                        ' where Pictures(0) is out of range. The item then gets the generic icon
                        ' and an empty title.
                        Dim Playlist As New TagLib.Mpeg4.File(ArchivosEnCarpeta(i))
                        Large.Images.Add(ArchivosEnCarpeta(i), GetImageFromByteArray(Playlist.Tag.Pictures(0).Data.Data))
                        Small.Images.Add(ArchivosEnCarpeta(i), Image.FromFile("C:/MelraTix/VCherry/Images/IconVideo.png"))
                        ' Replace removes every occurrence of the extension text in the name, not
                        ' only the trailing one.
                        Dim Lista_Data() As String = {My.Computer.FileSystem.GetFileInfo(ArchivosEnCarpeta(i)).Name.Replace(My.Computer.FileSystem.GetFileInfo(ArchivosEnCarpeta(i)).Extension, ""),
                                                    Playlist.Tag.Title,
                                                     "Archivo " & My.Computer.FileSystem.GetFileInfo(ArchivosEnCarpeta(i)).Extension.Trim("."c),
                                                     ObtieneTamanoEnMB(ArchivosEnCarpeta(i)),
                                                     ArchivosEnCarpeta(i).ToString()}
                        ' The image key is the full path, the same key added to both Large and
                        ' Small, so the thumbnail and the small icon stay paired. Group indexes
                        ' follow the designer order: 0 Música, 1 Vídeos, 2 Imágenes, 6
                        ' desconocidos.
                        Dim lista_archivos As New ListViewItem(Lista_Data, ArchivosEnCarpeta(i), ListaMultimedia.Groups(1))
                        ListaMultimedia.Items.Add(lista_archivos)
                    Catch ex As Exception
                        Dim Lista_Data() As String = {My.Computer.FileSystem.GetFileInfo(ArchivosEnCarpeta(i)).Name.Replace(My.Computer.FileSystem.GetFileInfo(ArchivosEnCarpeta(i)).Extension, ""),
                                                      "",
                                                      "Archivo " & My.Computer.FileSystem.GetFileInfo(ArchivosEnCarpeta(i)).Extension.Trim("."c),
                                                      ObtieneTamanoEnMB(ArchivosEnCarpeta(i)),
                                                      ArchivosEnCarpeta(i).ToString()}
                        ' Index 2 is the video icon from the load order in Inicio.
                        Dim lista_archivos As New ListViewItem(Lista_Data, 2, ListaMultimedia.Groups(1))
                        ListaMultimedia.Items.Add(lista_archivos)
                    End Try
                    '-----IMAGENES
                Case ".jpg", ".Jpg", ".JPG", ".jpeg", ".Jpeg", ".JPEG", ".png", ".Png", ".PNG", ".bmp", ".Bmp", ".BMP", ".gif", ".Gif", ".GIF"
                    Try
                        ' The list keeps a copy, so the user's picture is not held open.
                        Using Foto As Image = Image.FromFile(ArchivosEnCarpeta(i))
                            Large.Images.Add(ArchivosEnCarpeta(i), New Bitmap(Foto))
                        End Using
                        Small.Images.Add(ArchivosEnCarpeta(i), Image.FromFile("C:/MelraTix/VCherry/Images/IconImage.png"))
                        Dim Lista_Data() As String = {My.Computer.FileSystem.GetFileInfo(ArchivosEnCarpeta(i)).Name.Replace(My.Computer.FileSystem.GetFileInfo(ArchivosEnCarpeta(i)).Extension, ""),
                                                        "",
                                                         "Archivo " & My.Computer.FileSystem.GetFileInfo(ArchivosEnCarpeta(i)).Extension.Trim("."c),
                                                         ObtieneTamanoEnKB(ArchivosEnCarpeta(i)),
                                                         ArchivosEnCarpeta(i).ToString()}
                        Dim lista_archivos As New ListViewItem(Lista_Data, ArchivosEnCarpeta(i), ListaMultimedia.Groups(2))
                        ListaMultimedia.Items.Add(lista_archivos)
                    Catch ex As Exception
                        Dim Lista_Data() As String = {My.Computer.FileSystem.GetFileInfo(ArchivosEnCarpeta(i)).Name.Replace(My.Computer.FileSystem.GetFileInfo(ArchivosEnCarpeta(i)).Extension, ""),
                                                        "",
                                                         "Archivo " & My.Computer.FileSystem.GetFileInfo(ArchivosEnCarpeta(i)).Extension.Trim("."c),
                                                         ObtieneTamanoEnKB(ArchivosEnCarpeta(i)),
                                                         ArchivosEnCarpeta(i).ToString()}
                        ' Index 3 is the image icon from the load order in Inicio.
                        Dim lista_archivos As New ListViewItem(Lista_Data, 3, ListaMultimedia.Groups(2))
                        ListaMultimedia.Items.Add(lista_archivos)
                    End Try
                    '-----MUSICA
                Case ".mp3", ".Mp3", ".MP3", ".wma", ".Wma", ".WMA", ".aac", ".Aac", ".AAC", ".m4a", ".M4a", ".M4A", ".wav", ".Wav", ".WAV", ".ogg", ".Ogg", ".OGG"
                    Try
                        Dim Playlist As New ID3TagLibrary.MP3File(ArchivosEnCarpeta(i))
                        Try
                            ' Missing artwork only swaps the thumbnail; the title is still read
                            ' from the tag.
                            Large.Images.Add(ArchivosEnCarpeta(i), Playlist.Tag2.Artwork(0))
                        Catch ex As Exception
                            Large.Images.Add(ArchivosEnCarpeta(i), Image.FromFile("C:/MelraTix/VCherry/Images/LargeIconMusic.png"))
                        End Try
                        Small.Images.Add(ArchivosEnCarpeta(i), Image.FromFile("C:/MelraTix/VCherry/Images/IconMusic.png"))
                        Dim Lista_Data() As String = {My.Computer.FileSystem.GetFileInfo(ArchivosEnCarpeta(i)).Name.Replace(My.Computer.FileSystem.GetFileInfo(ArchivosEnCarpeta(i)).Extension, ""),
                                                      Playlist.Tag2.Title,
                                                       "Archivo " & My.Computer.FileSystem.GetFileInfo(ArchivosEnCarpeta(i)).Extension.Trim("."c),
                                                       ObtieneTamanoEnMB(ArchivosEnCarpeta(i)),
                                                       ArchivosEnCarpeta(i).ToString()}
                        Dim lista_archivos As New ListViewItem(Lista_Data, ArchivosEnCarpeta(i), ListaMultimedia.Groups(0))
                        ListaMultimedia.Items.Add(lista_archivos)
                    Catch ex As Exception
                        Dim Lista_Data() As String = {My.Computer.FileSystem.GetFileInfo(ArchivosEnCarpeta(i)).Name.Replace(My.Computer.FileSystem.GetFileInfo(ArchivosEnCarpeta(i)).Extension, ""),
                                                      "",
                                                       "Archivo " & My.Computer.FileSystem.GetFileInfo(ArchivosEnCarpeta(i)).Extension.Trim("."c),
                                                       ObtieneTamanoEnKB(ArchivosEnCarpeta(i)),
                                                       ArchivosEnCarpeta(i).ToString()}
                        ' Index 0 is the music icon from the load order in Inicio.
                        Dim lista_archivos As New ListViewItem(Lista_Data, 0, ListaMultimedia.Groups(0))
                        ListaMultimedia.Items.Add(lista_archivos)
                    End Try
                Case Else
                    Dim Lista_Data() As String = {My.Computer.FileSystem.GetFileInfo(ArchivosEnCarpeta(i)).Name.Replace(My.Computer.FileSystem.GetFileInfo(ArchivosEnCarpeta(i)).Extension, ""),
                                                  "",
                                                   "Archivo " & My.Computer.FileSystem.GetFileInfo(ArchivosEnCarpeta(i)).Extension.Trim("."c),
                                                   ObtieneTamanoEnKB(ArchivosEnCarpeta(i)),
                                                   ArchivosEnCarpeta(i).ToString()}
                    ' Index 1 is the document icon; group 6 holds files the application does not
                    ' recognise.
                    Dim lista_archivos As New ListViewItem(Lista_Data, 1, ListaMultimedia.Groups(6))
                    ListaMultimedia.Items.Add(lista_archivos)
            End Select
        Next
    End Sub
    Private Sub comboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        ' SelectedIndex casts straight to View: 0 LargeIcon, 1 Details, 2 SmallIcon, 3 List, 4
        ' Tile. This matches the order of the combo items, so the index must stay in 0..4.
        ListaMultimedia.View = ComboBox4.SelectedIndex
        Vista = ComboBox4.SelectedIndex
    End Sub

    Function ObtieneTamanoEnKB(ByVal Archivo As String) As String
        'VARIABLE QUE GUARDA EL TAMAÑO DEL ARCHIVO EN KB
        Dim kbConvert As Double
        Dim longitud As Long = My.Computer.FileSystem.GetFileInfo(Archivo).Length
        'OBTENEMOS EL TAMAño EN KB SABIENDO QUE EN UN KB HAY 1024 bytes
        kbConvert = longitud / 1024
        Return kbConvert.ToString("0.00") & " KB"
    End Function

    Function ObtieneTamanoEnMB(ByVal Archivo As String) As String
        'VARIABLE QUE GUARDA EL TAMAÑO DEL ARCHIVO EN Megabytes
        Dim MbConvert As Double
        Dim longitud As Long = My.Computer.FileSystem.GetFileInfo(Archivo).Length
        'OBTENEMOS EL TAMAño EN Megabytes SABIENDO QUE EN UN MEGA HAY 1024 kB y que un megabyte son 1024 * 1024 bytes
        MbConvert = longitud / 1024 / 1024
        Return MbConvert.ToString("0.00") & " MB"
    End Function
#Region "OBTIENE IMAGENES"
    Public Function GetImageFromByteArray(bytes() As Byte) As Bitmap
        ' The stream is left open because a GDI+ bitmap created from a stream needs that stream
        ' for the bitmap's whole life.
        Return Bitmap.FromStream(New IO.MemoryStream(bytes))
    End Function
#End Region

    Private Sub ListaMultimedia_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListaMultimedia.SelectedIndexChanged
        Try
            Dim indicie As Short
            Dim NombreMarcado As String = ""
            Dim RutaMarcada As String = ""
            ' MultiSelect is False, so the loop sees at most one item. Subitem 4 is the Ubicación
            ' column, which holds the full path.
            If ListaMultimedia.SelectedIndices.Count <> 0 Then
                For Each indicie In ListaMultimedia.SelectedIndices
                    NombreMarcado = ListaMultimedia.Items(indicie).Text
                    RutaMarcada = ListaMultimedia.Items(indicie).SubItems.Item(4).Text
                Next indicie
                ' The play item is also enabled for .ppvc and .txt, even though the list gives
                ' them no group of their own.
                Select Case My.Computer.FileSystem.GetFileInfo(RutaMarcada).Extension
                    '---- VIDEOS, IMAGENES, MUSICA, PRESENTACIONES Y TEXTO
                    Case ".mp4", ".Mp4", ".MP4", ".wmv", ".Wmv", ".WMV", ".mpg", ".Mpg", ".MPG", ".mpeg", ".Mpeg", ".MPEG", ".avi", ".Avi", ".AVI",
                         ".jpg", ".Jpg", ".JPG", ".jpeg", ".Jpeg", ".JPEG", ".png", ".Png", ".PNG", ".bmp", ".Bmp", ".BMP", ".gif", ".Gif", ".GIF", ".mp3", ".Mp3", ".MP3", ".wma", ".Wma", ".WMA", ".aac", ".Aac", ".AAC", ".m4a", ".M4a", ".M4A", ".wav", ".Wav", ".WAV", ".ogg", ".Ogg", ".OGG", ".ppvc", ".Ppvc", ".PPVC", ".txt", ".Txt", ".TXT"
                        ItemRepMost.Enabled = True
                    Case Else
                        ItemRepMost.Enabled = False
                End Select
                ItemAbrAppPre.Enabled = True
                ArchivoSeleccionado = RutaMarcada
                Label1.Text = ListaMultimedia.Items.Count & " elementos en " & RutaActual & " [" & ListaMultimedia.SelectedIndices.Count & " elemento seleccionado --> " & My.Computer.FileSystem.GetFileInfo(RutaMarcada).Name & "]"
                RaiseEvent EventoSeleccion(ArchivoSeleccionado)
            Else
                ItemRepMost.Enabled = False
                ItemAbrAppPre.Enabled = False
                ArchivoSeleccionado = ""
                Label1.Text = ListaMultimedia.Items.Count & " elementos en " & RutaActual
            End If
        Catch ex As Exception
        End Try
    End Sub


    Private Sub ListaMultimedia_KeyDown(sender As Object, e As KeyEventArgs) Handles ListaMultimedia.KeyDown
        If e.KeyValue = Keys.Enter Then
            RaiseEvent EventoReproducir(ArchivoSeleccionado)
        End If
    End Sub

    Private Sub ListaMultimedia_DoubleClick(sender As Object, e As EventArgs) Handles ListaMultimedia.DoubleClick
        RaiseEvent EventoReproducir(ArchivoSeleccionado)
    End Sub
#End Region
#Region "Carga en el panel principal (cancioneros)"
    Sub CargaCancionesEnPrincipal()
        Dim ArchivosX As Integer = 0
        FlowLayoutPanel1.Controls.Clear()
        MetroProgressSpinner1.Visible = True
        TextBox1.Enabled = False
        Button4.Enabled = False
        ComboBox4.Enabled = False
        Button4.Visible = False
        ComboBox4.Visible = False
        'Cargamos el XML
        Numero.Clear()
        Dim xmlDOC2 As New XmlDocument
        xmlDOC2.XmlResolver = Nothing
        xmlDOC2.Load("C:/MelraTix/VCherry/Lang/S_Canciones.xml")
        ' Song numbers come from the Num attribute and are kept as text, so a leading zero stays
        ' in the file name.
        Dim xlmNODEs As XmlNodeList = DirectCast(xmlDOC2.GetElementsByTagName("VCcomMArchPrew")(0), XmlElement).GetElementsByTagName("Cancion")
        For Each XE As XmlElement In xlmNODEs
            Numero.Add(XE.GetAttribute("Num"))
        Next
        For i As Integer = 0 To Numero.Count - 1

            ' This file name pattern must match BT_Click, which rebuilds the path from the button
            ' name. Example: Num "5" gives the button "BT_mp4_5" and the file "sjjm_S_5_r720p.mp4"
            ' in CarpetaCanciones. A button is created only when the file exists.
            Dim Cancion_Path As String = CarpetaCanciones & "/sjjm_S_" & Numero(i) & "_r720p.mp4"
            If My.Computer.FileSystem.FileExists(Cancion_Path) Then
                Dim BT_Cancion As New Button
                BT_Cancion.Name = "BT_mp4_" & Numero(i)
                BT_Cancion.Text = Numero(i)
                BT_Cancion.Size = New Size(50, 50)
                ' The colour comes from the last CambiaColor call. Before any call it is
                ' Color.Empty.
                BT_Cancion.BackColor = RGBColor_COLOR
                BT_Cancion.FlatAppearance.BorderSize = 0
                BT_Cancion.FlatStyle = FlatStyle.Flat
                BT_Cancion.Font = New Font("Segoe UI", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
                BT_Cancion.ForeColor = Color.White
                AddHandler BT_Cancion.Click, AddressOf BT_Click
                FlowLayoutPanel1.Controls.Add(BT_Cancion)
                ArchivosX += 1
            End If

        Next
        If ArchivosX = 0 Then
            FlowLayoutPanel1.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/CancionesVacio.png")
        Else
            FlowLayoutPanel1.BackgroundImage = Nothing
        End If
        MetroProgressSpinner1.Visible = False
    End Sub
    Private Sub BT_Click(sender As Object, e As EventArgs)
        Try
            Dim Boton As Button = TryCast(sender, Button)
            Dim BotonNombre As String = Boton.Name
            If BotonNombre.Contains("BT_mp4_") Then
                Dim Cancion_Number As String = BotonNombre.Replace("BT_mp4_", "")
                Dim Cancion_Path As String = CarpetaCanciones & "/sjjm_S_" & Cancion_Number & "_r720p.mp4"
                ' A song click raises selection, not playback.
                RaiseEvent EventoSeleccion(Cancion_Path)
            End If
        Catch ex As Exception
            RaiseEvent MostrarMensaje("Error al abrir archivo", "Se produjo un error al procesar el archivo. Puede que el archivo se haya movido o eliminado.")
        End Try
    End Sub

#End Region

#Region "Mensaje de ruta inexistente"
    'Mensaje de ruta inexistente cuando se da ENTER EN EL CAMPO DE LA RUTA
    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyValue = Keys.Enter Then
            If My.Computer.FileSystem.DirectoryExists(TextBox1.Text) Then
                CargaArchivosEnListView(TextBox1.Text)
            Else
                RaiseEvent MostrarMensaje("Directorio no valido", "Compruebe que el directorio al que intenta acceder esta disponible o que la ruta este bien escrita.")
            End If
        End If
    End Sub
#End Region
    Private Sub TextBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles TextBox1.MouseDown
        TextBox1.SelectAll()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        TextBox1.Text = RutaActual
        CargaArchivosEnListView(RutaActual)
    End Sub

    Private Sub ItemIrA_Click(sender As Object, e As EventArgs) Handles ItemIrA.Click
        Try
            ' This opens the current folder, not the folder of the selected file.
            Process.Start(RutaActual)
        Catch ex As Exception
            RaiseEvent MostrarMensaje("", "El archivo y/o directorio seleccionado no se encuentra. Es posible que se haya eliminado o movido a otra ubicación.")
        End Try
    End Sub

    Private Sub ItemAbrAppPre_Click(sender As Object, e As EventArgs) Handles ItemAbrAppPre.Click
        Try
            Process.Start(ArchivoSeleccionado)
        Catch ex As Exception
            RaiseEvent MostrarMensaje("", "El archivo y/o directorio seleccionado no se encuentra. Es posible que se haya eliminado o movido a otra ubicación.")
        End Try
    End Sub


    Private Sub ItemActualizar_Click(sender As Object, e As EventArgs) Handles ItemActualizar.Click
        CargaDirectorioEnTreeView()
    End Sub

    Private Sub ItemRepMost_Click(sender As Object, e As EventArgs) Handles ItemRepMost.Click
        RaiseEvent EventoReproducir(ArchivoSeleccionado)
    End Sub

    Private Sub ImportarCancionesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarCancionesToolStripMenuItem.Click
        RaiseEvent ImportarCanciones()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        RaiseEvent ImportarCanciones()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        RaiseEvent MusicaAmbiente()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        CargaCancionesEnPrincipal()
    End Sub
End Class
