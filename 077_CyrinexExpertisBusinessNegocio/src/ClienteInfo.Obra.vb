''' <summary>
''' What the project and rental rules read of a customer: its VAT type, address and contact data,
''' its invoice grouping, the rental terms it carries into a project (waste tax, valued delivery
''' notes, insurance generation, special carriage on departures and returns and their conditions,
''' billing day, compulsory deposit), its risk control and the classification of its projects.
''' </summary>
Partial Public Class ClienteInfo
    Public IDTipoIva As String
    Public Direccion As String
    Public CodPostal As String
    Public Poblacion As String
    Public Provincia As String
    Public Telefono As String
    Public Fax As String
    Public Email As String
    Public GrupoFactura As Boolean
    Public FacturarTasaResiduos As Boolean
    Public AlbaranValorado As Boolean
    Public TipoGeneracionSeguros As Integer
    Public PortesEspSalidas As Boolean
    Public PortesEspRetornos As Boolean
    Public CondicionesEspPortes As String
    Public DiaFacturacion As Integer
    Public FianzaObligatoria As Boolean
    Public Riesgo As Boolean
    Public IDClasificacionObra As String

    ''' <summary>The customer's VAT type (IDTipoIva).</summary>
    Public ReadOnly Property TipoIVA() As String
        Get
            Return IDTipoIva
        End Get
    End Property

    ''' <summary>The customer's payment day (IDDiaPago).</summary>
    Public ReadOnly Property DiaPago() As String
        Get
            Return IDDiaPago
        End Get
    End Property

    ''' <summary>The customer's country (IDPais).</summary>
    Public ReadOnly Property Pais() As String
        Get
            Return IDPais
        End Get
    End Property
End Class

''' <summary>The article's rental billing (enumTipoFacturacionAlquiler) and the concept its costs are charged to.</summary>
Partial Public Class ArticuloInfo
    Public TipoFactAlquiler As Integer
    Public IDConcepto As String
End Class

''' <summary>The supplier's VAT type, which the project's purchase lines take.</summary>
Partial Public Class ProveedorInfo
    Public IDTipoIva As String
End Class

''' <summary>The counter a management centre numbers its rental return notices with.</summary>
Partial Public Class CentroGestionInfo
    Public IDContadorAvisos As String
End Class
