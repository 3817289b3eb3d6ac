<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExploradorArchivos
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
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Música", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Vídeos", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup3 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Imágenes", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup4 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Archivos de texto", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup5 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Listas y recuadros", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup6 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Archivos del sistema", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup7 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Archivos desconocidos por la Aplicación", System.Windows.Forms.HorizontalAlignment.Left)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.MenuCarpetas = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ImportarCancionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItemActualizar = New System.Windows.Forms.ToolStripMenuItem()
        Me.IconoCarpeta = New System.Windows.Forms.ImageList(Me.components)
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.MetroProgressSpinner1 = New MetroFramework.Controls.MetroProgressSpinner()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.ListaMultimedia = New System.Windows.Forms.ListView()
        Me.CNombre = New System.Windows.Forms.ColumnHeader()
        Me.CTitulo = New System.Windows.Forms.ColumnHeader()
        Me.CTipo = New System.Windows.Forms.ColumnHeader()
        Me.Ctamano = New System.Windows.Forms.ColumnHeader()
        Me.CUbicacion = New System.Windows.Forms.ColumnHeader()
        Me.MenuExplorador = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ItemRepMost = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItemAbrAppPre = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItemIrA = New System.Windows.Forms.ToolStripMenuItem()
        Me.Large = New System.Windows.Forms.ImageList(Me.components)
        Me.Small = New System.Windows.Forms.ImageList(Me.components)
        Me.Button4 = New System.Windows.Forms.Button()
        Me.ComboBox4 = New MetroFramework.Controls.MetroComboBox()
        Me.label11 = New System.Windows.Forms.Label()
        Me.CargadorDeFondo = New System.ComponentModel.BackgroundWorker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ProcesoCopia = New System.ComponentModel.BackgroundWorker()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.MenuCarpetas.SuspendLayout()
        Me.MenuExplorador.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 35)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TreeView1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.ListaMultimedia)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button5)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.MetroProgressSpinner1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.FlowLayoutPanel1)
        Me.SplitContainer1.Size = New System.Drawing.Size(777, 335)
        Me.SplitContainer1.SplitterDistance = 198
        Me.SplitContainer1.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(27, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(0, 302)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(198, 33)
        Me.Button1.TabIndex = 65
        Me.Button1.Text = "Actualizar"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'TreeView1
        '
        Me.TreeView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TreeView1.ContextMenuStrip = Me.MenuCarpetas
        Me.TreeView1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.TreeView1.ImageIndex = 0
        Me.TreeView1.ImageList = Me.IconoCarpeta
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.SelectedImageIndex = 0
        Me.TreeView1.Size = New System.Drawing.Size(198, 301)
        Me.TreeView1.TabIndex = 0
        '
        'MenuCarpetas
        '
        Me.MenuCarpetas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportarCancionesToolStripMenuItem, Me.ItemActualizar})
        Me.MenuCarpetas.Name = "MenuCarpetas"
        Me.MenuCarpetas.Size = New System.Drawing.Size(179, 48)
        '
        'ImportarCancionesToolStripMenuItem
        '
        Me.ImportarCancionesToolStripMenuItem.Name = "ImportarCancionesToolStripMenuItem"
        Me.ImportarCancionesToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.ImportarCancionesToolStripMenuItem.Text = "Importar Canciones"
        '
        'ItemActualizar
        '
        Me.ItemActualizar.Name = "ItemActualizar"
        Me.ItemActualizar.Size = New System.Drawing.Size(178, 22)
        Me.ItemActualizar.Text = "Actualizar"
        '
        'IconoCarpeta
        '
        Me.IconoCarpeta.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.IconoCarpeta.ImageSize = New System.Drawing.Size(16, 16)
        Me.IconoCarpeta.TransparentColor = System.Drawing.Color.Transparent
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(27, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Location = New System.Drawing.Point(404, 0)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(168, 33)
        Me.Button5.TabIndex = 79
        Me.Button5.Text = "Actualizar"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(27, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(202, 0)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(196, 33)
        Me.Button3.TabIndex = 78
        Me.Button3.Text = "Música Ambiente"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(27, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(0, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(196, 33)
        Me.Button2.TabIndex = 77
        Me.Button2.Text = "Importar Canciones"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'MetroProgressSpinner1
        '
        Me.MetroProgressSpinner1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.MetroProgressSpinner1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.MetroProgressSpinner1.Location = New System.Drawing.Point(245, 154)
        Me.MetroProgressSpinner1.Maximum = 100
        Me.MetroProgressSpinner1.Name = "MetroProgressSpinner1"
        Me.MetroProgressSpinner1.Size = New System.Drawing.Size(60, 60)
        Me.MetroProgressSpinner1.Speed = 2.0!
        Me.MetroProgressSpinner1.Style = MetroFramework.MetroColorStyle.Purple
        Me.MetroProgressSpinner1.TabIndex = 0
        Me.MetroProgressSpinner1.UseSelectable = True
        Me.MetroProgressSpinner1.Value = 5
        Me.MetroProgressSpinner1.Visible = False
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FlowLayoutPanel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.FlowLayoutPanel1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.FlowLayoutPanel1.ForeColor = System.Drawing.Color.White
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 41)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(5, 5, 7, 5)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(575, 294)
        Me.FlowLayoutPanel1.TabIndex = 76
        '
        'ListaMultimedia
        '
        Me.ListaMultimedia.BackColor = System.Drawing.Color.White
        Me.ListaMultimedia.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CNombre, Me.CTitulo, Me.CTipo, Me.Ctamano, Me.CUbicacion})
        Me.ListaMultimedia.ContextMenuStrip = Me.MenuExplorador
        Me.ListaMultimedia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListaMultimedia.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ListViewGroup1.Header = "Música"
        ListViewGroup1.Name = "GMusica"
        ListViewGroup2.Header = "Vídeos"
        ListViewGroup2.Name = "GVideos"
        ListViewGroup3.Header = "Imágenes"
        ListViewGroup3.Name = "GImagenes"
        ListViewGroup4.Header = "Archivos de texto"
        ListViewGroup4.Name = "GDocumentos"
        ListViewGroup5.Header = "Listas y recuadros"
        ListViewGroup5.Name = "GPresentacion"
        ListViewGroup6.Header = "Archivos del sistema"
        ListViewGroup6.Name = "Gsyste"
        ListViewGroup7.Header = "Archivos desconocidos por la Aplicación"
        ListViewGroup7.Name = "GDesconoc"
        Me.ListaMultimedia.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup2, ListViewGroup3, ListViewGroup4, ListViewGroup5, ListViewGroup6, ListViewGroup7})
        Me.ListaMultimedia.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListaMultimedia.LargeImageList = Me.Large
        Me.ListaMultimedia.Location = New System.Drawing.Point(0, 0)
        Me.ListaMultimedia.MultiSelect = False
        Me.ListaMultimedia.Name = "ListaMultimedia"
        Me.ListaMultimedia.Size = New System.Drawing.Size(575, 335)
        Me.ListaMultimedia.SmallImageList = Me.Small
        Me.ListaMultimedia.TabIndex = 53
        Me.ListaMultimedia.UseCompatibleStateImageBehavior = False
        Me.ListaMultimedia.View = System.Windows.Forms.View.Details
        '
        'CNombre
        '
        Me.CNombre.Text = "Nombre"
        Me.CNombre.Width = 195
        '
        'CTitulo
        '
        Me.CTitulo.Text = "Título"
        Me.CTitulo.Width = 132
        '
        'CTipo
        '
        Me.CTipo.Text = "Tipo de Archivo"
        Me.CTipo.Width = 105
        '
        'Ctamano
        '
        Me.Ctamano.Text = "Tamaño"
        Me.Ctamano.Width = 81
        '
        'CUbicacion
        '
        Me.CUbicacion.Text = "Ubicación"
        Me.CUbicacion.Width = 290
        '
        'MenuExplorador
        '
        Me.MenuExplorador.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItemRepMost, Me.ItemAbrAppPre, Me.ItemIrA})
        Me.MenuExplorador.Name = "MenuExplorador"
        Me.MenuExplorador.Size = New System.Drawing.Size(268, 70)
        '
        'ItemRepMost
        '
        Me.ItemRepMost.Name = "ItemRepMost"
        Me.ItemRepMost.Size = New System.Drawing.Size(267, 22)
        Me.ItemRepMost.Text = "Reproducir/Mostrar"
        '
        'ItemAbrAppPre
        '
        Me.ItemAbrAppPre.Name = "ItemAbrAppPre"
        Me.ItemAbrAppPre.Size = New System.Drawing.Size(267, 22)
        Me.ItemAbrAppPre.Text = "Abrir con aplicacion predeterminada"
        '
        'ItemIrA
        '
        Me.ItemIrA.Name = "ItemIrA"
        Me.ItemIrA.Size = New System.Drawing.Size(267, 22)
        Me.ItemIrA.Text = "Ir a ubicación"
        '
        'Large
        '
        Me.Large.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.Large.ImageSize = New System.Drawing.Size(64, 64)
        Me.Large.TransparentColor = System.Drawing.Color.Transparent
        '
        'Small
        '
        Me.Small.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.Small.ImageSize = New System.Drawing.Size(16, 16)
        Me.Small.TransparentColor = System.Drawing.Color.Transparent
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(27, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(500, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(83, 25)
        Me.Button4.TabIndex = 64
        Me.Button4.Text = "Actualizar"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'ComboBox4
        '
        Me.ComboBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.ItemHeight = 23
        Me.ComboBox4.Items.AddRange(New Object() {"Miniaturas", "Detalles", "Iconos Pequeños", "Lista", "Mosaico"})
        Me.ComboBox4.Location = New System.Drawing.Point(645, 0)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(132, 29)
        Me.ComboBox4.Style = MetroFramework.MetroColorStyle.Purple
        Me.ComboBox4.TabIndex = 73
        Me.ComboBox4.UseSelectable = True
        '
        'label11
        '
        Me.label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label11.AutoSize = True
        Me.label11.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.label11.ForeColor = System.Drawing.Color.Black
        Me.label11.Location = New System.Drawing.Point(597, 6)
        Me.label11.Name = "label11"
        Me.label11.Size = New System.Drawing.Size(42, 19)
        Me.label11.TabIndex = 72
        Me.label11.Text = "Vista:"
        '
        'CargadorDeFondo
        '
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoEllipsis = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(-3, 373)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(780, 19)
        Me.Label1.TabIndex = 74
        Me.Label1.Text = "Label1"
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.TextBox1.Location = New System.Drawing.Point(0, 3)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(494, 25)
        Me.TextBox1.TabIndex = 75
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ProcesoCopia
        '
        Me.ProcesoCopia.WorkerReportsProgress = True
        Me.ProcesoCopia.WorkerSupportsCancellation = True
        '
        'Timer1
        '
        '
        'BackgroundWorker1
        '
        '
        'ExploradorArchivos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.label11)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.ComboBox4)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Name = "ExploradorArchivos"
        Me.Size = New System.Drawing.Size(777, 396)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.MenuCarpetas.ResumeLayout(False)
        Me.MenuExplorador.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents TreeView1 As TreeView
    Friend WithEvents Button4 As Button
    Friend WithEvents ComboBox4 As MetroFramework.Controls.MetroComboBox
    Friend WithEvents label11 As Label
    Friend WithEvents IconoCarpeta As ImageList
    Friend WithEvents Small As ImageList
    Friend WithEvents Large As ImageList
    Friend WithEvents CargadorDeFondo As System.ComponentModel.BackgroundWorker
    Private WithEvents ListaMultimedia As System.Windows.Forms.ListView
    Private WithEvents CNombre As System.Windows.Forms.ColumnHeader
    Private WithEvents CTitulo As System.Windows.Forms.ColumnHeader
    Private WithEvents CTipo As System.Windows.Forms.ColumnHeader
    Private WithEvents Ctamano As System.Windows.Forms.ColumnHeader
    Friend WithEvents CUbicacion As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents MenuExplorador As ContextMenuStrip
    Friend WithEvents ItemRepMost As ToolStripMenuItem
    Friend WithEvents ItemAbrAppPre As ToolStripMenuItem
    Friend WithEvents ItemIrA As ToolStripMenuItem
    Friend WithEvents MenuCarpetas As ContextMenuStrip
    Friend WithEvents ItemActualizar As ToolStripMenuItem
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents MetroProgressSpinner1 As MetroFramework.Controls.MetroProgressSpinner
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents ProcesoCopia As System.ComponentModel.BackgroundWorker
    Friend WithEvents Timer1 As Timer
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Button1 As Button
    Friend WithEvents ImportarCancionesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Button3 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button5 As Button
End Class
