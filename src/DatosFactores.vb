''' <summary>
''' Carries one Factores row: the row and puesto ids plus twelve integer factor values, grouped as
''' A1–A6 with an A total and B1–B4 with a B total. AsignarDatos loads it from a DataRow, such as
''' the one SeleccionarFactorIdPuesto returns, and AnadirFactor and ActualizarFactor write its
''' properties back. Those commands never write idFactor; they only read it when loading. The totals
''' are stored values that nothing here computes from their parts.
''' </summary>
Public Class DatosFactores


    Private _idFactor As Integer
    Public Property idFactor() As Integer
        Get
            Return _idFactor
        End Get
        Set(ByVal Value As Integer)
            _idFactor = Value
        End Set
    End Property

    Private _idPuesto As Integer
    Public Property idPuesto() As Integer
        Get
            Return _idPuesto
        End Get
        Set(ByVal Value As Integer)
            _idPuesto = Value
        End Set
    End Property

    ''' <summary>
    ''' facA1 to facA3 start at -1 while the other factors start at 0, so an object that was never
    ''' loaded, or was loaded from a row with NULL in those columns, keeps -1 there, and
    ''' AnadirFactor writes it as '-1'.
    ''' </summary>
    Private _facA1 As Integer = -1
    Public Property facA1() As Integer
        Get
            Return _facA1
        End Get
        Set(ByVal Value As Integer)
            _facA1 = Value
        End Set
    End Property

    Private _facA2 As Integer = -1
    Public Property facA2() As Integer
        Get
            Return _facA2
        End Get
        Set(ByVal Value As Integer)
            _facA2 = Value
        End Set
    End Property

    Private _facA3 As Integer = -1
    Public Property facA3() As Integer
        Get
            Return _facA3
        End Get
        Set(ByVal Value As Integer)
            _facA3 = Value
        End Set
    End Property

    Private _facA4 As Integer
    Public Property facA4() As Integer
        Get
            Return _facA4
        End Get
        Set(ByVal Value As Integer)
            _facA4 = Value
        End Set
    End Property

    Private _facA5 As Integer
    Public Property facA5() As Integer
        Get
            Return _facA5
        End Get
        Set(ByVal Value As Integer)
            _facA5 = Value
        End Set
    End Property

    Private _facA6 As Integer
    Public Property facA6() As Integer
        Get
            Return _facA6
        End Get
        Set(ByVal Value As Integer)
            _facA6 = Value
        End Set
    End Property

    ''' <summary>
    ''' Nothing in this class adds facA1 to facA6, so facAtot holds only what was set or loaded.
    ''' </summary>
    Private _facAtot As Integer
    Public Property facAtot() As Integer
        Get
            Return _facAtot
        End Get
        Set(ByVal Value As Integer)
            _facAtot = Value
        End Set
    End Property

    Private _facB1 As Integer
    Public Property facB1() As Integer
        Get
            Return _facB1
        End Get
        Set(ByVal Value As Integer)
            _facB1 = Value
        End Set
    End Property

    Private _facB2 As Integer
    Public Property facB2() As Integer
        Get
            Return _facB2
        End Get
        Set(ByVal Value As Integer)
            _facB2 = Value
        End Set
    End Property

    Private _facB3 As Integer
    Public Property facB3() As Integer
        Get
            Return _facB3
        End Get
        Set(ByVal Value As Integer)
            _facB3 = Value
        End Set
    End Property

    Private _facB4 As Integer
    Public Property facB4() As Integer
        Get
            Return _facB4
        End Get
        Set(ByVal Value As Integer)
            _facB4 = Value
        End Set
    End Property

    Private _facBtot As Integer
    Public Property facBtot() As Integer
        Get
            Return _facBtot
        End Get
        Set(ByVal Value As Integer)
            _facBtot = Value
        End Set
    End Property

    ''' <summary>
    ''' Does nothing for a Nothing row; otherwise every named column must exist in the row's table
    ''' or the indexer throws.
    ''' </summary>
    Public Sub AsignarDatos(ByVal fila As DataRow)
        If (Not fila Is Nothing) Then

            ' idFactor has no DBNull check, so a null id makes CInt throw before any other field
            ' is set.
            _idFactor = CInt(fila("idFactor"))

            ' DBNull columns are skipped and keep their current value, -1 for facA1 to facA3 and 0
            ' for the rest on a fresh object; for example, a row with facA2 and facB2 both NULL
            ' leaves facA2 = -1 and facB2 = 0.
            If (Not IsDBNull(fila("idPuesto"))) Then
                _idPuesto = CInt(fila("idPuesto"))
            End If

            If (Not IsDBNull(fila("facA1"))) Then
                _facA1 = CInt(fila("facA1"))
            End If

            If (Not IsDBNull(fila("facA2"))) Then
                _facA2 = CInt(fila("facA2"))
            End If

            If (Not IsDBNull(fila("facA3"))) Then
                _facA3 = CInt(fila("facA3"))
            End If


            If (Not IsDBNull(fila("facA4"))) Then
                _facA4 = CInt(fila("facA4"))
            End If

            If (Not IsDBNull(fila("facA5"))) Then
                _facA5 = CInt(fila("facA5"))
            End If

            If (Not IsDBNull(fila("facA6"))) Then
                _facA6 = CInt(fila("facA6"))
            End If

            If (Not IsDBNull(fila("facAtot"))) Then
                _facAtot = CInt(fila("facAtot"))
            End If

            If (Not IsDBNull(fila("facB1"))) Then
                _facB1 = CInt(fila("facB1"))
            End If

            If (Not IsDBNull(fila("facB2"))) Then
                _facB2 = CInt(fila("facB2"))
            End If

            If (Not IsDBNull(fila("facB3"))) Then
                _facB3 = CInt(fila("facB3"))
            End If

            If (Not IsDBNull(fila("facB4"))) Then
                _facB4 = CInt(fila("facB4"))
            End If


            If (Not IsDBNull(fila("facBtot"))) Then
                _facBtot = CInt(fila("facBtot"))
            End If

        End If
    End Sub

End Class
