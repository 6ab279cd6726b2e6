''' <summary>
''' Abstract serializable base holding an array of entry Guids, an operation type and a test-mode
''' flag. Its constructor sets only the Guids, so TipoOperacion stays zero and ModoTest stays False
''' until a subclass assigns them, as DataAsientoEnvio does. The array reference is stored as
''' passed, so later changes made by the caller show through.
''' </summary>
<Serializable()> _
Public MustInherit Class DataAsientos
    Private _idAsientos() As Guid
    Private _tipoOperacion As SilicieTipoOperacion
    Private _modoTest As Boolean

    Public Sub New(ByVal idAsientos() As Guid)
        Me.IDAsientos = idAsientos
    End Sub
    Public Property IDAsientos() As Guid()
        Get
            Return Me._idAsientos
        End Get
        Set(ByVal value As Guid())
            Me._idAsientos = value
        End Set
    End Property
    Public Property TipoOperacion() As SilicieTipoOperacion
        Get
            Return Me._tipoOperacion
        End Get
        Set(ByVal value As SilicieTipoOperacion)
            Me._tipoOperacion = value
        End Set
    End Property
    Public Property ModoTest() As Boolean
        Get
            Return Me._modoTest
        End Get
        Set(ByVal value As Boolean)
            Me._modoTest = value
        End Set
    End Property
End Class
