Imports System.IO
Imports Xunit

''' <summary>The sharing window, through CompartirVentana as its example host joins it.</summary>
<Collection("Programa")>
Public Class CompartirVentanaTests

    <Fact>
    Public Sub SemanaCancionesBroadcastingYDescargas_UnClicEnUnMosaicoPideReproducir()
        EnUI(Sub()
                 Dim Ejemplo As New EjemploCompartirVentana.Ejemplo()
                 Ejemplo.Show()
                 Try
                     Dim V As ShWndCtrl.CompartirVentana = Ejemplo.CompartirVentana1
                     Dim Mosaicos As FlowLayoutPanel = Busca(Of FlowLayoutPanel)(V, "FlowLayoutPanel1")
                     Dim Reunion As String = V.EstaSemana & "/Vida y Ministerio Cristianos"
                     If Directory.Exists(Reunion) Then Directory.Delete(Reunion, True)
                     Clic(Busca(Of Button)(V, "BT1"))
                     Assert.True(Directory.Exists(Reunion))
                     Assert.Empty(Mosaicos.Controls)
                     Assert.NotNull(Mosaicos.BackgroundImage)
                     File.Copy(Datos & "/Images/Imagen.png", Reunion & "/foto.png")
                     File.Copy(Raiz & "/tests/VCherry.Tests/Datos/cancion.mp3", Reunion & "/cancion.mp3")
                     Clic(Busca(Of Button)(V, "BT1"))
                     Assert.Equal(2, Mosaicos.Controls.Count)
                     Assert.Contains(Reunion & "/foto.png", V.ArchivosEnCarpeta)
                     Clic(Mosaicos.Controls("PanelControl" & V.ArchivosEnCarpeta.IndexOf(Reunion & "/cancion.mp3")))
                     Assert.Equal("Reproducir: " & Reunion & "/cancion.mp3", Ejemplo.Estado.Text)

                     Clic(Busca(Of Button)(V, "BT2"))
                     Assert.True(Directory.Exists(V.EstaSemana & "/Estudio de la Atalaya"))
                     Assert.EndsWith("Estudio de la Atalaya", Ejemplo.Text)

                     CopiaCancion(2)
                     Clic(Busca(Of Button)(V, "BT3"))
                     Clic(Mosaicos.Controls("Cancion2"))
                     Assert.Equal("Reproducir: " & V.CarpetaCanciones & "/sjjm_S_2_r720p.mp4", Ejemplo.Estado.Text)

                     File.Copy(Raiz & "/stubs/servidor/media/programa_1_r720p.mp4", V.CarpetaBroadcasting & "/programa_1_r720p.mp4", True)
                     Clic(Busca(Of Button)(V, "BT4"))
                     Assert.Contains(V.CarpetaBroadcasting & "/programa_1_r720p.mp4", V.ArchivosEnCarpeta)

                     Clic(Busca(Of Button)(V, "BT5"))
                     Dim Centro As DwnlMng.CentroDescargas = Busca(Of DwnlMng.CentroDescargas)(V, "CentroDescargas1")
                     Assert.True(Centro.Visible)
                     Assert.Equal(V.CarpetaCanciones, Centro.CarpetaCanciones)
                     Assert.False(Mosaicos.Visible)
                 Finally
                     Ejemplo.Close()
                 End Try
             End Sub)
    End Sub

End Class
