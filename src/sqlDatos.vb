''' <summary>
''' Runs SQL text on the database that My.Settings.DatosErgoConnectionString names, opening a new
''' connection for each call.
''' </summary>
Public Class sqlDatos

    Public Function sqlConsulta(ByVal sql As String, ByVal tableName As String) As DataTable
        Dim tabla As New DataTable(tableName)
        Using conexion As New OleDb.OleDbConnection(My.Settings.DatosErgoConnectionString)
            Dim adaptador As New OleDb.OleDbDataAdapter(sql, conexion)
            adaptador.Fill(tabla)
        End Using
        Return tabla
    End Function

    Public Sub Sql_EjecutaSinRes(ByVal sql As String)
        Using conexion As New OleDb.OleDbConnection(My.Settings.DatosErgoConnectionString)
            conexion.Open()
            Dim comando As New OleDb.OleDbCommand(sql, conexion)
            comando.ExecuteNonQuery()
        End Using
    End Sub

End Class
