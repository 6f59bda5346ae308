''' <summary>
''' Edits a set of yes/no answers stored for one puesto id, each answer shown as a pair of option
''' buttons whose names end in n (stored as 0) and s (stored as 1). The caller first passes the id
''' to NumeroPuesto, which either loads the stored row into the buttons or inserts a new row for
''' that id, so a row exists before any save. Aceptar then runs GuardarFactores, which reads the
''' buttons back into the shared mFactor object, recomputes the two totals and updates the row,
''' while Cancelar closes without writing.
''' </summary>
Public Class frmFactores
    Dim mNumPuesto As Integer
    Dim mFactor As New DatosFactores
    Private mAccesoDatosFactores As New AccesoDatosFactores


    ''' <summary>
    ''' Both Aceptar and Cancelar run this handler; only Aceptar saves the current answers.
    ''' </summary>
    Private Sub btAceptar_Click(sender As Object, e As EventArgs) Handles btAceptar.Click, btCancelar.Click

        If sender Is btAceptar Then GuardarFactores()

        ' Dispose follows Close so the form is released whichever of the two buttons was pressed.
        Me.Close()
        Me.Dispose()

    End Sub

    Public Sub NumeroPuesto(ByVal idPuesto As Integer)

        Dim miTablaFactor As New DataTable


        ' Kept so GuardarFactores later writes back under the same id; if NumeroPuesto is never
        ' called it stays 0.
        mNumPuesto = idPuesto

        'Compruebo que existe en BD
        miTablaFactor = mAccesoDatosFactores.SeleccionarFactoresporPuesto(idPuesto)

        'El factor ya existe. Cargar datos
        If miTablaFactor.Rows.Count > 0 Then

            ' Loads through a second query, SeleccionarFactorIdPuesto, rather than reusing the
            ' table just fetched.
            CargarFactor(mNumPuesto)
            Exit Sub
            'Añadir a BD si no existe
        Else

            ' The new row is inserted from mFactor as it stands with only the id set, and the
            ' buttons are left as the designer placed them.
            mFactor.idPuesto = mNumPuesto
            mAccesoDatosFactores.AnadirFactor(mFactor)


        End If


    End Sub

    Private Sub opA1s_CheckedChanged(sender As Object, e As EventArgs) Handles opA1s.CheckedChanged

    End Sub

    Private Sub GuardarFactores()

        mFactor.idPuesto = mNumPuesto


        ' When neither button of a pair is checked, the field keeps whatever mFactor already held,
        ' either from the loaded row or from the object's initial state.
        If opA1n.Checked = True Then
            mFactor.facA1 = 0
        ElseIf opA1s.Checked = True Then
            mFactor.facA1 = 1
        End If


        If opA2n.Checked = True Then
            mFactor.facA2 = 0
        ElseIf opA2s.Checked = True Then
            mFactor.facA2 = 1
        End If

        If opA3n.Checked = True Then
            mFactor.facA3 = 0
        ElseIf opA3s.Checked = True Then
            mFactor.facA3 = 1
        End If

        If opA4n.Checked = True Then
            mFactor.facA4 = 0
        ElseIf opA4s.Checked = True Then
            mFactor.facA4 = 1
        End If

        If opA5n.Checked = True Then
            mFactor.facA5 = 0
        ElseIf opA5s.Checked = True Then
            mFactor.facA5 = 1
        End If

        If opA6n.Checked = True Then
            mFactor.facA6 = 0
        ElseIf opA6s.Checked = True Then
            mFactor.facA6 = 1
        End If

        ' facAtot adds only facA3 to facA6; with A3=1, A4=0, A5=1 and A6=1 it is 3, whatever A1
        ' and A2 hold.
        mFactor.facAtot = mFactor.facA6 + mFactor.facA5 + mFactor.facA4 + mFactor.facA3

        If opB1n.Checked = True Then
            mFactor.facB1 = 0
        ElseIf opB1s.Checked = True Then
            mFactor.facB1 = 1
        End If

        If opB2n.Checked = True Then
            mFactor.facB2 = 0
        ElseIf opB2s.Checked = True Then
            mFactor.facB2 = 1
        End If


        If opB3n.Checked = True Then
            mFactor.facB3 = 0
        ElseIf opB3s.Checked = True Then
            mFactor.facB3 = 1
        End If

        If opB4n.Checked = True Then
            mFactor.facB4 = 0
        ElseIf opB4s.Checked = True Then
            mFactor.facB4 = 1
        End If

        ' facBtot adds all four B answers, so it ranges from 0 to 4; B1=1, B2=1, B3=0 and B4=1
        ' give 3.
        mFactor.facBtot = mFactor.facB1 + mFactor.facB2 + mFactor.facB3 + mFactor.facB4


        ' An update rather than an insert, so it relies on NumeroPuesto having created the row
        ' when none existed.
        mAccesoDatosFactores.ActualizarFactor(mFactor, mFactor.idPuesto)

    End Sub


    Private Sub CargarFactor(ByVal idPuesto As Integer)
        mFactor.AsignarDatos(mAccesoDatosFactores.SeleccionarFactorIdPuesto(idPuesto))


        ' A stored value other than 0 or 1 unchecks both buttons so no answer shows; saving
        ' afterwards then leaves that field as loaded, since GuardarFactores only writes a field
        ' when one of its buttons is checked.
        If mFactor.facA1 = 0 Then
            opA1n.Checked = True
        ElseIf mFactor.facA1 = 1 Then
            opA1s.Checked = True
        Else
            opA1n.Checked = False
            opA1s.Checked = False
        End If


        If mFactor.facA2 = 0 Then
            opA2n.Checked = True
        ElseIf mFactor.facA2 = 1 Then
            opA2s.Checked = True
        Else
            opA2n.Checked = False
            opA2s.Checked = False
        End If

        If mFactor.facA3 = 0 Then
            opA3n.Checked = True
        ElseIf mFactor.facA3 = 1 Then
            opA3s.Checked = True
        Else
            opA3n.Checked = False
            opA3s.Checked = False
        End If

        If mFactor.facA4 = 0 Then
            opA4n.Checked = True
        ElseIf mFactor.facA4 = 1 Then
            opA4s.Checked = True
        Else
            opA4n.Checked = False
            opA4s.Checked = False
        End If


        If mFactor.facA5 = 0 Then
            opA5n.Checked = True
        ElseIf mFactor.facA5 = 1 Then
            opA5s.Checked = True
        Else
            opA5n.Checked = False
            opA5s.Checked = False
        End If


        If mFactor.facA6 = 0 Then
            opA6n.Checked = True
        ElseIf mFactor.facA6 = 1 Then
            opA6s.Checked = True
        Else
            opA6n.Checked = False
            opA6s.Checked = False
        End If


        If mFactor.facB1 = 0 Then
            opB1n.Checked = True
        ElseIf mFactor.facB1 = 1 Then
            opB1s.Checked = True
        Else
            opB1n.Checked = False
            opB1s.Checked = False
        End If

        If mFactor.facB2 = 0 Then
            opB2n.Checked = True
        ElseIf mFactor.facB2 = 1 Then
            opB2s.Checked = True
        Else
            opB2n.Checked = False
            opB2s.Checked = False
        End If


        If mFactor.facB3 = 0 Then
            opB3n.Checked = True
        ElseIf mFactor.facB3 = 1 Then
            opB3s.Checked = True
        Else
            opB3n.Checked = False
            opB3s.Checked = False
        End If

        If mFactor.facB4 = 0 Then
            opB4n.Checked = True
        ElseIf mFactor.facB4 = 1 Then
            opB4s.Checked = True
        Else
            opB4n.Checked = False
            opB4s.Checked = False
        End If


    End Sub

End Class
