<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CompartirVentana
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
        Me.PanelPrincipal = New System.Windows.Forms.Panel()
        Me.BT5 = New System.Windows.Forms.Button()
        Me.BT4 = New System.Windows.Forms.Button()
        Me.BT3 = New System.Windows.Forms.Button()
        Me.BT2 = New System.Windows.Forms.Button()
        Me.BT1 = New System.Windows.Forms.Button()
        Me.CentroDescargas1 = New DwnlMng.CentroDescargas()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PanelPrincipal.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelPrincipal
        '
        Me.PanelPrincipal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelPrincipal.BackColor = System.Drawing.Color.Black
        Me.PanelPrincipal.Controls.Add(Me.BT5)
        Me.PanelPrincipal.Controls.Add(Me.BT4)
        Me.PanelPrincipal.Controls.Add(Me.BT3)
        Me.PanelPrincipal.Controls.Add(Me.BT2)
        Me.PanelPrincipal.Controls.Add(Me.BT1)
        Me.PanelPrincipal.Controls.Add(Me.FlowLayoutPanel1)
        Me.PanelPrincipal.Controls.Add(Me.CentroDescargas1)
        Me.PanelPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.PanelPrincipal.Name = "PanelPrincipal"
        Me.PanelPrincipal.Size = New System.Drawing.Size(900, 457)
        Me.PanelPrincipal.TabIndex = 0
        '
        'BT5
        '
        Me.BT5.BackColor = System.Drawing.Color.Black
        Me.BT5.FlatAppearance.BorderSize = 0
        Me.BT5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.BT5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BT5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BT5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT5.ForeColor = System.Drawing.Color.White
        Me.BT5.Location = New System.Drawing.Point(703, 0)
        Me.BT5.Name = "BT5"
        Me.BT5.Size = New System.Drawing.Size(197, 35)
        Me.BT5.TabIndex = 104
        Me.BT5.Text = "Centro de Descargas"
        Me.BT5.UseVisualStyleBackColor = False
        '
        'BT4
        '
        Me.BT4.BackColor = System.Drawing.Color.Black
        Me.BT4.FlatAppearance.BorderSize = 0
        Me.BT4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.BT4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BT4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BT4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT4.ForeColor = System.Drawing.Color.White
        Me.BT4.Location = New System.Drawing.Point(553, 0)
        Me.BT4.Name = "BT4"
        Me.BT4.Size = New System.Drawing.Size(150, 35)
        Me.BT4.TabIndex = 102
        Me.BT4.Text = "Broadcasting"
        Me.BT4.UseVisualStyleBackColor = False
        '
        'BT3
        '
        Me.BT3.BackColor = System.Drawing.Color.Black
        Me.BT3.FlatAppearance.BorderSize = 0
        Me.BT3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.BT3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BT3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BT3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT3.ForeColor = System.Drawing.Color.White
        Me.BT3.Location = New System.Drawing.Point(409, 0)
        Me.BT3.Name = "BT3"
        Me.BT3.Size = New System.Drawing.Size(144, 35)
        Me.BT3.TabIndex = 87
        Me.BT3.Text = "Canciones"
        Me.BT3.UseVisualStyleBackColor = False
        '
        'BT2
        '
        Me.BT2.BackColor = System.Drawing.Color.Black
        Me.BT2.FlatAppearance.BorderSize = 0
        Me.BT2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.BT2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BT2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BT2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT2.ForeColor = System.Drawing.Color.White
        Me.BT2.Location = New System.Drawing.Point(225, 0)
        Me.BT2.Name = "BT2"
        Me.BT2.Size = New System.Drawing.Size(184, 35)
        Me.BT2.TabIndex = 86
        Me.BT2.Text = "Estudio de la Atalaya"
        Me.BT2.UseVisualStyleBackColor = False
        '
        'BT1
        '
        Me.BT1.BackColor = System.Drawing.Color.Black
        Me.BT1.FlatAppearance.BorderSize = 0
        Me.BT1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.BT1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BT1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BT1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT1.ForeColor = System.Drawing.Color.White
        Me.BT1.Location = New System.Drawing.Point(0, 0)
        Me.BT1.Name = "BT1"
        Me.BT1.Size = New System.Drawing.Size(225, 35)
        Me.BT1.TabIndex = 85
        Me.BT1.Text = "Vida y Ministerio Cristianos"
        Me.BT1.UseVisualStyleBackColor = False
        '
        'CentroDescargas1
        '
        Me.CentroDescargas1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CentroDescargas1.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(27, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.CentroDescargas1.ColorTema = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(27, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.CentroDescargas1.Location = New System.Drawing.Point(0, 35)
        Me.CentroDescargas1.Name = "CentroDescargas1"
        Me.CentroDescargas1.Size = New System.Drawing.Size(900, 422)
        Me.CentroDescargas1.TabIndex = 105
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.FlowLayoutPanel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 35)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(900, 422)
        Me.FlowLayoutPanel1.TabIndex = 1
        '
        'CompartirVentana
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.PanelPrincipal)
        Me.Name = "CompartirVentana"
        Me.Size = New System.Drawing.Size(900, 457)
        Me.PanelPrincipal.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelPrincipal As System.Windows.Forms.Panel
    Friend WithEvents BT2 As System.Windows.Forms.Button
    Friend WithEvents BT1 As System.Windows.Forms.Button
    Friend WithEvents BT3 As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BT4 As System.Windows.Forms.Button
    Friend WithEvents BT5 As System.Windows.Forms.Button
    Friend WithEvents CentroDescargas1 As DwnlMng.CentroDescargas

End Class
