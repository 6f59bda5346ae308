''' <summary>
''' Reads and writes the Empresa table, plus one lookup on Puesto, by building SQL text and passing
''' it to the single sqlDatos instance created in the constructor. Queries go through sqlConsulta
''' and return a DataTable or one of its rows, while inserts, updates and deletes go through
''' Sql_EjecutaSinRes. Text values are passed through EscaparTexto before concatenation, and numeric
''' ids are appended directly. The Seleccionada column marks the current company: -1 means selected
''' and 0 means not selected.
''' </summary>
Public Class DatosEmpresa

    Private datos As sqlDatos

    Public Sub New()
        datos = New sqlDatos()
    End Sub

    Public Function ObtenerDatos() As DataTable
        Dim Select_sql As String
        Dim dt As DataTable

        Select_sql = "SELECT * from Empresa"
        dt = datos.sqlConsulta(Select_sql, "Empresa")

        Return dt
    End Function

    Public Function SeleccionarEmpresa(idEmpresa As Integer) As DataRow
        Dim Select_sql As String
        Dim dt As DataTable

        ' The id must exist, because with no matching row Rows(0) throws rather than returning
        ' Nothing.
        Select_sql = "SELECT * from Empresa WHERE idEmpresa = " & idEmpresa
        dt = datos.sqlConsulta(Select_sql, "EmpresaDatos")

        Return dt.Rows(0)
    End Function

    Public Function AnadirEmpresa(empresa As DatosEmpresaR) As Boolean
        Dim rst As Boolean = True
        Dim sqlInsert As String

        ' New rows start with Seleccionada '0', so adding a company never changes the current
        ' selection. The result is True without checking what the insert did.
        sqlInsert = "INSERT INTO Empresa ( nomEmpresa, Seleccionada, Observaciones ) VALUES "
        sqlInsert = sqlInsert & "('" & EscaparTexto(empresa.nomEmpresa) & "', '0', '" & EscaparTexto(empresa.Observaciones) & "' )"

        datos.Sql_EjecutaSinRes(sqlInsert)

        Return rst

    End Function
    Public Function AnadirEmpresaSiNoExiste(empresa As DatosEmpresaR) As Integer
        Dim sqlInsert As String
        Dim Select_sql As String
        Dim dt As DataTable

        ' Observaciones is the matching key here, not the name, so any row with the same
        ' Observaciones counts as already existing.
        Select_sql = "SELECT * from Empresa WHERE Observaciones = '" & EscaparTexto(empresa.Observaciones) & "' "
        dt = datos.sqlConsulta(Select_sql, "MedidasDatos")

        ' Returns 0 after inserting and otherwise the idEmpresa of the first match, so a caller
        ' reads 0 as a new row written. This insert leaves out Seleccionada, so that column takes
        ' its database default.
        If dt.Rows.Count = 0 Then
            sqlInsert = "INSERT INTO Empresa ( nomEmpresa, Observaciones ) VALUES "
            sqlInsert = sqlInsert & "('" & EscaparTexto(empresa.nomEmpresa) & "', '" & EscaparTexto(empresa.Observaciones) & "' )"

            datos.Sql_EjecutaSinRes(sqlInsert)

            AnadirEmpresaSiNoExiste = 0
        Else
            AnadirEmpresaSiNoExiste = CInt(dt.Rows(0).Item("idEmpresa"))
        End If

    End Function

    Public Function ObtenerUltimoPuesto() As Integer
        Dim Select_sql As String
        Dim dt As DataTable

        ' The subquery picks the largest idPuesto. An empty Puesto table yields no row, and
        ' Rows(0) then throws.
        Select_sql = "SELECT * from Puesto WHERE idPuesto = (SELECT MAX(idPuesto) FROM Puesto)"
        dt = datos.sqlConsulta(Select_sql, "EmpresaDatos")

        Return CInt(dt.Rows(0).Item("idPuesto"))
    End Function

    Public Function BorrarEmpresa(empresa As DatosEmpresaR) As Boolean
        Dim rst As Boolean
        Dim sqlDelete As String
        sqlDelete = "DELETE FROM Empresa "
        sqlDelete = sqlDelete & "WHERE idEmpresa = " & empresa.idEmpresa
        datos.Sql_EjecutaSinRes(sqlDelete)
        Return rst
    End Function

    ''' <summary>
    ''' Runs the same delete as BorrarEmpresa, keyed by a bare id instead of a record.
    ''' </summary>
    Public Function BorrarEmpresaId(idEmpresa As Integer) As Boolean
        Dim rst As Boolean
        Dim sqlDelete As String
        sqlDelete = "DELETE FROM Empresa "
        sqlDelete = sqlDelete & "WHERE idEmpresa = " & idEmpresa
        datos.Sql_EjecutaSinRes(sqlDelete)
        Return rst
    End Function

    Public Function ActualizarEmpresa(empresa As DatosEmpresaR, idEmpresa As Integer) As Boolean
        Dim rst As Boolean = True
        Dim sqlUpdate As String
        ' Overwrites every listed column with the record's values, and the target row comes from
        ' the separate idEmpresa argument, not from empresa.idEmpresa.
        sqlUpdate = "UPDATE Empresa SET nomEmpresa = '" & EscaparTexto(empresa.nomEmpresa) & "', Direccion = '" & EscaparTexto(empresa.Direccion) & "', Poblacion = '" & EscaparTexto(empresa.Poblacion) & "', Provincia = '" & EscaparTexto(empresa.Provincia) & "', Municipio = '" & EscaparTexto(empresa.Municipio) & "', Pais = '" & EscaparTexto(empresa.Pais) & "', Codigo_postal = '" & EscaparTexto(empresa.Codigo_postal) & "', Telefono = '" & EscaparTexto(empresa.Telefono) & "', Cif = '" & EscaparTexto(empresa.Cif) & "', email = '" & EscaparTexto(empresa.email) & "', ccc = '" & EscaparTexto(empresa.ccc) & "', cenae = '" & EscaparTexto(empresa.cenae) & "', Observaciones = '" & EscaparTexto(empresa.Observaciones) & "' "
        sqlUpdate = sqlUpdate & "WHERE idEmpresa = " & idEmpresa
        datos.Sql_EjecutaSinRes(sqlUpdate)
        Return rst
    End Function

    Public Function ObtenerEmpresaSeleccionada() As DataRow
        Dim Select_sql As String
        Dim dt As DataTable

        ' Returns the first flagged row, or Nothing when no company is flagged.
        Select_sql = "SELECT * from Empresa WHERE Seleccionada = -1"
        dt = datos.sqlConsulta(Select_sql, "Empresa")

        If dt.Rows.Count > 0 Then
            Return dt.Rows(0)
        Else
            Return Nothing
        End If
    End Function

    Public Function MarcarEmpresaSeleccionada(idEmpresa As Integer) As Boolean
        Dim rst As Boolean
        Dim sqlSeleccionada As String
        ' All flags are cleared before one is set, so at most the chosen id stays marked.
        ' Reversing the two statements would wipe the new selection as well.
        sqlSeleccionada = "UPDATE Empresa SET Seleccionada = 0"
        datos.Sql_EjecutaSinRes(sqlSeleccionada)
        sqlSeleccionada = "UPDATE Empresa SET Seleccionada = -1 WHERE idEmpresa = " & idEmpresa
        datos.Sql_EjecutaSinRes(sqlSeleccionada)
        Return rst
    End Function

    ''' <summary>
    ''' Doubles each single quote so it appears as a literal quote inside the SQL string, for
    ''' example a'b becomes a''b.
    ''' </summary>
    Private Shared Function EscaparTexto(valor As String) As String
        Return Replace(valor, "'", "''")
    End Function
End Class
