''' <summary>
''' The wine entries (tbBdgEntradaVino, keyed by the number NEntrada): wine bought from a supplier
''' (IDProveedor) or received on a contract line (IDContratoLinea), of an item and lot, its quantity,
''' price and freight, split over vintages, vineyards and varieties, with its analysis values and the
''' deposits it goes into (BdgEntradaVinoAnada, BdgEntradaVinoFinca, BdgEntradaVinoVariedad,
''' BdgEntradaVinoAnalisis, BdgEntradaVinoDeposito).
''' </summary>
Public Class BdgEntradaVino
    Inherits BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgEntradaVino")
    End Sub

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim rules As New BusinessRules
        rules.Add("Cantidad", AddressOf CambioImportes)
        rules.Add("Precio", AddressOf CambioImportes)
        rules.Add("PrecioPorte", AddressOf CambioImportes)
        rules.Add("ImportePorte", AddressOf CambioImportePorte)
        Return rules
    End Function

    ''' <summary>A new quantity, price or freight price gives the amount (quantity by price) and the freight amount (quantity by freight price).</summary>
    <Task()> Public Shared Sub CambioImportes(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        Dim dblCantidad As Double = CDbl(Nz(data.Current("Cantidad"), 0))
        data.Current("Importe") = dblCantidad * CDbl(Nz(data.Current("Precio"), 0))
        data.Current("ImportePorte") = dblCantidad * CDbl(Nz(data.Current("PrecioPorte"), 0))
    End Sub

    ''' <summary>A freight amount typed (an entry without contract) gives the freight price of each unit of the quantity.</summary>
    <Task()> Public Shared Sub CambioImportePorte(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        Dim dblCantidad As Double = CDbl(Nz(data.Current("Cantidad"), 0))
        data.Current("PrecioPorte") = IIf(dblCantidad <> 0, CDbl(Nz(data.Value, 0)) / dblCantidad, 0)
    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarValoresPredeterminados)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarNumeroEntrada)
    End Sub

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf BorrarLineas)
    End Sub

    ''' <summary>A new entry: its number, today, no quantity yet.</summary>
    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("NEntrada") = AdminData.GetAutoNumeric
        data("Fecha") = Today
        data("Cantidad") = 0
    End Sub

    ''' <summary>A new entry whose counter was picked takes its number from that counter.</summary>
    <Task()> Public Shared Sub AsignarNumeroEntrada(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState <> DataRowState.Added OrElse Length(data("IDContador")) = 0 Then Exit Sub
        data("NEntrada") = CInt(ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, CStr(data("IDContador")), services))
    End Sub

    ''' <summary>An entry deleted takes its lines with it; its deposit lines take its wine out of the deposits.</summary>
    <Task()> Public Shared Sub BorrarLineas(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim nEntrada As Object = data("NEntrada")
        For Each bo As BusinessHelper In New BusinessHelper() {New BdgEntradaVinoDeposito, New BdgEntradaVinoAnada, New BdgEntradaVinoFinca, New BdgEntradaVinoVariedad, New BdgEntradaVinoAnalisis}
            Dim dt As DataTable = bo.Filter(New NumberFilterItem("NEntrada", nEntrada))
            If dt.Rows.Count > 0 Then bo.Delete(dt)
        Next
    End Sub
End Class

''' <summary>
''' The deposits a wine entry's wine goes into (tbBdgEntradaVinoDeposito: IDDeposito, IDArticulo,
''' Lote, Cantidad): a new line makes the wine (BdgVino, of the line's item and lot) and puts its
''' quantity in the deposit (BdgDepositoVino), as the grape intake's deposit lines do; deleting the
''' line takes it out again.
''' </summary>
Public Class BdgEntradaVinoDeposito
    Inherits BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgEntradaVinoDeposito")
    End Sub
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf BdgProcesoEntrada.AsignarIDLinea)
        updateProcess.AddTask(Of DataRow)(AddressOf EntradaVinoDeposito)
    End Sub
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf BdgEntradaDeposito.SalidaVinoDeposito)
    End Sub

    <Task()> Public Shared Sub EntradaVinoDeposito(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState <> DataRowState.Added Then Exit Sub
        If Length(data("IDDeposito")) = 0 Then ApplicationService.GenerateError("El depósito es obligatorio.")
        If Length(data("IDArticulo")) = 0 Then ApplicationService.GenerateError("El artículo es obligatorio.")
        data("IDVino") = BdgVino.EntradaEnDeposito(New BdgVino.StEntradaDeposito(CStr(data("IDDeposito")), CStr(data("IDArticulo")), CStr(Nz(data("Lote"), String.Empty)), CDbl(Nz(data("Cantidad"), 0))), services)
    End Sub
End Class

''' <summary>A wine entry's vineyards (tbBdgEntradaVinoFinca): the share (Porcentaje) of the entry's quantity (Cantidad) of each.</summary>
Public Class BdgEntradaVinoFinca
    Inherits BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgEntradaVinoFinca")
    End Sub
    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim rules As New BusinessRules
        rules.Add(_EVF.Porcentaje, AddressOf ProcesoEntradaVino.CambioPorcentaje)
        rules.Add(_EVF.Cantidad, AddressOf ProcesoEntradaVino.CambioCantidad)
        Return rules
    End Function
End Class

''' <summary>A wine entry's varieties (tbBdgEntradaVinoVariedad): the share (Porcentaje) of the entry's quantity (Cantidad) of each.</summary>
Public Class BdgEntradaVinoVariedad
    Inherits BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgEntradaVinoVariedad")
    End Sub
    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim rules As New BusinessRules
        rules.Add(_EVV.Porcentaje, AddressOf ProcesoEntradaVino.CambioPorcentaje)
        rules.Add(_EVV.Cantidad, AddressOf ProcesoEntradaVino.CambioCantidad)
        Return rules
    End Function
End Class

''' <summary>A wine entry's analysis values (tbBdgEntradaVinoAnalisis: NEntrada, IDVariable, Valor).</summary>
Public Class BdgEntradaVinoAnalisis
    Inherits BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgEntradaVinoAnalisis")
    End Sub
End Class
