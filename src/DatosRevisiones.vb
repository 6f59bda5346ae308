''' <summary>
''' Holds one revision record linking a position to a revision number, with properties over plain
''' fields and AsignarDatos to fill them from a DataRow.
''' </summary>
Public Class DatosRevisiones
    Private _idRevision As Integer
    Private _idPuesto As Integer
    Private _idPuestoRevision As Integer
    Private _revision As Integer

    Property idRevision() As Integer
        Get
            Return _idRevision
        End Get
        Set(value As Integer)
            _idRevision = value
        End Set
    End Property

    Property idPuesto() As Integer
        Get
            Return _idPuesto
        End Get
        Set(value As Integer)
            _idPuesto = value
        End Set
    End Property

    Property idPuestoRevision() As Integer
        Get
            Return _idPuestoRevision
        End Get
        Set(value As Integer)
            _idPuestoRevision = value
        End Set
    End Property

    Property revision() As Integer
        Get
            Return _revision
        End Get
        Set(value As Integer)
            _revision = value
        End Set
    End Property

    ''' <summary>
    ''' Loads only idPuesto, idPuestoRevision and revision. idRevision is never read from the row
    ''' and keeps its prior value, and idPuesto has no DBNull check, so a null there fails the
    ''' conversion.
    ''' </summary>
    Sub AsignarDatos(ByVal fila As DataRow)
        If fila IsNot Nothing Then
            _idPuesto = fila("idPuesto")
            If Not IsDBNull(fila("idPuestoRevision")) Then _idPuestoRevision = fila("idPuestoRevision")
            If Not IsDBNull(fila("revision")) Then _revision = fila("revision")

        End If
    End Sub
End Class
