' Stand-in for the Windows Media Player ActiveX control (AxWMPLib.AxWindowsMediaPlayer and the WMPLib
' types it hands out). It decodes nothing: it keeps the player's state (address, play state, a position
' that advances while playing, the duration read through TagLibSharp, volume, playlist) and shows the
' name of what it plays.

Public Interface IWMPMedia
    ReadOnly Property sourceURL As String
    ReadOnly Property duration As Double
End Interface

Public Interface IWMPPlaylist
    Sub appendItem(Medio As IWMPMedia)
    ReadOnly Property count As Integer
    ReadOnly Property Item(Indice As Integer) As IWMPMedia
End Interface

Friend Class Medio
    Implements IWMPMedia
    Private ReadOnly Url As String
    Private ReadOnly Duracion As Double

    Public Sub New(Url As String)
        Me.Url = Url
        ' A file whose length TagLibSharp cannot read (or an address on the network) has duration 0.
        Try
            Using Archivo As TagLib.File = TagLib.File.Create(Url)
                Duracion = Archivo.Properties.Duration.TotalSeconds
            End Using
        Catch ex As Exception
        End Try
    End Sub

    Public ReadOnly Property sourceURL As String Implements IWMPMedia.sourceURL
        Get
            Return Url
        End Get
    End Property

    Public ReadOnly Property duration As Double Implements IWMPMedia.duration
        Get
            Return Duracion
        End Get
    End Property
End Class

Friend Class ListaReproduccion
    Implements IWMPPlaylist
    Private ReadOnly Medios As New List(Of IWMPMedia)

    Public Sub appendItem(Medio As IWMPMedia) Implements IWMPPlaylist.appendItem
        Medios.Add(Medio)
    End Sub

    Public ReadOnly Property count As Integer Implements IWMPPlaylist.count
        Get
            Return Medios.Count
        End Get
    End Property

    Public ReadOnly Property Item(Indice As Integer) As IWMPMedia Implements IWMPPlaylist.Item
        Get
            Return Medios(Indice)
        End Get
    End Property
End Class

Public Class ColeccionListas
    Public Function newPlaylist(Nombre As String) As IWMPPlaylist
        Return New ListaReproduccion()
    End Function
End Class

Public Class AjustesReproductor
    Public Property volume As Integer = 100
End Class

Public Class ControlesReproductor
    Private ReadOnly Reproductor As Global.AxWMPLib.AxWindowsMediaPlayer

    Friend Sub New(Reproductor As Global.AxWMPLib.AxWindowsMediaPlayer)
        Me.Reproductor = Reproductor
    End Sub

    Public Property currentPosition As Double
        Get
            Return Reproductor.Posicion
        End Get
        Set(value As Double)
            Reproductor.Posicion = Math.Max(0, value)
        End Set
    End Property

    Public Sub play()
        If Reproductor.currentMedia IsNot Nothing Then Reproductor.CambiaEstado(3)
    End Sub

    Public Sub pause()
        If Reproductor.playState = 3 Then Reproductor.CambiaEstado(2)
    End Sub

    Public Sub [stop]()
        Reproductor.Posicion = 0
        Reproductor.CambiaEstado(1)
    End Sub
End Class

Namespace Global.AxWMPLib

    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private WithEvents Reloj As New Timer With {.Interval = 200}
        Private UltimoPaso As DateTime
        Private Lista As WMPLib.IWMPPlaylist
        Private IndiceLista As Integer
        Private Direccion As String = ""
        Friend Posicion As Double
        Public ReadOnly Property Ctlcontrols As WMPLib.ControlesReproductor
        Public ReadOnly Property settings As New WMPLib.AjustesReproductor
        Public ReadOnly Property playlistCollection As New WMPLib.ColeccionListas
        Public ReadOnly Property currentMedia As WMPLib.IWMPMedia
        ''' <summary>1 stopped, 2 paused, 3 playing (0 before anything is loaded).</summary>
        Public ReadOnly Property playState As Integer
        Public Property uiMode As String = "full"
        Public Property stretchToFit As Boolean
        Public Property OcxState As AxHost.State

        Public Sub New()
            Ctlcontrols = New WMPLib.ControlesReproductor(Me)
            BackColor = Color.Black
            ForeColor = Color.White
        End Sub

        ''' <summary>Setting the address loads it and starts playing, as the player's autoStart does.</summary>
        Public Property URL As String
            Get
                Return Direccion
            End Get
            Set(value As String)
                Lista = Nothing
                Carga(If(String.IsNullOrEmpty(value), Nothing, New WMPLib.Medio(value)))
            End Set
        End Property

        Public Property currentPlaylist As WMPLib.IWMPPlaylist
            Get
                Return Lista
            End Get
            Set(value As WMPLib.IWMPPlaylist)
                Lista = value
                IndiceLista = 0
                Carga(If(value Is Nothing OrElse value.count = 0, Nothing, value.Item(0)))
            End Set
        End Property

        Public Function newMedia(Url As String) As WMPLib.IWMPMedia
            Return New WMPLib.Medio(Url)
        End Function

        Private Sub Carga(Medio As WMPLib.IWMPMedia)
            _currentMedia = Medio
            Direccion = If(Medio Is Nothing, "", Medio.sourceURL)
            Posicion = 0
            CambiaEstado(If(Medio Is Nothing, 0, 3))
        End Sub

        Friend Sub CambiaEstado(Estado As Integer)
            _playState = Estado
            UltimoPaso = DateTime.Now
            Reloj.Enabled = (Estado = 3)
            Invalidate()
        End Sub

        ''' <summary>While playing, the position follows the clock; at the end the playlist moves on or the player stops.</summary>
        Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
            Dim Ahora As DateTime = DateTime.Now
            Posicion += (Ahora - UltimoPaso).TotalSeconds
            UltimoPaso = Ahora
            If _currentMedia.duration > 0 AndAlso Posicion >= _currentMedia.duration Then
                If Lista IsNot Nothing AndAlso IndiceLista + 1 < Lista.count Then
                    IndiceLista += 1
                    Carga(Lista.Item(IndiceLista))
                Else
                    Posicion = _currentMedia.duration
                    CambiaEstado(1)
                End If
            End If
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            e.Graphics.Clear(BackColor)
            Dim Nombre As String = IO.Path.GetFileName(Direccion)
            TextRenderer.DrawText(e.Graphics, Nombre, Font, ClientRectangle, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
