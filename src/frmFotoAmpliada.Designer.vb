<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFotoAmpliada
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
        Me.picFoto = New System.Windows.Forms.PictureBox()
        Me.btCerrar = New System.Windows.Forms.Button()
        Me.btBorrarFoto = New System.Windows.Forms.Button()
        CType(Me.picFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picFoto
        '
        Me.picFoto.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picFoto.Location = New System.Drawing.Point(12, 12)
        Me.picFoto.Name = "picFoto"
        Me.picFoto.Size = New System.Drawing.Size(479, 372)
        Me.picFoto.TabIndex = 0
        Me.picFoto.TabStop = False
        '
        'btCerrar
        '
        Me.btCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btCerrar.Image = My.Resources.Resources.icoCancelar_30
        Me.btCerrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btCerrar.Location = New System.Drawing.Point(384, 388)
        Me.btCerrar.Name = "btCerrar"
        Me.btCerrar.Size = New System.Drawing.Size(107, 33)
        Me.btCerrar.TabIndex = 1
        Me.btCerrar.Text = "Cerrar"
        Me.btCerrar.UseVisualStyleBackColor = True
        '
        'btBorrarFoto
        '
        Me.btBorrarFoto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btBorrarFoto.Image = My.Resources.Resources.icoFotoBorrar_25
        Me.btBorrarFoto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btBorrarFoto.Location = New System.Drawing.Point(12, 388)
        Me.btBorrarFoto.Name = "btBorrarFoto"
        Me.btBorrarFoto.Size = New System.Drawing.Size(113, 33)
        Me.btBorrarFoto.TabIndex = 1
        Me.btBorrarFoto.Text = "Borra Foto"
        Me.btBorrarFoto.UseVisualStyleBackColor = True
        '
        'frmFotoAmpliada
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(504, 457)
        Me.ControlBox = False
        Me.Controls.Add(Me.btBorrarFoto)
        Me.Controls.Add(Me.btCerrar)
        Me.Controls.Add(Me.picFoto)
        Me.MinimumSize = New System.Drawing.Size(520, 473)
        Me.Name = "frmFotoAmpliada"
        Me.Text = "Foto Ampliada"
        CType(Me.picFoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picFoto As System.Windows.Forms.PictureBox
    Friend WithEvents btCerrar As System.Windows.Forms.Button
    Friend WithEvents btBorrarFoto As System.Windows.Forms.Button
End Class
