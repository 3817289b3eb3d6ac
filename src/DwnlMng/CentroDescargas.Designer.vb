<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CentroDescargas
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PanelMenu = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.DescargarCanciones1 = New CancionesLibDwnlMng.DescargarCanciones()
        Me.DescargarBroadcasting1 = New BrodcastingLibDwnlMng.DescargarBroadcasting()
        Me.DescargarArchivo1 = New DwnlControl.DescargarArchivo()
        Me.DescargarVariosArchivos1 = New DwnlControl.DescargarVariosArchivos()
        Me.PanelMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelMenu
        '
        Me.PanelMenu.BackColor = System.Drawing.Color.White
        Me.PanelMenu.Controls.Add(Me.Label1)
        Me.PanelMenu.Controls.Add(Me.Label2)
        Me.PanelMenu.Controls.Add(Me.Button1)
        Me.PanelMenu.Controls.Add(Me.Button2)
        Me.PanelMenu.Controls.Add(Me.Button3)
        Me.PanelMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMenu.Name = "PanelMenu"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Centro de Descargas"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(17, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Elija lo que desea descargar."
        '
        'Button1
        '
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(20, 90)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(220, 40)
        Me.Button1.Text = "Canciones"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(20, 140)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(220, 40)
        Me.Button2.Text = "JW Broadcasting"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(20, 190)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(220, 40)
        Me.Button3.Text = "Actualizar VCherry"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'DescargarCanciones1
        '
        Me.DescargarCanciones1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DescargarCanciones1.Name = "DescargarCanciones1"
        Me.DescargarCanciones1.Visible = False
        '
        'DescargarBroadcasting1
        '
        Me.DescargarBroadcasting1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DescargarBroadcasting1.Name = "DescargarBroadcasting1"
        Me.DescargarBroadcasting1.Visible = False
        '
        'DescargarArchivo1
        '
        Me.DescargarArchivo1.BackColor = System.Drawing.Color.White
        Me.DescargarArchivo1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DescargarArchivo1.Name = "DescargarArchivo1"
        Me.DescargarArchivo1.Visible = False
        '
        'DescargarVariosArchivos1
        '
        Me.DescargarVariosArchivos1.BackColor = System.Drawing.Color.White
        Me.DescargarVariosArchivos1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DescargarVariosArchivos1.Name = "DescargarVariosArchivos1"
        Me.DescargarVariosArchivos1.Visible = False
        '
        'CentroDescargas
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.DescargarArchivo1)
        Me.Controls.Add(Me.DescargarVariosArchivos1)
        Me.Controls.Add(Me.DescargarCanciones1)
        Me.Controls.Add(Me.DescargarBroadcasting1)
        Me.Controls.Add(Me.PanelMenu)
        Me.Name = "CentroDescargas"
        Me.Size = New System.Drawing.Size(900, 422)
        Me.PanelMenu.ResumeLayout(False)
        Me.PanelMenu.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelMenu As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents DescargarCanciones1 As CancionesLibDwnlMng.DescargarCanciones
    Friend WithEvents DescargarBroadcasting1 As BrodcastingLibDwnlMng.DescargarBroadcasting
    Friend WithEvents DescargarArchivo1 As DwnlControl.DescargarArchivo
    Friend WithEvents DescargarVariosArchivos1 As DwnlControl.DescargarVariosArchivos
End Class
