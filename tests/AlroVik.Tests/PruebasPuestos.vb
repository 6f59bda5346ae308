''' <summary>
''' Covers adding, editing and deleting a position through its data form opened from the main
''' window. Covers also rejecting a form with no name or with a worker count that isn't a valid
''' Integer. AbrirEmpresa creates and selects a company before showing the main window. Form input
''' is queued with Responder before the click that shows the form, and message boxes are answered
''' with Contestar. Results are checked both in the grid and in the stored records, including the
''' factor rows removed along with a deleted position.
''' </summary>
Public Class PruebasPuestos
    Inherits Prueba

    Private Function AbrirEmpresa() As Entrada
        Call New DatosEmpresa().MarcarEmpresaSeleccionada(CrearEmpresa("Taller"))
        Return AbrirEntrada()
    End Function

    <Fact>
    Public Sub UnPuestoSeAnadeModificaYBorraConSusFactores()
        Dim ventana As Entrada = AbrirEmpresa()
        Responder(Sub(f)
                      Dim datos As frmPuestoDatos = f
                      datos.txtNomPuesto.Text = "Soldador"
                      datos.txtArea.Text = "Nave 2"
                      datos.txtObservaciones.Text = "Turno de noche"
                      datos.FechaInformeDateTimePicker.Value = #3/14/2024#
                      datos.FechaRevDateTimePicker.Value = #9/30/2025#
                      datos.txtNomautor.Text = "Ana"
                      datos.txtEmpreautor.Text = "Prevención SL"
                      datos.txtFormautor.Text = "Técnica superior"
                      datos.txtTareas.Text = "Soldar"
                      datos.txtTrabajadores.Text = "7"
                      datos.btAceptar.PerformClick()
                  End Sub)
        ventana.btAnadirPuesto.PerformClick()

        Assert.Equal("Soldador", ventana.grdPuestos.Item(1, 0).Value)
        Dim puesto As DatosPuestos = LeerPuesto(CInt(ventana.grdPuestos.Item(0, 0).Value))
        Assert.Equal({"Nave 2", "Turno de noche", "Ana", "Prevención SL", "Técnica superior", "Soldar"},
                     {puesto.Area, puesto.Observaciones, puesto.Nomautor, puesto.Empreautor, puesto.Formautor, puesto.tareas})
        ' Stored dates are compared on their Date part, so any time of day is ignored.
        Assert.Equal(#3/14/2024#, puesto.FechaInforme.Date)
        Assert.Equal(#9/30/2025#, puesto.FechaRev.Date)
        Assert.Equal(7, puesto.trabajadores)

        Dim cargado As String = Nothing
        Responder(Sub(f)
                      Dim datos As frmPuestoDatos = f
                      ' Three fields are joined with "|" so one assertion proves the edit form was
                      ' filled from the saved position. The date becomes text the same way on both
                      ' sides, so the check does not depend on culture.
                      cargado = datos.txtArea.Text & "|" & datos.txtTareas.Text & "|" & datos.FechaRevDateTimePicker.Value.Date
                      datos.txtNomPuesto.Text = "Soldadora"
                      datos.btAceptar.PerformClick()
                  End Sub)
        ventana.btModificarPuesto.PerformClick()
        Assert.Equal("Nave 2|Soldar|" & #9/30/2025#, cargado)
        Assert.Equal("Soldadora", LeerPuesto(puesto.idPuesto).Puesto)
        Assert.Equal("Soldadora", ventana.grdPuestos.Item(1, 0).Value)

        ' A factor row is added so the delete can be seen removing it along with the position.
        Call New AccesoDatosFactores().AnadirFactor(New DatosFactores With {.idPuesto = puesto.idPuesto})
        Contestar(DialogResult.Yes)
        ventana.btBorrarPuesto.PerformClick()
        Assert.Equal("¿Quiere borrar los datos de este puesto?", Mensajes.Single())
        ' After Yes, both the position and its factors must be gone from storage and from the
        ' grid.
        Assert.Equal(0, New AccesoDatosPuestos().ObtenerDatos().Rows.Count)
        Assert.Equal(0, New AccesoDatosFactores().ObtenerDatos().Rows.Count)
        Assert.Equal(0, ventana.grdPuestos.RowCount)
    End Sub

    <Fact>
    Public Sub UnPuestoSinNombreOConTrabajadoresQueNoSonNumeroNoSeGuarda()
        Dim ventana As Entrada = AbrirEmpresa()
        ' Each entry is a name and a worker count: an empty name, a word, and 99999999999, which
        ' is beyond the Integer limit of 2,147,483,647.
        For Each entrada As String() In {New String() {"", "3"}, New String() {"Soldador", "siete"}, New String() {"Soldador", "99999999999"}}
            Dim valores As String() = entrada
            Responder(Sub(f)
                          Dim datos As frmPuestoDatos = f
                          datos.txtNomPuesto.Text = valores(0)
                          datos.txtTrabajadores.Text = valores(1)
                          datos.btAceptar.PerformClick()
                      End Sub)
            ' OK dismisses the rejection message for this entry.
            Contestar(DialogResult.OK)
            ' A second queued handler cancels the form so the loop can go on to the next entry.
            Responder(Sub(f) DirectCast(f, frmPuestoDatos).btCancelar.PerformClick())
            ventana.btAnadirPuesto.PerformClick()
        Next

        ' One message per rejected entry, and no position is saved.
        Assert.Equal(3, Mensajes.Count)
        Assert.Equal(0, New AccesoDatosPuestos().ObtenerDatos().Rows.Count)
    End Sub
End Class
