''' <summary>
''' The credit risk of a customer: the risk granted to it (tbMaestroCliente.RiesgoConcedido, checked
''' only when the customer's Riesgo flag is set) against what it has pending: the open part of its
''' sales orders, the delivery notes not invoiced yet and the invoices not posted yet (view
''' vNegClienteRiesgo, amounts in currency A). The screens ask for it when a customer is chosen and
''' warn when it is exceeded (Application.ERP.CommonClasses.RiesgoCliente).
''' </summary>
<Serializable()> Public Class RiesgoCliente

    Private Const cnVistaRiesgo As String = "vNegClienteRiesgo"

    Public IDCliente As String
    Public DescCliente As String
    ''' <summary>The customer's risk is controlled (tbMaestroCliente.Riesgo).</summary>
    Public Riesgo As Boolean
    Public RiesgoConcedido As Double
    Public PdtePedidos As Double
    Public PdteAlbaranes As Double
    Public PdteFacturas As Double

    ''' <summary>What the customer has pending: orders, delivery notes and invoices.</summary>
    Public ReadOnly Property RiesgoConsumido() As Double
        Get
            Return PdtePedidos + PdteAlbaranes + PdteFacturas
        End Get
    End Property

    ''' <summary>The risk granted that is left; negative when it is exceeded.</summary>
    Public ReadOnly Property RiesgoDisponible() As Double
        Get
            Return RiesgoConcedido - RiesgoConsumido
        End Get
    End Property

    ''' <summary>A customer under risk control whose pending amounts go beyond the risk granted.</summary>
    Public ReadOnly Property SuperaRiesgo() As Boolean
        Get
            Return Riesgo AndAlso RiesgoConsumido > RiesgoConcedido
        End Get
    End Property

    ''' <summary>
    ''' The risk of the customer, or Nothing when the customer does not exist.
    ''' </summary>
    <Task()> Public Shared Function ObtenerRiesgo(ByVal IDCliente As String, ByVal services As ServiceProvider) As RiesgoCliente
        If Length(IDCliente) = 0 Then Return Nothing
        Dim dt As DataTable = New DataEngine().Filter(cnVistaRiesgo, New StringFilterItem("IDCliente", FilterOperator.Equal, IDCliente))
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return Nothing
        Dim dr As DataRow = dt.Rows(0)
        Dim r As New RiesgoCliente
        r.IDCliente = CStr(dr("IDCliente"))
        r.DescCliente = dr("DescCliente") & String.Empty
        r.Riesgo = CBool(Nz(dr("Riesgo"), False))
        r.RiesgoConcedido = CDbl(Nz(dr("RiesgoConcedido"), 0))
        r.PdtePedidos = CDbl(Nz(dr("PdtePedidos"), 0))
        r.PdteAlbaranes = CDbl(Nz(dr("PdteAlbaranes"), 0))
        r.PdteFacturas = CDbl(Nz(dr("PdteFacturas"), 0))
        Return r
    End Function

End Class
