<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DescargarVariosArchivos
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MetroProgressBar2 = New MetroFramework.Controls.MetroProgressBar()
        Me.MetroProgressBar1 = New MetroFramework.Controls.MetroProgressBar()
        Me.Lab_Porc = New System.Windows.Forms.Label()
        Me.Lab_Descarga = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PROGRESO1 = New System.Windows.Forms.Timer(Me.components)
        Me.VELOCIDAD = New System.Windows.Forms.Timer(Me.components)
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TIEMPO_ESPERA = New System.Windows.Forms.Timer(Me.components)
        Me.COPIA = New System.Windows.Forms.Timer(Me.components)
        Me.ESPERA_INICIAL = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'MetroProgressBar2
        '
        Me.MetroProgressBar2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroProgressBar2.Location = New System.Drawing.Point(20, 204)
        Me.MetroProgressBar2.Name = "MetroProgressBar2"
        Me.MetroProgressBar2.Size = New System.Drawing.Size(562, 23)
        Me.MetroProgressBar2.Style = MetroFramework.MetroColorStyle.Purple
        Me.MetroProgressBar2.TabIndex = 102
        '
        'MetroProgressBar1
        '
        Me.MetroProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroProgressBar1.Location = New System.Drawing.Point(20, 108)
        Me.MetroProgressBar1.Name = "MetroProgressBar1"
        Me.MetroProgressBar1.Size = New System.Drawing.Size(562, 23)
        Me.MetroProgressBar1.Style = MetroFramework.MetroColorStyle.Purple
        Me.MetroProgressBar1.TabIndex = 101
        '
        'Lab_Porc
        '
        Me.Lab_Porc.AutoSize = True
        Me.Lab_Porc.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Lab_Porc.Location = New System.Drawing.Point(17, 40)
        Me.Lab_Porc.Name = "Lab_Porc"
        Me.Lab_Porc.Size = New System.Drawing.Size(124, 17)
        Me.Lab_Porc.TabIndex = 100
        Me.Lab_Porc.Text = "*****String_Data*****"
        '
        'Lab_Descarga
        '
        Me.Lab_Descarga.AutoSize = True
        Me.Lab_Descarga.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.Lab_Descarga.ForeColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(27, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.Lab_Descarga.Location = New System.Drawing.Point(12, 12)
        Me.Lab_Descarga.Name = "Lab_Descarga"
        Me.Lab_Descarga.Size = New System.Drawing.Size(194, 28)
        Me.Lab_Descarga.TabIndex = 99
        Me.Lab_Descarga.Text = "*****String_Data*****"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label3.Location = New System.Drawing.Point(17, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(124, 17)
        Me.Label3.TabIndex = 104
        Me.Label3.Text = "*****String_Data*****"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label4.Location = New System.Drawing.Point(17, 184)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(124, 17)
        Me.Label4.TabIndex = 107
        Me.Label4.Text = "*****String_Data*****"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(17, 166)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 17)
        Me.Label1.TabIndex = 105
        Me.Label1.Text = "*****String_Data*****"
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoEllipsis = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(17, 147)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(565, 17)
        Me.Label2.TabIndex = 106
        Me.Label2.Text = "*****String_Data*****"
        '
        'VELOCIDAD
        '
        Me.VELOCIDAD.Interval = 1000
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(27, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(415, 254)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(167, 35)
        Me.Button2.TabIndex = 111
        Me.Button2.Text = "*****String_Data*****"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'TIEMPO_ESPERA
        '
        Me.TIEMPO_ESPERA.Interval = 1000
        '
        'COPIA
        '
        Me.COPIA.Interval = 1000
        '
        'ESPERA_INICIAL
        '
        Me.ESPERA_INICIAL.Interval = 1000
        '
        'DescargarVariosArchivos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.MetroProgressBar2)
        Me.Controls.Add(Me.MetroProgressBar1)
        Me.Controls.Add(Me.Lab_Porc)
        Me.Controls.Add(Me.Lab_Descarga)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Name = "DescargarVariosArchivos"
        Me.Size = New System.Drawing.Size(603, 312)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MetroProgressBar2 As MetroFramework.Controls.MetroProgressBar
    Friend WithEvents MetroProgressBar1 As MetroFramework.Controls.MetroProgressBar
    Friend WithEvents Lab_Porc As System.Windows.Forms.Label
    Friend WithEvents Lab_Descarga As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PROGRESO1 As System.Windows.Forms.Timer
    Friend WithEvents VELOCIDAD As System.Windows.Forms.Timer
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TIEMPO_ESPERA As System.Windows.Forms.Timer
    Friend WithEvents COPIA As System.Windows.Forms.Timer
    Friend WithEvents ESPERA_INICIAL As System.Windows.Forms.Timer
End Class
