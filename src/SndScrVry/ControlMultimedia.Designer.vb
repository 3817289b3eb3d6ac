<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlMultimedia
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ControlPanelMonitorIdentificador = New System.Windows.Forms.Timer(Me.components)
        Me.CONTROL_REPRODUCCION = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanelReproduccion = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MetroTrackBar2 = New MetroFramework.Controls.MetroTrackBar()
        Me.MetroTrackBar1 = New MetroFramework.Controls.MetroTrackBar()
        Me.MetroProgressBar1 = New MetroFramework.Controls.MetroProgressBar()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PanelReproduccion.SuspendLayout()
        Me.SuspendLayout()
        '
        'ControlPanelMonitorIdentificador
        '
        '
        'CONTROL_REPRODUCCION
        '
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(191, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(173, 17)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Mover a: 00:00:00 - 00:00:00"
        '
        'PanelReproduccion
        '
        Me.PanelReproduccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PanelReproduccion.Controls.Add(Me.Button3)
        Me.PanelReproduccion.Controls.Add(Me.Button2)
        Me.PanelReproduccion.Controls.Add(Me.Label2)
        Me.PanelReproduccion.Controls.Add(Me.MetroTrackBar2)
        Me.PanelReproduccion.Controls.Add(Me.MetroTrackBar1)
        Me.PanelReproduccion.Controls.Add(Me.Label1)
        Me.PanelReproduccion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelReproduccion.Location = New System.Drawing.Point(0, 0)
        Me.PanelReproduccion.Name = "PanelReproduccion"
        Me.PanelReproduccion.Size = New System.Drawing.Size(647, 23)
        Me.PanelReproduccion.TabIndex = 11
        Me.PanelReproduccion.Visible = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(24, 0)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(23, 23)
        Me.Button3.TabIndex = 86
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Red
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(0, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(23, 23)
        Me.Button2.TabIndex = 85
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(556, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 17)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Volumen: 100"
        '
        'MetroTrackBar2
        '
        Me.MetroTrackBar2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroTrackBar2.BackColor = System.Drawing.Color.Yellow
        Me.MetroTrackBar2.Location = New System.Drawing.Point(370, 0)
        Me.MetroTrackBar2.Name = "MetroTrackBar2"
        Me.MetroTrackBar2.Size = New System.Drawing.Size(180, 23)
        Me.MetroTrackBar2.TabIndex = 11
        Me.MetroTrackBar2.Text = "MetroTrackBar2"
        Me.MetroTrackBar2.Theme = MetroFramework.MetroThemeStyle.Light
        Me.MetroTrackBar2.UseCustomBackColor = True
        '
        'MetroTrackBar1
        '
        Me.MetroTrackBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroTrackBar1.BackColor = System.Drawing.Color.Yellow
        Me.MetroTrackBar1.Location = New System.Drawing.Point(53, 0)
        Me.MetroTrackBar1.Name = "MetroTrackBar1"
        Me.MetroTrackBar1.Size = New System.Drawing.Size(132, 23)
        Me.MetroTrackBar1.TabIndex = 10
        Me.MetroTrackBar1.Text = "MetroTrackBar1"
        Me.MetroTrackBar1.Theme = MetroFramework.MetroThemeStyle.Light
        Me.MetroTrackBar1.UseCustomBackColor = True
        '
        'MetroProgressBar1
        '
        Me.MetroProgressBar1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroProgressBar1.Location = New System.Drawing.Point(3, 3)
        Me.MetroProgressBar1.Maximum = 61
        Me.MetroProgressBar1.Name = "MetroProgressBar1"
        Me.MetroProgressBar1.Size = New System.Drawing.Size(640, 17)
        Me.MetroProgressBar1.Step = 1
        Me.MetroProgressBar1.TabIndex = 69
        Me.MetroProgressBar1.Visible = False
        '
        'Timer1
        '
        '
        'ControlMultimedia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Controls.Add(Me.PanelReproduccion)
        Me.Controls.Add(Me.MetroProgressBar1)
        Me.Name = "ControlMultimedia"
        Me.Size = New System.Drawing.Size(647, 23)
        Me.PanelReproduccion.ResumeLayout(False)
        Me.PanelReproduccion.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ControlPanelMonitorIdentificador As System.Windows.Forms.Timer
    Friend WithEvents CONTROL_REPRODUCCION As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PanelReproduccion As System.Windows.Forms.Panel
    Friend WithEvents MetroTrackBar1 As MetroFramework.Controls.MetroTrackBar
    Friend WithEvents MetroTrackBar2 As MetroFramework.Controls.MetroTrackBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents MetroProgressBar1 As MetroFramework.Controls.MetroProgressBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
