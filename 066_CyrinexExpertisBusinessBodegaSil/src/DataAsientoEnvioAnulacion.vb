''' <summary>
''' Extends the send request with a cancellation reason, free-text remarks and a modification flag.
''' Its single constructor first lets the base constructors store the entry Guids, operation type
''' and test flag, then sets the three extra values. Each one sits in a private field behind a plain
''' read/write property with no checks, so Nothing or empty strings are kept as given. Because the
''' class is Serializable, the whole request can travel as one object.
''' </summary>
<Serializable()> _
Public Class DataAsientoEnvioAnulacion
    Inherits DataAsientoEnvio

    Private _motivoAnulacion As String
    Private _observaciones As String
    Private _blnModificacion As Boolean

    Public Sub New(ByVal idAsientos() As Guid, ByVal TipoOperacion As SilicieTipoOperacion, ByVal ModoTest As Boolean, ByVal MotivoAnulacion As String, ByVal Observaciones As String, ByVal blnModificacion As Boolean)
        MyBase.New(idAsientos, TipoOperacion, ModoTest)

        Me.MotivoAnulacion = MotivoAnulacion
        Me.Observaciones = Observaciones
        Me.blnModificacion = blnModificacion
    End Sub
    Public Property MotivoAnulacion() As String
        Get
            Return Me._motivoAnulacion
        End Get
        Set(ByVal value As String)
            Me._motivoAnulacion = value
        End Set
    End Property
    Public Property Observaciones() As String
        Get
            Return Me._observaciones
        End Get
        Set(ByVal value As String)
            Me._observaciones = value
        End Set
    End Property
    Public Property blnModificacion() As Boolean
        Get
            Return Me._blnModificacion
        End Get
        Set(ByVal value As Boolean)
            Me._blnModificacion = value
        End Set
    End Property
End Class
