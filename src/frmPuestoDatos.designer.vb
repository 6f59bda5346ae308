<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPuestoDatos
    Inherits System.Windows.Forms.Form

    'Form1 invalida a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Dim EmpreautorLabel As System.Windows.Forms.Label
        Dim NomautorLabel As System.Windows.Forms.Label
        Dim FormautorLabel As System.Windows.Forms.Label
        Dim ObservacionesLabel As System.Windows.Forms.Label
        Dim FechaRevLabel As System.Windows.Forms.Label
        Dim AreaLabel As System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.txtFormautor = New System.Windows.Forms.TextBox
        Me.txtNomautor = New System.Windows.Forms.TextBox
        Me.txtEmpreautor = New System.Windows.Forms.TextBox
        Me.txtObservaciones = New System.Windows.Forms.TextBox
        Me.FechaRevDateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.FechaInformeDateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.txtArea = New System.Windows.Forms.TextBox
        Me.txtNomPuesto = New System.Windows.Forms.TextBox
        Me.btAceptar = New System.Windows.Forms.Button
        Me.btCancelar = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtTrabajadores = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtTareas = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        EmpreautorLabel = New System.Windows.Forms.Label
        NomautorLabel = New System.Windows.Forms.Label
        FormautorLabel = New System.Windows.Forms.Label
        ObservacionesLabel = New System.Windows.Forms.Label
        FechaRevLabel = New System.Windows.Forms.Label
        AreaLabel = New System.Windows.Forms.Label
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'EmpreautorLabel
        '
        EmpreautorLabel.AutoSize = True
        EmpreautorLabel.Location = New System.Drawing.Point(4, 54)
        EmpreautorLabel.Name = "EmpreautorLabel"
        EmpreautorLabel.Size = New System.Drawing.Size(51, 13)
        EmpreautorLabel.TabIndex = 14
        EmpreautorLabel.Text = "Empresa:"
        '
        'NomautorLabel
        '
        NomautorLabel.AutoSize = True
        NomautorLabel.Location = New System.Drawing.Point(4, 28)
        NomautorLabel.Name = "NomautorLabel"
        NomautorLabel.Size = New System.Drawing.Size(47, 13)
        NomautorLabel.TabIndex = 8
        NomautorLabel.Text = "Nombre:"
        '
        'FormautorLabel
        '
        FormautorLabel.AutoSize = True
        FormautorLabel.Location = New System.Drawing.Point(4, 80)
        FormautorLabel.Name = "FormautorLabel"
        FormautorLabel.Size = New System.Drawing.Size(59, 13)
        FormautorLabel.TabIndex = 10
        FormautorLabel.Text = "Formación:"
        '
        'ObservacionesLabel
        '
        ObservacionesLabel.AutoSize = True
        ObservacionesLabel.BackColor = System.Drawing.Color.Transparent
        ObservacionesLabel.Location = New System.Drawing.Point(480, 225)
        ObservacionesLabel.Name = "ObservacionesLabel"
        ObservacionesLabel.Size = New System.Drawing.Size(81, 13)
        ObservacionesLabel.TabIndex = 26
        ObservacionesLabel.Text = "Observaciones:"
        '
        'FechaRevLabel
        '
        FechaRevLabel.AutoSize = True
        FechaRevLabel.BackColor = System.Drawing.Color.Transparent
        FechaRevLabel.Location = New System.Drawing.Point(480, 266)
        FechaRevLabel.Name = "FechaRevLabel"
        FechaRevLabel.Size = New System.Drawing.Size(83, 13)
        FechaRevLabel.TabIndex = 25
        FechaRevLabel.Text = "Última Revisión:"
        '
        'AreaLabel
        '
        AreaLabel.AutoSize = True
        AreaLabel.BackColor = System.Drawing.Color.Transparent
        AreaLabel.Location = New System.Drawing.Point(480, 186)
        AreaLabel.Name = "AreaLabel"
        AreaLabel.Size = New System.Drawing.Size(76, 13)
        AreaLabel.TabIndex = 20
        AreaLabel.Text = "Area/Sección:"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(135, Byte), Integer))
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(343, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Autor Informe:"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.txtFormautor)
        Me.Panel4.Controls.Add(EmpreautorLabel)
        Me.Panel4.Controls.Add(Me.txtNomautor)
        Me.Panel4.Controls.Add(Me.txtEmpreautor)
        Me.Panel4.Controls.Add(NomautorLabel)
        Me.Panel4.Controls.Add(FormautorLabel)
        Me.Panel4.Location = New System.Drawing.Point(21, 376)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(343, 114)
        Me.Panel4.TabIndex = 27
        Me.Panel4.Visible = False
        '
        'txtFormautor
        '
        Me.txtFormautor.Location = New System.Drawing.Point(74, 77)
        Me.txtFormautor.MaxLength = 50
        Me.txtFormautor.Name = "txtFormautor"
        Me.txtFormautor.Size = New System.Drawing.Size(254, 20)
        Me.txtFormautor.TabIndex = 2
        '
        'txtNomautor
        '
        Me.txtNomautor.Location = New System.Drawing.Point(74, 25)
        Me.txtNomautor.MaxLength = 50
        Me.txtNomautor.Name = "txtNomautor"
        Me.txtNomautor.Size = New System.Drawing.Size(254, 20)
        Me.txtNomautor.TabIndex = 0
        '
        'txtEmpreautor
        '
        Me.txtEmpreautor.Location = New System.Drawing.Point(74, 51)
        Me.txtEmpreautor.MaxLength = 50
        Me.txtEmpreautor.Name = "txtEmpreautor"
        Me.txtEmpreautor.Size = New System.Drawing.Size(254, 20)
        Me.txtEmpreautor.TabIndex = 1
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Location = New System.Drawing.Point(17, 214)
        Me.txtObservaciones.MaxLength = 0
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtObservaciones.Size = New System.Drawing.Size(351, 69)
        Me.txtObservaciones.TabIndex = 4
        '
        'FechaRevDateTimePicker
        '
        Me.FechaRevDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.FechaRevDateTimePicker.Location = New System.Drawing.Point(481, 280)
        Me.FechaRevDateTimePicker.Name = "FechaRevDateTimePicker"
        Me.FechaRevDateTimePicker.Size = New System.Drawing.Size(85, 20)
        Me.FechaRevDateTimePicker.TabIndex = 3
        '
        'FechaInformeDateTimePicker
        '
        Me.FechaInformeDateTimePicker.CalendarTitleBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.FechaInformeDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.FechaInformeDateTimePicker.Location = New System.Drawing.Point(120, 159)
        Me.FechaInformeDateTimePicker.Name = "FechaInformeDateTimePicker"
        Me.FechaInformeDateTimePicker.Size = New System.Drawing.Size(85, 20)
        Me.FechaInformeDateTimePicker.TabIndex = 2
        '
        'txtArea
        '
        Me.txtArea.Location = New System.Drawing.Point(483, 202)
        Me.txtArea.MaxLength = 50
        Me.txtArea.Name = "txtArea"
        Me.txtArea.Size = New System.Drawing.Size(73, 20)
        Me.txtArea.TabIndex = 1
        '
        'txtNomPuesto
        '
        Me.txtNomPuesto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomPuesto.Location = New System.Drawing.Point(17, 40)
        Me.txtNomPuesto.Margin = New System.Windows.Forms.Padding(1)
        Me.txtNomPuesto.MaxLength = 50
        Me.txtNomPuesto.Name = "txtNomPuesto"
        Me.txtNomPuesto.Size = New System.Drawing.Size(354, 21)
        Me.txtNomPuesto.TabIndex = 0
        '
        'btAceptar
        '
        Me.btAceptar.BackColor = System.Drawing.Color.Transparent
        Me.btAceptar.FlatAppearance.BorderSize = 0
        Me.btAceptar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btAceptar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btAceptar.Image = My.Resources.Resources.icoAceptar_1_30
        Me.btAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAceptar.Location = New System.Drawing.Point(302, 317)
        Me.btAceptar.Name = "btAceptar"
        Me.btAceptar.Size = New System.Drawing.Size(100, 41)
        Me.btAceptar.TabIndex = 5
        Me.btAceptar.Text = "        &Aceptar"
        Me.btAceptar.UseVisualStyleBackColor = False
        '
        'btCancelar
        '
        Me.btCancelar.BackColor = System.Drawing.Color.Transparent
        Me.btCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btCancelar.FlatAppearance.BorderSize = 0
        Me.btCancelar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btCancelar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btCancelar.Image = My.Resources.Resources.icoCancelar_30
        Me.btCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btCancelar.Location = New System.Drawing.Point(196, 317)
        Me.btCancelar.Name = "btCancelar"
        Me.btCancelar.Size = New System.Drawing.Size(100, 41)
        Me.btCancelar.TabIndex = 6
        Me.btCancelar.Text = "       &Cancelar"
        Me.btCancelar.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Nombre del Puesto:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 163)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 13)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Fecha evaluación:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 198)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 13)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Comentarios:"
        '
        'txtTrabajadores
        '
        Me.txtTrabajadores.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTrabajadores.Location = New System.Drawing.Point(17, 83)
        Me.txtTrabajadores.Margin = New System.Windows.Forms.Padding(1)
        Me.txtTrabajadores.MaxLength = 50
        Me.txtTrabajadores.Name = "txtTrabajadores"
        Me.txtTrabajadores.Size = New System.Drawing.Size(354, 21)
        Me.txtTrabajadores.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(17, 69)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(123, 13)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Número de trabajadores:"
        '
        'txtTareas
        '
        Me.txtTareas.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTareas.Location = New System.Drawing.Point(17, 124)
        Me.txtTareas.Margin = New System.Windows.Forms.Padding(1)
        Me.txtTareas.MaxLength = 50
        Me.txtTareas.Name = "txtTareas"
        Me.txtTareas.Size = New System.Drawing.Size(354, 21)
        Me.txtTareas.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(17, 110)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "Tareas"
        '
        'frmPuestoDatos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CancelButton = Me.btCancelar
        Me.ClientSize = New System.Drawing.Size(412, 370)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.FechaRevDateTimePicker)
        Me.Controls.Add(Me.btAceptar)
        Me.Controls.Add(Me.btCancelar)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(ObservacionesLabel)
        Me.Controls.Add(Me.txtObservaciones)
        Me.Controls.Add(FechaRevLabel)
        Me.Controls.Add(Me.FechaInformeDateTimePicker)
        Me.Controls.Add(AreaLabel)
        Me.Controls.Add(Me.txtArea)
        Me.Controls.Add(Me.txtTareas)
        Me.Controls.Add(Me.txtTrabajadores)
        Me.Controls.Add(Me.txtNomPuesto)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPuestoDatos"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Datos del puesto"
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtFormautor As System.Windows.Forms.TextBox
    Friend WithEvents txtNomautor As System.Windows.Forms.TextBox
    Friend WithEvents txtEmpreautor As System.Windows.Forms.TextBox
    Friend WithEvents txtObservaciones As System.Windows.Forms.TextBox
    Friend WithEvents FechaRevDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents FechaInformeDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtArea As System.Windows.Forms.TextBox
    Friend WithEvents txtNomPuesto As System.Windows.Forms.TextBox
    Friend WithEvents btCancelar As System.Windows.Forms.Button
    Friend WithEvents btAceptar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTrabajadores As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTareas As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
