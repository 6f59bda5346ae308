''' <summary>
''' Exercises the factor questionnaire through the main window. Answers are ticked on the
''' questionnaire and saved, then read back from the data layer and from the totals and colour icons
''' in the factors grid. Each form is driven by a handler queued with Responder before the click
''' that shows it. The questionnaire is opened once to add answers, once from the grid to edit them,
''' and once more to check that Cancel keeps nothing. A separate test checks how a total maps to its
''' colour band.
''' </summary>
Public Class PruebasFactores
    Inherits Prueba

    ''' <summary>
    ''' Compares icons by the single pixel at (8, 8) of the cell bitmap, not by the whole image.
    ''' </summary>
    Private Shared Function Icono(ByVal imagen As Object) As Color
        Return DirectCast(imagen, Bitmap).GetPixel(8, 8)
    End Function

    <Fact>
    Public Sub LasRespuestasSeGuardanConSusTotalesEIconos()
        Dim empresa As Integer = CrearEmpresa("Taller")
        Call New DatosEmpresa().MarcarEmpresaSeleccionada(empresa)
        Dim idPuesto As Integer = CrearPuesto(empresa, "Soldador")
        Dim ventana As Entrada = AbrirEntrada()

        ' Ticks six A answers, with A3 and A5 on their "n" option, and all four B answers on "s".
        Responder(Sub(f)
                      Dim cuestionario As frmFactores = f
                      For Each opcion As RadioButton In {cuestionario.opA1s, cuestionario.opA2s, cuestionario.opA3n, cuestionario.opA4s, cuestionario.opA5n, cuestionario.opA6s,
                                                         cuestionario.opB1s, cuestionario.opB2s, cuestionario.opB3s, cuestionario.opB4s}
                          opcion.Checked = True
                      Next
                      cuestionario.btAceptar.PerformClick()
                  End Sub)
        ventana.btAnadirFactores.PerformClick()

        Dim factor As New DatosFactores
        factor.AsignarDatos(New AccesoDatosFactores().SeleccionarFactorIdPuesto(idPuesto))
        ' "s" answers are stored as 1 and "n" answers as 0, so the four B answers give a B total
        ' of 4.
        Assert.Equal({1, 1, 0, 1, 0, 1, 2, 1, 1, 1, 1, 4},
                     {factor.facA1, factor.facA2, factor.facA3, factor.facA4, factor.facA5, factor.facA6, factor.facAtot, factor.facB1, factor.facB2, factor.facB3, factor.facB4, factor.facBtot})
        Assert.Equal(2, ventana.grdFactores.Item(2, 0).Value)
        ' An A total of 2 falls in the third band (yellow), and a B total of 4 falls in the last
        ' band (red).
        Assert.Equal(Color.Yellow.ToArgb(), Icono(ventana.grdFactores.Item(3, 0).Value).ToArgb())
        Assert.Equal(4, ventana.grdFactores.Item(4, 0).Value)
        Assert.Equal(Color.Red.ToArgb(), Icono(ventana.grdFactores.Item(5, 0).Value).ToArgb())

        Dim cargada As Boolean
        ' Reopening must load the saved answers, so opA3n arrives checked. Switching B4 to "n"
        ' lowers the B total from 4 to 3.
        Responder(Sub(f)
                      Dim cuestionario As frmFactores = f
                      cargada = cuestionario.opA3n.Checked
                      cuestionario.opB4n.Checked = True
                      cuestionario.btAceptar.PerformClick()
                  End Sub)
        ' OnCellContentClick is protected, so it is invoked by reflection to act as a click on
        ' column 10 of row 0, after that cell is made current.
        ventana.grdFactores.CurrentCell = ventana.grdFactores.Item(10, 0)
        GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ventana.grdFactores, {New DataGridViewCellEventArgs(10, 0)})
        Assert.True(cargada)
        ' Still one factor row: editing updates the saved answers and adds no new row.
        Assert.Equal(1, New AccesoDatosFactores().ObtenerDatos().Rows.Count)
        Assert.Equal(3, ventana.grdFactores.Item(4, 0).Value)

        Responder(Sub(f)
                      Dim cuestionario As frmFactores = f
                      cuestionario.opB3n.Checked = True
                      cuestionario.btCancelar.PerformClick()
                  End Sub)
        ' A change followed by Cancel must leave the B total at 3.
        ventana.btAnadirFactores.PerformClick()
        Assert.Equal(3, ventana.grdFactores.Item(4, 0).Value)
    End Sub

    <Fact>
    Public Sub CadaTotalTomaElIconoDeSuTramo()
        Dim ventana As Entrada = AbrirEntrada()
        Dim colores As Color() = {Color.Blue, Color.Green, Color.Yellow, Color.Orange, Color.Red}
        ' Each pair holds a total and the index of its expected colour. Bands are one unit wide
        ' from 0 up to but not including 5, so 0.99 is blue and 1.0 is green.
        For Each caso In {Tuple.Create(0.0, 0), Tuple.Create(0.99, 0), Tuple.Create(1.0, 1), Tuple.Create(2.5, 2), Tuple.Create(3.0, 3), Tuple.Create(4.99, 4)}
            Assert.Equal(colores(caso.Item2).ToArgb(), Icono(ventana.ColorFondoFactor(caso.Item1)).ToArgb())
        Next
        ' Totals below 0, or of 5 and above, get no icon.
        Assert.Null(ventana.ColorFondoFactor(-0.5))
        Assert.Null(ventana.ColorFondoFactor(5))
    End Sub
End Class
