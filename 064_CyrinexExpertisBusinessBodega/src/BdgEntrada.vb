''' <summary>
''' The grape intakes (tbBdgEntrada, keyed by IDEntrada): a grower's (IDCartillista, IDProveedor)
''' grapes of a harvest (Vendimia), weighed gross (Bruto) and tare (Tara) at the weighbridge, the
''' net (Neto) declared over its varieties, vineyards, growers, billing lines and the deposits the
''' must goes into (BdgEntradaVariedad, BdgEntradaFinca, BdgEntradaCartillista,
''' BdgEntradaFacturacion, BdgEntradaDeposito).
''' </summary>
Public Class BdgEntrada
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbBdgEntrada"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim rules As New BusinessRules
        rules.Add("Bruto", AddressOf CambioPesada)
        rules.Add("Tara", AddressOf CambioPesada)
        Return rules
    End Function

    ''' <summary>A new gross or tare weight makes the net: gross less tare (the screen passes the gross in the context).</summary>
    <Task()> Public Shared Sub CambioPesada(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        Dim dblBruto As Double = CDbl(Nz(data.Current("Bruto"), 0))
        If data.ColumnName <> "Bruto" AndAlso Not data.Context Is Nothing AndAlso IsNumeric(data.Context("Bruto")) Then dblBruto = CDbl(data.Context("Bruto"))
        data.Current("Neto") = dblBruto - CDbl(Nz(data.Current("Tara"), 0))
        data.Current("Declarado") = data.Current("Neto")
    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarValoresPredeterminados)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf ValidarEntrada)
    End Sub

    ''' <summary>A new intake: its id, today and now, the harvest in course.</summary>
    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("IDEntrada") = AdminData.GetAutoNumeric
        data("Fecha") = Today
        data("Hora") = Now
        data("Vendimia") = BdgVendimia.UltimaVendimia(Nothing, services)
    End Sub

    ''' <summary>An intake needs its harvest and a net weight that is not negative; a new one without number takes its id as number.</summary>
    <Task()> Public Shared Sub ValidarEntrada(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Deleted Then Exit Sub
        If Length(data("Vendimia")) = 0 Then ApplicationService.GenerateError("La Vendimia es obligatoria.")
        If CDbl(Nz(data("Neto"), 0)) < 0 Then ApplicationService.GenerateError("El peso neto no puede ser negativo.")
        If Length(data("NEntrada")) = 0 Then data("NEntrada") = CStr(data("IDEntrada"))
    End Sub

    ''' <summary>Whether an intake's billing lines may still be edited, and its billing state.</summary>
    <Serializable()> Public Class clsEstadoFacturacion
        Public IDEntrada As Integer
        Public blPermitirEdicionFacturacion As Boolean
        Public strEstado As String
        Public Sub New(ByVal IDEntrada As Object)
            If IsNumeric(IDEntrada) Then Me.IDEntrada = CInt(IDEntrada)
        End Sub
    End Class

    ''' <summary>
    ''' The billing lines may be edited while none is invoiced (IDLineaFactura): "Sin Facturar",
    ''' "Facturada Parcialmente" or "Facturada" as some or all are.
    ''' </summary>
    <Task()> Public Shared Function PermitirEdicionFacturacion(ByVal data As clsEstadoFacturacion, ByVal services As ServiceProvider) As clsEstadoFacturacion
        Dim dt As DataTable = New BdgEntradaFacturacion().Filter(New NumberFilterItem("IDEntrada", data.IDEntrada))
        Dim intFacturadas As Integer = 0
        For Each dr As DataRow In dt.Rows
            If Length(dr("IDLineaFactura")) > 0 Then intFacturadas += 1
        Next
        data.blPermitirEdicionFacturacion = (intFacturadas = 0)
        If intFacturadas = 0 Then
            data.strEstado = "Sin Facturar"
        ElseIf intFacturadas < dt.Rows.Count Then
            data.strEstado = "Facturada Parcialmente"
        Else
            data.strEstado = "Facturada"
        End If
        Return data
    End Function
End Class

''' <summary>An intake's analysis values (tbBdgEntradaAnalisis: IDEntrada, IDVariable, Valor).</summary>
Public Class BdgEntradaAnalisis
    Inherits BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgEntradaAnalisis")
    End Sub
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf BdgProcesoEntrada.AsignarIDLinea)
    End Sub
End Class

