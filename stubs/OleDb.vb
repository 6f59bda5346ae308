' Stand-in for the OLE DB Jet provider, which Mono does not have: the file that Data Source names
' is an SQLite database, and the work is handed on to Mono.Data.Sqlite. Only the members that
' sqlDatos and My.Settings call are here.
Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Friend ReadOnly Conexion As New Global.Mono.Data.Sqlite.SqliteConnection()

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Property ConnectionString() As String
            Get
                Return Conexion.ConnectionString
            End Get
            Set(ByVal value As String)
                Conexion.ConnectionString = value
            End Set
        End Property

        ''' <summary>The file that the connection string's Data Source names.</summary>
        Public ReadOnly Property DataSource() As String
            Get
                Dim partes As New Common.DbConnectionStringBuilder()
                partes.ConnectionString = ConnectionString
                Return CStr(partes("Data Source"))
            End Get
        End Property

        Public Sub Open()
            Conexion.Open()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Conexion.Dispose()
        End Sub
    End Class

    Public Class OleDbCommand
        Private ReadOnly Comando As Global.Mono.Data.Sqlite.SqliteCommand

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            Comando = New Global.Mono.Data.Sqlite.SqliteCommand(cmdText, connection.Conexion)
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Return Comando.ExecuteNonQuery()
        End Function
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly Adaptador As Global.Mono.Data.Sqlite.SqliteDataAdapter

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            Adaptador = New Global.Mono.Data.Sqlite.SqliteDataAdapter(selectCommandText, selectConnection.Conexion)
        End Sub

        ''' <summary>
        ''' SQLite gives its integers as Long; they are handed on as Integer, as Jet gives its
        ''' Long Integer and AutoNumber columns.
        ''' </summary>
        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Dim leida As New DataTable
            Adaptador.Fill(leida)
            For Each columna As DataColumn In leida.Columns
                dataTable.Columns.Add(columna.ColumnName, If(columna.DataType Is GetType(Long), GetType(Integer), columna.DataType))
            Next
            For Each fila As DataRow In leida.Rows
                dataTable.Rows.Add(fila.ItemArray)
            Next
            Return leida.Rows.Count
        End Function
    End Class

End Namespace
