''' <summary>
''' Checks what the main window shows when a position is selected in its grid: the factor chart, and
''' the photo with its tooltip. Also checks loading a photo from a chosen file, deleting it, and
''' rejecting a file that isn't an image. AbrirConPuestos builds a selected company with one
''' position per photo path, each given saved factor totals, then opens the window. File choices and
''' confirmations are answered in advance with ElegirArchivo and Contestar.
''' </summary>
Public Class PruebasPuestoSeleccionado
    Inherits Prueba

    Private mEmpresa As Integer

    Private Function CrearFoto(ByVal nombre As String) As String
        Dim ruta As String = Path.Combine(Carpeta, nombre)
        Using imagen As New Bitmap(8, 8)
            imagen.Save(ruta)
        End Using
        Return ruta
    End Function

    ''' <summary>
    ''' Each position is named "Puesto " plus its photo path and gets an A total of 3 and a B total
    ''' of 1, so the chart has data.
    ''' </summary>
    Private Function AbrirConPuestos(ByVal ParamArray rutasFoto As String()) As Entrada
        mEmpresa = CrearEmpresa("Taller")
        Call New DatosEmpresa().MarcarEmpresaSeleccionada(mEmpresa)
        For Each ruta As String In rutasFoto
            Dim puesto As Integer = CrearPuesto(mEmpresa, "Puesto " & ruta, ruta)
            Call New AccesoDatosFactores().AnadirFactor(New DatosFactores With {.idPuesto = puesto, .facAtot = 3, .facBtot = 1})
        Next
        Return AbrirEntrada()
    End Function

    Private Shared Sub Seleccionar(ByVal ventana As Entrada, ByVal fila As Integer)
        ' Making a cell of the row current is what selects that position.
        ventana.grdPuestos.CurrentCell = ventana.grdPuestos.Item(1, fila)
    End Sub

    <Fact>
    Public Sub AlSeleccionarUnPuestoSeVenSusTotalesYSuFoto()
        Dim foto As String = CrearFoto("puesto.bmp")
        Dim perdida As String = Path.Combine(Carpeta, "perdida.bmp")
        ' Row 0 has a real photo file; row 1 has a path with no file behind it.
        Dim ventana As Entrada = AbrirConPuestos(foto, perdida)

        Seleccionar(ventana, 1)
        ' A missing file leaves the background empty, puts another image in Image, and shows the
        ' missing path as the tooltip.
        Assert.NotNull(ventana.picFoto.Image)
        Assert.Null(ventana.picFoto.BackgroundImage)
        Assert.Equal(perdida, ventana.ToolTip1.GetToolTip(ventana.picFoto))

        Seleccionar(ventana, 0)
        ' The expected chart points begin with the saved totals, 3 and 1.
        Assert.Equal({3.0, 1.0, 1.0, 4.0, 3.0}, ventana.Chart1.Series(0).Points.Select(Function(p) p.YValues(0)))
        Assert.NotNull(ventana.picFoto.BackgroundImage)
        Assert.Null(ventana.picFoto.Image)
        Assert.True(ventana.btBorrarFoto.Enabled)
    End Sub

    <Fact>
    Public Sub LaFotoDelPuestoSeCargaDeUnArchivoYSeBorra()
        ' The first position has no photo, and its name is just "Puesto " because its path is
        ' empty.
        Dim ventana As Entrada = AbrirConPuestos("", Path.Combine(Carpeta, "otra.bmp"))
        Dim idPuesto As Integer = CInt(ventana.grdPuestos.Item(0, 0).Value)
        Dim foto As String = CrearFoto("nueva.bmp")

        ElegirArchivo(foto)
        ventana.btCargarFoto.PerformClick()
        Assert.NotNull(ventana.picFoto.BackgroundImage)
        Assert.Equal(foto, LeerPuesto(idPuesto).rutaFoto)
        ' Loading a photo must change only the stored path, not the name.
        Assert.Equal("Puesto ", LeerPuesto(idPuesto).Puesto)

        ' Yes answers the confirmation raised by the delete button.
        Contestar(DialogResult.Yes)
        ventana.btBorrarFoto.PerformClick()
        Assert.Null(ventana.picFoto.BackgroundImage)
        Assert.Equal("", LeerPuesto(idPuesto).rutaFoto)
        ' Selecting the row again reads from storage, so the cleared path must have been saved.
        Seleccionar(ventana, 0)
        Assert.Null(ventana.picFoto.BackgroundImage)
    End Sub

    <Fact>
    Public Sub UnArchivoQueNoEsImagenSeRechaza()
        Dim ventana As Entrada = AbrirConPuestos("")
        Dim texto As String = Path.Combine(Carpeta, "notas.jpg")
        File.WriteAllText(texto, "no es una imagen")

        ElegirArchivo(texto)
        ' OK dismisses the rejection message, which must be the only one, and no path is stored.
        Contestar(DialogResult.OK)
        ventana.btCargarFoto.PerformClick()
        Assert.Equal("El archivo seleccionado no es válido como imagen", Mensajes.Single())
        Assert.Equal("", LeerPuesto(CInt(ventana.grdPuestos.Item(0, 0).Value)).rutaFoto)
    End Sub
End Class
