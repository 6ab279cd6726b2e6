''' <summary>
''' An analysis made on a vineyard on a day (tbBdgFincaAnalisis, keyed by IDFinca, Fecha and IDAnalisis):
''' the analysis template it follows, its number NFincaAnalisis from its counter (IdContador) and its FOSS
''' code; 005's BdgFincaAnalisis keeps them, with the values of its variables (BdgFincaVariable).
''' </summary>
Public Class BdgFincaAnalisis
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgFincaAnalisis"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarNumero)
    End Sub

    ''' <summary>A new analysis with a counter takes its counter's next number (the screen shows it as a preview).</summary>
    <Task()> Public Shared Sub AsignarNumero(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState <> DataRowState.Added OrElse Length(data("IdContador")) = 0 Then Exit Sub
        data("NFincaAnalisis") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, CStr(data("IdContador")), services)
    End Sub
End Class

''' <summary>
''' A vineyard's analysed value (116's tbBdgFincaVariable: IDFinca, IDVariable, Fecha; IDAnalisis, Valor as typed,
''' ValorNumerico for a numeric variable, Orden): what 005's BdgFincaAnalisis shows by day and charts.
''' </summary>
Public Class BdgFincaVariable
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgFincaVariable"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
