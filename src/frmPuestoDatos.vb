''' <summary>
''' Edits one job-position record in a dialog that both creates and updates. For a new record the
''' caller calls NumeroEmpresa first to set the owning company. For an existing one the caller calls
''' ModificarPuesto, which switches the form to update mode and fills the controls from the shared
''' Puesto object. On accept, the controls are copied back into that same Puesto and passed to
''' AccesoDatosPuestos for an insert or an update, and then the form closes; cancel closes without
''' saving.
''' </summary>
Public Class frmPuestoDatos

    ''' <summary>
    ''' Shared between loading and saving: in update mode it still carries the values read by
    ''' AsignarDatos, so only the fields copied from the controls are overwritten.
    ''' </summary>
    Dim Puesto As New DatosPuestos
    Private AccesoDatosPuestos As New AccesoDatosPuestos

    Dim mNumEmpresa As Integer
    ''' <summary>
    ''' Chooses the branch in btAceptar_Click; only ModificarPuesto sets it, so the form adds a new
    ''' record unless that method was called.
    ''' </summary>
    Dim mModificar As Boolean = False
    Dim mNumIdPuesto As Decimal


    Private Sub PuestoDatos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AplicarIdioma()

        ' Puts the cursor in the name field, the one value that saving requires.
        txtNomPuesto.Select()

    End Sub


    Private Sub btAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAceptar.Click
        ' A blank worker count becomes "0", so it passes the numeric check below and is saved as
        ' zero.
        If txtTrabajadores.Text = "" Then
            txtTrabajadores.Text = "0"
        End If

        ' This check must stay ahead of CInt, which throws on non-numeric text and on numbers
        ' beyond the Integer range. CInt rounds decimals to even, so "2.5" is saved as 2.
        If Not IsNumeric(txtTrabajadores.Text) OrElse Math.Abs(CDbl(txtTrabajadores.Text)) > Integer.MaxValue Then
            MessageBox.Show("El nombre del puesto no puede estar vacio  ", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtTrabajadores.Focus()
            Exit Sub
        End If


        ' Only an empty name or exactly one space counts as blank; a name of two spaces passes.
        If txtNomPuesto.Text = "" Or txtNomPuesto.Text = " " Then
            MessageBox.Show("El nombre del puesto no puede estar vacio  ", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtNomPuesto.Focus()

        Else

            If mModificar Then
                Puesto.Puesto = txtNomPuesto.Text
                Puesto.Area = txtArea.Text
                Puesto.Observaciones = txtObservaciones.Text
                Puesto.FechaInforme = FechaInformeDateTimePicker.Value
                Puesto.FechaRev = FechaRevDateTimePicker.Value

                Puesto.Nomautor = txtNomautor.Text
                Puesto.Empreautor = txtEmpreautor.Text
                Puesto.Formautor = txtFormautor.Text
                Puesto.tareas = txtTareas.Text
                Puesto.trabajadores = CInt(txtTrabajadores.Text)

                ' Updates by the id that AsignarDatos stored in Puesto.
                AccesoDatosPuestos.ActualizarPuesto(Puesto, Puesto.idPuesto)

            Else
                ' mNumEmpresa stays 0 unless NumeroEmpresa ran before accept.
                Puesto.idEmpresa = mNumEmpresa
                Puesto.Puesto = txtNomPuesto.Text
                Puesto.Area = txtArea.Text
                Puesto.Observaciones = txtObservaciones.Text
                Puesto.FechaInforme = FechaInformeDateTimePicker.Value
                Puesto.FechaRev = FechaRevDateTimePicker.Value

                Puesto.Nomautor = txtNomautor.Text
                Puesto.Empreautor = txtEmpreautor.Text
                Puesto.Formautor = txtFormautor.Text
                Puesto.tareas = txtTareas.Text
                Puesto.trabajadores = CInt(txtTrabajadores.Text)


                AccesoDatosPuestos.AnadirPuesto(Puesto)

            End If
            ' Reached only after the save call returns; failed validation above exits first and
            ' leaves the form open for correction.
            Me.Close()
        End If
    End Sub

    Public Sub ModificarPuesto(ByVal idPuesto As Decimal)
        mModificar = True
        mNumIdPuesto = idPuesto
        Dim dato As DataRow

        dato = AccesoDatosPuestos.SeleccionarPuesto(mNumIdPuesto)

        Puesto.AsignarDatos(dato)

        txtNomPuesto.Text = Puesto.Puesto
        txtArea.Text = Puesto.Area

        If Not IsDBNull(Puesto.Observaciones) Then
            txtObservaciones.Text = Puesto.Observaciones
        End If

        If Not IsDBNull(Puesto.FechaInforme) Then
            FechaInformeDateTimePicker.Value = Puesto.FechaInforme
        End If

        If Not IsDBNull(Puesto.tareas) Then
            txtTareas.Text = Puesto.tareas
        End If
        If Not IsDBNull(Puesto.trabajadores) Then
            txtTrabajadores.Text = Puesto.trabajadores.ToString
        End If

        ' Assigned without the DBNull guard used for the other optional fields.
        FechaRevDateTimePicker.Value = Puesto.FechaRev

        If Not IsDBNull(Puesto.Nomautor) Then
            txtNomautor.Text = Puesto.Nomautor
        End If

        If Not IsDBNull(Puesto.Empreautor) Then
            txtEmpreautor.Text = Puesto.Empreautor
        End If

        If Not IsDBNull(Puesto.Formautor) Then
            txtFormautor.Text = Puesto.Formautor
        End If
    End Sub

    Public Sub NumeroEmpresa(ByVal numEmpresa As Integer)
        mNumEmpresa = numEmpresa
    End Sub

    Private Sub btCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancelar.Click
        Me.Close()
    End Sub

    Private Sub AplicarIdioma()

    End Sub

End Class
