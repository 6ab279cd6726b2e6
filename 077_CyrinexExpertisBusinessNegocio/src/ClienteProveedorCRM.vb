''' <summary>
''' What the CRM part reads of a customer: the check of a repeated identity document (the CRM's
''' Empresa.ValidarCIFRepetidoCliente takes it) and the link of a customer to its CRM company
''' (ICliente, implemented by the CRM's EmpresaCategoria, which this part does not reference).
''' </summary>
Partial Public Class Cliente

    ''' <summary>The customer (IDCliente), its group (IDGrupoCliente) and the document to look for among the other customers.</summary>
    <Serializable()> Public Class DataCIFRepetido
        Public IDCliente As String
        Public IDGrupoCliente As String
        Public Documento As String
        Public TipoDocumento As enumTipoDocIdent

        Public Sub New()
        End Sub

        Public Sub New(ByVal IDCliente As String, ByVal IDGrupoCliente As String, ByVal Documento As String, ByVal TipoDocumento As enumTipoDocIdent)
            Me.IDCliente = IDCliente
            Me.IDGrupoCliente = IDGrupoCliente
            Me.Documento = Documento
            Me.TipoDocumento = TipoDocumento
        End Sub
    End Class

    ''' <summary>The CRM link of a customer: the company's category row whose value is the customer.</summary>
    Public Interface ICliente
        Function ComprobarCategoriaEmpresaCRMCliente(ByVal IDEmpresa As String, ByVal Entidad As String, ByVal IDValor As String) As DataTable
    End Interface

End Class

''' <summary>
''' What the CRM part reads of a supplier: the check of a repeated identity document and the link
''' of a supplier to its CRM company (IProveedor, implemented by the CRM's EmpresaCategoria).
''' </summary>
Partial Public Class Proveedor

    ''' <summary>The supplier (IDProveedor), its group (IDGrupoProveedor) and the document to look for among the other suppliers.</summary>
    <Serializable()> Public Class DatosCifRepetido
        Public IDProveedor As String
        Public IDGrupoProveedor As String
        Public Documento As String
        Public TipoDocumento As enumTipoDocIdent

        Public Sub New()
        End Sub

        Public Sub New(ByVal IDProveedor As String, ByVal IDGrupoProveedor As String, ByVal Documento As String, ByVal TipoDocumento As enumTipoDocIdent)
            Me.IDProveedor = IDProveedor
            Me.IDGrupoProveedor = IDGrupoProveedor
            Me.Documento = Documento
            Me.TipoDocumento = TipoDocumento
        End Sub
    End Class

    ''' <summary>The CRM link of a supplier: the company's category row whose value is the supplier.</summary>
    Public Interface IProveedor
        Function ComprobarCategoriaEmpresaCRMProveedor(ByVal IDEmpresa As String, ByVal Entidad As String, ByVal IDValor As String) As DataTable
    End Interface

End Class
