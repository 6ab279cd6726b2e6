''' <summary>
''' The rates a VAT type had before (tbHistoricoTipoIva, keyed by an autonumeric IDHistoricoTipoIva):
''' from FechaDesde to FechaHasta, its Factor, IVARE, IVAIntrastat and IVASinRepercutir, so that
''' documents of those dates are worked out with them. Kept from the VAT types screen (061's
''' FrmHistoricoTiposIVA). A new row saved without its id gets the next value.
''' </summary>
Public Class HistoricoTipoIva
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbHistoricoTipoIva"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDHistoricoTipoIva")) = 0 Then data("IDHistoricoTipoIva") = AdminData.GetAutoNumeric
    End Sub
End Class
