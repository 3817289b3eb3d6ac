<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Principal
    Inherits MetroFramework.Forms.MetroForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.components = New System.ComponentModel.Container()
        Dim Tema As System.Drawing.Color = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(27, Byte), Integer), CType(CType(90, Byte), Integer))
        Dim Fuente As New System.Drawing.Font("Segoe UI", 9.75!)
        Dim FuenteTitulo As New System.Drawing.Font("Segoe UI", 15.0!)
        Me.TiempoInicio = New System.Windows.Forms.Timer(Me.components)
        Me.TiempoMensaje = New System.Windows.Forms.Timer(Me.components)
        Me.TIEMPO_USO = New System.Windows.Forms.Timer(Me.components)
        Me.CLIENTE = New System.Net.WebClient()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.pictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.BtMin = New System.Windows.Forms.Button()
        Me.BtMax = New System.Windows.Forms.Button()
        Me.BtClose = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PanelPrincipal = New System.Windows.Forms.Panel()
        Me.ExploradorArchivos1 = New VcExplCtrl.ExploradorArchivos()
        Me.VistaPrevia1 = New VCcomMArchPrew.VistaPrevia()
        Me.ControlCanciones1 = New VCcomMArchPrew.ControlCanciones()
        Me.ControlMultimedia1 = New SndScrVry.ControlMultimedia()
        Me.PNMultimedia = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Lb3 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.PNDescargas = New System.Windows.Forms.Panel()
        Me.CentroDescargas1 = New DwnlMng.CentroDescargas()
        Me.PNConfiguraciones = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Pn1 = New System.Windows.Forms.Panel()
        Me.Pn2 = New System.Windows.Forms.Panel()
        Me.Pn3 = New System.Windows.Forms.Panel()
        Me.Pn4 = New System.Windows.Forms.Panel()
        Me.Pn5 = New System.Windows.Forms.Panel()
        Me.Pic1 = New System.Windows.Forms.PictureBox()
        Me.Pic2 = New System.Windows.Forms.PictureBox()
        Me.Pic3 = New System.Windows.Forms.PictureBox()
        Me.Pic4 = New System.Windows.Forms.PictureBox()
        Me.Pic5 = New System.Windows.Forms.PictureBox()
        Me.Op0 = New System.Windows.Forms.RadioButton()
        Me.Op1 = New System.Windows.Forms.RadioButton()
        Me.Op2 = New System.Windows.Forms.RadioButton()
        Me.Op3 = New System.Windows.Forms.RadioButton()
        Me.Op4 = New System.Windows.Forms.RadioButton()
        Me.Lb1 = New System.Windows.Forms.Label()
        Me.Lb2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Lb4 = New System.Windows.Forms.Label()
        Me.Lb5 = New System.Windows.Forms.Label()
        Me.Lb6 = New System.Windows.Forms.Label()
        Me.Lb7 = New System.Windows.Forms.Label()
        Me.Lb8 = New System.Windows.Forms.Label()
        Me.Lb9 = New System.Windows.Forms.Label()
        Me.Lb10 = New System.Windows.Forms.Label()
        Me.Lb11 = New System.Windows.Forms.Label()
        Me.Lb12 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.Panel26 = New System.Windows.Forms.Panel()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.Panel28 = New System.Windows.Forms.Panel()
        Me.MetroTrackBar1 = New MetroFramework.Controls.MetroTrackBar()
        Me.MetroTrackBar2 = New MetroFramework.Controls.MetroTrackBar()
        Me.MetroTrackBar3 = New MetroFramework.Controls.MetroTrackBar()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.PNAcercaDe = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'TiempoInicio: la puesta en marcha corre una vez, con la ventana ya mostrada
        '
        Me.TiempoInicio.Enabled = True
        Me.TiempoInicio.Interval = 100
        Me.TiempoMensaje.Interval = 6000
        Me.TIEMPO_USO.Interval = 1000
        Me.OpenFileDialog1.RestoreDirectory = True
        '
        'Panel2: barra superior con las páginas, el tiempo de uso y los botones de la ventana
        '
        Me.Panel2.BackColor = Tema
        Me.Panel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.pictureBox1, Me.Label10, Me.Button1, Me.Button2, Me.Button3, Me.Button10, Me.Button11, Me.Label27, Me.BtMin, Me.BtMax, Me.BtClose})
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1100, 40)
        Me.pictureBox1.Location = New System.Drawing.Point(6, 6)
        Me.pictureBox1.Name = "pictureBox1"
        Me.pictureBox1.Size = New System.Drawing.Size(28, 28)
        Me.Label10.AutoSize = True
        Me.Label10.Font = FuenteTitulo
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(40, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "VCherry"
        Me.Label27.AutoSize = True
        Me.Label27.Font = Fuente
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(740, 11)
        Me.Label27.Name = "Label27"
        Me.Label27.Text = "00:00:00"
        '
        'PanelPrincipal: explorador, vista previa o canciones, y barra de reproducción
        '
        Me.PanelPrincipal.BackColor = System.Drawing.Color.White
        Me.PanelPrincipal.Controls.AddRange(New System.Windows.Forms.Control() {Me.ExploradorArchivos1, Me.VistaPrevia1, Me.ControlCanciones1, Me.ControlMultimedia1})
        Me.PanelPrincipal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelPrincipal.Name = "PanelPrincipal"
        Me.PanelPrincipal.Size = New System.Drawing.Size(1100, 680)
        Me.ExploradorArchivos1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExploradorArchivos1.Location = New System.Drawing.Point(6, 6)
        Me.ExploradorArchivos1.Name = "ExploradorArchivos1"
        Me.ExploradorArchivos1.Size = New System.Drawing.Size(758, 630)
        Me.VistaPrevia1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VistaPrevia1.Location = New System.Drawing.Point(770, 6)
        Me.VistaPrevia1.Name = "VistaPrevia1"
        Me.VistaPrevia1.Size = New System.Drawing.Size(324, 630)
        Me.ControlCanciones1.Anchor = Me.VistaPrevia1.Anchor
        Me.ControlCanciones1.Location = Me.VistaPrevia1.Location
        Me.ControlCanciones1.Name = "ControlCanciones1"
        Me.ControlCanciones1.Size = Me.VistaPrevia1.Size
        Me.ControlCanciones1.Visible = False
        Me.ControlMultimedia1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ControlMultimedia1.Location = New System.Drawing.Point(6, 645)
        Me.ControlMultimedia1.Name = "ControlMultimedia1"
        Me.ControlMultimedia1.Size = New System.Drawing.Size(1088, 23)
        '
        'PNMultimedia: mostrar u ocultar la segunda pantalla
        '
        Me.PNMultimedia.BackColor = System.Drawing.Color.White
        Me.PNMultimedia.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.Lb3, Me.Button4, Me.Button5, Me.Button6, Me.Button7, Me.Button8, Me.Button9, Me.Panel1})
        Me.PNMultimedia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PNMultimedia.Name = "PNMultimedia"
        Me.PNMultimedia.Visible = False
        Me.Label1.AutoSize = True
        Me.Label1.Font = FuenteTitulo
        Me.Label1.Location = New System.Drawing.Point(20, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Segunda pantalla"
        Me.Lb3.AutoSize = True
        Me.Lb3.Font = Fuente
        Me.Lb3.Location = New System.Drawing.Point(22, 55)
        Me.Lb3.Name = "Lb3"
        Me.Lb3.Text = "Elija el monitor en el que se muestran los videos, las imágenes y el audio."
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.PictureBox2, Me.RadioButton1, Me.Panel3})
        Me.Panel1.Location = New System.Drawing.Point(20, 240)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(420, 60)
        Me.PictureBox2.Location = New System.Drawing.Point(8, 8)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(44, 44)
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Font = Fuente
        Me.RadioButton1.Location = New System.Drawing.Point(62, 19)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Text = "No mostrar nada en la segunda pantalla"
        Me.Panel3.Location = New System.Drawing.Point(0, 57)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(420, 3)
        '
        'PNDescargas
        '
        Me.PNDescargas.Controls.Add(Me.CentroDescargas1)
        Me.PNDescargas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PNDescargas.Name = "PNDescargas"
        Me.PNDescargas.Visible = False
        Me.CentroDescargas1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CentroDescargas1.Name = "CentroDescargas1"
        '
        'PNConfiguraciones: monitores, opciones de pantalla, texto del año y color del tema
        '
        Me.PNConfiguraciones.AutoScroll = True
        Me.PNConfiguraciones.BackColor = System.Drawing.Color.White
        Me.PNConfiguraciones.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label2, Me.Label3, Me.Pn1, Me.Pn2, Me.Pn3, Me.Pn4, Me.Pn5, _
            Me.Pic1, Me.Pic2, Me.Pic3, Me.Pic4, Me.Pic5, Me.Op0, Me.Op1, Me.Op2, Me.Op3, Me.Op4, Me.Lb1, Me.Lb2, Me.Label5, Me.Lb4, _
            Me.Lb5, Me.Lb6, Me.Lb7, Me.Lb8, Me.Lb9, Me.Lb10, Me.Lb11, Me.Lb12, Me.Label6, Me.CheckBox1, Me.CheckBox2, Me.CheckBox3, _
            Me.CheckBox4, Me.Panel17, Me.Button12, Me.GroupBox1, Me.Label7, Me.Label8, Me.Label9, Me.Label13, Me.Label14, Me.Label15, _
            Me.Label16, Me.Label17, Me.Label18, Me.Label19, Me.Panel5, Me.Panel6, Me.Panel7, Me.Panel8, Me.Panel9, Me.Panel10, Me.Panel11, _
            Me.Panel12, Me.Panel13, Me.Panel14, Me.Panel15, Me.Panel16, Me.Panel18, Me.Panel19, Me.Panel20, Me.Panel21, Me.Panel22, _
            Me.Panel23, Me.Panel24, Me.Panel25, Me.Panel26, Me.Panel27, Me.Panel28, Me.MetroTrackBar1, Me.MetroTrackBar2, Me.MetroTrackBar3, _
            Me.NumericUpDown1, Me.NumericUpDown2, Me.NumericUpDown3})
        Me.PNConfiguraciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PNConfiguraciones.Name = "PNConfiguraciones"
        Me.PNConfiguraciones.Visible = False
        Me.Label2.AutoSize = True
        Me.Label2.Font = FuenteTitulo
        Me.Label2.Location = New System.Drawing.Point(20, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Configuración"
        Me.Label3.AutoSize = True
        Me.Label3.Font = Fuente
        Me.Label3.Location = New System.Drawing.Point(22, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Monitor de la segunda pantalla"
        Me.Label6.AutoSize = True
        Me.Label6.Font = Fuente
        Me.Label6.Location = New System.Drawing.Point(22, 290)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Opciones de pantalla"
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(25, 315)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Text = "Mostrar un fondo al reproducir audio"
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(25, 340)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Text = "Ocultar los bordes de las imágenes"
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(25, 365)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Text = "Mostrar el texto del año"
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(25, 390)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Text = "Mostrar el fondo con la música ambiente"
        Me.Panel17.BackColor = System.Drawing.Color.Black
        Me.Panel17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel17.Location = New System.Drawing.Point(300, 315)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(160, 90)
        Me.Button12.Location = New System.Drawing.Point(300, 410)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(160, 30)
        Me.Button12.Text = "Elegir texto del año"
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.RadioButton6, Me.RadioButton2, Me.RadioButton3, Me.RadioButton4, Me.RadioButton5, _
            Me.PictureBox7, Me.PictureBox6, Me.PictureBox3, Me.PictureBox4, Me.PictureBox5})
        Me.GroupBox1.Font = Fuente
        Me.GroupBox1.Location = New System.Drawing.Point(490, 290)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(260, 170)
        Me.GroupBox1.Text = "Ajuste de las imágenes"
        Me.Label7.AutoSize = True
        Me.Label7.Font = Fuente
        Me.Label7.Location = New System.Drawing.Point(22, 475)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Color del tema"
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(22, 500)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Haga clic en un color, mueva las barras o escriba un valor y pulse Enter."
        Me.Panel6.Location = New System.Drawing.Point(25, 565)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(60, 40)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(25, 610)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Actual"
        Me.Panel7.Location = New System.Drawing.Point(95, 565)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(60, 40)
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(95, 610)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Nuevo"
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(560, 545)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Valor"
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(180, 545)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Componente"
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(25, 545)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "Vista"
        '
        'PNAcercaDe
        '
        Me.PNAcercaDe.BackColor = System.Drawing.Color.White
        Me.PNAcercaDe.Controls.Add(Me.Label4)
        Me.PNAcercaDe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PNAcercaDe.Name = "PNAcercaDe"
        Me.PNAcercaDe.Visible = False
        Me.Label4.AutoSize = True
        Me.Label4.Font = Fuente
        Me.Label4.Location = New System.Drawing.Point(20, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "VCherry" & vbCrLf & "Muestra los archivos multimedia de las reuniones en una segunda pantalla." & vbCrLf & "Versión 1"
        '
        'Panel4: mensajes de la aplicación (TiempoMensaje los oculta)
        '
        Me.Panel4.BackColor = Tema
        Me.Panel4.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label11, Me.Label12})
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1100, 56)
        Me.Panel4.Visible = False
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(10, 6)
        Me.Label11.Name = "Label11"
        Me.Label12.AutoSize = True
        Me.Label12.Font = Fuente
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(10, 28)
        Me.Label12.Name = "Label12"
        '
        'Botones de las páginas y de la ventana
        '
        Me.Button1.BackColor = Tema
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = Fuente
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(150, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(110, 40)
        Me.Button1.Text = "Inicio"
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button2.BackColor = Tema
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = Fuente
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(260, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 40)
        Me.Button2.Text = "Multimedia"
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button3.BackColor = Tema
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = Fuente
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(370, 0)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(110, 40)
        Me.Button3.Text = "Descargas"
        Me.Button3.UseVisualStyleBackColor = False
        Me.Button10.BackColor = Tema
        Me.Button10.FlatAppearance.BorderSize = 0
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Font = Fuente
        Me.Button10.ForeColor = System.Drawing.Color.White
        Me.Button10.Location = New System.Drawing.Point(480, 0)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(110, 40)
        Me.Button10.Text = "Configuración"
        Me.Button10.UseVisualStyleBackColor = False
        Me.Button11.BackColor = Tema
        Me.Button11.FlatAppearance.BorderSize = 0
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = Fuente
        Me.Button11.ForeColor = System.Drawing.Color.White
        Me.Button11.Location = New System.Drawing.Point(590, 0)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(110, 40)
        Me.Button11.Text = "Acerca de"
        Me.Button11.UseVisualStyleBackColor = False
        Me.BtMin.BackColor = Tema
        Me.BtMin.FlatAppearance.BorderSize = 0
        Me.BtMin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtMin.Font = Fuente
        Me.BtMin.ForeColor = System.Drawing.Color.White
        Me.BtMin.Location = New System.Drawing.Point(995, 0)
        Me.BtMin.Name = "BtMin"
        Me.BtMin.Size = New System.Drawing.Size(35, 40)
        Me.BtMin.Text = "_"
        Me.BtMin.UseVisualStyleBackColor = False
        Me.BtMin.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtMax.BackColor = Tema
        Me.BtMax.FlatAppearance.BorderSize = 0
        Me.BtMax.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtMax.Font = Fuente
        Me.BtMax.ForeColor = System.Drawing.Color.White
        Me.BtMax.Location = New System.Drawing.Point(1030, 0)
        Me.BtMax.Name = "BtMax"
        Me.BtMax.Size = New System.Drawing.Size(35, 40)
        Me.BtMax.Text = "□"
        Me.BtMax.UseVisualStyleBackColor = False
        Me.BtMax.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtClose.BackColor = Tema
        Me.BtClose.FlatAppearance.BorderSize = 0
        Me.BtClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtClose.Font = Fuente
        Me.BtClose.ForeColor = System.Drawing.Color.White
        Me.BtClose.Location = New System.Drawing.Point(1065, 0)
        Me.BtClose.Name = "BtClose"
        Me.BtClose.Size = New System.Drawing.Size(35, 40)
        Me.BtClose.Text = "X"
        Me.BtClose.UseVisualStyleBackColor = False
        Me.BtClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'Botones de la segunda pantalla (Resaltar marca el elegido)
        '
        Me.Button4.BackColor = Tema
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = Fuente
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(20, 90)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(140, 40)
        Me.Button4.Text = "Ocultar"
        Me.Button4.UseVisualStyleBackColor = False
        Me.Button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button5.BackColor = Tema
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = Fuente
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Location = New System.Drawing.Point(170, 90)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(140, 40)
        Me.Button5.Text = "Monitor 1"
        Me.Button5.UseVisualStyleBackColor = False
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button6.BackColor = Tema
        Me.Button6.FlatAppearance.BorderSize = 0
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = Fuente
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.Location = New System.Drawing.Point(320, 90)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(140, 40)
        Me.Button6.Text = "Monitor 2"
        Me.Button6.UseVisualStyleBackColor = False
        Me.Button6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button7.BackColor = Tema
        Me.Button7.FlatAppearance.BorderSize = 0
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = Fuente
        Me.Button7.ForeColor = System.Drawing.Color.White
        Me.Button7.Location = New System.Drawing.Point(470, 90)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(140, 40)
        Me.Button7.Text = "Monitor 3"
        Me.Button7.UseVisualStyleBackColor = False
        Me.Button7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button8.BackColor = Tema
        Me.Button8.FlatAppearance.BorderSize = 0
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = Fuente
        Me.Button8.ForeColor = System.Drawing.Color.White
        Me.Button8.Location = New System.Drawing.Point(620, 90)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(140, 40)
        Me.Button8.Text = "Monitor 4"
        Me.Button8.UseVisualStyleBackColor = False
        Me.Button8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button9.BackColor = Tema
        Me.Button9.FlatAppearance.BorderSize = 0
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = Fuente
        Me.Button9.ForeColor = System.Drawing.Color.White
        Me.Button9.Location = New System.Drawing.Point(20, 150)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(200, 35)
        Me.Button9.Text = "Identificar pantalla"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Monitores: una ranura para ocultar y cuatro para los monitores 1 a 4
        '
        Me.Pn1.BackColor = System.Drawing.Color.Gainsboro
        Me.Pn1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Pn1.Location = New System.Drawing.Point(25, 75)
        Me.Pn1.Name = "Pn1"
        Me.Pn1.Size = New System.Drawing.Size(150, 90)
        Me.Pic1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Pic1.Location = New System.Drawing.Point(25, 172)
        Me.Pic1.Name = "Pic1"
        Me.Pic1.Size = New System.Drawing.Size(32, 32)
        Me.Op0.AutoSize = True
        Me.Op0.Location = New System.Drawing.Point(62, 178)
        Me.Op0.Name = "Op0"
        Me.Op0.Text = "No mostrar"
        Me.Pn2.BackColor = System.Drawing.Color.Gainsboro
        Me.Pn2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Pn2.Location = New System.Drawing.Point(200, 75)
        Me.Pn2.Name = "Pn2"
        Me.Pn2.Size = New System.Drawing.Size(150, 90)
        Me.Pic2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Pic2.Location = New System.Drawing.Point(200, 172)
        Me.Pic2.Name = "Pic2"
        Me.Pic2.Size = New System.Drawing.Size(32, 32)
        Me.Op1.AutoSize = True
        Me.Op1.Location = New System.Drawing.Point(237, 178)
        Me.Op1.Name = "Op1"
        Me.Op1.Text = "Monitor 1"
        Me.Lb1.AutoSize = True
        Me.Lb1.Location = New System.Drawing.Point(200, 210)
        Me.Lb1.Name = "Lb1"
        Me.Lb5.AutoSize = True
        Me.Lb5.Location = New System.Drawing.Point(200, 228)
        Me.Lb5.Name = "Lb5"
        Me.Lb9.AutoSize = True
        Me.Lb9.Location = New System.Drawing.Point(200, 246)
        Me.Lb9.Name = "Lb9"
        Me.Pn3.BackColor = System.Drawing.Color.Gainsboro
        Me.Pn3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Pn3.Location = New System.Drawing.Point(375, 75)
        Me.Pn3.Name = "Pn3"
        Me.Pn3.Size = New System.Drawing.Size(150, 90)
        Me.Pic3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Pic3.Location = New System.Drawing.Point(375, 172)
        Me.Pic3.Name = "Pic3"
        Me.Pic3.Size = New System.Drawing.Size(32, 32)
        Me.Op2.AutoSize = True
        Me.Op2.Location = New System.Drawing.Point(412, 178)
        Me.Op2.Name = "Op2"
        Me.Op2.Text = "Monitor 2"
        Me.Lb2.AutoSize = True
        Me.Lb2.Location = New System.Drawing.Point(375, 210)
        Me.Lb2.Name = "Lb2"
        Me.Lb6.AutoSize = True
        Me.Lb6.Location = New System.Drawing.Point(375, 228)
        Me.Lb6.Name = "Lb6"
        Me.Lb10.AutoSize = True
        Me.Lb10.Location = New System.Drawing.Point(375, 246)
        Me.Lb10.Name = "Lb10"
        Me.Pn4.BackColor = System.Drawing.Color.Gainsboro
        Me.Pn4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Pn4.Location = New System.Drawing.Point(550, 75)
        Me.Pn4.Name = "Pn4"
        Me.Pn4.Size = New System.Drawing.Size(150, 90)
        Me.Pic4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Pic4.Location = New System.Drawing.Point(550, 172)
        Me.Pic4.Name = "Pic4"
        Me.Pic4.Size = New System.Drawing.Size(32, 32)
        Me.Op3.AutoSize = True
        Me.Op3.Location = New System.Drawing.Point(587, 178)
        Me.Op3.Name = "Op3"
        Me.Op3.Text = "Monitor 3"
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(550, 210)
        Me.Label5.Name = "Label5"
        Me.Lb7.AutoSize = True
        Me.Lb7.Location = New System.Drawing.Point(550, 228)
        Me.Lb7.Name = "Lb7"
        Me.Lb11.AutoSize = True
        Me.Lb11.Location = New System.Drawing.Point(550, 246)
        Me.Lb11.Name = "Lb11"
        Me.Pn5.BackColor = System.Drawing.Color.Gainsboro
        Me.Pn5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Pn5.Location = New System.Drawing.Point(725, 75)
        Me.Pn5.Name = "Pn5"
        Me.Pn5.Size = New System.Drawing.Size(150, 90)
        Me.Pic5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Pic5.Location = New System.Drawing.Point(725, 172)
        Me.Pic5.Name = "Pic5"
        Me.Pic5.Size = New System.Drawing.Size(32, 32)
        Me.Op4.AutoSize = True
        Me.Op4.Location = New System.Drawing.Point(762, 178)
        Me.Op4.Name = "Op4"
        Me.Op4.Text = "Monitor 4"
        Me.Lb4.AutoSize = True
        Me.Lb4.Location = New System.Drawing.Point(725, 210)
        Me.Lb4.Name = "Lb4"
        Me.Lb8.AutoSize = True
        Me.Lb8.Location = New System.Drawing.Point(725, 228)
        Me.Lb8.Name = "Lb8"
        Me.Lb12.AutoSize = True
        Me.Lb12.Location = New System.Drawing.Point(725, 246)
        Me.Lb12.Name = "Lb12"
        '
        'Ajuste de las imágenes (ModoImagen 0 a 4: RadioButton6, 2, 3, 4 y 5)
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(15, 25)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Text = "Ninguno"
        Me.PictureBox7.BackColor = System.Drawing.Color.Gainsboro
        Me.PictureBox7.Location = New System.Drawing.Point(200, 25)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(30, 20)
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(15, 52)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Text = "Mosaico"
        Me.PictureBox6.BackColor = System.Drawing.Color.Gainsboro
        Me.PictureBox6.Location = New System.Drawing.Point(200, 52)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(30, 20)
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(15, 79)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Text = "Centrado"
        Me.PictureBox3.BackColor = System.Drawing.Color.Gainsboro
        Me.PictureBox3.Location = New System.Drawing.Point(200, 79)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(30, 20)
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(15, 106)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Text = "Estirado"
        Me.PictureBox4.BackColor = System.Drawing.Color.Gainsboro
        Me.PictureBox4.Location = New System.Drawing.Point(200, 106)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(30, 20)
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(15, 133)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Text = "Ajustado"
        Me.PictureBox5.BackColor = System.Drawing.Color.Gainsboro
        Me.PictureBox5.Location = New System.Drawing.Point(200, 133)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(30, 20)
        '
        'Muestras de color: un clic aplica el color de la muestra
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(145, 27, 90)
        Me.Panel5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel5.Location = New System.Drawing.Point(25, 515)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(28, 24)
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(192, 57, 43)
        Me.Panel8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel8.Location = New System.Drawing.Point(59, 515)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(28, 24)
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(231, 76, 60)
        Me.Panel9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel9.Location = New System.Drawing.Point(93, 515)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(28, 24)
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(211, 84, 0)
        Me.Panel10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel10.Location = New System.Drawing.Point(127, 515)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(28, 24)
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(230, 126, 34)
        Me.Panel11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel11.Location = New System.Drawing.Point(161, 515)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(28, 24)
        Me.Panel12.BackColor = System.Drawing.Color.FromArgb(243, 156, 18)
        Me.Panel12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel12.Location = New System.Drawing.Point(195, 515)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(28, 24)
        Me.Panel13.BackColor = System.Drawing.Color.FromArgb(241, 196, 15)
        Me.Panel13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel13.Location = New System.Drawing.Point(229, 515)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(28, 24)
        Me.Panel14.BackColor = System.Drawing.Color.FromArgb(39, 174, 96)
        Me.Panel14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel14.Location = New System.Drawing.Point(263, 515)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(28, 24)
        Me.Panel15.BackColor = System.Drawing.Color.FromArgb(46, 204, 113)
        Me.Panel15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel15.Location = New System.Drawing.Point(297, 515)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(28, 24)
        Me.Panel16.BackColor = System.Drawing.Color.FromArgb(22, 160, 133)
        Me.Panel16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel16.Location = New System.Drawing.Point(331, 515)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(28, 24)
        Me.Panel18.BackColor = System.Drawing.Color.FromArgb(26, 188, 156)
        Me.Panel18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel18.Location = New System.Drawing.Point(365, 515)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(28, 24)
        Me.Panel19.BackColor = System.Drawing.Color.FromArgb(41, 128, 185)
        Me.Panel19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel19.Location = New System.Drawing.Point(399, 515)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(28, 24)
        Me.Panel20.BackColor = System.Drawing.Color.FromArgb(52, 152, 219)
        Me.Panel20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel20.Location = New System.Drawing.Point(433, 515)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(28, 24)
        Me.Panel21.BackColor = System.Drawing.Color.FromArgb(142, 68, 173)
        Me.Panel21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel21.Location = New System.Drawing.Point(467, 515)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(28, 24)
        Me.Panel22.BackColor = System.Drawing.Color.FromArgb(155, 89, 182)
        Me.Panel22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel22.Location = New System.Drawing.Point(501, 515)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(28, 24)
        Me.Panel23.BackColor = System.Drawing.Color.FromArgb(44, 62, 80)
        Me.Panel23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel23.Location = New System.Drawing.Point(535, 515)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(28, 24)
        Me.Panel24.BackColor = System.Drawing.Color.FromArgb(52, 73, 94)
        Me.Panel24.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel24.Location = New System.Drawing.Point(569, 515)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(28, 24)
        Me.Panel25.BackColor = System.Drawing.Color.FromArgb(127, 140, 141)
        Me.Panel25.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel25.Location = New System.Drawing.Point(603, 515)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(28, 24)
        Me.Panel26.BackColor = System.Drawing.Color.FromArgb(149, 165, 166)
        Me.Panel26.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel26.Location = New System.Drawing.Point(637, 515)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(28, 24)
        Me.Panel27.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.Panel27.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel27.Location = New System.Drawing.Point(671, 515)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(28, 24)
        Me.Panel28.BackColor = System.Drawing.Color.FromArgb(20, 20, 20)
        Me.Panel28.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel28.Location = New System.Drawing.Point(705, 515)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(28, 24)
        '
        'Componentes del color: barras y números (Enter aplica el número)
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(180, 565)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Rojo"
        Me.MetroTrackBar1.BackColor = System.Drawing.Color.DarkGray
        Me.MetroTrackBar1.Location = New System.Drawing.Point(240, 565)
        Me.MetroTrackBar1.Maximum = 255
        Me.MetroTrackBar1.Name = "MetroTrackBar1"
        Me.MetroTrackBar1.Size = New System.Drawing.Size(300, 23)
        Me.MetroTrackBar1.UseCustomBackColor = True
        Me.NumericUpDown1.Location = New System.Drawing.Point(560, 565)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(60, 23)
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(180, 592)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Verde"
        Me.MetroTrackBar2.BackColor = System.Drawing.Color.DarkGray
        Me.MetroTrackBar2.Location = New System.Drawing.Point(240, 592)
        Me.MetroTrackBar2.Maximum = 255
        Me.MetroTrackBar2.Name = "MetroTrackBar2"
        Me.MetroTrackBar2.Size = New System.Drawing.Size(300, 23)
        Me.MetroTrackBar2.UseCustomBackColor = True
        Me.NumericUpDown2.Location = New System.Drawing.Point(560, 592)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(60, 23)
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(180, 619)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "Azul"
        Me.MetroTrackBar3.BackColor = System.Drawing.Color.DarkGray
        Me.MetroTrackBar3.Location = New System.Drawing.Point(240, 619)
        Me.MetroTrackBar3.Maximum = 255
        Me.MetroTrackBar3.Name = "MetroTrackBar3"
        Me.MetroTrackBar3.Size = New System.Drawing.Size(300, 23)
        Me.MetroTrackBar3.UseCustomBackColor = True
        Me.NumericUpDown3.Location = New System.Drawing.Point(560, 619)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(60, 23)
        '
        'Principal
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1100, 720)
        Me.Controls.Add(Me.PanelPrincipal)
        Me.Controls.Add(Me.PNMultimedia)
        Me.Controls.Add(Me.PNDescargas)
        Me.Controls.Add(Me.PNConfiguraciones)
        Me.Controls.Add(Me.PNAcercaDe)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Name = "Principal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "VCherry"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TiempoInicio As System.Windows.Forms.Timer
    Friend WithEvents PanelPrincipal As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents BtMin As System.Windows.Forms.Button
    Friend WithEvents BtMax As System.Windows.Forms.Button
    Friend WithEvents BtClose As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents pictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents PNMultimedia As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Lb3 As System.Windows.Forms.Label
    Friend WithEvents ExploradorArchivos1 As VcExplCtrl.ExploradorArchivos
    Friend WithEvents TiempoMensaje As System.Windows.Forms.Timer
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents VistaPrevia1 As VCcomMArchPrew.VistaPrevia
    Friend WithEvents ControlCanciones1 As VCcomMArchPrew.ControlCanciones
    Friend WithEvents PNDescargas As System.Windows.Forms.Panel
    Friend WithEvents PNConfiguraciones As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PNAcercaDe As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CentroDescargas1 As DwnlMng.CentroDescargas
    Friend WithEvents ControlMultimedia1 As SndScrVry.ControlMultimedia
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Lb12 As System.Windows.Forms.Label
    Friend WithEvents Lb11 As System.Windows.Forms.Label
    Friend WithEvents Lb10 As System.Windows.Forms.Label
    Friend WithEvents Lb9 As System.Windows.Forms.Label
    Friend WithEvents Op0 As System.Windows.Forms.RadioButton
    Friend WithEvents Pn1 As System.Windows.Forms.Panel
    Friend WithEvents Pic1 As System.Windows.Forms.PictureBox
    Friend WithEvents Lb8 As System.Windows.Forms.Label
    Friend WithEvents Lb4 As System.Windows.Forms.Label
    Friend WithEvents Lb7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TIEMPO_USO As System.Windows.Forms.Timer
    Friend WithEvents CLIENTE As System.Net.WebClient
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents MetroTrackBar1 As MetroFramework.Controls.MetroTrackBar
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents Panel22 As System.Windows.Forms.Panel
    Friend WithEvents Panel23 As System.Windows.Forms.Panel
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    Friend WithEvents Panel25 As System.Windows.Forms.Panel
    Friend WithEvents Panel26 As System.Windows.Forms.Panel
    Friend WithEvents Panel27 As System.Windows.Forms.Panel
    Friend WithEvents Panel28 As System.Windows.Forms.Panel
End Class
