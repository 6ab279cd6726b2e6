''' <summary>
''' What the sales rules read of a customer besides its codes: the company (CRM account) it
''' belongs to, its transport mode, its language, whether it uses its group's addresses
''' (GrupoDireccion), and its terms under the names the documents use (FormaPago, CondicionPago,
''' FormaEnvio, CondicionEnvio, Moneda, GrupoCliente, Idioma).
''' </summary>
Partial Public Class ClienteInfo
    Public IDEmpresa As String
    Public IDModoTransporte As String
    Public IDIdioma As String
    Public GrupoDireccion As Boolean

    Public ReadOnly Property FormaPago() As String
        Get
            Return IDFormaPago
        End Get
    End Property

    Public ReadOnly Property CondicionPago() As String
        Get
            Return IDCondicionPago
        End Get
    End Property

    Public ReadOnly Property FormaEnvio() As String
        Get
            Return IDFormaEnvio
        End Get
    End Property

    Public ReadOnly Property CondicionEnvio() As String
        Get
            Return IDCondicionEnvio
        End Get
    End Property

    Public ReadOnly Property Moneda() As String
        Get
            Return IDMoneda
        End Get
    End Property

    Public ReadOnly Property GrupoCliente() As String
        Get
            Return IDGrupoCliente
        End Get
    End Property

    Public ReadOnly Property Idioma() As String
        Get
            Return IDIdioma
        End Get
    End Property
End Class
