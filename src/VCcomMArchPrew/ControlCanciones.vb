' Builds a song picker: Inicio reads a per-language song catalogue from XML, keeps only the
' entries whose video or audio file exists in CarpetaCanciones, and fills three combo boxes with
' the same list. Each of three play buttons maps its combo's selected index back into
' RutasDeCanciones and raises EventoReproducir with that path. It raises MostrarMensaje with
' localized text instead when nothing is selected or the file is gone. Idioma and CarpetaCanciones
' must be set before Inicio runs, because the UI text, the catalogue and the media file names all
' derive from them.
Imports System.Xml

Public Class ControlCanciones
    ''' <summary>
    ''' Folder scanned for media files; it is joined to each file name with a forward slash.
    ''' </summary>
    Public CarpetaCanciones As String
    Public Event MostrarMensaje(ByVal Titulo As String, ByVal Mensaje As String)
    Public Event MostrarVistaPrevia()
    Public Event EventoReproducir(ByVal Archivo As String)
    ''' <summary>
    ''' Language code, upper-cased to choose the XML files but used unchanged inside media file
    ''' names, e.g. "es" loads ES.xml and ES_Canciones.xml yet looks for sjjm_es_… files.
    ''' </summary>
    Public Idioma As String
    ''' <summary>
    ''' ListaCanciones and Numero are parallel: the same index holds one catalogue entry's name and
    ''' number.
    ''' </summary>
    Dim ListaCanciones As New List(Of String)
    Dim Numero As New List(Of String)
    ''' <summary>
    ''' NombresDeCanciones and RutasDeCanciones are parallel, and their index equals the item index
    ''' in every combo box.
    ''' </summary>
    Dim NombresDeCanciones As New List(Of String)
    Dim RutasDeCanciones As New List(Of String)
    ''' <summary>
    ''' Rebuilds all state from scratch, so it also serves as the refresh action; all lists and
    ''' combo items are cleared first.
    ''' </summary>
    Public Sub Inicio()
        CargaIdioma(Idioma)
        NombresDeCanciones.Clear()
        RutasDeCanciones.Clear()
        ListaCanciones.Clear()
        Numero.Clear()
        ' Setting -1 fires the SelectedIndexChanged handlers, which disable the play buttons
        ' before the items are replaced.
        ComboBox1.SelectedIndex = -1
        ComboBox2.SelectedIndex = -1
        ComboBox3.SelectedIndex = -1
        ComboBox1.Items.Clear()
        ComboBox2.Items.Clear()
        ComboBox3.Items.Clear()
        Dim doc As New XmlDocument()
        doc.XmlResolver = Nothing
        ' Requires the catalogue file and a VCcomMArchPrew element in it; otherwise Load throws or
        ' the DirectCast result is Nothing and the next call fails.
        doc.Load("C:/MelraTix/VCherry/Lang/" + Idioma.ToUpper + "_Canciones.xml")
        Dim Idiomas As XmlNodeList = DirectCast(doc.GetElementsByTagName("VCcomMArchPrew")(0), XmlElement).GetElementsByTagName("Cancion")
        For Each eiIdioma As XmlElement In Idiomas
            ListaCanciones.Add(eiIdioma.GetAttribute("Nombre"))
            Numero.Add(eiIdioma.GetAttribute("Num"))
        Next
        ' First pass collects videos, e.g. folder "Songs", Idioma "es", Num "12" gives
        ' "Songs/sjjm_es_12_r720p.mp4".
        For i As Integer = 0 To ListaCanciones.Count - 1 Step 1
            'Filtrar Canciones
            Dim Archivo As String = CarpetaCanciones + "/" + "sjjm_" + Idioma + "_" + Numero(i) + "_" + "r720p" + ".mp4"
            If My.Computer.FileSystem.FileExists(Archivo) Then
                NombresDeCanciones.Add(ListaCanciones(i))
                RutasDeCanciones.Add(Archivo)
            End If
        Next
        ' Audio is added only after every video, so the combos list all videos first, then audio
        ' entries. A song with both files appears twice.
        For i As Integer = 0 To ListaCanciones.Count - 1 Step 1
            'Filtrar Canciones
            Dim Archivo As String = CarpetaCanciones + "/" + "sjjm_" + Idioma + "_" + Numero(i) + ".mp3"
            If My.Computer.FileSystem.FileExists(Archivo) Then
                NombresDeCanciones.Add("Audio [" + ListaCanciones(i) + "]")
                RutasDeCanciones.Add(Archivo)
            End If
        Next
        ' The three combos share one list so any combo's SelectedIndex can index RutasDeCanciones
        ' directly.
        For i As Integer = 0 To NombresDeCanciones.Count - 1 Step 1
            ComboBox1.Items.Add(NombresDeCanciones(i))
            ComboBox2.Items.Add(NombresDeCanciones(i))
            ComboBox3.Items.Add(NombresDeCanciones(i))
        Next
        ' The buttons are enabled whenever songs exist, even with no selection; a click then falls
        ' into the select-a-song message path.
        If NombresDeCanciones.Count = 0 Then
            Button9.Enabled = False
            Button8.Enabled = False
            Button7.Enabled = False
        Else
            Button9.Enabled = True
            Button8.Enabled = True
            Button7.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Only notifies the host; the preview itself is handled by whoever listens to
    ''' MostrarVistaPrevia.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        RaiseEvent MostrarVistaPrevia()
    End Sub

    ''' <summary>
    ''' Rescans the folder, picking up files added or removed since the last Inicio.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Inicio()
    End Sub

    ''' <summary>
    ''' Plays ComboBox1's choice. The language file is reloaded for each message, and one
    ''' MostrarMensaje is raised per Elementos element found.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        If ComboBox1.SelectedIndex = -1 Then
            Dim doc As New XmlDocument()
            doc.XmlResolver = Nothing
            doc.Load("C:/MelraTix/VCherry/Lang/" + Idioma.ToUpper + ".xml")
            Dim Idiomas As XmlNodeList = DirectCast(doc.GetElementsByTagName("Idioma")(0), XmlElement).GetElementsByTagName("Elementos")
            For Each eiIdioma As XmlElement In Idiomas
                RaiseEvent MostrarMensaje(eiIdioma.GetAttribute("SeleciconeCancionError"), eiIdioma.GetAttribute("SeleciconeCancionErrorMensaje1"))
            Next
            Exit Sub
        End If

        ' The file is checked again because it may have been removed after Inicio scanned the
        ' folder.
        If My.Computer.FileSystem.FileExists(RutasDeCanciones(ComboBox1.SelectedIndex)) Then
            RaiseEvent EventoReproducir(RutasDeCanciones(ComboBox1.SelectedIndex))
        Else
            Dim doc As New XmlDocument()
            doc.XmlResolver = Nothing
            doc.Load("C:/MelraTix/VCherry/Lang/" + Idioma.ToUpper + ".xml")
            Dim Idiomas As XmlNodeList = DirectCast(doc.GetElementsByTagName("Idioma")(0), XmlElement).GetElementsByTagName("Elementos")
            For Each eiIdioma As XmlElement In Idiomas
                RaiseEvent MostrarMensaje(eiIdioma.GetAttribute("ErrorCancion"), eiIdioma.GetAttribute("ErrorCancionMensaje1"))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same flow as Button9_Click, but for ComboBox2.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        If ComboBox2.SelectedIndex = -1 Then
            Dim doc As New XmlDocument()
            doc.XmlResolver = Nothing
            doc.Load("C:/MelraTix/VCherry/Lang/" + Idioma.ToUpper + ".xml")
            Dim Idiomas As XmlNodeList = DirectCast(doc.GetElementsByTagName("Idioma")(0), XmlElement).GetElementsByTagName("Elementos")
            For Each eiIdioma As XmlElement In Idiomas
                RaiseEvent MostrarMensaje(eiIdioma.GetAttribute("SeleciconeCancionError"), eiIdioma.GetAttribute("SeleciconeCancionErrorMensaje1"))
            Next
            Exit Sub
        End If
        If My.Computer.FileSystem.FileExists(RutasDeCanciones(ComboBox2.SelectedIndex)) Then
            RaiseEvent EventoReproducir(RutasDeCanciones(ComboBox2.SelectedIndex))
        Else
            Dim doc As New XmlDocument()
            doc.XmlResolver = Nothing
            doc.Load("C:/MelraTix/VCherry/Lang/" + Idioma.ToUpper + ".xml")
            Dim Idiomas As XmlNodeList = DirectCast(doc.GetElementsByTagName("Idioma")(0), XmlElement).GetElementsByTagName("Elementos")
            For Each eiIdioma As XmlElement In Idiomas
                RaiseEvent MostrarMensaje(eiIdioma.GetAttribute("ErrorCancion"), eiIdioma.GetAttribute("ErrorCancionMensaje1"))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same flow as Button9_Click, but for ComboBox3.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        If ComboBox3.SelectedIndex = -1 Then
            Dim doc As New XmlDocument()
            doc.XmlResolver = Nothing
            doc.Load("C:/MelraTix/VCherry/Lang/" + Idioma.ToUpper + ".xml")
            Dim Idiomas As XmlNodeList = DirectCast(doc.GetElementsByTagName("Idioma")(0), XmlElement).GetElementsByTagName("Elementos")
            For Each eiIdioma As XmlElement In Idiomas
                RaiseEvent MostrarMensaje(eiIdioma.GetAttribute("SeleciconeCancionError"), eiIdioma.GetAttribute("SeleciconeCancionErrorMensaje1"))
            Next
            Exit Sub
        End If
        If My.Computer.FileSystem.FileExists(RutasDeCanciones(ComboBox3.SelectedIndex)) Then
            RaiseEvent EventoReproducir(RutasDeCanciones(ComboBox3.SelectedIndex))
        Else
            Dim doc As New XmlDocument()
            doc.XmlResolver = Nothing
            doc.Load("C:/MelraTix/VCherry/Lang/" + Idioma.ToUpper + ".xml")
            Dim Idiomas As XmlNodeList = DirectCast(doc.GetElementsByTagName("Idioma")(0), XmlElement).GetElementsByTagName("Elementos")
            For Each eiIdioma As XmlElement In Idiomas
                RaiseEvent MostrarMensaje(eiIdioma.GetAttribute("ErrorCancion"), eiIdioma.GetAttribute("ErrorCancionMensaje1"))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Ties Button9 to whether ComboBox1 has a selection; this also runs when Inicio resets the
    ''' index to -1.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.SelectedIndex <> -1 Then
            Button9.Enabled = True
        Else
            Button9.Enabled = False
        End If
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        If ComboBox2.SelectedIndex <> -1 Then
            Button8.Enabled = True
        Else
            Button8.Enabled = False
        End If
    End Sub
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        If ComboBox3.SelectedIndex <> -1 Then
            Button7.Enabled = True
        Else
            Button7.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Applies localized captions from the language file's Elementos elements; if there are
    ''' several, each pass overwrites the last, so the final element's attributes remain.
    ''' </summary>
    Private Sub CargaIdioma(Idiom As String)
        Dim doc As New XmlDocument()
        doc.XmlResolver = Nothing
        doc.Load("C:/MelraTix/VCherry/Lang/" + Idiom.ToUpper + ".xml")
        Dim Idiomas As XmlNodeList = DirectCast(doc.GetElementsByTagName("Idioma")(0), XmlElement).GetElementsByTagName("Elementos")
        For Each eiIdioma As XmlElement In Idiomas
            Label3.Text = eiIdioma.GetAttribute("Canciones")
            Button1.Text = eiIdioma.GetAttribute("VistaPrevia")
            Button11.Text = eiIdioma.GetAttribute("Actualizar")
            Label2.Text = eiIdioma.GetAttribute("CancionesVentana")
            Label4.Text = eiIdioma.GetAttribute("CancionInicio")
            Label5.Text = eiIdioma.GetAttribute("CancionIntermedio")
            Label1.Text = eiIdioma.GetAttribute("CancionFinal")
            Button9.Text = eiIdioma.GetAttribute("Reproducir")
            Button8.Text = eiIdioma.GetAttribute("Reproducir")
            Button7.Text = eiIdioma.GetAttribute("Reproducir")
            ' All three combos get the same prompt shown while nothing is selected.
            ComboBox1.PromptText = eiIdioma.GetAttribute("SeleccioneCancion")
            ComboBox2.PromptText = eiIdioma.GetAttribute("SeleccioneCancion")
            ComboBox3.PromptText = eiIdioma.GetAttribute("SeleccioneCancion")
        Next
    End Sub

    ''' <summary>
    ''' Getter reads only Label3.ForeColor. It matches the setter's value as long as nothing else
    ''' changes Label3's color.
    ''' </summary>
    <System.ComponentModel.Description("Cambia el color de la aplicación."),
            System.ComponentModel.Category("Tema")>
    Public Property ColorTema As Color
        Get
            Return Label3.ForeColor
        End Get
        Set(value As Color)
            ' One color serves as Label3's text color and the background of all five buttons.
            Label3.ForeColor = value
            Button7.BackColor = value
            Button8.BackColor = value
            Button9.BackColor = value
            Button1.BackColor = value
            Button11.BackColor = value
        End Set
    End Property
End Class
