<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVideoFoto
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If Not (m_play Is Nothing) Then
            m_play.Dispose()
        End If
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVideoFoto))
        Me.btnSnap = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblPosition = New System.Windows.Forms.Label()
        Me.lblDuration = New System.Windows.Forms.Label()
        Me.hsPosition = New System.Windows.Forms.HScrollBar()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblFilename = New System.Windows.Forms.Label()
        Me.lblExt = New System.Windows.Forms.Label()
        Me.lblType = New System.Windows.Forms.Label()
        Me.btSeleccionar = New System.Windows.Forms.Button()
        Me.lblPath = New System.Windows.Forms.Label()
        Me.btCerrar = New System.Windows.Forms.Button()
        Me.t = New System.Windows.Forms.Timer(Me.components)
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btGuardarFoto = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PicFotoCaptura = New System.Windows.Forms.PictureBox()
        Me.btInicio = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.flPanelFotos = New System.Windows.Forms.FlowLayoutPanel()
        Me.btAnadirFoto = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PicFotoCaptura, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSnap
        '
        Me.btnSnap.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSnap.BackColor = System.Drawing.Color.Transparent
        Me.btnSnap.Enabled = False
        Me.btnSnap.FlatAppearance.BorderSize = 0
        Me.btnSnap.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnSnap.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnSnap.Image = Global.AlroVik.My.Resources.Resources.icoFoto_25
        Me.btnSnap.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSnap.Location = New System.Drawing.Point(367, 59)
        Me.btnSnap.Name = "btnSnap"
        Me.btnSnap.Size = New System.Drawing.Size(100, 41)
        Me.btnSnap.TabIndex = 18
        Me.btnSnap.Text = "           C&aptura              foto"
        Me.btnSnap.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(9, 39)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(352, 288)
        Me.Panel1.TabIndex = 16
        '
        'btnStart
        '
        Me.btnStart.FlatAppearance.BorderSize = 0
        Me.btnStart.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnStart.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnStart.Image = CType(resources.GetObject("btnStart.Image"), System.Drawing.Image)
        Me.btnStart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStart.Location = New System.Drawing.Point(63, 454)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(69, 35)
        Me.btnStart.TabIndex = 13
        Me.btnStart.Text = "&Play"
        Me.btnStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.lblStatus)
        Me.Panel2.Controls.Add(Me.lblPosition)
        Me.Panel2.Controls.Add(Me.lblDuration)
        Me.Panel2.Controls.Add(Me.hsPosition)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(2, 2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(357, 64)
        Me.Panel2.TabIndex = 21
        '
        'lblStatus
        '
        Me.lblStatus.AutoEllipsis = True
        Me.lblStatus.BackColor = System.Drawing.Color.White
        Me.lblStatus.ForeColor = System.Drawing.Color.Black
        Me.lblStatus.Location = New System.Drawing.Point(240, 39)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(107, 16)
        Me.lblStatus.TabIndex = 11
        Me.lblStatus.Text = "Estado: Parado"
        '
        'lblPosition
        '
        Me.lblPosition.AutoSize = True
        Me.lblPosition.BackColor = System.Drawing.Color.Transparent
        Me.lblPosition.ForeColor = System.Drawing.Color.Black
        Me.lblPosition.Location = New System.Drawing.Point(3, 3)
        Me.lblPosition.Name = "lblPosition"
        Me.lblPosition.Size = New System.Drawing.Size(50, 13)
        Me.lblPosition.TabIndex = 5
        Me.lblPosition.Text = "Posición:"
        '
        'lblDuration
        '
        Me.lblDuration.AutoEllipsis = True
        Me.lblDuration.BackColor = System.Drawing.Color.White
        Me.lblDuration.ForeColor = System.Drawing.Color.Black
        Me.lblDuration.Location = New System.Drawing.Point(5, 39)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(180, 16)
        Me.lblDuration.TabIndex = 6
        Me.lblDuration.Text = "Duración:"
        '
        'hsPosition
        '
        Me.hsPosition.Cursor = System.Windows.Forms.Cursors.Hand
        Me.hsPosition.LargeChange = 1
        Me.hsPosition.Location = New System.Drawing.Point(6, 16)
        Me.hsPosition.Maximum = 0
        Me.hsPosition.Name = "hsPosition"
        Me.hsPosition.Size = New System.Drawing.Size(341, 15)
        Me.hsPosition.TabIndex = 13
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel3.Controls.Add(Me.lblFilename)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(2, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(634, 32)
        Me.Panel3.TabIndex = 20
        '
        'lblFilename
        '
        Me.lblFilename.AutoEllipsis = True
        Me.lblFilename.BackColor = System.Drawing.Color.Transparent
        Me.lblFilename.ForeColor = System.Drawing.Color.Black
        Me.lblFilename.Location = New System.Drawing.Point(3, 8)
        Me.lblFilename.Name = "lblFilename"
        Me.lblFilename.Size = New System.Drawing.Size(628, 16)
        Me.lblFilename.TabIndex = 7
        Me.lblFilename.Text = "Nombre:"
        '
        'lblExt
        '
        Me.lblExt.AutoEllipsis = True
        Me.lblExt.BackColor = System.Drawing.Color.Transparent
        Me.lblExt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblExt.ForeColor = System.Drawing.Color.White
        Me.lblExt.Location = New System.Drawing.Point(281, 473)
        Me.lblExt.Name = "lblExt"
        Me.lblExt.Size = New System.Drawing.Size(167, 16)
        Me.lblExt.TabIndex = 7
        Me.lblExt.Text = "Extensión:"
        Me.lblExt.Visible = False
        '
        'lblType
        '
        Me.lblType.AutoEllipsis = True
        Me.lblType.BackColor = System.Drawing.Color.Transparent
        Me.lblType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblType.ForeColor = System.Drawing.Color.White
        Me.lblType.Location = New System.Drawing.Point(281, 451)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(156, 16)
        Me.lblType.TabIndex = 9
        Me.lblType.Text = "Tipo:"
        Me.lblType.Visible = False
        '
        'btSeleccionar
        '
        Me.btSeleccionar.BackColor = System.Drawing.Color.Transparent
        Me.btSeleccionar.FlatAppearance.BorderSize = 0
        Me.btSeleccionar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btSeleccionar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btSeleccionar.Image = Global.AlroVik.My.Resources.Resources.icoVideo_30
        Me.btSeleccionar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btSeleccionar.Location = New System.Drawing.Point(9, 3)
        Me.btSeleccionar.Name = "btSeleccionar"
        Me.btSeleccionar.Size = New System.Drawing.Size(120, 33)
        Me.btSeleccionar.TabIndex = 19
        Me.btSeleccionar.Text = "          &Seleccionar..."
        Me.btSeleccionar.UseVisualStyleBackColor = False
        '
        'lblPath
        '
        Me.lblPath.AutoEllipsis = True
        Me.lblPath.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPath.ForeColor = System.Drawing.Color.Black
        Me.lblPath.Location = New System.Drawing.Point(135, 8)
        Me.lblPath.Name = "lblPath"
        Me.lblPath.Size = New System.Drawing.Size(497, 23)
        Me.lblPath.TabIndex = 22
        Me.lblPath.Text = "Ruta:"
        Me.lblPath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btCerrar
        '
        Me.btCerrar.FlatAppearance.BorderSize = 0
        Me.btCerrar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btCerrar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btCerrar.Image = Global.AlroVik.My.Resources.Resources.icoCancelar_30
        Me.btCerrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btCerrar.Location = New System.Drawing.Point(541, 448)
        Me.btCerrar.Name = "btCerrar"
        Me.btCerrar.Size = New System.Drawing.Size(100, 41)
        Me.btCerrar.TabIndex = 23
        Me.btCerrar.Text = "      &Cerrar"
        Me.btCerrar.UseVisualStyleBackColor = True
        '
        't
        '
        Me.t.Interval = 1000
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel4.Controls.Add(Me.btGuardarFoto)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.Panel1)
        Me.Panel4.Controls.Add(Me.PicFotoCaptura)
        Me.Panel4.Controls.Add(Me.btSeleccionar)
        Me.Panel4.Controls.Add(Me.lblPath)
        Me.Panel4.Controls.Add(Me.btnSnap)
        Me.Panel4.Location = New System.Drawing.Point(3, 42)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(638, 334)
        Me.Panel4.TabIndex = 25
        '
        'btGuardarFoto
        '
        Me.btGuardarFoto.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btGuardarFoto.FlatAppearance.BorderSize = 0
        Me.btGuardarFoto.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btGuardarFoto.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btGuardarFoto.Image = CType(resources.GetObject("btGuardarFoto.Image"), System.Drawing.Image)
        Me.btGuardarFoto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btGuardarFoto.Location = New System.Drawing.Point(510, 59)
        Me.btGuardarFoto.Name = "btGuardarFoto"
        Me.btGuardarFoto.Size = New System.Drawing.Size(100, 41)
        Me.btGuardarFoto.TabIndex = 25
        Me.btGuardarFoto.Text = "      &Guardar"
        Me.btGuardarFoto.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Gainsboro
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label2.Location = New System.Drawing.Point(480, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 23)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Foto principal de la tarea"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PicFotoCaptura
        '
        Me.PicFotoCaptura.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PicFotoCaptura.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PicFotoCaptura.Location = New System.Drawing.Point(367, 105)
        Me.PicFotoCaptura.Name = "PicFotoCaptura"
        Me.PicFotoCaptura.Size = New System.Drawing.Size(265, 222)
        Me.PicFotoCaptura.TabIndex = 24
        Me.PicFotoCaptura.TabStop = False
        '
        'btInicio
        '
        Me.btInicio.FlatAppearance.BorderSize = 0
        Me.btInicio.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btInicio.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btInicio.Image = CType(resources.GetObject("btInicio.Image"), System.Drawing.Image)
        Me.btInicio.Location = New System.Drawing.Point(12, 454)
        Me.btInicio.Name = "btInicio"
        Me.btInicio.Size = New System.Drawing.Size(45, 35)
        Me.btInicio.TabIndex = 26
        Me.btInicio.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel5.Controls.Add(Me.Panel3)
        Me.Panel5.Location = New System.Drawing.Point(3, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel5.Size = New System.Drawing.Size(638, 36)
        Me.Panel5.TabIndex = 27
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel6.Controls.Add(Me.Panel2)
        Me.Panel6.Location = New System.Drawing.Point(3, 380)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel6.Size = New System.Drawing.Size(361, 68)
        Me.Panel6.TabIndex = 28
        '
        'flPanelFotos
        '
        Me.flPanelFotos.AutoScroll = True
        Me.flPanelFotos.BackColor = System.Drawing.Color.White
        Me.flPanelFotos.Location = New System.Drawing.Point(3, 3)
        Me.flPanelFotos.Name = "flPanelFotos"
        Me.flPanelFotos.Size = New System.Drawing.Size(311, 328)
        Me.flPanelFotos.TabIndex = 29
        '
        'btAnadirFoto
        '
        Me.btAnadirFoto.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btAnadirFoto.FlatAppearance.BorderSize = 0
        Me.btAnadirFoto.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btAnadirFoto.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btAnadirFoto.Image = CType(resources.GetObject("btAnadirFoto.Image"), System.Drawing.Image)
        Me.btAnadirFoto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAnadirFoto.Location = New System.Drawing.Point(415, 379)
        Me.btAnadirFoto.Name = "btAnadirFoto"
        Me.btAnadirFoto.Size = New System.Drawing.Size(120, 41)
        Me.btAnadirFoto.TabIndex = 25
        Me.btAnadirFoto.Text = "      &Añadir Foto"
        Me.btAnadirFoto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAnadirFoto.UseVisualStyleBackColor = True
        Me.btAnadirFoto.Visible = True
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel7.Controls.Add(Me.flPanelFotos)
        Me.Panel7.Location = New System.Drawing.Point(647, 42)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(318, 334)
        Me.Panel7.TabIndex = 30
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label1.Location = New System.Drawing.Point(650, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 23)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Otras fotos de la tarea"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmVideoFoto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(968, 496)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.btAnadirFoto)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.lblExt)
        Me.Controls.Add(Me.btInicio)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.btCerrar)
        Me.Controls.Add(Me.btnStart)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmVideoFoto"
        Me.Text = "Video"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.PicFotoCaptura, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents btnSnap As System.Windows.Forms.Button
    Private WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblPosition As System.Windows.Forms.Label
    Friend WithEvents hsPosition As System.Windows.Forms.HScrollBar
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblDuration As System.Windows.Forms.Label
    Friend WithEvents lblExt As System.Windows.Forms.Label
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents lblFilename As System.Windows.Forms.Label
    Friend WithEvents btSeleccionar As System.Windows.Forms.Button
    Friend WithEvents lblPath As System.Windows.Forms.Label
    Friend WithEvents btCerrar As System.Windows.Forms.Button
    Friend WithEvents t As System.Windows.Forms.Timer
    Private WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PicFotoCaptura As System.Windows.Forms.PictureBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btGuardarFoto As System.Windows.Forms.Button
    Friend WithEvents btInicio As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents flPanelFotos As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btAnadirFoto As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
