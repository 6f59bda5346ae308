<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFactores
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFactores))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btCancelar = New System.Windows.Forms.Button()
        Me.btAceptar = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.opA1n = New System.Windows.Forms.RadioButton()
        Me.opA1s = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.opA2n = New System.Windows.Forms.RadioButton()
        Me.opA2s = New System.Windows.Forms.RadioButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.opA3n = New System.Windows.Forms.RadioButton()
        Me.opA3s = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.opA4n = New System.Windows.Forms.RadioButton()
        Me.opA4s = New System.Windows.Forms.RadioButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.opA5n = New System.Windows.Forms.RadioButton()
        Me.opA5s = New System.Windows.Forms.RadioButton()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.opA6n = New System.Windows.Forms.RadioButton()
        Me.opA6s = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.opB1n = New System.Windows.Forms.RadioButton()
        Me.opB1s = New System.Windows.Forms.RadioButton()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.opB2n = New System.Windows.Forms.RadioButton()
        Me.opB2s = New System.Windows.Forms.RadioButton()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.opB3n = New System.Windows.Forms.RadioButton()
        Me.opB3s = New System.Windows.Forms.RadioButton()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.opB4n = New System.Windows.Forms.RadioButton()
        Me.opB4s = New System.Windows.Forms.RadioButton()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.btCancelar)
        Me.Panel1.Controls.Add(Me.btAceptar)
        Me.Panel1.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel1.Location = New System.Drawing.Point(3, 86)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(781, 527)
        Me.Panel1.TabIndex = 0
        '
        'btCancelar
        '
        Me.btCancelar.Image = Global.AlroVik.My.Resources.Resources.icoCancelar_30
        Me.btCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btCancelar.Location = New System.Drawing.Point(562, 473)
        Me.btCancelar.Name = "btCancelar"
        Me.btCancelar.Size = New System.Drawing.Size(84, 42)
        Me.btCancelar.TabIndex = 1
        Me.btCancelar.Text = "Cancelar"
        Me.btCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btCancelar.UseVisualStyleBackColor = True
        '
        'btAceptar
        '
        Me.btAceptar.Image = Global.AlroVik.My.Resources.Resources.icoAceptar_1_30
        Me.btAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAceptar.Location = New System.Drawing.Point(665, 473)
        Me.btAceptar.Name = "btAceptar"
        Me.btAceptar.Size = New System.Drawing.Size(84, 42)
        Me.btAceptar.TabIndex = 1
        Me.btAceptar.Text = "Aceptar"
        Me.btAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAceptar.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel4, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel5, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel6, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel7, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel8, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel9, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel10, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel11, 1, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 0, 12)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(9, 14)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 16
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(769, 441)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label1, 2)
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(763, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "A Tiempo de trabajo"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(3, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(378, 30)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Se trabaja a turnos en su empresa "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.opA1n)
        Me.Panel2.Controls.Add(Me.opA1s)
        Me.Panel2.Location = New System.Drawing.Point(387, 28)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(368, 24)
        Me.Panel2.TabIndex = 1
        '
        'opA1n
        '
        Me.opA1n.AutoSize = True
        Me.opA1n.Location = New System.Drawing.Point(130, 6)
        Me.opA1n.Name = "opA1n"
        Me.opA1n.Size = New System.Drawing.Size(41, 17)
        Me.opA1n.TabIndex = 0
        Me.opA1n.TabStop = True
        Me.opA1n.Text = "NO"
        Me.opA1n.UseVisualStyleBackColor = True
        '
        'opA1s
        '
        Me.opA1s.AutoSize = True
        Me.opA1s.Location = New System.Drawing.Point(22, 6)
        Me.opA1s.Name = "opA1s"
        Me.opA1s.Size = New System.Drawing.Size(35, 17)
        Me.opA1s.TabIndex = 0
        Me.opA1s.TabStop = True
        Me.opA1s.Text = "SI"
        Me.opA1s.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(3, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(378, 30)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Se trabaja en turno de noche"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.opA2n)
        Me.Panel3.Controls.Add(Me.opA2s)
        Me.Panel3.Location = New System.Drawing.Point(387, 58)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(368, 24)
        Me.Panel3.TabIndex = 1
        '
        'opA2n
        '
        Me.opA2n.AutoSize = True
        Me.opA2n.Location = New System.Drawing.Point(130, 4)
        Me.opA2n.Name = "opA2n"
        Me.opA2n.Size = New System.Drawing.Size(41, 17)
        Me.opA2n.TabIndex = 0
        Me.opA2n.TabStop = True
        Me.opA2n.Text = "NO"
        Me.opA2n.UseVisualStyleBackColor = True
        '
        'opA2s
        '
        Me.opA2s.AutoSize = True
        Me.opA2s.Location = New System.Drawing.Point(22, 4)
        Me.opA2s.Name = "opA2s"
        Me.opA2s.Size = New System.Drawing.Size(35, 17)
        Me.opA2s.TabIndex = 0
        Me.opA2s.TabStop = True
        Me.opA2s.Text = "SI"
        Me.opA2s.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.opA3n)
        Me.Panel4.Controls.Add(Me.opA3s)
        Me.Panel4.Location = New System.Drawing.Point(387, 88)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(368, 24)
        Me.Panel4.TabIndex = 1
        '
        'opA3n
        '
        Me.opA3n.AutoSize = True
        Me.opA3n.Location = New System.Drawing.Point(130, 2)
        Me.opA3n.Name = "opA3n"
        Me.opA3n.Size = New System.Drawing.Size(41, 17)
        Me.opA3n.TabIndex = 0
        Me.opA3n.TabStop = True
        Me.opA3n.Text = "NO"
        Me.opA3n.UseVisualStyleBackColor = True
        '
        'opA3s
        '
        Me.opA3s.AutoSize = True
        Me.opA3s.Location = New System.Drawing.Point(22, 2)
        Me.opA3s.Name = "opA3s"
        Me.opA3s.Size = New System.Drawing.Size(35, 17)
        Me.opA3s.TabIndex = 0
        Me.opA3s.TabStop = True
        Me.opA3s.Text = "SI"
        Me.opA3s.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(3, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(378, 30)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "La carga de trabajo de noche es menor o igual que de día."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(3, 115)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(378, 30)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Se avisa con antelación de al menos, 15 días del turno de trabajo."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Location = New System.Drawing.Point(3, 145)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(378, 30)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "En el turno de noche se cambia de noche a tarde y de tarde a mañana"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Location = New System.Drawing.Point(3, 175)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(378, 30)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Los horarios de entrada se producen entre 6 y 7 horas, 14 a 16 horas y 22 a 24 ho" & _
            "ras."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label8, 2)
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(3, 205)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(763, 25)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "B  Condiciones ambientales"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.opA4n)
        Me.Panel5.Controls.Add(Me.opA4s)
        Me.Panel5.Location = New System.Drawing.Point(387, 118)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(368, 24)
        Me.Panel5.TabIndex = 1
        '
        'opA4n
        '
        Me.opA4n.AutoSize = True
        Me.opA4n.Location = New System.Drawing.Point(130, 2)
        Me.opA4n.Name = "opA4n"
        Me.opA4n.Size = New System.Drawing.Size(41, 17)
        Me.opA4n.TabIndex = 0
        Me.opA4n.TabStop = True
        Me.opA4n.Text = "NO"
        Me.opA4n.UseVisualStyleBackColor = True
        '
        'opA4s
        '
        Me.opA4s.AutoSize = True
        Me.opA4s.Location = New System.Drawing.Point(22, 2)
        Me.opA4s.Name = "opA4s"
        Me.opA4s.Size = New System.Drawing.Size(35, 17)
        Me.opA4s.TabIndex = 0
        Me.opA4s.TabStop = True
        Me.opA4s.Text = "SI"
        Me.opA4s.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.opA5n)
        Me.Panel6.Controls.Add(Me.opA5s)
        Me.Panel6.Location = New System.Drawing.Point(387, 148)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(368, 24)
        Me.Panel6.TabIndex = 1
        '
        'opA5n
        '
        Me.opA5n.AutoSize = True
        Me.opA5n.Location = New System.Drawing.Point(130, 2)
        Me.opA5n.Name = "opA5n"
        Me.opA5n.Size = New System.Drawing.Size(41, 17)
        Me.opA5n.TabIndex = 0
        Me.opA5n.TabStop = True
        Me.opA5n.Text = "NO"
        Me.opA5n.UseVisualStyleBackColor = True
        '
        'opA5s
        '
        Me.opA5s.AutoSize = True
        Me.opA5s.Location = New System.Drawing.Point(22, 2)
        Me.opA5s.Name = "opA5s"
        Me.opA5s.Size = New System.Drawing.Size(35, 17)
        Me.opA5s.TabIndex = 0
        Me.opA5s.TabStop = True
        Me.opA5s.Text = "SI"
        Me.opA5s.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.opA6n)
        Me.Panel7.Controls.Add(Me.opA6s)
        Me.Panel7.Location = New System.Drawing.Point(387, 178)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(368, 24)
        Me.Panel7.TabIndex = 1
        '
        'opA6n
        '
        Me.opA6n.AutoSize = True
        Me.opA6n.Location = New System.Drawing.Point(130, 2)
        Me.opA6n.Name = "opA6n"
        Me.opA6n.Size = New System.Drawing.Size(41, 17)
        Me.opA6n.TabIndex = 0
        Me.opA6n.TabStop = True
        Me.opA6n.Text = "NO"
        Me.opA6n.UseVisualStyleBackColor = True
        '
        'opA6s
        '
        Me.opA6s.AutoSize = True
        Me.opA6s.Location = New System.Drawing.Point(22, 2)
        Me.opA6s.Name = "opA6s"
        Me.opA6s.Size = New System.Drawing.Size(35, 17)
        Me.opA6s.TabIndex = 0
        Me.opA6s.TabStop = True
        Me.opA6s.Text = "SI"
        Me.opA6s.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Location = New System.Drawing.Point(3, 230)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(378, 30)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Existen molestias o interrupciones del trabajo por ruido ambiental."
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Location = New System.Drawing.Point(3, 260)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(378, 50)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "La temperatura está fuera de los siguientes rangos:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "21º a 24 ºC en periodo"& _
            " de verano." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "23 a 26ºC en periodo de invierno."
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Location = New System.Drawing.Point(3, 310)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(378, 30)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "La iluminación es insuficiente o/y se producen deslumbramientos y reflejos consta" & _
            "ntes."
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(3, 340)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(372, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "El espacio de trabajo es insuficiente para el desempeño normal de las tareas. "
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.opB1n)
        Me.Panel8.Controls.Add(Me.opB1s)
        Me.Panel8.Location = New System.Drawing.Point(387, 233)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(368, 24)
        Me.Panel8.TabIndex = 1
        '
        'opB1n
        '
        Me.opB1n.AutoSize = True
        Me.opB1n.Location = New System.Drawing.Point(130, 2)
        Me.opB1n.Name = "opB1n"
        Me.opB1n.Size = New System.Drawing.Size(41, 17)
        Me.opB1n.TabIndex = 0
        Me.opB1n.TabStop = True
        Me.opB1n.Text = "NO"
        Me.opB1n.UseVisualStyleBackColor = True
        '
        'opB1s
        '
        Me.opB1s.AutoSize = True
        Me.opB1s.Location = New System.Drawing.Point(22, 2)
        Me.opB1s.Name = "opB1s"
        Me.opB1s.Size = New System.Drawing.Size(35, 17)
        Me.opB1s.TabIndex = 0
        Me.opB1s.TabStop = True
        Me.opB1s.Text = "SI"
        Me.opB1s.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.opB2n)
        Me.Panel9.Controls.Add(Me.opB2s)
        Me.Panel9.Location = New System.Drawing.Point(387, 263)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(368, 44)
        Me.Panel9.TabIndex = 1
        '
        'opB2n
        '
        Me.opB2n.AutoSize = True
        Me.opB2n.Location = New System.Drawing.Point(130, 15)
        Me.opB2n.Name = "opB2n"
        Me.opB2n.Size = New System.Drawing.Size(41, 17)
        Me.opB2n.TabIndex = 0
        Me.opB2n.TabStop = True
        Me.opB2n.Text = "NO"
        Me.opB2n.UseVisualStyleBackColor = True
        '
        'opB2s
        '
        Me.opB2s.AutoSize = True
        Me.opB2s.Location = New System.Drawing.Point(22, 15)
        Me.opB2s.Name = "opB2s"
        Me.opB2s.Size = New System.Drawing.Size(35, 17)
        Me.opB2s.TabIndex = 0
        Me.opB2s.TabStop = True
        Me.opB2s.Text = "SI"
        Me.opB2s.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.opB3n)
        Me.Panel10.Controls.Add(Me.opB3s)
        Me.Panel10.Location = New System.Drawing.Point(387, 313)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(368, 24)
        Me.Panel10.TabIndex = 1
        '
        'opB3n
        '
        Me.opB3n.AutoSize = True
        Me.opB3n.Location = New System.Drawing.Point(130, 2)
        Me.opB3n.Name = "opB3n"
        Me.opB3n.Size = New System.Drawing.Size(41, 17)
        Me.opB3n.TabIndex = 0
        Me.opB3n.TabStop = True
        Me.opB3n.Text = "NO"
        Me.opB3n.UseVisualStyleBackColor = True
        '
        'opB3s
        '
        Me.opB3s.AutoSize = True
        Me.opB3s.Location = New System.Drawing.Point(22, 2)
        Me.opB3s.Name = "opB3s"
        Me.opB3s.Size = New System.Drawing.Size(35, 17)
        Me.opB3s.TabIndex = 0
        Me.opB3s.TabStop = True
        Me.opB3s.Text = "SI"
        Me.opB3s.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.opB4n)
        Me.Panel11.Controls.Add(Me.opB4s)
        Me.Panel11.Location = New System.Drawing.Point(387, 343)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(368, 24)
        Me.Panel11.TabIndex = 1
        '
        'opB4n
        '
        Me.opB4n.AutoSize = True
        Me.opB4n.Location = New System.Drawing.Point(130, 2)
        Me.opB4n.Name = "opB4n"
        Me.opB4n.Size = New System.Drawing.Size(41, 17)
        Me.opB4n.TabIndex = 0
        Me.opB4n.TabStop = True
        Me.opB4n.Text = "NO"
        Me.opB4n.UseVisualStyleBackColor = True
        '
        'opB4s
        '
        Me.opB4s.AutoSize = True
        Me.opB4s.Location = New System.Drawing.Point(22, 2)
        Me.opB4s.Name = "opB4s"
        Me.opB4s.Size = New System.Drawing.Size(35, 17)
        Me.opB4s.TabIndex = 0
        Me.opB4s.TabStop = True
        Me.opB4s.Text = "SI"
        Me.opB4s.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label14, 2)
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(3, 370)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(763, 25)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "C  Control y liderazgo"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel12
        '
        Me.Panel12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Panel12.Controls.Add(Me.PictureBox1)
        Me.Panel12.Controls.Add(Me.Label13)
        Me.Panel12.Location = New System.Drawing.Point(3, 3)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(781, 78)
        Me.Panel12.TabIndex = 1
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
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(621, 34)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(117, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Factores de Riesgo"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmFactores
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(784, 613)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.Panel1)
        Me.MinimumSize = New System.Drawing.Size(800, 38)
        Me.Name = "frmFactores"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Factores de riesgo"
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents opA1n As System.Windows.Forms.RadioButton
    Friend WithEvents opA1s As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents opA2n As System.Windows.Forms.RadioButton
    Friend WithEvents opA2s As System.Windows.Forms.RadioButton
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents opA3n As System.Windows.Forms.RadioButton
    Friend WithEvents opA3s As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btAceptar As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents opA4n As System.Windows.Forms.RadioButton
    Friend WithEvents opA4s As System.Windows.Forms.RadioButton
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents opA5n As System.Windows.Forms.RadioButton
    Friend WithEvents opA5s As System.Windows.Forms.RadioButton
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents opA6n As System.Windows.Forms.RadioButton
    Friend WithEvents opA6s As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents opB1n As System.Windows.Forms.RadioButton
    Friend WithEvents opB1s As System.Windows.Forms.RadioButton
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents opB2n As System.Windows.Forms.RadioButton
    Friend WithEvents opB2s As System.Windows.Forms.RadioButton
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents opB3n As System.Windows.Forms.RadioButton
    Friend WithEvents opB3s As System.Windows.Forms.RadioButton
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents opB4n As System.Windows.Forms.RadioButton
    Friend WithEvents opB4s As System.Windows.Forms.RadioButton
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btCancelar As System.Windows.Forms.Button
End Class
