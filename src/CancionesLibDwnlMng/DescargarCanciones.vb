' Lists the songs that can be downloaded for the language in Idioma and hands each download or
' view request to the host through events. Inicio reads the interface texts and the language
' config, downloads a song catalog XML, and fills four parallel lists from it. It then fetches any
' missing thumbnails and builds one row per song with a download button and a view button. Each
' row button carries its index in its name, so the click handlers map a button back to the same
' index in Url. Idioma must be set before Inicio or any button that uses it runs.
Imports System.Xml

Public Class DescargarCanciones
    ''' <summary>
    ''' The form itself never downloads or plays anything; the host handles these events and does
    ''' the work.
    ''' </summary>
    Event Cerrar()
    Event VerEnLinea(RutaArchivoEnLinea As String)
    Event DescargarArchivo(RutaArchivoEnLinea As String)
    Event DescargarVariosArchivos(ColeccionDeArchivos As List(Of String))
    Event MostrarMensaje(Titulo As String, Mensaje As String)
    Public SLT As String = vbCrLf
    ''' <summary>
    ''' Titulo, Url, MiniaturaURL and MiniaturaNombre are parallel lists: index i in each describes
    ''' the same catalog entry and the same row i. Inicio fills all four in one loop.
    ''' </summary>
    Dim Titulo As New List(Of String)
    Dim Url As New List(Of String)
    Dim MiniaturaURL As New List(Of String)
    Dim MiniaturaNombre As New List(Of String)
    ''' <summary>
    ''' Language code, uppercased to pick the language file, the config file and the online query.
    ''' </summary>
    Public Idioma As String
    ''' <summary>
    ''' VerLinea, Descargar and Resolucion are filled by CargaIdioma and reused as the text on every
    ''' row.
    ''' </summary>
    Private VerLinea As String
    Private Descargar As String
    Private Resolucion As String
    Private Sub BT_Click(sender As Object, e As EventArgs)
        Dim But As Button = TryCast(sender, Button)
        ' Takes the row index from the button name, so "Button_4" gives 4 and Url(4); the string
        ' relies on implicit conversion to Integer.
        Dim BtNum As Integer = (But.Name.Replace("Button_", ""))
        RaiseEvent DescargarArchivo(Url.Item(BtNum))
    End Sub
    Private Sub BT2_Click(sender As Object, e As EventArgs)
        Dim But As Button = TryCast(sender, Button)
        ' Same mapping for the view button, so "Button2_4" gives Url(4).
        Dim BtNum As Integer = (But.Name.Replace("Button2_", ""))
        RaiseEvent VerEnLinea(Url.Item(BtNum))
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        RaiseEvent Cerrar()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Process.Start("https://apps.jw.org/GETPUBMEDIALINKS?output=html&pub=sjjm&fileformat=MP4&langwritten=" & Idioma.ToUpper)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Inicio()
    End Sub
    ''' <summary>
    ''' Downloads the catalog again without re-reading it, so the choice below rests on the Url list
    ''' built by the last Inicio. The handler receives the form's own list object, which the next
    ''' successful Inicio clears and refills.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If My.Computer.Network.IsAvailable = True Then
            Try
                ' Arguments: show a progress dialog, a 100 millisecond connection timeout,
                ' overwrite the existing file, and throw if the user cancels.
                My.Computer.Network.DownloadFile(CancionesLinks(Idioma), "C:/MelraTix/VCherry/DownloadTempFiles/Canciones/Canciones.xml", "", "", True, 100, True, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
                If Url.Count = 0 Then
                    FlowLayoutPanel1.Controls.Clear()
                    FlowLayoutPanel1.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/NoInternetConection.png")
                Else
                    RaiseEvent DescargarVariosArchivos(Url)
                End If
            Catch ex As Exception
                FlowLayoutPanel1.Controls.Clear()
                FlowLayoutPanel1.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/NoInternetConection.png")
            End Try
        Else
            FlowLayoutPanel1.Controls.Clear()
            FlowLayoutPanel1.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/NoInternetConection.png")
        End If
    End Sub
    ''' <summary>
    ''' CargaIdioma must run first, because the row loop below reads the Descargar, VerLinea and
    ''' Resolucion texts it sets. When the config reports songs as unavailable, only Panel2 is shown
    ''' and the catalog is not touched.
    ''' </summary>
    Sub Inicio()
        CargaIdioma(Idioma)
        If CancionesDisponible(Idioma) = False Then
            Panel2.Visible = True
        Else
            Panel2.Visible = False
            PictureBox1.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/Can_Min_0.jpg.jpg")
            FlowLayoutPanel1.BackgroundImage = Nothing
            FlowLayoutPanel1.Controls.Clear()
            If My.Computer.Network.IsAvailable = True Then
                Try
                    My.Computer.Network.DownloadFile(CancionesLinks(Idioma), "C:/MelraTix/VCherry/DownloadTempFiles/Canciones/Canciones.xml", "", "", True, 100, True, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
                    ' The lists are cleared only after the catalog download succeeds, so after a
                    ' failed download they still hold the previous entries.
                    Titulo.Clear()
                    Url.Clear()
                    MiniaturaURL.Clear()
                    MiniaturaNombre.Clear()
                    Dim xmldoc As New XmlDocument
                    ' With no resolver, the load does not fetch external DTDs or entities that the
                    ' downloaded file refers to.
                    xmldoc.XmlResolver = Nothing
                    xmldoc.Load("C:/MelraTix/VCherry/DownloadTempFiles/Canciones/Canciones.xml")
                    Dim xmlnode As XmlNodeList
                    ' Expects a DwnlMng element holding Canciones720p elements. Any exception from
                    ' here down, except a thumbnail download, ends in the Catch and shows the
                    ' no-connection image.
                    xmlnode = CType(xmldoc.GetElementsByTagName("DwnlMng")(0), XmlElement).GetElementsByTagName("Canciones720p")
                    Dim Inic As Int32
                    For Each XE As XmlElement In xmlnode
                        Titulo.Add(XE.GetAttribute("Titulo"))
                        Url.Add(XE.GetAttribute("Url"))
                        MiniaturaURL.Add(XE.GetAttribute("MiniaturaURL"))
                        MiniaturaNombre.Add(XE.GetAttribute("MiniaturaNombre"))
                    Next
                    ' Thumbnails already on disk are not downloaded again. A name that
                    ' RutaMiniatura rejects is skipped, and so is a thumbnail that fails to
                    ' download: its row shows the fallback image.
                    For Inic = 0 To MiniaturaURL.Count - 1
                        ' A Nothing path means RutaMiniatura rejected the name, so that thumbnail
                        ' is skipped.
                        Dim RutaMin As String = RutaMiniatura(MiniaturaNombre.Item(Inic))
                        If RutaMin Is Nothing OrElse My.Computer.FileSystem.FileExists(RutaMin) = True Then

                        Else
                            Try
                                My.Computer.Network.DownloadFile(MiniaturaURL.Item(Inic), RutaMin, "", "", True, 100, True, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
                            Catch ex As Exception
                            End Try
                        End If
                    Next
                    Dim i As Integer
                    ' One row per title, named with the same i that the click handlers parse back.
                    For i = 0 To Titulo.Count - 1
                        Dim Panel1 As New Panel
                        Dim PictureBox1 As New PictureBox
                        Dim Buton1 As New Button
                        Dim Buton2 As New Button
                        Dim Label1 As New Label
                        Dim Label2 As New Label
                        Panel1.Name = "Panel_" & i
                        PictureBox1.Name = "PictureBox_" & i
                        Buton1.Name = "Button_" & i
                        Buton2.Name = "Button2_" & i
                        Label1.Name = "Label_1_" & i
                        Label2.Name = "Label_2_" & i
                        ' Layout: the 98 px thumbnail sits at (3,3), and the text column starts at
                        ' x=105, which is 3+98+4. The buttons sit at x=105 and x=223, which is
                        ' 105+112+6, and end at 335, inside the 338 px panel.
                        Panel1.Size = New Size(338, 104)
                        Panel1.BackColor = Color.WhiteSmoke
                        PictureBox1.Size = New Size(98, 98)
                        Try
                            ' A missing, unreadable or rejected thumbnail makes this load throw,
                            ' and the fallback image is shown instead.
                            PictureBox1.BackgroundImage = Image.FromFile(RutaMiniatura(MiniaturaNombre.Item(i)))
                        Catch ex As Exception
                            PictureBox1.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/Canciones_miniatura_error.jpg")
                        End Try
                        PictureBox1.BackgroundImageLayout = ImageLayout.Stretch
                        PictureBox1.Location = New Size(3, 3)
                        Panel1.Controls.Add(PictureBox1)
                        Label1.Text = Titulo.Item(i)
                        ' Row colors copy Button1.BackColor at build time, so a later ColorTema
                        ' change does not recolor rows that already exist.
                        Label1.ForeColor = Button1.BackColor
                        Label1.Font = New Font("Segoe UI", 9.75, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
                        Label1.AutoSize = False
                        Label1.Size = New Size(230, 22)
                        Label1.AutoEllipsis = True
                        Label1.Location = New Size(105, 6)
                        Panel1.Controls.Add(Label1)

                        Label2.Text = Resolucion
                        Label2.ForeColor = Color.Black
                        Label2.Font = New Font("Segoe UI", 9.75, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
                        Label2.AutoSize = False
                        Label2.Size = New Size(230, 37)
                        Label2.AutoEllipsis = True
                        Label2.Location = New Size(105, 28)
                        Panel1.Controls.Add(Label2)

                        Buton1.Text = Descargar
                        Buton1.BackColor = Button1.BackColor
                        Buton1.FlatAppearance.BorderSize = 0
                        Buton1.FlatStyle = FlatStyle.Flat
                        Buton1.UseVisualStyleBackColor = False
                        Buton1.Size = New Size(112, 33)
                        Buton1.Location = New Point(105, 68)
                        Buton1.ForeColor = Color.White
                        Buton1.Font = New Font("Segoe UI", 9.75)

                        ' Rows are rebuilt from scratch on every Inicio; the old ones are dropped
                        ' by Controls.Clear above.
                        AddHandler Buton1.Click, AddressOf BT_Click
                        Panel1.Controls.Add(Buton1)

                        Buton2.Text = VerLinea
                        Buton2.BackColor = Button1.BackColor
                        Buton2.FlatAppearance.BorderSize = 0
                        Buton2.FlatStyle = FlatStyle.Flat
                        Buton2.UseVisualStyleBackColor = False
                        Buton2.Size = New Size(112, 33)
                        Buton2.Location = New Point(223, 68)
                        Buton2.ForeColor = Color.White
                        Buton2.Font = New Font("Segoe UI", 9.75)

                        AddHandler Buton2.Click, AddressOf BT2_Click
                        Panel1.Controls.Add(Buton2)

                        FlowLayoutPanel1.Controls.Add(Panel1)
                    Next
                    ' An empty catalog disables "download all" and shows the empty-list image
                    ' instead of the no-connection one.
                    If Url.Count = 0 Then
                        Button1.Enabled = False
                        FlowLayoutPanel1.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/DescargaVacio.png")
                    Else
                        Button1.Enabled = True
                        FlowLayoutPanel1.BackgroundImage = Nothing
                    End If
                Catch ex As Exception
                    FlowLayoutPanel1.Controls.Clear()
                    FlowLayoutPanel1.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/NoInternetConection.png")
                End Try
            Else
                FlowLayoutPanel1.Controls.Clear()
                FlowLayoutPanel1.BackgroundImage = Image.FromFile("C:/MelraTix/VCherry/Images/NoInternetConection.png")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the local thumbnail path and returns Nothing when it resolves outside the thumbnail
    ''' folder. For example "abc" gives ...\Canciones\abc.jpg, while "..\..\x" resolves to
    ''' C:\MelraTix\VCherry\x.jpg and is rejected.
    ''' </summary>
    Private Function RutaMiniatura(Nombre As String) As String
        ' Base ends with a separator after GetFullPath. Because of that, a name such as
        ' "..\CancionesX\y" resolves to ...\CancionesX\y.jpg, does not match the prefix, and is
        ' rejected.
        Dim Base As String = IO.Path.GetFullPath("C:/MelraTix/VCherry/DownloadTempFiles/Canciones/")
        Dim Ruta As String = IO.Path.GetFullPath(Base & Nombre & ".jpg")
        If Not Ruta.StartsWith(Base, StringComparison.OrdinalIgnoreCase) Then Return Nothing
        Return Ruta
    End Function
    ''' <summary>
    ''' Returns the Canciones attribute of the last CentroDescargas element in the config file for
    ''' the current Idioma. With no such element the function keeps its default of False. Text that
    ''' CType cannot turn into a Boolean throws here.
    ''' </summary>
    Private Function CancionesDisponible(Idiom As String) As Boolean
        Dim xmldoc As New XmlDocument
        xmldoc.Load("C:/MelraTix/VCherry/Lang/" & Idioma.ToUpper & "_Config.xml")
        Dim xmlnode As XmlNodeList
        xmlnode = CType(xmldoc.GetElementsByTagName("Config")(0), XmlElement).GetElementsByTagName("CentroDescargas")
        For Each XE As XmlElement In xmlnode
            CancionesDisponible = CType(XE.GetAttribute("Canciones"), Boolean)
        Next
    End Function
    ''' <summary>
    ''' Returns the CancionesLinks attribute of the last CentroDescargas element, or Nothing when
    ''' there is none. Both download calls use this value as the catalog address.
    ''' </summary>
    Private Function CancionesLinks(Idiom As String) As String
        Dim xmldoc As New XmlDocument
        xmldoc.Load("C:/MelraTix/VCherry/Lang/" & Idioma.ToUpper & "_Config.xml")
        Dim xmlnode As XmlNodeList
        xmlnode = CType(xmldoc.GetElementsByTagName("Config")(0), XmlElement).GetElementsByTagName("CentroDescargas")
        For Each XE As XmlElement In xmlnode
            CancionesLinks = XE.GetAttribute("CancionesLinks")
        Next
    End Function
    ''' <summary>
    ''' Copies each attribute of the Elementos entries into the form's controls and text fields. If
    ''' several entries exist, the last one wins.
    ''' </summary>
    Private Sub CargaIdioma(Idiom As String)
        Dim xmldoc As New XmlDocument
        xmldoc.Load("C:/MelraTix/VCherry/Lang/" & Idiom.ToUpper & ".xml")
        Dim xmlnode As XmlNodeList
        xmlnode = CType(xmldoc.GetElementsByTagName("Idioma")(0), XmlElement).GetElementsByTagName("Elementos")
        For Each XE As XmlElement In xmlnode
            Label7.Text = XE.GetAttribute("FuncionNoDisponibleIdioma")
            Button5.Text = XE.GetAttribute("Cerrar")
            Label15.Text = XE.GetAttribute("CancionesTitulo")
            ' This sets the form's designer Label2, not the Label2 created for each row in Inicio.
            Label2.Text = XE.GetAttribute("CancionesTitulo2")
            Label4.Text = XE.GetAttribute("TituloAlbum")
            Label5.Text = XE.GetAttribute("ResolucionAlbum")
            Button1.Text = XE.GetAttribute("CancionesDescargarTodo")
            Label6.Text = XE.GetAttribute("CancionesNota1")

            Button4.Text = XE.GetAttribute("Actualizar")
            Button3.Text = XE.GetAttribute("IrACancionesOnline")
            Button2.Text = XE.GetAttribute("Cerrar")
            VerLinea = XE.GetAttribute("VerLinea")
            Descargar = XE.GetAttribute("Descargar")
            Resolucion = XE.GetAttribute("ResolucionAlbum")
        Next
    End Sub
    ''' <summary>
    ''' Button1.BackColor is the single stored theme color. The getter returns it, and Inicio copies
    ''' it onto each new row's title label and buttons.
    ''' </summary>
    <System.ComponentModel.Category("Tema"), System.ComponentModel.Description("Cambia el color de la aplicación.")>
    Public Property ColorTema() As Color
        Get
            Return Button1.BackColor
        End Get
        Set(ByVal Valor As Color)
            Label7.ForeColor = Valor
            Label15.ForeColor = Valor
            Label4.ForeColor = Valor

            Button1.BackColor = Valor
            Button2.BackColor = Valor
            Button3.BackColor = Valor
            Button4.BackColor = Valor
            Button5.BackColor = Valor
        End Set
    End Property
    ''' <summary>
    ''' Both the close button in Panel2 and Button2 raise the same Cerrar event.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        RaiseEvent Cerrar()
    End Sub
End Class
