''' <summary>
''' Example host for ShWndCtrl.CompartirVentana. The folders come from VcExplCtrl.ExploradorArchivos,
''' whose Inicio creates them; the panel's events are shown in the window's status line.
''' Run it in the program's working folder (see the README), where C:/MelraTix/VCherry resolves.
''' </summary>
Public Class Ejemplo
    Inherits Form

    Public WithEvents CompartirVentana1 As New ShWndCtrl.CompartirVentana With {.Dock = DockStyle.Fill}
    Public ReadOnly Estado As New Label With {.Dock = DockStyle.Bottom, .Height = 40, .ForeColor = Color.White, .BackColor = Color.FromArgb(20, 20, 20)}

    <STAThread()>
    Shared Sub Main()
        Application.Run(New Ejemplo())
    End Sub

    Public Sub New()
        Text = "Ejemplo de CompartirVentana"
        ClientSize = New Size(1050, 560)
        Controls.Add(CompartirVentana1)
        Controls.Add(Estado)
        Dim Explorador As New VcExplCtrl.ExploradorArchivos()
        Explorador.Inicio()
        CompartirVentana1.CarpetaCanciones = Explorador.CarpetaCanciones
        CompartirVentana1.CarpetaMultimedia = Explorador.CarpetaMultimedia
        CompartirVentana1.CarpetaBroadcasting = Explorador.CarpetaBroadcasting
        CompartirVentana1.EstaSemana = Explorador.EstaSemana
        CompartirVentana1.ProximaSemana = Explorador.ProximaSemana
        CompartirVentana1.Inicio()
    End Sub

    Private Sub CompartirVentana1_MostrarMensaje(Titulo As String, Mensaje As String) Handles CompartirVentana1.MostrarMensaje
        Estado.Text = Titulo & " " & Mensaje
    End Sub

    Private Sub CompartirVentana1_EventoReproducir(Archivo As String) Handles CompartirVentana1.EventoReproducir
        Estado.Text = "Reproducir: " & Archivo
    End Sub

    Private Sub CompartirVentana1_CarpetaActual(RutaCarpeta As String) Handles CompartirVentana1.CarpetaActual
        Text = "Ejemplo de CompartirVentana - " & RutaCarpeta
    End Sub

    Private Sub CompartirVentana1_ErrorFatal() Handles CompartirVentana1.ErrorFatal
        Estado.Text = "Error fatal en CompartirVentana"
    End Sub

    Private Sub CompartirVentana1_ActualizarVcherry() Handles CompartirVentana1.CentroDescargas1_ActualizarVcherry_Sharing_Window
        Estado.Text = "El centro de descargas pide actualizar VCherry."
    End Sub
End Class
