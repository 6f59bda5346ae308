''' <summary>
''' Reads and writes rows of the Factores table through a sqlDatos instance created with each
''' object, building every SQL statement by string concatenation. Insert and update take a
''' DatosFactores whose idPuesto and twelve factor values are written as quoted literals, while the
''' selects filter by idPuesto. sqlConsulta returns a DataTable for selects, and Sql_EjecutaSinRes
''' runs commands that return no result set.
''' </summary>
Public Class AccesoDatosFactores

    Private datos As sqlDatos

    Public Sub New()
        datos = New sqlDatos
    End Sub

    Public Function ObtenerDatos() As DataTable
        Dim tabla As DataTable
        Dim consulta As String = "SELECT * from Factores"
        tabla = datos.sqlConsulta(consulta, "Factor")

        Return tabla
    End Function

    Public Function AnadirFactor(factor As DatosFactores) As Boolean
        ' resultado starts True and is never changed, so the method returns True whatever the
        ' insert does.
        Dim resultado As Boolean = True

        Dim Ins_Str As String
        Ins_Str = "INSERT INTO Factores ( idPuesto, facA1, facA2, facA3, facA4, facA5, facA6, facAtot, facB1, facB2, facB3, facB4, facBtot ) VALUES "
        Ins_Str = Ins_Str & "('" & factor.idPuesto & "', '" & factor.facA1 & "', '" & factor.facA2 & "', '" & factor.facA3 & "', '" & factor.facA4 & "', '" & factor.facA5 & "', '" & factor.facA6 & "', '" & factor.facAtot & "', '" & factor.facB1 & "', '" & factor.facB2 & "', '" & factor.facB3 & "', '" & factor.facB4 & "', '" & factor.facBtot & "' )"
        datos.Sql_EjecutaSinRes(Ins_Str)

        Return resultado
    End Function

    Public Function ActualizarFactor(factor As DatosFactores, idPuesto As Integer) As Boolean
        Dim resultado As Boolean = True

        Dim Act_Str As String
        ' idPuesto is set from factor.idPuesto but matched against the parameter, so
        ' factor.idPuesto = 9 with idPuesto = 4 moves the rows for 4 over to 9.
        Act_Str = "UPDATE Factores SET idPuesto = '" & factor.idPuesto & "', facA1 = '" & factor.facA1 & "', facA2 = '" & factor.facA2 & "', facA3 = '" & factor.facA3 & "', facA4 = '" & factor.facA4 & "', facA5 = '" & factor.facA5 & "', facA6 = '" & factor.facA6 & "', facAtot = '" & factor.facAtot & "', facB1 = '" & factor.facB1 & "', facB2 = '" & factor.facB2 & "', facB3 = '" & factor.facB3 & "', facB4 = '" & factor.facB4 & "', facBtot = '" & factor.facBtot & "' "
        Act_Str = Act_Str & "WHERE idPuesto = " & idPuesto
        datos.Sql_EjecutaSinRes(Act_Str)

        Return resultado
    End Function


    Public Function SeleccionarFactoresporPuesto(idPuesto As Integer) As DataTable

        Dim result As DataTable
        Dim consulta As String
        consulta = "SELECT * from Factores WHERE idPuesto = " + CStr(idPuesto)
        result = datos.sqlConsulta(consulta, "PuestoDatos")
        Return result
    End Function

    Public Function SeleccionarFactorIdPuesto(idPuesto As Integer) As DataRow

        Dim result As DataTable
        Dim consulta As String
        consulta = "SELECT * from Factores WHERE idPuesto = " + CStr(idPuesto)
        result = datos.sqlConsulta(consulta, "PuestoDatos")
        ' Only the first matching row is returned, and Nothing when no Factores row has that
        ' idPuesto, so callers must check before reading columns.
        If (result.Rows.Count > 0) Then
            Return result.Rows(0)
        Else
            Return Nothing
        End If
    End Function

End Class
