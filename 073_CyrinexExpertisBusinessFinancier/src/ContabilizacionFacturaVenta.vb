' Reverses the accounting of sales invoices for one process. Descontabilizar opens a transaction,
' loads the pending rows into the shared data object through RecuperarElementosDescontabilizar,
' then passes that same object to DescontabilizarFacturas and commits.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Partial Public Class ContabilizacionFacturaVenta

    <TaskAttribute()> _
    Public Shared Sub Descontabilizar(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)
        AdminData.BeginTx()
        ' This task must run first, because it sets data.ElementosDescontabilizar on the object
        ' that both tasks share.
        ProcessServer.ExecuteTask(Of DataDescontabilizacion)(AddressOf RecuperarElementosDescontabilizar, data, services)
        ProcessServer.ExecuteTask(Of DataDescontabilizacion)(AddressOf DescontabilizarFacturas, data, services)
        AdminData.CommitTx(True)
    End Sub

    <TaskAttribute()> _
    Public Shared Sub RecuperarElementosDescontabilizar(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)

        Dim f As New Filter
        f.Add(New GuidFilterItem("IDProcess", data.IDProcess))
        ' Only the rows of this process whose Estado is 0 are picked.
        f.Add(New NumberFilterItem("Estado", FilterOperator.Equal, 0))
        data.ElementosDescontabilizar = New DataEngine().Filter("NegDescontabilizarFV", f, "IDFactura,IDEjercicio, IDEjercicioTributario,EjercicioCerradoTributario")

    End Sub

End Class
