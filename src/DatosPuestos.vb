''' <summary>
''' Holds one job-position record read from a data row: identifiers for the company, position and
''' factor, descriptive text, report and revision dates, a worker count and paths to a photo and a
''' video. Each property only reads or writes its backing field, so values set through properties
''' and values loaded by AsignarDatos share the same storage. AsignarDatos copies a DataRow into the
''' fields, and a later property read returns whatever the last load or set left there.
''' </summary>
Public Class DatosPuestos
    Private _idEmpresa As Integer
    Private _idPuesto As Integer
    Private _idFactor As Integer

    Private _Empresa As String
    Private _Puesto As String
    Private _Area As String
    Private _Trabajador As String
    Private _Nomautor As String
    Private _Empreautor As String
    ''' <summary>
    ''' Stays at the Date default of 1 January of year 1 until a non-null report date is loaded or
    ''' set; _FechaRev behaves the same way.
    ''' </summary>
    Private _FechaInforme As Date
    Private _FechaRev As Date
    Private _Formautor As String
    Private _Observaciones As String
    Private _trabajadores As Integer
    Private _tareas As String
    Private _rutaFoto As String
    Private _rutaVideo As String

    Property idPuesto() As Integer
        Get
            Return _idPuesto
        End Get
        Set(value As Integer)
            _idPuesto = value
        End Set
    End Property

    Property idEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(value As Integer)
            _idEmpresa = value
        End Set
    End Property

    Property idFactor() As Integer
        Get
            Return _idFactor
        End Get
        Set(value As Integer)
            _idFactor = value
        End Set
    End Property

    Property Empresa() As String
        Get
            Return _Empresa
        End Get
        Set(value As String)
            _Empresa = value
        End Set
    End Property

    Property Puesto() As String
        Get
            Return _Puesto
        End Get
        Set(value As String)
            _Puesto = value
        End Set
    End Property

    Property Area() As String
        Get
            Return _Area
        End Get
        Set(value As String)
            _Area = value
        End Set
    End Property

    Property Trabajador() As String
        Get
            Return _Trabajador
        End Get
        Set(value As String)
            _Trabajador = value
        End Set
    End Property

    Property Nomautor() As String
        Get
            Return _Nomautor
        End Get
        Set(value As String)
            _Nomautor = value
        End Set
    End Property

    Property Empreautor() As String
        Get
            Return _Empreautor
        End Get
        Set(value As String)
            _Empreautor = value
        End Set
    End Property

    Property FechaInforme() As Date
        Get
            Return _FechaInforme
        End Get
        Set(value As Date)
            _FechaInforme = value
        End Set
    End Property

    Property FechaRev() As Date
        Get
            Return _FechaRev
        End Get
        Set(value As Date)
            _FechaRev = value
        End Set
    End Property

    Property Formautor() As String
        Get
            Return _Formautor
        End Get
        Set(value As String)
            _Formautor = value
        End Set
    End Property

    Property Observaciones() As String
        Get
            Return _Observaciones
        End Get
        Set(value As String)
            _Observaciones = value
        End Set
    End Property

    Property trabajadores() As Integer
        Get
            Return _trabajadores
        End Get
        Set(value As Integer)
            _trabajadores = value
        End Set
    End Property

    Property tareas() As String
        Get
            Return _tareas
        End Get
        Set(value As String)
            _tareas = value
        End Set
    End Property

    Property rutaFoto() As String
        Get
            Return _rutaFoto
        End Get
        Set(value As String)
            _rutaFoto = value
        End Set
    End Property

    Property rutaVideo() As String
        Get
            Return _rutaVideo
        End Get
        Set(value As String)
            _rutaVideo = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the named columns of fila into the backing fields, converting each Object value
    ''' implicitly to the field's type. A column name missing from the row's table makes the indexer
    ''' throw, and a value that cannot convert fails its assignment. A Nothing row leaves the object
    ''' untouched.
    ''' </summary>
    Sub AsignarDatos(ByVal fila As DataRow)
        If fila IsNot Nothing Then
            ' idEmpresa is read without a DBNull check, so a null in that column fails the Integer
            ' conversion instead of being skipped, unlike the columns after it.
            _idEmpresa = fila("idEmpresa")
            ' Each null column from here on is skipped, so its field keeps what it held before.
            ' For example, loading a row whose Area is null into an object that already has an
            ' Area keeps the old Area rather than clearing it.
            If Not IsDBNull(fila("idPuesto")) Then _idPuesto = fila("idPuesto")
            If Not IsDBNull(fila("idFactor")) Then _idFactor = fila("idFactor")
            If Not IsDBNull(fila("Empresa")) Then _Empresa = fila("Empresa")
            If Not IsDBNull(fila("Puesto")) Then _Puesto = fila("Puesto")
            If Not IsDBNull(fila("Area")) Then _Area = fila("Area")

            If Not IsDBNull(fila("Trabajador")) Then _Trabajador = fila("Trabajador")
            If Not IsDBNull(fila("Nomautor")) Then _Nomautor = fila("Nomautor")
            If Not IsDBNull(fila("Empreautor")) Then _Empreautor = fila("Empreautor")
            If Not IsDBNull(fila("FechaInforme")) Then _FechaInforme = fila("FechaInforme")
            If Not IsDBNull(fila("FechaRev")) Then _FechaRev = fila("FechaRev")
            If Not IsDBNull(fila("Formautor")) Then _Formautor = fila("Formautor")
            If Not IsDBNull(fila("Observaciones")) Then _Observaciones = fila("Observaciones")
            ' trabajadores is the numeric count, separate from the Trabajador string read above;
            ' their names differ only by the plural ending and letter case.
            If Not IsDBNull(fila("trabajadores")) Then _trabajadores = fila("trabajadores")
            If Not IsDBNull(fila("tareas")) Then _tareas = fila("tareas")
            If Not IsDBNull(fila("rutaFoto")) Then _rutaFoto = fila("rutaFoto")
            If Not IsDBNull(fila("rutaVideo")) Then _rutaVideo = fila("rutaVideo")

        End If
    End Sub
End Class
