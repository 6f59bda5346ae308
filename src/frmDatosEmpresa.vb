''' <summary>
''' Windows Forms dialog for adding or editing one company record, with the reads and writes going
''' through a DatosEmpresa object. The caller calls CargarEmpresa before showing the form: a number
''' of -1 blanks every field and shows the add button, and any other number loads that record into
''' the text boxes and shows the accept button instead. Either button copies the text boxes into the
''' shared Empresa object, checks that the name is not empty, saves through AnadirEmpresa or
''' ActualizarEmpresa, and closes with DialogResult OK. Cancel closes with DialogResult Cancel.
''' BorrarEmpresa deletes a record by number without using the form's fields.
''' </summary>
Public Class frmDatosEmpresa

#Region "Declaraciones"

    ''' <summary>
    ''' Key of the record being edited, set by CargarEmpresa or EmpresaInicial. The value -1 selects
    ''' add mode, and btAceptar_Click passes this value to ActualizarEmpresa as the key.
    ''' </summary>
    Private mNumEmpresa As Integer = 0
    ''' <summary>
    ''' Record shared by loading and saving: it is filled from the store in edit mode and from the
    ''' text boxes before any save.
    ''' </summary>
    Private Empresa As New DatosEmpresaR()
    Private EmpresaDt As New DataTable()

    Private mDatosEmpresa As New DatosEmpresa()

#End Region 'Declaraciones

    Private Sub frmDatosEmpresa_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        AplicarIdioma()
    End Sub

    ''' <summary>
    ''' The number chosen here decides which action button is visible, so the form behaves correctly
    ''' only if this runs before it is shown. For example, 3 loads record 3 and shows btAceptar,
    ''' while -1 clears the fields and shows btAnadir.
    ''' </summary>
    Public Sub CargarEmpresa(ByVal numEmpresa As Integer)
        mNumEmpresa = numEmpresa

        If (mNumEmpresa <> -1) Then


            EmpresaDt = mDatosEmpresa.ObtenerDatos()

            Empresa.AsignarDatos(mDatosEmpresa.SeleccionarEmpresa(mNumEmpresa))


            txtNomEmpresa.Text = Empresa.nomEmpresa
            txtObservaciones.Text = Empresa.Observaciones
            txtDireccion.Text = Empresa.Direccion
            txtCiudad.Text = Empresa.Poblacion
            txtMunicipio.Text = Empresa.Municipio
            txtProvincia.Text = Empresa.Provincia
            txtPais.Text = Empresa.Pais
            txtCodigoP.Text = Empresa.Codigo_postal
            txtTelefono.Text = Empresa.Telefono
            txtCif.Text = Empresa.Cif
            txtEmail.Text = Empresa.email
            txtCcc.Text = Empresa.ccc
            txtCenae.Text = Empresa.cenae

            btAnadir.Hide()
            btAceptar.Show()

            ' Both branches place their visible button at the same point, so the single action
            ' button always sits in one spot.
            btAceptar.Location = New System.Drawing.Point(317, 469)
        Else
            txtNomEmpresa.Text = ""
            txtObservaciones.Text = ""
            txtDireccion.Text = ""
            txtCiudad.Text = ""
            txtMunicipio.Text = ""
            txtProvincia.Text = ""
            txtPais.Text = ""
            txtCodigoP.Text = ""
            txtTelefono.Text = ""
            txtCif.Text = ""
            txtEmail.Text = ""
            txtCcc.Text = ""
            txtCenae.Text = ""

            btAnadir.Show()

            btAnadir.Location = New System.Drawing.Point(317, 469)

            btAceptar.Hide()

            ' A fresh object means a record added here carries no values left over from an earlier
            ' load.
            Empresa = New DatosEmpresaR

        End If

    End Sub

    Private Sub DesactivarBotones()
    End Sub

    ''' <summary>
    ''' Only stores the number. Unlike CargarEmpresa, it neither fills the fields nor switches the
    ''' buttons.
    ''' </summary>
    Public Sub EmpresaInicial(numEmpresa As Integer)
        mNumEmpresa = numEmpresa
    End Sub

    Private Sub AnadirEmpresa()
        ' The name is the only required field. If it is empty, a message is shown, focus returns
        ' to the name box, nothing is saved and the dialog stays open.
        If txtNomEmpresa.Text <> "" Then

            Empresa.nomEmpresa = txtNomEmpresa.Text
            Empresa.Observaciones = txtObservaciones.Text
            Empresa.Direccion = txtDireccion.Text
            Empresa.Poblacion = txtCiudad.Text
            Empresa.Municipio = txtMunicipio.Text
            Empresa.Provincia = txtProvincia.Text
            Empresa.Pais = txtPais.Text
            Empresa.Codigo_postal = txtCodigoP.Text
            Empresa.Telefono = txtTelefono.Text
            Empresa.Cif = txtCif.Text
            Empresa.email = txtEmail.Text
            Empresa.ccc = txtCcc.Text
            Empresa.cenae = txtCenae.Text

            mDatosEmpresa.AnadirEmpresa(Empresa)

            ' Setting OK tells a ShowDialog caller that a record was saved.
            DialogResult = System.Windows.Forms.DialogResult.OK

            Close()
        Else
            MessageBox.Show("El nombre de la empresa no puede estar vacio", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            txtNomEmpresa.Focus()
        End If
    End Sub

    Private Sub btAnadir_Click(sender As System.Object, e As System.EventArgs) Handles btAnadir.Click
        AnadirEmpresa()
    End Sub

    ''' <summary>
    ''' Applies the same name check as AnadirEmpresa but updates the record under mNumEmpresa, so it
    ''' depends on CargarEmpresa having stored a real record number.
    ''' </summary>
    Private Sub btAceptar_Click(sender As System.Object, e As System.EventArgs) Handles btAceptar.Click
        If txtNomEmpresa.Text = "" Then
            MessageBox.Show("El nombre de la empresa no puede estar vacio", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            txtNomEmpresa.Focus()
        Else
            Empresa.nomEmpresa = txtNomEmpresa.Text
            Empresa.Observaciones = txtObservaciones.Text
            Empresa.Direccion = txtDireccion.Text
            Empresa.Poblacion = txtCiudad.Text
            Empresa.Municipio = txtMunicipio.Text
            Empresa.Provincia = txtProvincia.Text
            Empresa.Pais = txtPais.Text
            Empresa.Codigo_postal = txtCodigoP.Text
            Empresa.Telefono = txtTelefono.Text
            Empresa.Cif = txtCif.Text
            Empresa.email = txtEmail.Text
            Empresa.ccc = txtCcc.Text
            Empresa.cenae = txtCenae.Text

            mDatosEmpresa.ActualizarEmpresa(Empresa, mNumEmpresa)
            DialogResult = System.Windows.Forms.DialogResult.OK
            Close()
        End If
    End Sub


    Private Sub btCancelar_Click(sender As System.Object, e As System.EventArgs) Handles btCancelar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Me.Close()

    End Sub

    ''' <summary>
    ''' Fetches the record by number into Empresa and passes that object to the delete, showing a
    ''' wait cursor meanwhile. It does not touch the text boxes or buttons.
    ''' </summary>
    Public Sub BorrarEmpresa(numEmpresa As Integer)
        Cursor.Current = Cursors.WaitCursor

        EmpresaDt = mDatosEmpresa.ObtenerDatos()

        Empresa.AsignarDatos(mDatosEmpresa.SeleccionarEmpresa(numEmpresa))


        mDatosEmpresa.BorrarEmpresa(Empresa)
        Cursor.Current = Cursors.Default
    End Sub

    '*******************************************************
    Private Sub AplicarIdioma()

    End Sub
    '*******************************************************

End Class
