''' <summary>How a contract line's wine is priced (005's BdgContrato: the header's type, each line's default).</summary>
Public Enum TipoPrecioContrato
    Medio = 0
End Enum

''' <summary>A contract line's state: pending while its wine is still to be received (the wine entries pick only those).</summary>
Public Enum EstadoLineaContrato
    PteRecibir = 0
End Enum

''' <summary>
''' The wine purchase contracts (tbBdgContrato, keyed by the Guid IDContrato and numbered NContrato from its
''' counter): the supplier, date, payment, price type and freight price, with the articles contracted
''' (BdgContratoLinea) that 005's BdgContrato keeps.
''' </summary>
Public Class BdgContrato
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgContrato"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarValoresPredeterminados)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarNumeroContrato)
    End Sub

    ''' <summary>A new contract: its id, its counter's next number as a preview.</summary>
    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("IDContrato") = Guid.NewGuid
        Dim datos As New Contador.DatosDefaultCounterValue(data, GetType(BdgContrato).Name, "NContrato")
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, datos, services)
    End Sub

    ''' <summary>A contract saved for the first time takes its number from its counter; without one it needs a number typed.</summary>
    <Task()> Public Shared Sub AsignarNumeroContrato(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState <> DataRowState.Added Then Exit Sub
        If Length(data("IDContrato")) = 0 Then data("IDContrato") = Guid.NewGuid
        If Length(data("IDContador")) > 0 Then
            data("NContrato") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, CStr(data("IDContador")), services)
        ElseIf Length(data("NContrato")) = 0 Then
            ApplicationService.GenerateError("El Nº de Contrato es un dato obligatorio.")
        End If
    End Sub
End Class

''' <summary>
''' A contract's line (tbBdgContratoLinea: IDContratoLinea, IDContrato, IDArticulo, Cantidad, Precio, TipoPrecio,
''' PrecioPorte, Estado, QRecibida): the wine contracted, pending until it is received.
''' </summary>
Public Class BdgContratoLinea
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgContratoLinea"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClave)
    End Sub

    ''' <summary>A new line takes its id.</summary>
    <Task()> Public Shared Sub AsignarClave(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDContratoLinea")) = 0 Then data("IDContratoLinea") = Guid.NewGuid
    End Sub
End Class
