''' <summary>
''' Abstract serializable holder of seven string values for a query. Each value is a private field
''' behind a plain read/write property with no validation, so any value, including Nothing or an
''' empty string, is kept exactly as given. There is only the implicit constructor, so every field
''' starts as Nothing until a caller or subclass assigns it. Being MustInherit, the class is used
''' only through derived types, which inherit these properties and add their own data.
''' </summary>
<Serializable()> _
Public MustInherit Class DataConsulta

    Private _nifees As String
    Private _caees As String
    Private _epigrafe As String
    Private _codigoEpigrafe As String
    Private _clave As String
    Private _codigoNC As String
    Private _refProducto As String

    Public Property Nifees() As String
        Get
            Return Me._nifees
        End Get
        Set(ByVal value As String)
            Me._nifees = value
        End Set
    End Property
    Public Property Caees() As String
        Get
            Return Me._caees
        End Get
        Set(ByVal value As String)
            Me._caees = value
        End Set
    End Property
    Public Property Epigrafe() As String
        Get
            Return Me._epigrafe
        End Get
        Set(ByVal value As String)
            Me._epigrafe = value
        End Set
    End Property
    Public Property CodigoEpigrafe() As String
        Get
            Return Me._codigoEpigrafe
        End Get
        Set(ByVal value As String)
            Me._codigoEpigrafe = value
        End Set
    End Property
    Public Property Clave() As String
        Get
            Return Me._clave
        End Get
        Set(ByVal value As String)
            Me._clave = value
        End Set
    End Property
    Public Property CodigoNC() As String
        Get
            Return Me._codigoNC
        End Get
        Set(ByVal value As String)
            Me._codigoNC = value
        End Set
    End Property
    Public Property RefProducto() As String
        Get
            Return Me._refProducto
        End Get
        Set(ByVal value As String)
            Me._refProducto = value
        End Set
    End Property
End Class
