''' <summary>
''' Groups the entries to cancel, held as a DataTable, with a cancellation reason and remarks.
''' Unlike the request types beside it, it is not marked Serializable. Its backing fields are
''' Public, so code can read or set them without going through the properties; the constructor
''' itself assigns every argument through its property.
''' </summary>
Public Class DataMensajeAnulacion
    Public _asientos As DataTable
    Public _motivoAnulacion As String
    Public _observaciones As String

    Public Sub New(ByVal asientos As DataTable, ByVal motivoAnulacion As String, ByVal observaciones As String)
        Me.Asientos = asientos
        Me.MotivoAnulacion = motivoAnulacion
        Me.Observaciones = observaciones
    End Sub

    Public Property Asientos() As DataTable
        Get
            Return _asientos
        End Get
        Set(ByVal value As DataTable)
            _asientos = value
        End Set
    End Property
    Public Property MotivoAnulacion() As String
        Get
            Return _motivoAnulacion
        End Get
        Set(ByVal value As String)
            _motivoAnulacion = value
        End Set
    End Property
    Public Property Observaciones() As String
        Get
            Return _observaciones
        End Get
        Set(ByVal value As String)
            _observaciones = value
        End Set
    End Property
End Class
