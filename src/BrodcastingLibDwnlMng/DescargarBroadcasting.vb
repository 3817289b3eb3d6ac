''' <summary>
''' Downloads a per-language XML list of 720p broadcasting videos, caches their thumbnails and
''' builds one row per entry inside FlowLayoutPanel1. The row buttons neither download nor play
''' anything themselves; they raise DescargarArchivo or VerEnLinea with the entry's Url and leave
''' the work to the host. Inicio drives the whole process: it loads the UI strings, checks the
''' language config for availability and the feed address, and then fills six parallel lists that
''' share the row index. Each row's buttons carry that index in their Name, and the click handlers
''' parse it back out. Idioma must be set before Inicio runs.
''' </summary>
Public Class DescargarBroadcasting
    Public Event Cerrar()
    Public Event VerEnLinea(ByVal RutaArchivoEnLinea As String)
    Public Event DescargarArchivo(ByVal RutaArchivoEnLinea As String)
    Public Event MostrarMensaje(ByVal Titulo As String, ByVal Mensaje As String)
    ''' <summary>
    ''' Separates the two lines of each row's detail label. It is public, so the host can replace
    ''' the default CRLF before Inicio builds the rows.
    ''' </summary>
    Public SLT As String = vbCrLf
    ''' <summary>
    ''' These six lists run in parallel: index N in every list describes the Nth Broadcasting720p
    ''' element. Inicio clears and refills all of them together, so their counts stay equal.
    ''' </summary>
    Dim Titulo As New List(Of String)
    Dim Url As New List(Of String)
    Dim Tam As New List(Of String)
    Dim Duracion As New List(Of String)
    Dim MiniaturaURL As New List(Of String)
    Dim MiniaturaNombre As New List(Of String)
    ''' <summary>
    ''' Upper-cased to form the language file names. For example, "es" reads "ES.xml" and
    ''' "ES_Config.xml" under the Lang folder.
    ''' </summary>
    Public Idioma As String
    Private Sub BT_Click(sender As Object, e As EventArgs)
        ' The index is recovered from the Name given in Inicio. For example, "Button_3" becomes
        ' "3", so the event receives Url(3). This only works if the lists have not been refilled
        ' since the rows were built.
        Dim Button As Button = TryCast(sender, Button)
        Dim G As Integer = CInt(Button.Name.Replace("Button_", ""))
        RaiseEvent DescargarArchivo(Url(G))
    End Sub
    Private Sub BT2_Click(sender As Object, e As EventArgs)
        ' Uses the same scheme with the "Button2_" prefix, so "Button2_0" maps to Url(0). The two
        ' prefixes keep download buttons and view buttons apart.
        Dim Button As Button = TryCast(sender, Button)
        Dim G As Integer = CInt(Button.Name.Replace("Button2_", ""))
        RaiseEvent VerEnLinea(Url(G))
    End Sub
#Region "Control principal"
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        RaiseEvent Cerrar()
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Opens the online catalogue in the default browser through the shell, independent of the
        ' downloaded list.
        Process.Start("https://tv.jw.org/#es/categories/VODStudio")
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Call Inicio()
    End Sub
#End Region
    Sub Inicio()
        ' Runs first because the row builder below reads Descargar, VerLinea, Tamano, Resolucion
        ' and TDuracion. These values are set only here.
        Call CargaIdioma(Idioma)
        ' This check sits outside the Try, so an exception while reading the config reaches the
        ' caller instead of showing the no-connection image.
        If Not BroadCastingDisponible(Idioma) Then
            Panel1.Visible = True
        Else
            Panel1.Visible = False
            FlowLayoutPanel1.BackgroundImage = Nothing
            FlowLayoutPanel1.Controls.Clear()
            If My.Computer.Network.IsAvailable Then
                Try
                    ' The arguments are: no credentials, a progress UI, a 100 ms connection
                    ' timeout and overwrite enabled. The list is therefore fetched fresh on every
                    ' refresh. If the user cancels, an exception is thrown and the outer Catch
                    ' handles it.
                    My.Computer.Network.DownloadFile(BroadCastingLinks(Idioma), "C:/MelraTix/VCherry/DownloadTempFiles/Broadcasting/Broadcasting.xml", "", "", True, 100, True, FileIO.UICancelOption.ThrowException)
                    Titulo.Clear()
                    Url.Clear()
                    Tam.Clear()
                    Duracion.Clear()
                    MiniaturaURL.Clear()
                    MiniaturaNombre.Clear()
                    'Decodificar XML
                    Dim XmlDoc As New Xml.XmlDocument
                    ' Setting the resolver to Nothing stops the loader from fetching external DTDs
                    ' or entities referenced by the downloaded file.
                    XmlDoc.XmlResolver = Nothing
                    XmlDoc.Load("C:/MelraTix/VCherry/DownloadTempFiles/Broadcasting/Broadcasting.xml")
                    'Leer Tag
                    Dim XmlElementsD As Xml.XmlNodeList = CType(XmlDoc.GetElementsByTagName("DwnlMng").Item(0), Xml.XmlElement).GetElementsByTagName("Broadcasting720p")
                    'Obtener Datos
                    For Each XmlElementD As Xml.XmlElement In XmlElementsD
                        Titulo.Add(XmlElementD.GetAttribute("Titulo"))
                        Url.Add(XmlElementD.GetAttribute("Url"))
                        Tam.Add(XmlElementD.GetAttribute("Tam"))
                        Duracion.Add(XmlElementD.GetAttribute("Duracion"))
                        MiniaturaURL.Add(XmlElementD.GetAttribute("MiniaturaURL"))
                        MiniaturaNombre.Add(XmlElementD.GetAttribute("MiniaturaNombre"))
                    Next
                    'Descargar Miniaturas
                    For G1 As Integer = 0 To MiniaturaURL.Count - 1
                        ' Returns Nothing when the name would resolve outside the cache folder.
                        ' The If then skips that thumbnail, and it also skips files that are
                        ' already cached, so thumbnails download only once.
                        Dim RutaMin As String = RutaMiniatura(MiniaturaNombre(G1))
                        If RutaMin Is Nothing OrElse My.Computer.FileSystem.FileExists(RutaMin) Then
                        Else
                            ' A failed thumbnail download is skipped: its row shows the fallback image.
                            Try
                                My.Computer.Network.DownloadFile(MiniaturaURL(G1), RutaMin, "", "", True, 100, True, FileIO.UICancelOption.ThrowException)
                            Catch ex As Exception
                            End Try
                        End If
                    Next
                    'Agregar Objetos
                    For G1 As Integer = 0 To Titulo.Count - 1
                        Dim P1 As New Panel
                        Dim PicBox As New PictureBox
                        Dim BTN As New System.Windows.Forms.Button
                        Dim BTN1 As New System.Windows.Forms.Button
                        Dim Lab1 As New System.Windows.Forms.Label
                        Dim Lab2 As New System.Windows.Forms.Label
                        'Nombre
                        P1.Name = "Panel_" & G1
                        PicBox.Name = "PictureBox_" & G1
                        BTN.Name = "Button_" & G1
                        BTN1.Name = "Button2_" & G1
                        Lab1.Name = "Label_1_" & G1
                        Lab2.Name = "Label_2_" & G1
                        'Formato Panel Prinipal
                        P1.Size = New System.Drawing.Size(414, 104)
                        P1.BackColor = Color.WhiteSmoke
                        'Foto de la miniatura
                        PicBox.Size = New System.Drawing.Size(172, 98)
                        Try
                            ' Any failure to load falls to the fallback image. This covers a
                            ' missing file, a skipped download, or a Nothing path from
                            ' RutaMiniatura.
                            PicBox.BackgroundImage = Image.FromFile(RutaMiniatura(MiniaturaNombre(G1)))
                        Catch ex As Exception
                            PicBox.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/Broadcasting_miniatura_error.png")
                        End Try
                        PicBox.BackgroundImageLayout = ImageLayout.Stretch
                        PicBox.Location = New System.Drawing.Size(3, 3)
                        P1.Controls.Add(PicBox)
                        'Titulo
                        Lab1.Text = Titulo(G1)
                        ' The row colours are copied from Button2 at build time. A later change to
                        ' ColorTema does not recolour existing rows until Inicio runs again.
                        Lab1.ForeColor = Me.Button2.BackColor
                        Lab1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                        Lab1.AutoSize = False
                        Lab1.Size = New System.Drawing.Size(230, 22)
                        Lab1.AutoEllipsis = True
                        Lab1.Location = New System.Drawing.Size(181, 6)
                        P1.Controls.Add(Lab1)

                        'Tamaño , Resolución , Duración
                        Lab2.Text = Tamano & ": " & Tam(G1) & "     " & Resolucion & ": 720p" + SLT + TDuracion & ": " & Duracion(G1)
                        Lab2.ForeColor = Color.Black
                        Lab2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                        Lab2.AutoSize = False
                        Lab2.Size = New System.Drawing.Size(230, 37)
                        Lab2.AutoEllipsis = True
                        Lab2.Location = New System.Drawing.Size(181, 28)
                        P1.Controls.Add(Lab2)
                        'Formato BT
                        BTN.Text = Descargar
                        BTN.BackColor = Me.Button2.BackColor
                        BTN.FlatAppearance.BorderSize = 0
                        BTN.FlatStyle = FlatStyle.Flat
                        BTN.UseVisualStyleBackColor = False
                        'Tamaño y Ubicación BT
                        BTN.Size = New System.Drawing.Size(112, 33)
                        BTN.Location = New System.Drawing.Point(181, 68)
                        BTN.ForeColor = Color.White
                        BTN.Font = New System.Drawing.Font("Segoe UI", 9.75!)
                        AddHandler BTN.Click, AddressOf BT_Click
                        P1.Controls.Add(BTN)
                        'Formato BT2
                        BTN1.Text = VerLinea
                        BTN1.BackColor = Me.Button2.BackColor
                        BTN1.FlatAppearance.BorderSize = 0
                        BTN1.FlatStyle = FlatStyle.Flat
                        BTN1.UseVisualStyleBackColor = False
                        'Tamaño y Ubicación BT2
                        BTN1.Size = New System.Drawing.Size(112, 33)
                        BTN1.Location = New System.Drawing.Point(299, 68)
                        BTN1.ForeColor = Color.White
                        BTN1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
                        AddHandler BTN1.Click, AddressOf BT2_Click
                        P1.Controls.Add(BTN1)
                        FlowLayoutPanel1.Controls.Add(P1)
                    Next
                    'Verificacmos si está vacío
                    If Url.Count = 0 Then
                        FlowLayoutPanel1.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/DescargaVacio.png")
                    Else
                        FlowLayoutPanel1.BackgroundImage = Nothing
                    End If
                Catch ex As Exception
                    ' This clears any rows added before the failure. A download error, a cancel,
                    ' or a feed without a DwnlMng root all end in the no-connection image, because
                    ' Item(0) returns Nothing and the cast then throws.
                    FlowLayoutPanel1.Controls.Clear()
                    FlowLayoutPanel1.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/NoInternetConection.png")
                End Try
            Else
                FlowLayoutPanel1.Controls.Clear()
                FlowLayoutPanel1.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/NoInternetConection.png")
            End If
        End If
    End Sub
    'Ruta de la miniatura dentro de la carpeta Broadcasting
    Private Function RutaMiniatura(ByVal Nombre As String) As String
        ' GetFullPath normalises the slashes so both paths compare in the same form. The trailing
        ' separator stops a sibling folder such as "Broadcasting2" from passing the prefix test.
        Dim Base As String = IO.Path.GetFullPath("C:/MelraTix/VCherry/DownloadTempFiles/Broadcasting/")
        ' For example, the name "abc" gives the path ending "Broadcasting\abc.jpg". The name
        ' "..\x" resolves to a path outside the cache folder, fails the StartsWith check and
        ' returns Nothing.
        Dim Ruta As String = IO.Path.GetFullPath(IO.Path.Combine(Base, Nombre & ".jpg"))
        If Not Ruta.StartsWith(Base, StringComparison.OrdinalIgnoreCase) Then
            Return Nothing
        End If
        Return Ruta
    End Function
    'Función que verifica si está disponible el Centro de Descargas en ese idioma
    Private Function BroadCastingDisponible(ByVal Idiom As String) As Boolean
        Dim XmlDoc As New Xml.XmlDocument
        XmlDoc.Load("C:/MelraTix/VCherry/Lang/" & Idioma.ToUpper() & "_Config.xml")
        Dim XmlElements As Xml.XmlNodeList = CType(XmlDoc.GetElementsByTagName("Config").Item(0), Xml.XmlElement).GetElementsByTagName("CentroDescargas")
        ' If several CentroDescargas elements exist, the last one wins. With none, the function
        ' returns the Boolean default, False. CBool throws on attribute text it cannot convert.
        For Each XmlElement As Xml.XmlElement In XmlElements
            BroadCastingDisponible = CBool(XmlElement.GetAttribute("Broadcasting"))
        Next
    End Function
    Private Function BroadCastingLinks(ByVal Idiom As String) As String
        Dim XmlDoc As New Xml.XmlDocument
        XmlDoc.Load("C:/MelraTix/VCherry/Lang/" & Idioma.ToUpper() & "_Config.xml")
        Dim XmlElements As Xml.XmlNodeList = CType(XmlDoc.GetElementsByTagName("Config").Item(0), Xml.XmlElement).GetElementsByTagName("CentroDescargas")
        ' Like the availability check, this keeps the last element's attribute. With no element it
        ' returns Nothing, and the download in Inicio then fails inside its Try.
        For Each XmlElement As Xml.XmlElement In XmlElements
            BroadCastingLinks = XmlElement.GetAttribute("BroadcastingLinks")
        Next
    End Function
    'Cargar Idioma
    Dim VerLinea As String
    Dim Descargar As String
    Dim Tamano As String
    Dim Resolucion As String
    Dim TDuracion As String
    Private Sub CargaIdioma(ByVal Idiom As String)
        Dim XmlDoc As New Xml.XmlDocument
        ' Reads the UI-string file rather than the _Config file. Each Elementos element overwrites
        ' the previous values, so the last one defines the labels.
        XmlDoc.Load("C:/MelraTix/VCherry/Lang/" & Idioma.ToUpper() & ".xml")
        Dim XmlElements As Xml.XmlNodeList = CType(XmlDoc.GetElementsByTagName("Idioma").Item(0), Xml.XmlElement).GetElementsByTagName("Elementos")
        For Each XmlElement As Xml.XmlElement In XmlElements
            Me.Label1.Text = XmlElement.GetAttribute("FuncionNoDisponibleIdioma")
            Me.Button1.Text = XmlElement.GetAttribute("Cerrar")
            Me.Label15.Text = XmlElement.GetAttribute("BroadcastingTitulo")
            Me.Label2.Text = XmlElement.GetAttribute("BroadcastingTitulo2")
            Me.Button4.Text = XmlElement.GetAttribute("Actualizar")
            Me.Button3.Text = XmlElement.GetAttribute("IrABroadcastingOnline")
            Me.Button2.Text = XmlElement.GetAttribute("Cerrar")
            VerLinea = XmlElement.GetAttribute("VerLinea")
            Descargar = XmlElement.GetAttribute("Descargar")
            Tamano = XmlElement.GetAttribute("Tamano")
            Resolucion = XmlElement.GetAttribute("Resolucion")
            TDuracion = XmlElement.GetAttribute("Duracion")
        Next
    End Sub
    ''' <summary>
    ''' The getter reports Button2's colour, so it always matches the colour that new rows copy. The
    ''' setter recolours only the fixed controls listed.
    ''' </summary>
    <System.ComponentModel.Category("Tema")>
    <System.ComponentModel.Description("Cambia el color de la aplicación.")>
    Public Property ColorTema() As Color
        Get
            Return Button2.BackColor
        End Get
        Set(ByVal value As Color)
            Label15.ForeColor = value
            Label1.ForeColor = value
            Button1.BackColor = value
            Button2.BackColor = value
            Button3.BackColor = value
            Button4.BackColor = value
        End Set
    End Property
    ''' <summary>
    ''' Both close buttons raise the same event. Button2 is on the main screen, while Button1 is the
    ''' one labelled on the not-available panel.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        RaiseEvent Cerrar()
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint
    End Sub
End Class
