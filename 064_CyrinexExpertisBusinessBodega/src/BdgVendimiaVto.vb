''' <summary>
''' The payment terms of a harvest (tbBdgVendimiaVto, keyed by an autonumeric IDVendimiaVto):
''' date, description, kind (BdgTipoVto) and whether it was invoiced, with the calculation saved
''' when it was. Kept from 005's frmVendimiaVtos; a new row saved without its id gets the next value.
''' </summary>
Public Class BdgVendimiaVto
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgVendimiaVto"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Cyrinex.Expertis.Engine.[Global].Length(data("IDVendimiaVto")) = 0 Then data("IDVendimiaVto") = Cyrinex.Expertis.Engine.DAL.AdminData.GetAutoNumeric
    End Sub
End Class
