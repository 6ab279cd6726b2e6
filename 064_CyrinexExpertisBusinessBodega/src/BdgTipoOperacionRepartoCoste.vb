''' <summary>
''' How an operation type splits its cost among the article types and families of its destination
''' (tbBdgTipoOperacionRepartoCoste, keyed by an autonumeric IDRepartoCoste: IDTipoOperacion,
''' IDTipo, IDFamilia, Porcentaje). Its screen (005's BdgTipoOperacion) saves a split only when its
''' percentages add up to 100. A new row saved without its id gets the next value.
''' </summary>
Public Class BdgTipoOperacionRepartoCoste
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgTipoOperacionRepartoCoste"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Cyrinex.Expertis.Engine.[Global].Length(data("IDRepartoCoste")) = 0 Then data("IDRepartoCoste") = Cyrinex.Expertis.Engine.DAL.AdminData.GetAutoNumeric
    End Sub
End Class
