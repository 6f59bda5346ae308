''' <summary>
''' Checks the main window as it first opens: its size, its image lists and the sample chart. It
''' also checks that building the test base has already copied the seed database under the new
''' profile folder, and that the company marked as chosen is shown again after a restart. That
''' restart is imitated by disposing the window and reloading the settings.
''' </summary>
Public Class PruebasArranque
    Inherits Prueba

    <Fact>
    Public Sub LaVentanaPrincipalAbreConSusRecursosYLaGraficaDeMuestra()
        Dim ventana As Entrada = AbrirEntrada()

        Assert.Equal(Screen.PrimaryScreen.WorkingArea.Width, ventana.Width)
        Assert.Equal(16, ventana.ImageList1.Images.Count)
        Assert.Equal(2, ventana.ImageListIco.Images.Count)
        Dim puntos = ventana.Chart1.Series(0).Points
        Assert.Equal({"Fac 1", "Fac 2", "Fac 3", "Fac 4", "Fac 5"}, puntos.Select(Function(p) p.AxisLabel))
        ' The sample chart is expected to come with five fixed points, each coloured by its value:
        ' 1 green, 2 yellow, 3 orange and 4 red.
        Assert.Equal({1.0, 2.0, 1.0, 4.0, 3.0}, puntos.Select(Function(p) p.YValues(0)))
        Assert.Equal({Color.Green, Color.Yellow, Color.Green, Color.Red, Color.Orange}, puntos.Select(Function(p) p.Color))
    End Sub

    <Fact>
    Public Sub ElPrimerArranqueCopiaLaBaseYElSiguienteMuestraLaMismaEmpresa()
        Dim copia As String = Path.Combine(Carpeta, "Belvivo/datos/DatosBelvivoPsico..mdb")
        Assert.True(File.Exists(copia))
        Assert.Contains(copia, AlroVik.My.MySettings.Default.DatosErgoConnectionStringUsuario)

        ' A second company is made so that the window cannot pick Segunda simply because it is the
        ' only company; it has to follow the selected mark.
        CrearEmpresa("Primera")
        Dim segunda As Integer = CrearEmpresa("Segunda")
        Dim puesto As Integer = CrearPuesto(segunda, "Soldador")
        Call New AccesoDatosFactores().AnadirFactor(New DatosFactores With {.idPuesto = puesto, .facAtot = 2, .facBtot = 3})
        Call New DatosEmpresa().MarcarEmpresaSeleccionada(segunda)

        Dim ventana As Entrada = AbrirEntrada()
        Assert.Equal("Segunda", ventana.cbEmpresas.Text)
        Assert.Equal("Soldador", ventana.grdPuestos.Item(1, 0).Value)
        Assert.Equal(1, ventana.grdFactores.RowCount)
        ' Columns 2 and 4 of the factors grid are expected to show facAtot and facBtot of the
        ' puesto's only factor row.
        Assert.Equal(2, ventana.grdFactores.Item(2, 0).Value)
        Assert.Equal(3, ventana.grdFactores.Item(4, 0).Value)

        ventana.Dispose()
        AlroVik.My.MySettings.Default.Reload()
        Assert.Equal("Segunda", AbrirEntrada().cbEmpresas.Text)
    End Sub
End Class