''' <summary>An intake's varieties (tbBdgEntradaVariedad): the share (Porcentaje) of the net (Neto) of each.</summary>
Public Class BdgEntradaVariedad
    Inherits BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgEntradaVariedad")
    End Sub
    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim rules As New BusinessRules
        rules.Add("Porcentaje", AddressOf BdgProcesoEntrada.CambioPorcentajeNeto)
        rules.Add("Neto", AddressOf BdgProcesoEntrada.CambioNeto)
        Return rules
    End Function
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf BdgProcesoEntrada.AsignarIDLinea)
    End Sub
End Class

''' <summary>An intake's vineyards (tbBdgEntradaFinca): the share (Porcentaje) of the net (Neto) of each.</summary>
Public Class BdgEntradaFinca
    Inherits BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgEntradaFinca")
    End Sub
    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim rules As New BusinessRules
        rules.Add("Porcentaje", AddressOf BdgProcesoEntrada.CambioPorcentajeNeto)
        rules.Add("Neto", AddressOf BdgProcesoEntrada.CambioNeto)
        Return rules
    End Function
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf BdgProcesoEntrada.AsignarIDLinea)
    End Sub
End Class

''' <summary>
''' An intake's growers (tbBdgEntradaCartillista): what each declares (Declarado, its Porcentaje of
''' the intake's declared weight) of a grape type (TipoVariedad); saving them brings the grower's
''' card of the harvest (BdgCartillistaVendimia) up to date.
''' </summary>
Public Class BdgEntradaCartillista
    Inherits BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgEntradaCartillista")
    End Sub
    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim rules As New BusinessRules
        rules.Add("Porcentaje", AddressOf BdgProcesoEntrada.CambioPorcentajeDeclarado)
        rules.Add("Declarado", AddressOf BdgProcesoEntrada.CambioDeclarado)
        Return rules
    End Function
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf BdgProcesoEntrada.AsignarIDLinea)
        updateProcess.AddTask(Of DataRow)(AddressOf ActualizarCartilla)
    End Sub

    ''' <summary>The grower's declared weights of the intake's harvest, summed again from its intakes.</summary>
    <Task()> Public Shared Sub ActualizarCartilla(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Deleted Then Exit Sub
        If Length(data("IDCartillista")) = 0 Then Exit Sub
        Dim dtEnt As DataTable = New BdgEntrada().SelOnPrimaryKey(data("IDEntrada"))
        If dtEnt.Rows.Count = 0 Then Exit Sub
        BdgCartillista.ActualizarDeclarado(CStr(data("IDCartillista")), CInt(dtEnt.Rows(0)("Vendimia")), data)
    End Sub
End Class

''' <summary>An intake's billing lines (tbBdgEntradaFacturacion, keyed by IDEntradaFacturacion): what is invoiced to whom.</summary>
Public Class BdgEntradaFacturacion
    Inherits BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgEntradaFacturacion")
    End Sub
End Class

''' <summary>
''' The deposits an intake's must goes into (tbBdgEntradaDeposito: IDDeposito, IDArticulo,
''' Cantidad): a new line makes the wine (BdgVino, of the line's item, its lot the intake's number)
''' and puts its quantity in the deposit (BdgDepositoVino); deleting the line takes it out again.
''' </summary>
Public Class BdgEntradaDeposito
    Inherits BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgEntradaDeposito")
    End Sub
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf BdgProcesoEntrada.AsignarIDLinea)
        updateProcess.AddTask(Of DataRow)(AddressOf EntradaVinoDeposito)
    End Sub
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf SalidaVinoDeposito)
    End Sub

    ''' <summary>A deposit line deleted takes its wine out of the deposit again.</summary>
    <Task()> Public Shared Sub SalidaVinoDeposito(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDVino")) = 0 Then Exit Sub
        BdgVino.SalidaDeDeposito(New BdgVino.StEntradaDeposito(CStr(data("IDDeposito")), CStr(data("IDArticulo")), String.Empty, CDbl(Nz(data("Cantidad"), 0))), CType(data("IDVino"), Guid), services)
    End Sub

    <Task()> Public Shared Sub EntradaVinoDeposito(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState <> DataRowState.Added Then Exit Sub
        If Length(data("IDDeposito")) = 0 Then ApplicationService.GenerateError("El depósito es obligatorio.")
        If Length(data("IDArticulo")) = 0 Then ApplicationService.GenerateError("El artículo es obligatorio.")
        Dim dtEnt As DataTable = New BdgEntrada().SelOnPrimaryKey(data("IDEntrada"))
        Dim strLote As String = String.Empty
        If dtEnt.Rows.Count > 0 Then strLote = CStr(Nz(dtEnt.Rows(0)("NEntrada"), dtEnt.Rows(0)("IDEntrada")))
        data("IDVino") = BdgVino.EntradaEnDeposito(New BdgVino.StEntradaDeposito(CStr(data("IDDeposito")), CStr(data("IDArticulo")), strLote, CDbl(Nz(data("Cantidad"), 0))), services)
    End Sub
End Class
