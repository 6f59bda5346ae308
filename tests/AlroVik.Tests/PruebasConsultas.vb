''' <summary>
''' Reads back a revision link between two puestos, and the puestos found by subcompany, physical
''' centre and functional unit, after those three ids are written straight into the database.
''' </summary>
Public Class PruebasConsultas
    Inherits Prueba

    <Fact>
    Public Sub LasRevisionesYLosPuestosPorSubempresaCentroYUnidadSeLeen()
        Dim puestos As New AccesoDatosPuestos
        Dim empresa As Integer = CrearEmpresa("Taller")
        Dim revisado As Integer = CrearPuesto(empresa, "Soldador")
        Dim revision As Integer = CrearPuesto(empresa, "Soldador 2025")
        puestos.AnadirPuestoRevision(revisado, revision, 2)

        Dim leida As New DatosRevisiones
        leida.AsignarDatos(puestos.SeleccionarPuestosRevisionIdPuesto(revisado).Rows.Cast(Of DataRow)().Single())
        Assert.Equal({revisado, revision, 2}, {leida.idPuesto, leida.idPuestoRevision, leida.revision})
        ' The link is found only from the revised puesto; asking with the revision's own id gives
        ' no rows.
        Assert.Equal(0, puestos.SeleccionarPuestosRevisionIdPuesto(revision).Rows.Count)

        ' The three ids are set through SQLite directly, so each query is checked against a single
        ' known row, the revision, which must be the only match.
        Using conexion As New Mono.Data.Sqlite.SqliteConnection(AlroVik.My.MySettings.Default.DatosErgoConnectionString)
            conexion.Open()
            Dim orden As New Mono.Data.Sqlite.SqliteCommand("UPDATE Puesto SET idSubEmpresas = 4, idCentroFisico = 5, idUnidadFuncional = 6 WHERE idPuesto = @idPuesto", conexion)
            orden.Parameters.AddWithValue("@idPuesto", revision)
            orden.ExecuteNonQuery()
        End Using
        For Each tabla As DataTable In {puestos.SeleccionarPuestosPorSubEmpresa(4), puestos.SeleccionarPuestosPorCentroFisico(5), puestos.SeleccionarPuestosPorUnidadFuncional(6)}
            Assert.Equal(revision, tabla.Rows.Cast(Of DataRow)().Single()("idPuesto"))
        Next
    End Sub
End Class
