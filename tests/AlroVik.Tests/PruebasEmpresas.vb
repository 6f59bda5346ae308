''' <summary>
''' Drives the company buttons of the main window through its modal data form and message box, then
''' checks both the table and what the window shows.
''' </summary>
Public Class PruebasEmpresas
    Inherits Prueba

    Private Function Empresas() As DataTable
        Return New DatosEmpresa().ObtenerDatos()
    End Function

    <Fact>
    Public Sub UnaEmpresaSeAnadeModificaCambiaYBorra()
        Dim otra As Integer = CrearEmpresa("Otra")
        CrearPuesto(otra, "Carretillero")
        Dim ventana As Entrada = AbrirEntrada()

        ' The answer is queued before the click because the click opens the form modally and does
        ' not return until the form is closed.
        Responder(Sub(f)
                      Dim datos As frmDatosEmpresa = f
                      ' The apostrophe in the name checks that the name reaches the database and
                      ' comes back unchanged; the filter below doubles it, as DataTable.Select
                      ' needs.
                      datos.txtNomEmpresa.Text = "O'Brien"
                      datos.txtObservaciones.Text = "Taller"
                      datos.btAnadir.PerformClick()
                  End Sub)
        ventana.btAnadirEmpresa.PerformClick()
        Dim nueva As DataRow = Empresas().Select("nomEmpresa = 'O''Brien'").Single()
        Assert.Equal("Taller", nueva("Observaciones"))
        Assert.Equal("O'Brien", ventana.cbEmpresas.Text)
        Assert.Equal(0, ventana.grdPuestos.RowCount)

        Dim cargadas As String = Nothing
        Responder(Sub(f)
                      Dim datos As frmDatosEmpresa = f
                      cargadas = datos.txtObservaciones.Text
                      datos.txtCiudad.Text = "Lugo"
                      datos.btAceptar.PerformClick()
                  End Sub)
        ventana.btModificarEmpresa.PerformClick()
        Assert.Equal("Taller", cargadas)
        Assert.Equal("Lugo", Empresas().Select("nomEmpresa = 'O''Brien'").Single()("Poblacion"))

        ventana.cbEmpresas.SelectedValue = otra
        ' Changing the combo box alone marks the company as chosen, stored as -1, and loads its
        ' puestos into the grid.
        Assert.Equal(-1, Empresas().Select("idEmpresa = " & otra).Single()("Seleccionada"))
        Assert.Equal("Carretillero", ventana.grdPuestos.Item(1, 0).Value)

        Contestar(DialogResult.Yes)
        ventana.btBorrarEmpresa.PerformClick()
        Assert.Equal("¿Quiere eliminar la empresa Otra?", Mensajes.Single())
        Assert.Empty(Empresas().Select("idEmpresa = " & otra))
        Assert.Equal("O'Brien", ventana.cbEmpresas.Text)
    End Sub

    <Fact>
    Public Sub UnaEmpresaSinNombreNoSeGuarda()
        Dim ventana As Entrada = AbrirEntrada()
        ' Three answers are used in order. Add on the empty form brings up the message box, which
        ' gets OK. Control then returns to the same data form, which is a window other than the
        ' message box last answered, so it gets Cancel.
        Responder(Sub(f) DirectCast(f, frmDatosEmpresa).btAnadir.PerformClick())
        Contestar(DialogResult.OK)
        Responder(Sub(f) DirectCast(f, frmDatosEmpresa).btCancelar.PerformClick())
        ventana.btAnadirEmpresa.PerformClick()

        Assert.Equal("El nombre de la empresa no puede estar vacio", Mensajes.Single())
        ' Nothing is saved after the warning and the cancel, so the company table stays empty.
        Assert.Equal(0, Empresas().Rows.Count)
    End Sub
End Class
