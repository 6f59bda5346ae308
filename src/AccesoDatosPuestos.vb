''' <summary>
''' Serves the Puesto, Empresa, Factores and Revisiones tables, with each method building a SQL
''' string and passing it to this object's own sqlDatos instance. Selects go through sqlConsulta,
''' which returns a DataTable, and inserts, updates and deletes go through Sql_EjecutaSinRes. Text
''' fields of DatosPuestos and DatosEmpresaR pass through Escapar before being placed between single
''' quotes, while integer ids are concatenated directly. Several selects append a caller-built SQL
''' fragment to their WHERE clause. Selecting an empresa is split across two calls:
''' MarcarEmpresaSeleccionada writes the Seleccionada flag and ObtenerEmpresaSeleccionada reads it
''' back.
''' </summary>
Public Class AccesoDatosPuestos

    Private datos As sqlDatos

    Public Sub New()
        datos = New sqlDatos
    End Sub

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a '...' SQL literal, e.g. l'area
    ''' becomes l''area.
    ''' </summary>
    Private Function Escapar(valor As String) As String
        Return Replace(valor, "'", "''")
    End Function

    Public Function ObtenerDatos() As DataTable
        Dim tabla As DataTable
        Dim consulta As String = "SELECT * from Puesto"
        tabla = datos.sqlConsulta(consulta, "Puesto")

        Return tabla
    End Function


    Public Function SeleccionarPuesto(idPuesto As Integer) As DataRow
        Dim Puesto As DataRow
        Dim result As DataTable
        Dim consulta As String
        consulta = "SELECT * from Puesto WHERE idPuesto = " + CStr(idPuesto)
        result = datos.sqlConsulta(consulta, "PuestoDatos")
        ' Puesto is assigned only when a row exists; otherwise it keeps its default of Nothing,
        ' and that is what the caller receives.
        If (result.Rows.Count > 0) Then
            Puesto = result.Rows(0)
        Else

        End If
        Return Puesto
    End Function

    Public Function SeleccionarPuestosPorEmpresa(idEmpresa As Integer) As DataTable

        Dim result As DataTable
        Dim consulta As String
        consulta = "SELECT * from Puesto WHERE idEmpresa = " + CStr(idEmpresa)
        result = datos.sqlConsulta(consulta, "PuestoDatos")
        Return result
    End Function

    Public Function SeleccionarPuestosPorSubEmpresa(idSubEmpresas As Integer) As DataTable

        Dim result As DataTable
        Dim consulta As String
        consulta = "SELECT * from Puesto WHERE idSubEmpresas = " + CStr(idSubEmpresas)
        result = datos.sqlConsulta(consulta, "PuestoDatos")
        Return result
    End Function

    Public Function SeleccionarPuestosPorCentroFisico(idCentroFisico As Integer) As DataTable

        Dim result As DataTable
        Dim consulta As String
        consulta = "SELECT * from Puesto WHERE idCentroFisico = " + CStr(idCentroFisico)
        result = datos.sqlConsulta(consulta, "PuestoDatos")
        Return result
    End Function

    Public Function SeleccionarPuestosPorUnidadFuncional(idUnidadFuncional As Integer) As DataTable

        Dim result As DataTable
        Dim consulta As String
        consulta = "SELECT * from Puesto WHERE idUnidadFuncional = " + CStr(idUnidadFuncional)
        result = datos.sqlConsulta(consulta, "PuestoDatos")
        Return result
    End Function

    Public Function SeleccionarPuestosPorSubEmpresaPuesto(idSubEmpresas As Integer, idPuesto As String) As DataTable

        Dim result As DataTable
        Dim consulta As String
        ' idPuesto is appended right after the number with no separator, so it must begin with a
        ' space and a connector: idSubEmpresas = 3 and idPuesto = " AND idPuesto = 7" give "WHERE
        ' idSubEmpresas = 3 AND idPuesto = 7", and an empty string keeps only the idSubEmpresas
        ' filter.
        consulta = "SELECT * from Puesto WHERE idSubEmpresas = " + CStr(idSubEmpresas) + idPuesto
        result = datos.sqlConsulta(consulta, "PuestoDatos")
        Return result
    End Function

    Public Function SeleccionarPuestosPorEmpresaPuesto(idEmpresa As Integer, idPuesto As String) As DataTable

        Dim result As DataTable
        Dim consulta As String
        ' Same fragment rule as SeleccionarPuestosPorSubEmpresaPuesto: the string is glued
        ' directly onto the idEmpresa number.
        consulta = "SELECT * from Puesto WHERE idEmpresa = " + CStr(idEmpresa) + idPuesto
        result = datos.sqlConsulta(consulta, "PuestoDatos")
        Return result
    End Function

    Public Function SeleccionarPuestosPuestoMultiple(idPuesto As String) As DataTable

        Dim result As DataTable
        Dim consulta As String
        ' The argument is the whole WHERE condition, e.g. "idPuesto = 2 OR idPuesto = 5", so it
        ' must not be empty.
        consulta = "SELECT * from Puesto WHERE " + idPuesto
        result = datos.sqlConsulta(consulta, "PuestoDatos")
        Return result
    End Function


    Public Function SeleccionarPuestosPorUnidadFuncionalPuesto(idUnidadFuncional As Integer, idPuesto As String) As DataTable

        Dim result As DataTable
        Dim consulta As String
        ' The fragment is appended to the idUnidadFuncional number exactly as in the other selects
        ' that take a Puesto fragment.
        consulta = "SELECT * from Puesto WHERE idUnidadFuncional = " + CStr(idUnidadFuncional) + idPuesto
        result = datos.sqlConsulta(consulta, "PuestoDatos")
        Return result
    End Function

    Public Function AnadirPuesto(puesto As DatosPuestos) As Boolean
        Dim resultado As Boolean = True

        Dim Ins_Str As String
        Ins_Str = "INSERT INTO Puesto ( idEmpresa, idFactor, Empresa, Puesto, Area, Trabajador, Nomautor, Empreautor, FechaInforme, FechaRev, Formautor, Observaciones, trabajadores, rutaFoto, rutaVideo, tareas ) VALUES "
        ' Text properties pass through Escapar, while the ids, trabajadores and both dates are
        ' concatenated as they are, so their string form is what the database receives.
        Ins_Str = Ins_Str & "('" & puesto.idEmpresa & "', '" & puesto.idFactor & "', '" & Escapar(puesto.Empresa) & "', '" & Escapar(puesto.Puesto) & "', '" & Escapar(puesto.Area) & "', '" & Escapar(puesto.Trabajador) & "', '" & Escapar(puesto.Nomautor) & "', '" & Escapar(puesto.Empreautor) & "', '" & puesto.FechaInforme & "', '" & puesto.FechaRev & "', '" & Escapar(puesto.Formautor) & "', '" & Escapar(puesto.Observaciones) & "', '" & puesto.trabajadores & "', '" & Escapar(puesto.rutaFoto) & "', '" & Escapar(puesto.rutaVideo) & "', '" & Escapar(puesto.tareas) & "' )"
        datos.Sql_EjecutaSinRes(Ins_Str)

        Return resultado
    End Function
    Public Function AnadirEmpresaSiNoExiste(empresa As DatosEmpresaR) As Integer

        Dim Ins_Str As String
        Dim tabla As DataTable
        Dim consulta As String
        ' Existence is decided by Observaciones alone, not by nomEmpresa, so two empresas with
        ' different names but equal Observaciones count as the same one.
        consulta = "SELECT * from Empresa WHERE Observaciones = '" & Escapar(empresa.Observaciones) & "' "
        tabla = datos.sqlConsulta(consulta, "MedidasDatos")

        If tabla.Rows.Count = 0 Then
            Ins_Str = "INSERT INTO Empresa ( nomEmpresa, Observaciones ) VALUES "
            Ins_Str = Ins_Str & "('" & Escapar(empresa.nomEmpresa) & "', '" & Escapar(empresa.Observaciones) & "' )"
            datos.Sql_EjecutaSinRes(Ins_Str)

            ' 0 signals that a new row was just inserted; the new idEmpresa is not read back, so a
            ' caller that needs it must query again.
            Return 0
        Else
            ' When several rows share the Observaciones, the first row returned supplies the id.
            Return CInt(tabla.Rows(0)("idEmpresa"))
        End If

    End Function

    Public Function ObtenerUltimoPuesto() As Integer
        Dim UltimoPuesto As Integer

        Dim result As DataTable
        Dim consulta As String
        ' Puesto must hold at least one row, because Rows(0) is read without a count check and an
        ' empty result makes it throw.
        consulta = "SELECT * from Puesto WHERE idPuesto = (SELECT MAX(idPuesto) FROM Puesto)"
        result = datos.sqlConsulta(consulta, "EmpresaDatos")
        UltimoPuesto = CInt(result.Rows(0)("idPuesto"))
        Return UltimoPuesto

    End Function

    Public Function BorrarPuesto(puesto As DatosPuestos) As Boolean
        ' resultado is never assigned, so the method returns False, the Boolean default, in every
        ' path.
        Dim resultado As Boolean
        Dim Bor_Str As String

        Bor_Str = "DELETE FROM Puesto "
        Bor_Str = Bor_Str & "WHERE idPuesto = " & puesto.idPuesto
        datos.Sql_EjecutaSinRes(Bor_Str)

        ' Revision links are removed whether this puesto is the original (idPuesto) or the
        ' revision (idPuestoRevision); Factores rows are left in place, unlike in
        ' BorrarPuestoIdPuesto.
        Bor_Str = "DELETE FROM Revisiones "
        Bor_Str = Bor_Str & "WHERE idPuesto = " & puesto.idPuesto & " OR idPuestoRevision = " & puesto.idPuesto
        datos.Sql_EjecutaSinRes(Bor_Str)

        Return resultado
    End Function

    Public Function BorrarPuestoIdPuesto(idPuesto As Integer) As Boolean
        Dim resultado As Boolean
        Dim Bor_Str As String

        Bor_Str = "DELETE FROM Puesto "
        Bor_Str = Bor_Str & "WHERE idPuesto = " & idPuesto
        datos.Sql_EjecutaSinRes(Bor_Str)

        ' Factores rows for the puesto are deleted here, but Revisiones rows are not, unlike in
        ' BorrarPuesto; resultado is again never assigned, so the method returns False.
        Bor_Str = "DELETE FROM Factores "
        Bor_Str = Bor_Str & "WHERE idPuesto = " & idPuesto
        datos.Sql_EjecutaSinRes(Bor_Str)


        Return resultado
    End Function

    Public Function BorrarEmpresaId(idEmpresa As Integer) As Boolean
        ' Returns False in every path; only the Empresa row is deleted, and Puesto rows carrying
        ' this idEmpresa remain.
        Dim resultado As Boolean
        Dim Bor_Str As String

        Bor_Str = "DELETE FROM Empresa "
        Bor_Str = Bor_Str & "WHERE idEmpresa = " & idEmpresa
        datos.Sql_EjecutaSinRes(Bor_Str)

        Return resultado
    End Function

    Public Function ActualizarPuesto(puesto As DatosPuestos, idPuesto As Integer) As Boolean
        Dim resultado As Boolean = True

        Dim Act_Str As String
        ' Every listed column is rewritten from puesto, including ones the caller did not change,
        ' and the WHERE uses the parameter rather than puesto.idPuesto.
        Act_Str = "UPDATE Puesto SET idEmpresa = '" & puesto.idEmpresa & "', idFactor = '" & puesto.idFactor & "', Empresa = '" & Escapar(puesto.Empresa) & "', Puesto = '" & Escapar(puesto.Puesto) & "', Area = '" & Escapar(puesto.Area) & "', Trabajador = '" & Escapar(puesto.Trabajador) & "', Nomautor = '" & Escapar(puesto.Nomautor) & "', Empreautor = '" & Escapar(puesto.Empreautor) & "', FechaInforme = '" & puesto.FechaInforme & "', FechaRev = '" & puesto.FechaRev & "', Formautor = '" & Escapar(puesto.Formautor) & "', tareas = '" & Escapar(puesto.tareas) & "', trabajadores = '" & puesto.trabajadores & "', rutaFoto = '" & Escapar(puesto.rutaFoto) & "', rutaVideo = '" & Escapar(puesto.rutaVideo) & "', Observaciones = '" & Escapar(puesto.Observaciones) & "' "
        Act_Str = Act_Str & "WHERE idPuesto = " & idPuesto
        datos.Sql_EjecutaSinRes(Act_Str)

        Return resultado
    End Function


    Public Function ObtenerEmpresaSeleccionada() As DataRow

        Dim result As DataTable
        Dim consulta As String
        ' -1 is the value MarcarEmpresaSeleccionada writes; only the first flagged row is
        ' returned, or Nothing when none is flagged.
        consulta = "SELECT * from Empresa WHERE Seleccionada = -1"
        result = datos.sqlConsulta(consulta, "Empresa")
        If (result.Rows.Count > 0) Then
            Return result.Rows(0)
        Else
            Return Nothing
        End If
    End Function
    Public Function MarcarEmpresaSeleccionada(idEmpresa As Integer) As Boolean
        Dim resultado As Boolean
        Dim Act_Str As String

        ' Clearing every flag before setting one leaves a single selected empresa; swapping the
        ' two statements would wipe the new mark, and if no row has that idEmpresa, no empresa
        ' ends up selected.
        Act_Str = "UPDATE Empresa SET Seleccionada = 0"
        datos.Sql_EjecutaSinRes(Act_Str)

        Act_Str = "UPDATE Empresa SET Seleccionada = -1 WHERE idEmpresa = " & idEmpresa
        datos.Sql_EjecutaSinRes(Act_Str)

        Return resultado
    End Function

    'Revision Riesgos
    Public Function AnadirPuestoRevision(idPuesto As Integer, idPuestoRevision As Integer, revision As Integer) As Boolean
        ' Returns True in every path, and the three integers are written as quoted literals.
        Dim resultado As Boolean = True

        Dim Ins_Str As String
        Ins_Str = "INSERT INTO Revisiones ( idPuesto, idPuestoRevision, revision ) VALUES "
        Ins_Str = Ins_Str & "('" & idPuesto & "', '" & idPuestoRevision & "', '" & revision & "' )"
        datos.Sql_EjecutaSinRes(Ins_Str)

        Return resultado
    End Function

    Public Function SeleccionarPuestosRevisionIdPuesto(idPuesto As Integer) As DataTable

        Dim result As DataTable
        Dim consulta As String
        ' Only rows where this puesto is the original side are returned, not rows where it appears
        ' as idPuestoRevision.
        consulta = "SELECT * from Revisiones WHERE idPuesto =  " + CStr(idPuesto)
        result = datos.sqlConsulta(consulta, "PuestoDatos")
        Return result
    End Function

End Class
