''' <summary>
''' Holds one Empresa row as typed properties, each a plain get and set over a private backing
''' field. AsignarDatos fills those fields from a DataRow, such as the row
''' ObtenerEmpresaSeleccionada returns, and AnadirEmpresaSiNoExiste reads nomEmpresa and
''' Observaciones back out when inserting. The object can also be filled one property at a time.
''' </summary>
Public Class DatosEmpresaR

    Private _idEmpresa As Integer
    Public Property idEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal Value As Integer)
            _idEmpresa = Value
        End Set
    End Property

    Private _nomEmpresa As String
    Public Property nomEmpresa() As String
        Get
            Return _nomEmpresa
        End Get
        Set(ByVal Value As String)
            _nomEmpresa = Value
        End Set
    End Property

    ''' <summary>
    ''' Mirrors the Empresa column of the same name, which MarcarEmpresaSeleccionada sets to -1 or
    ''' 0.
    ''' </summary>
    Private _Seleccionada As Boolean
    Public Property Seleccionada() As Boolean
        Get
            Return _Seleccionada
        End Get
        Set(ByVal Value As Boolean)
            _Seleccionada = Value
        End Set
    End Property

    ''' <summary>
    ''' Observaciones is the only key AnadirEmpresaSiNoExiste uses to decide whether an empresa
    ''' already exists.
    ''' </summary>
    Private _Observaciones As String
    Public Property Observaciones() As String
        Get
            Return _Observaciones
        End Get
        Set(ByVal Value As String)
            _Observaciones = Value
        End Set
    End Property

    Private _Direccion As String
    Public Property Direccion() As String
        Get
            Return _Direccion
        End Get
        Set(ByVal Value As String)
            _Direccion = Value
        End Set
    End Property

    Private _Poblacion As String
    Public Property Poblacion() As String
        Get
            Return _Poblacion
        End Get
        Set(ByVal Value As String)
            _Poblacion = Value
        End Set
    End Property

    Private _Municipio As String
    Public Property Municipio() As String
        Get
            Return _Municipio
        End Get
        Set(ByVal Value As String)
            _Municipio = Value
        End Set
    End Property

    Private _Provincia As String
    Public Property Provincia() As String
        Get
            Return _Provincia
        End Get
        Set(ByVal Value As String)
            _Provincia = Value
        End Set
    End Property

    Private _Pais As String
    Public Property Pais() As String
        Get
            Return _Pais
        End Get
        Set(ByVal Value As String)
            _Pais = Value
        End Set
    End Property

    Private _Codigo_postal As String
    Public Property Codigo_postal() As String
        Get
            Return _Codigo_postal
        End Get
        Set(ByVal Value As String)
            _Codigo_postal = Value
        End Set
    End Property

    Private _Telefono As String
    Public Property Telefono() As String
        Get
            Return _Telefono
        End Get
        Set(ByVal Value As String)
            _Telefono = Value
        End Set
    End Property

    Private _Cif As String
    Public Property Cif() As String
        Get
            Return _Cif
        End Get
        Set(ByVal Value As String)
            _Cif = Value
        End Set
    End Property

    Private _email As String
    Public Property email() As String
        Get
            Return _email
        End Get
        Set(ByVal Value As String)
            _email = Value
        End Set
    End Property

    Private _ccc As String
    Public Property ccc() As String
        Get
            Return _ccc
        End Get
        Set(ByVal Value As String)
            _ccc = Value
        End Set
    End Property

    Private _cenae As String
    Public Property cenae() As String
        Get
            Return _cenae
        End Get
        Set(ByVal Value As String)
            _cenae = Value
        End Set
    End Property

    ''' <summary>
    ''' Copies the row's columns into the backing fields, and a Nothing row leaves the object
    ''' unchanged. Every listed column name must exist in the row's table or the DataRow indexer
    ''' throws, so a row from a query with fewer columns cannot be passed.
    ''' </summary>
    Public Sub AsignarDatos(ByVal fila As DataRow)
        If (Not fila Is Nothing) Then

            ' idEmpresa is read without a DBNull check, so the row must carry a non-null id or
            ' CInt throws before any other field is set.
            _idEmpresa = CInt(fila("idEmpresa"))

            ' Each DBNull column is skipped, so its field keeps its previous value (Nothing for
            ' strings on a new object) rather than being cleared. Reusing one object for several
            ' rows can therefore keep values from an earlier row.
            If (Not IsDBNull(fila("nomEmpresa"))) Then
                _nomEmpresa = CStr(fila("nomEmpresa"))
            End If

            If (Not IsDBNull(fila("Seleccionada"))) Then
                ' CBool maps any nonzero number to True, so the -1 written by
                ' MarcarEmpresaSeleccionada gives True and 0 gives False.
                _Seleccionada = CBool(fila("Seleccionada"))
            End If

            If (Not IsDBNull(fila("Observaciones"))) Then
                _Observaciones = CStr(fila("Observaciones"))
            End If

            If (Not IsDBNull(fila("Direccion"))) Then
                _Direccion = CStr(fila("Direccion"))
            End If

            If (Not IsDBNull(fila("Poblacion"))) Then
                _Poblacion = CStr(fila("Poblacion"))
            End If

            If (Not IsDBNull(fila("Municipio"))) Then
                _Municipio = CStr(fila("Municipio"))
            End If

            If (Not IsDBNull(fila("Provincia"))) Then
                _Provincia = CStr(fila("Provincia"))
            End If

            If (Not IsDBNull(fila("Pais"))) Then
                _Pais = CStr(fila("Pais"))
            End If

            If (Not IsDBNull(fila("Codigo_postal"))) Then
                _Codigo_postal = CStr(fila("Codigo_postal"))
            End If

            If (Not IsDBNull(fila("Telefono"))) Then
                _Telefono = CStr(fila("Telefono"))
            End If

            If (Not IsDBNull(fila("Cif"))) Then
                _Cif = CStr(fila("Cif"))
            End If

            If (Not IsDBNull(fila("email"))) Then
                _email = CStr(fila("email"))
            End If

            If (Not IsDBNull(fila("ccc"))) Then
                _ccc = CStr(fila("ccc"))
            End If

            If (Not IsDBNull(fila("cenae"))) Then
                _cenae = CStr(fila("cenae"))
            End If

        End If
    End Sub

End Class
