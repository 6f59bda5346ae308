''' <summary>
''' AccesosFotos turns calls into SQL text for the Fotos table and hands that text to a sqlDatos
''' helper. Reads go through sqlConsulta, which returns a DataTable, and writes go through
''' Sql_EjecutaSinRes. DatosFotos holds the values of one Fotos row and is filled from the DataRow
''' that SeleccionarFoto returns. The same DatosFotos object is then passed back to AnadirFoto,
''' AnadirFotoYultimoRegistro, BorrarFoto or ActualizarFoto.
''' </summary>
Public Class clsFotos

End Class

Public Class AccesosFotos
    ''' <summary>
    ''' A single helper instance serves every query and command made through this object.
    ''' </summary>
    Private datos As New sqlDatos

    Public Function ObtenerDatos() As DataTable 'devuelve todos los datos de las fotos
        Dim tableName As String = "Fotos"
        Dim strSql = "SELECT * from Fotos"

        Return datos.sqlConsulta(strSql, tableName)
    End Function

    Public Function SeleccionarFoto(ByVal idFoto As Integer) As DataRow 'seleccionamos una foto con un id en concreto
        Dim strSql As String
        Dim tablename As String = "FotoDatos"
        ' The id is appended as a bare number, so 7 gives "SELECT * from Fotos WHERE idFotos = 7".
        strSql = "SELECT * from Fotos WHERE idFotos = " & idFoto

        Dim m_dataTable As DataTable
        m_dataTable = datos.sqlConsulta(strSql, tablename)




        ' Only the first matching row is returned, and when no row matches, indexing Rows(0)
        ' throws.
        Return m_dataTable.Rows(0)
    End Function

    Public Function SeleccionarFotosTarea(ByVal idTarea As Integer, ByVal numMetodo As Integer) As DataTable 'seleccionamos las fotos de una tarea y un método
        Dim strSql As String
        Dim tablename As String = "FotoDatos"
        ' Both filters must hold, so task 3 and method 2 give "WHERE idTarea = 3 AND numMetodo =
        ' 2".
        strSql = "SELECT * from Fotos WHERE idTarea = " & idTarea & " AND numMetodo = " & numMetodo

        Dim m_dataTable As DataTable
        m_dataTable = datos.sqlConsulta(strSql, tablename)


        Return m_dataTable
    End Function

    Public Function AnadirFoto(ByVal foto As DatosFotos) As Boolean
        Dim AnadirRegistro = True
        Dim strSqlCamposInsertados = "INSERT INTO Fotos ( idTarea, numMetodo, rutaFoto ) VALUES "
        ' The numbers are written as quoted text, and every apostrophe in the path is doubled so
        ' that the path stays inside its SQL string literal.
        strSqlCamposInsertados += "('" & foto.idTarea & "', '" & foto.numMetodo & "', '" & Replace(foto.rutaFoto, "'", "''") & "' )"

        datos.Sql_EjecutaSinRes(strSqlCamposInsertados)

        ' The flag is never changed, so True comes back whenever Sql_EjecutaSinRes returns without
        ' throwing.
        Return AnadirRegistro
    End Function

    Public Function AnadirFotoYultimoRegistro(ByVal foto As DatosFotos) As Integer
        Dim strSqlCamposInsertados = "INSERT INTO Fotos ( idTarea, numMetodo, rutaFoto ) VALUES "
        strSqlCamposInsertados += "('" & foto.idTarea & "', '" & foto.numMetodo & "', '" & Replace(foto.rutaFoto, "'", "''") & "' )"

        datos.Sql_EjecutaSinRes(strSqlCamposInsertados)

        'devuelve el ultimo registro insertado
        Dim m_dataTable As DataTable
        ' The new id is taken as the highest idFotos in the table, which is row 0 when the rows
        ' are sorted in descending order.
        m_dataTable = datos.sqlConsulta("SELECT * from Fotos ORDER BY idFotos DESC", "Fotos")

        Return CInt(m_dataTable.Rows(0)("idFotos"))
    End Function


    Public Function BorrarFoto(ByVal foto As DatosFotos) As Boolean
        Dim BorrarRegistro = True
        Dim strSqlBorrar = "DELETE FROM Fotos "
        ' Only idFoto is read from the passed object.
        strSqlBorrar += "WHERE idFotos = " & foto.idFoto

        datos.Sql_EjecutaSinRes(strSqlBorrar)

        Return BorrarRegistro
    End Function

    Public Function ActualizarFoto(ByVal foto As DatosFotos, ByVal idFoto As Integer) As Boolean
        Dim ActualizarRegistro = True
        Dim strSqlActualizar = "UPDATE Fotos SET "
        ' idTarea is left as it is, and the row is chosen by the idFoto parameter rather than by
        ' foto.idFoto.
        strSqlActualizar += "numMetodo = '" & foto.numMetodo & "', rutaFoto = '" & Replace(foto.rutaFoto, "'", "''") & "' "
        strSqlActualizar += "WHERE idFotos = " & idFoto

        datos.Sql_EjecutaSinRes(strSqlActualizar)

        Return ActualizarRegistro
    End Function


End Class

Public Class DatosFotos
    Private _idFoto As Integer
    Private _idTarea As Integer
    Private _numMetodo As Integer
    Private _rutaFoto As String


    Public Property idFoto() As Integer
        Get
            Return _idFoto
        End Get
        Set(value As Integer)
            _idFoto = value
        End Set
    End Property

    Public Property idTarea() As Integer
        Get
            Return _idTarea
        End Get
        Set(value As Integer)
            _idTarea = value
        End Set
    End Property

    Public Property numMetodo() As Integer
        Get
            Return _numMetodo
        End Get
        Set(value As Integer)
            _numMetodo = value
        End Set
    End Property


    Public Property rutaFoto() As String
        Get
            Return _rutaFoto
        End Get
        Set(value As String)
            _rutaFoto = value
        End Set
    End Property


    Public Sub AsignarDatos(ByVal fila As DataRow)
        ' A Nothing row leaves every field unchanged.
        If Not fila Is Nothing Then
            ' idFotos is converted without a DBNull check, while each of the other columns is
            ' skipped when it is DBNull, which keeps its previous value.
            _idFoto = CInt(fila.Item("idFotos"))

            If Not IsDBNull(fila("idTarea")) Then
                _idTarea = CInt(fila.Item("idTarea"))
            End If

            If Not IsDBNull(fila("numMetodo")) Then
                _numMetodo = CInt(fila.Item("numMetodo"))
            End If

            If Not IsDBNull(fila("rutaFoto")) Then
                _rutaFoto = CStr(fila.Item("rutaFoto"))
            End If
        End If
    End Sub
End Class
