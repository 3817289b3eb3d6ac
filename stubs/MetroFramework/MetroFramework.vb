' Stand-in for MetroFramework (the Metro-style WinForms library, which no package registry serves).
' Only the members that VCherry's parts call, as plain working Windows Forms controls.

Public Enum MetroThemeStyle
    [Default]
    Light
End Enum

Public Enum MetroColorStyle
    [Default]
    Purple
End Enum

Namespace Forms
    ''' <summary>Plain form without a system border: the form draws its own title bar and window buttons.</summary>
    Public Class MetroForm
        Inherits Form

        Public Sub New()
            FormBorderStyle = FormBorderStyle.None
        End Sub
    End Class
End Namespace

Namespace Controls

    ''' <summary>A flat track bar: a click or a drag moves the thumb, changes Value and raises Scroll.</summary>
    Public Class MetroTrackBar
        Inherits Control

        Public Event Scroll As ScrollEventHandler
        Private ValorActual As Integer
        Private MaximoActual As Integer = 100
        Public Property Theme As MetroThemeStyle
        Public Property UseCustomBackColor As Boolean

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public Property Maximum As Integer
            Get
                Return MaximoActual
            End Get
            Set(value As Integer)
                MaximoActual = Math.Max(0, value)
                If ValorActual > MaximoActual Then ValorActual = MaximoActual
                Invalidate()
            End Set
        End Property

        Public Property Value As Integer
            Get
                Return ValorActual
            End Get
            Set(value As Integer)
                ValorActual = Math.Min(Math.Max(0, value), MaximoActual)
                Invalidate()
            End Set
        End Property

        Private Sub MueveA(X As Integer)
            Dim Ancho As Integer = Math.Max(1, Width - 6)
            Value = CInt(Math.Round((X - 3) / Ancho * MaximoActual))
            RaiseEvent Scroll(Me, New ScrollEventArgs(ScrollEventType.ThumbTrack, ValorActual))
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button = MouseButtons.Left Then MueveA(e.X)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If e.Button = MouseButtons.Left Then MueveA(e.X)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            e.Graphics.Clear(BackColor)
            Dim Medio As Integer = Height \ 2
            Dim Pos As Integer = 3 + If(MaximoActual = 0, 0, CInt(ValorActual / MaximoActual * (Width - 6)))
            e.Graphics.FillRectangle(Brushes.Gray, 3, Medio - 1, Width - 6, 2)
            e.Graphics.FillRectangle(Brushes.White, 3, Medio - 1, Pos - 3, 2)
            e.Graphics.FillRectangle(Brushes.White, Pos - 3, Medio - 6, 6, 12)
        End Sub
    End Class

    Public Class MetroProgressBar
        Inherits ProgressBar

        Public Shadows Property Style As MetroColorStyle
    End Class

    ''' <summary>A combo box that shows PromptText while nothing is selected.</summary>
    Public Class MetroComboBox
        Inherits ComboBox

        Private TextoGuia As String = ""
        Public Shadows Property Style As MetroColorStyle
        Public Property UseSelectable As Boolean

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            DrawMode = DrawMode.OwnerDrawFixed
        End Sub

        Public Property PromptText As String
            Get
                Return TextoGuia
            End Get
            Set(value As String)
                TextoGuia = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            Dim Texto As String = If(e.Index < 0, TextoGuia, GetItemText(Items(e.Index)))
            Dim Color As Color = If(e.Index < 0, SystemColors.GrayText, e.ForeColor)
            TextRenderer.DrawText(e.Graphics, Texto, Font, e.Bounds, Color, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
            MyBase.OnDrawItem(e)
        End Sub
    End Class

    ''' <summary>A ring that turns while the control is visible.</summary>
    Public Class MetroProgressSpinner
        Inherits Control

        Private WithEvents Giro As New Timer With {.Interval = 50}
        Private Angulo As Single
        Public Property Maximum As Integer = 100
        Public Property Value As Integer
        Public Property Speed As Single = 1
        Public Property Style As MetroColorStyle
        Public Property UseSelectable As Boolean

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Protected Overrides Sub OnVisibleChanged(e As EventArgs)
            MyBase.OnVisibleChanged(e)
            Giro.Enabled = Visible
        End Sub

        Private Sub Giro_Tick(sender As Object, e As EventArgs) Handles Giro.Tick
            Angulo = (Angulo + 10 * Speed) Mod 360
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            e.Graphics.Clear(BackColor)
            Dim Barrido As Single = If(Maximum = 0, 90, Math.Max(30, 360.0F * Value / Maximum))
            Using Pluma As New Pen(Color.Purple, 4)
                e.Graphics.DrawArc(Pluma, 4, 4, Width - 8, Height - 8, Angulo, Barrido)
            End Using
        End Sub
    End Class

End Namespace
