''' <summary>
''' Download center: a menu that opens the songs catalog or the broadcasting catalog, and shows the
''' single or several-files download view that they ask for. Idioma and the folders must be set
''' before Inicio is called.
''' </summary>
Public Class CentroDescargas
    Public Event ActualizarVcherry()
    Public Event MostrarMensaje(ByVal Titulo As String, ByVal Mensaje As String)
    Public Event ReproducirStreaming(ByVal URL_Media As String)
    Public Idioma As String
    Public CarpetaCanciones As String
    Public CarpetaMultimedia As String
    Public CarpetaBroadcasting As String

    Public Sub Inicio()
        MuestraMenu()
    End Sub

    Private Sub MuestraMenu()
        DescargarCanciones1.Visible = False
        DescargarBroadcasting1.Visible = False
        PanelMenu.Visible = True
    End Sub

    <System.ComponentModel.Category("Tema"), System.ComponentModel.Description("Cambia el color de la aplicación.")>
    Public Property ColorTema() As Color
        Get
            Return Button1.BackColor
        End Get
        Set(ByVal value As Color)
            Label1.ForeColor = value
            Button1.BackColor = value
            Button2.BackColor = value
            Button3.BackColor = value
            DescargarCanciones1.ColorTema = value
            DescargarBroadcasting1.ColorTema = value
            DescargarArchivo1.ColorTema = value
            DescargarVariosArchivos1.ColorTema = value
        End Set
    End Property

#Region "Menú"
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        PanelMenu.Visible = False
        DescargarCanciones1.Visible = True
        DescargarCanciones1.Idioma = Idioma
        DescargarCanciones1.Inicio()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        PanelMenu.Visible = False
        DescargarBroadcasting1.Visible = True
        DescargarBroadcasting1.Idioma = Idioma
        DescargarBroadcasting1.Inicio()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        RaiseEvent ActualizarVcherry()
    End Sub
#End Region

#Region "Catálogos"
    Private Sub Catalogo_Cerrar() Handles DescargarCanciones1.Cerrar, DescargarBroadcasting1.Cerrar
        MuestraMenu()
    End Sub

    Private Sub Catalogo_VerEnLinea(RutaArchivoEnLinea As String) Handles DescargarCanciones1.VerEnLinea, DescargarBroadcasting1.VerEnLinea
        RaiseEvent ReproducirStreaming(RutaArchivoEnLinea)
    End Sub

    Private Sub DescargarCanciones1_DescargarArchivo(RutaArchivoEnLinea As String) Handles DescargarCanciones1.DescargarArchivo
        DescargaUnArchivo(RutaArchivoEnLinea, CarpetaCanciones)
    End Sub

    Private Sub DescargarBroadcasting1_DescargarArchivo(RutaArchivoEnLinea As String) Handles DescargarBroadcasting1.DescargarArchivo
        DescargaUnArchivo(RutaArchivoEnLinea, CarpetaBroadcasting)
    End Sub

    Private Sub DescargarCanciones1_DescargarVariosArchivos(ColeccionDeArchivos As List(Of String)) Handles DescargarCanciones1.DescargarVariosArchivos
        DescargarVariosArchivos1.Visible = True
        DescargarVariosArchivos1.Idioma = Idioma
        DescargarVariosArchivos1.Inicio()
        DescargarVariosArchivos1.DescargarVariosArchivosM(ColeccionDeArchivos, CarpetaCanciones)
    End Sub

    Private Sub DescargaUnArchivo(Url As String, Carpeta As String)
        DescargarArchivo1.Visible = True
        DescargarArchivo1.Idioma = Idioma
        DescargarArchivo1.Inicio()
        DescargarArchivo1.DescargarArchivoM(Url, Carpeta)
    End Sub
#End Region

#Region "Descargas"
    Private Sub Parte_MostrarMensaje(Titulo As String, Mensaje As String) Handles DescargarCanciones1.MostrarMensaje, DescargarBroadcasting1.MostrarMensaje,
                                                                              DescargarArchivo1.MostrarMensaje, DescargarVariosArchivos1.MostrarMensaje
        RaiseEvent MostrarMensaje(Titulo, Mensaje)
    End Sub

    Private Sub DescargarArchivo1_CerrarDialogo() Handles DescargarArchivo1.CerrarDialogo
        DescargarArchivo1.Visible = False
    End Sub

    Private Sub DescargarVariosArchivos1_CerrarDialogo() Handles DescargarVariosArchivos1.CerrarDialogo
        DescargarVariosArchivos1.Visible = False
    End Sub
#End Region
End Class
