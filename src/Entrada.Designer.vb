<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Entrada
    Inherits System.Windows.Forms.Form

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
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Entrada))
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btAyuda = New System.Windows.Forms.Button()
        Me.btUtilidades = New System.Windows.Forms.Button()
        Me.btDatosMovil = New System.Windows.Forms.Button()
        Me.btImprimirInforme = New System.Windows.Forms.Button()
        Me.btBorrarEmpresa = New System.Windows.Forms.Button()
        Me.btModificarEmpresa = New System.Windows.Forms.Button()
        Me.btAnadirEmpresa = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbEmpresas = New System.Windows.Forms.ComboBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.picFoto = New System.Windows.Forms.PictureBox()
        Me.btAnadirFactores = New System.Windows.Forms.Button()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.btCargarFoto = New System.Windows.Forms.Button()
        Me.btBorrarFoto = New System.Windows.Forms.Button()
        Me.btVideo = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btBorrarPuesto = New System.Windows.Forms.Button()
        Me.btModificarPuesto = New System.Windows.Forms.Button()
        Me.btAnadirPuesto = New System.Windows.Forms.Button()
        Me.grdPuestos = New System.Windows.Forms.DataGridView()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.grdFactores = New System.Windows.Forms.DataGridView()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageListIco = New System.Windows.Forms.ImageList(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.picFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdPuestos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.grdFactores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(2, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(994, 78)
        Me.Panel1.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(10, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(580, 72)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.btAyuda)
        Me.Panel2.Controls.Add(Me.btUtilidades)
        Me.Panel2.Controls.Add(Me.btDatosMovil)
        Me.Panel2.Controls.Add(Me.btImprimirInforme)
        Me.Panel2.Controls.Add(Me.btBorrarEmpresa)
        Me.Panel2.Controls.Add(Me.btModificarEmpresa)
        Me.Panel2.Controls.Add(Me.btAnadirEmpresa)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.cbEmpresas)
        Me.Panel2.Location = New System.Drawing.Point(2, 86)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(994, 39)
        Me.Panel2.TabIndex = 0
        '
        'btAyuda
        '
        Me.btAyuda.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btAyuda.BackColor = System.Drawing.Color.Transparent
        Me.btAyuda.FlatAppearance.BorderSize = 0
        Me.btAyuda.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btAyuda.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btAyuda.Image = CType(resources.GetObject("btAyuda.Image"), System.Drawing.Image)
        Me.btAyuda.Location = New System.Drawing.Point(827, 2)
        Me.btAyuda.Name = "btAyuda"
        Me.btAyuda.Size = New System.Drawing.Size(36, 36)
        Me.btAyuda.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.btAyuda, "Ayuda")
        Me.btAyuda.UseVisualStyleBackColor = False
        '
        'btUtilidades
        '
        Me.btUtilidades.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btUtilidades.BackColor = System.Drawing.Color.Transparent
        Me.btUtilidades.FlatAppearance.BorderSize = 0
        Me.btUtilidades.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btUtilidades.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btUtilidades.Image = CType(resources.GetObject("btUtilidades.Image"), System.Drawing.Image)
        Me.btUtilidades.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btUtilidades.Location = New System.Drawing.Point(869, 2)
        Me.btUtilidades.Name = "btUtilidades"
        Me.btUtilidades.Size = New System.Drawing.Size(36, 36)
        Me.btUtilidades.TabIndex = 14
        Me.btUtilidades.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btUtilidades, "Herramientas gestión de la base de datos")
        Me.btUtilidades.UseVisualStyleBackColor = False
        '
        'btDatosMovil
        '
        Me.btDatosMovil.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btDatosMovil.BackColor = System.Drawing.Color.Transparent
        Me.btDatosMovil.FlatAppearance.BorderSize = 0
        Me.btDatosMovil.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btDatosMovil.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btDatosMovil.Image = CType(resources.GetObject("btDatosMovil.Image"), System.Drawing.Image)
        Me.btDatosMovil.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btDatosMovil.Location = New System.Drawing.Point(911, 2)
        Me.btDatosMovil.Name = "btDatosMovil"
        Me.btDatosMovil.Size = New System.Drawing.Size(36, 36)
        Me.btDatosMovil.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.btDatosMovil, "Importar de Móvil")
        Me.btDatosMovil.UseVisualStyleBackColor = False
        '
        'btImprimirInforme
        '
        Me.btImprimirInforme.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btImprimirInforme.FlatAppearance.BorderSize = 0
        Me.btImprimirInforme.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btImprimirInforme.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btImprimirInforme.Image = My.Resources.Resources.icoDocumento_30
        Me.btImprimirInforme.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btImprimirInforme.Location = New System.Drawing.Point(953, 2)
        Me.btImprimirInforme.Name = "btImprimirInforme"
        Me.btImprimirInforme.Size = New System.Drawing.Size(36, 36)
        Me.btImprimirInforme.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.btImprimirInforme, "Generar informe de riesgos de la empresa.")
        Me.btImprimirInforme.UseVisualStyleBackColor = True
        '
        'btBorrarEmpresa
        '
        Me.btBorrarEmpresa.Image = My.Resources.Resources.icoBorrar
        Me.btBorrarEmpresa.Location = New System.Drawing.Point(371, 7)
        Me.btBorrarEmpresa.Name = "btBorrarEmpresa"
        Me.btBorrarEmpresa.Size = New System.Drawing.Size(35, 23)
        Me.btBorrarEmpresa.TabIndex = 2
        Me.btBorrarEmpresa.UseVisualStyleBackColor = True
        '
        'btModificarEmpresa
        '
        Me.btModificarEmpresa.Image = My.Resources.Resources.icoModificaDoc_17
        Me.btModificarEmpresa.Location = New System.Drawing.Point(330, 7)
        Me.btModificarEmpresa.Name = "btModificarEmpresa"
        Me.btModificarEmpresa.Size = New System.Drawing.Size(35, 23)
        Me.btModificarEmpresa.TabIndex = 2
        Me.btModificarEmpresa.UseVisualStyleBackColor = True
        '
        'btAnadirEmpresa
        '
        Me.btAnadirEmpresa.Image = My.Resources.Resources.icoAnadir_18
        Me.btAnadirEmpresa.Location = New System.Drawing.Point(289, 7)
        Me.btAnadirEmpresa.Name = "btAnadirEmpresa"
        Me.btAnadirEmpresa.Size = New System.Drawing.Size(35, 23)
        Me.btAnadirEmpresa.TabIndex = 2
        Me.btAnadirEmpresa.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Empresa"
        '
        'cbEmpresas
        '
        Me.cbEmpresas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEmpresas.FormattingEnabled = True
        Me.cbEmpresas.Location = New System.Drawing.Point(64, 9)
        Me.cbEmpresas.Name = "cbEmpresas"
        Me.cbEmpresas.Size = New System.Drawing.Size(219, 21)
        Me.cbEmpresas.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.Panel6)
        Me.Panel3.Controls.Add(Me.btAnadirFactores)
        Me.Panel3.Controls.Add(Me.Chart1)
        Me.Panel3.Controls.Add(Me.btCargarFoto)
        Me.Panel3.Controls.Add(Me.btBorrarFoto)
        Me.Panel3.Controls.Add(Me.btVideo)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.btBorrarPuesto)
        Me.Panel3.Controls.Add(Me.btModificarPuesto)
        Me.Panel3.Controls.Add(Me.btAnadirPuesto)
        Me.Panel3.Controls.Add(Me.grdPuestos)
        Me.Panel3.Location = New System.Drawing.Point(2, 131)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(994, 202)
        Me.Panel3.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel6.BackColor = System.Drawing.Color.LightGray
        Me.Panel6.Controls.Add(Me.picFoto)
        Me.Panel6.Location = New System.Drawing.Point(708, 24)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel6.Size = New System.Drawing.Size(283, 134)
        Me.Panel6.TabIndex = 6
        '
        'picFoto
        '
        Me.picFoto.BackColor = System.Drawing.Color.White
        Me.picFoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picFoto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picFoto.Location = New System.Drawing.Point(2, 2)
        Me.picFoto.Name = "picFoto"
        Me.picFoto.Size = New System.Drawing.Size(279, 130)
        Me.picFoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picFoto.TabIndex = 1
        Me.picFoto.TabStop = False
        '
        'btAnadirFactores
        '
        Me.btAnadirFactores.Location = New System.Drawing.Point(3, 133)
        Me.btAnadirFactores.Name = "btAnadirFactores"
        Me.btAnadirFactores.Size = New System.Drawing.Size(68, 54)
        Me.btAnadirFactores.TabIndex = 2
        Me.btAnadirFactores.Text = "Factores de riesgo"
        Me.btAnadirFactores.UseVisualStyleBackColor = True
        '
        'Chart1
        '
        Me.Chart1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ChartArea1.AxisX.LabelAutoFitMaxFontSize = 8
        ChartArea1.AxisX.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Me.Chart1.Location = New System.Drawing.Point(448, 8)
        Me.Chart1.Name = "Chart1"
        Series1.ChartArea = "ChartArea1"
        Series1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Series1.Name = "Series1"
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Size = New System.Drawing.Size(256, 179)
        Me.Chart1.TabIndex = 5
        Me.Chart1.Text = "Chart1"
        '
        'btCargarFoto
        '
        Me.btCargarFoto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btCargarFoto.Image = My.Resources.Resources.icoFoto_251
        Me.btCargarFoto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btCargarFoto.Location = New System.Drawing.Point(881, 164)
        Me.btCargarFoto.Name = "btCargarFoto"
        Me.btCargarFoto.Size = New System.Drawing.Size(110, 35)
        Me.btCargarFoto.TabIndex = 4
        Me.btCargarFoto.Text = "Seleccionar foto"
        Me.btCargarFoto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btCargarFoto.UseVisualStyleBackColor = True
        '
        'btBorrarFoto
        '
        Me.btBorrarFoto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btBorrarFoto.Image = My.Resources.Resources.icoFoto_25
        Me.btBorrarFoto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btBorrarFoto.Location = New System.Drawing.Point(791, 164)
        Me.btBorrarFoto.Name = "btBorrarFoto"
        Me.btBorrarFoto.Size = New System.Drawing.Size(84, 35)
        Me.btBorrarFoto.TabIndex = 4
        Me.btBorrarFoto.Text = "Borrar foto"
        Me.btBorrarFoto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btBorrarFoto.UseVisualStyleBackColor = True
        '
        'btVideo
        '
        Me.btVideo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btVideo.Image = My.Resources.Resources.icoVideo_30
        Me.btVideo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btVideo.Location = New System.Drawing.Point(710, 164)
        Me.btVideo.Name = "btVideo"
        Me.btVideo.Size = New System.Drawing.Size(75, 35)
        Me.btVideo.TabIndex = 4
        Me.btVideo.Text = "Video"
        Me.btVideo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btVideo.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(710, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Foto del puesto"
        '
        'btBorrarPuesto
        '
        Me.btBorrarPuesto.Image = My.Resources.Resources.icoBorrar
        Me.btBorrarPuesto.Location = New System.Drawing.Point(23, 66)
        Me.btBorrarPuesto.Name = "btBorrarPuesto"
        Me.btBorrarPuesto.Size = New System.Drawing.Size(48, 23)
        Me.btBorrarPuesto.TabIndex = 2
        Me.btBorrarPuesto.UseVisualStyleBackColor = True
        '
        'btModificarPuesto
        '
        Me.btModificarPuesto.Image = My.Resources.Resources.icoModificaDoc_17
        Me.btModificarPuesto.Location = New System.Drawing.Point(23, 37)
        Me.btModificarPuesto.Name = "btModificarPuesto"
        Me.btModificarPuesto.Size = New System.Drawing.Size(48, 23)
        Me.btModificarPuesto.TabIndex = 2
        Me.btModificarPuesto.UseVisualStyleBackColor = True
        '
        'btAnadirPuesto
        '
        Me.btAnadirPuesto.Image = My.Resources.Resources.icoAnadir_18
        Me.btAnadirPuesto.Location = New System.Drawing.Point(23, 8)
        Me.btAnadirPuesto.Name = "btAnadirPuesto"
        Me.btAnadirPuesto.Size = New System.Drawing.Size(48, 23)
        Me.btAnadirPuesto.TabIndex = 2
        Me.btAnadirPuesto.UseVisualStyleBackColor = True
        '
        'grdPuestos
        '
        Me.grdPuestos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdPuestos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPuestos.Location = New System.Drawing.Point(77, 3)
        Me.grdPuestos.Name = "grdPuestos"
        Me.grdPuestos.Size = New System.Drawing.Size(365, 184)
        Me.grdPuestos.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.grdFactores)
        Me.Panel4.Location = New System.Drawing.Point(2, 339)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(994, 302)
        Me.Panel4.TabIndex = 0
        '
        'grdFactores
        '
        Me.grdFactores.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdFactores.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdFactores.Location = New System.Drawing.Point(3, 3)
        Me.grdFactores.Name = "grdFactores"
        Me.grdFactores.Size = New System.Drawing.Size(988, 296)
        Me.grdFactores.TabIndex = 0
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.Controls.Add(Me.Button1)
        Me.Panel5.Location = New System.Drawing.Point(2, 647)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(994, 80)
        Me.Panel5.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Image = My.Resources.Resources.icoSalir
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(915, 16)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 55)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Salir"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "icoRiesgoAzulCu22.png")
        Me.ImageList1.Images.SetKeyName(1, "icoRiesgoVerdeCu.png")
        Me.ImageList1.Images.SetKeyName(2, "icoRiesgoAmarilloCu.png")
        Me.ImageList1.Images.SetKeyName(3, "icoRiesgoNaranjaCu.png")
        Me.ImageList1.Images.SetKeyName(4, "icoRiesgoRojaCu.png")
        Me.ImageList1.Images.SetKeyName(5, "icoRiesgoAzul.png")
        Me.ImageList1.Images.SetKeyName(6, "icoRiesgoVerde.png")
        Me.ImageList1.Images.SetKeyName(7, "icoRiesgoAmarillo.png")
        Me.ImageList1.Images.SetKeyName(8, "icoRiesgoNaranja.png")
        Me.ImageList1.Images.SetKeyName(9, "icoRiesgoRoja.png")
        Me.ImageList1.Images.SetKeyName(10, "bol_blanca.gif")
        Me.ImageList1.Images.SetKeyName(11, "bandera_roja.png")
        Me.ImageList1.Images.SetKeyName(12, "bandera_amarilla.png")
        Me.ImageList1.Images.SetKeyName(13, "bandera_verde.png")
        Me.ImageList1.Images.SetKeyName(14, "bandera_azul.png")
        Me.ImageList1.Images.SetKeyName(15, "bandera_naranja.png")
        '
        'ImageListIco
        '
        Me.ImageListIco.ImageStream = CType(resources.GetObject("ImageListIco.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListIco.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListIco.Images.SetKeyName(0, "icoBorrar.png")
        Me.ImageListIco.Images.SetKeyName(1, "icoModificaDoc_17.png")
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(602, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(377, 20)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "App para la evaluación de condiciones psicosociales"
        '
        'Entrada
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1024, 768)
        Me.Name = "Entrada"
        Me.Text = "Psico Belvivo"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        CType(Me.picFoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdPuestos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        CType(Me.grdFactores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbEmpresas As System.Windows.Forms.ComboBox
    Friend WithEvents btAnadirEmpresa As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents grdPuestos As System.Windows.Forms.DataGridView
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents grdFactores As System.Windows.Forms.DataGridView
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btAnadirPuesto As System.Windows.Forms.Button
    Friend WithEvents btAnadirFactores As System.Windows.Forms.Button
    Friend WithEvents btBorrarEmpresa As System.Windows.Forms.Button
    Friend WithEvents btModificarEmpresa As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btCargarFoto As System.Windows.Forms.Button
    Friend WithEvents btBorrarFoto As System.Windows.Forms.Button
    Friend WithEvents btVideo As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents btBorrarPuesto As System.Windows.Forms.Button
    Friend WithEvents btModificarPuesto As System.Windows.Forms.Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents picFoto As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btAyuda As System.Windows.Forms.Button
    Friend WithEvents btUtilidades As System.Windows.Forms.Button
    Friend WithEvents btDatosMovil As System.Windows.Forms.Button
    Friend WithEvents btImprimirInforme As System.Windows.Forms.Button
    Friend WithEvents ImageListIco As System.Windows.Forms.ImageList
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
