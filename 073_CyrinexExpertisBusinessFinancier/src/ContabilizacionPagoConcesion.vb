' Reverses the cash-flow posting of a periodic payment. It deletes the payment's journal entries
' from the given fiscal year and, when multiple accounting is enabled, from that year's linked tax
' year as well. It then recomputes the payment's posted state and saves it.
' DataDescontabilizacionPagoConcesion carries the payment ID and the year into Descontabilizar.
' The deletions run before the state is recomputed.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine

Imports Cyrinex.Expertis.Business.General
#End Region

Public Class ContabilizacionPagoConcesion
#Region " Descontabilizar "
    <Task()> Public Shared Sub Descontabilizar(ByVal data As DataDescontabilizacionPagoConcesion, ByVal services As ServiceProvider)
        Dim param As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()

        Dim dataDel As DiarioContable.DataDeleteWhereFilter
        Dim dtPagoConcesion As DataTable
        Dim IDEjercicio As String = data.IDEjercicio
        Dim IDEjercicioTributario As String = String.Empty
        Dim cabPago As New PagoPeriodico
        ' The tax year is only looked up under multiple accounting. Otherwise it stays empty, so
        ' the second deletion below is skipped.
        If param.ContabilidadMultiple Then
            Dim objEjercicio As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
            Dim oEjercicio As EjercicioContableInfo = objEjercicio.GetEntity(data.IDEjercicio)
            IDEjercicioTributario = oEjercicio.IDEjercicioTributario
        End If

        ' One filter, matching the payment's document ID and the cash-flow entry type, is reused
        ' for deletion in both years.
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDDocumento", data.IDPagoPeriodico))
        f.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.contaTipoApunteFlujoCaja))

        'borramos los apuntes del PAGO
        If Length(IDEjercicio) > 0 Then
            dataDel = New DiarioContable.DataDeleteWhereFilter(IDEjercicio, f)
            ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean)(AddressOf DiarioContable.DeleteWhereFilter, dataDel, services)
        End If

        If param.ContabilidadMultiple AndAlso Length(IDEjercicioTributario) > 0 Then
            dataDel = New DiarioContable.DataDeleteWhereFilter(IDEjercicioTributario, f)
            ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean)(AddressOf DiarioContable.DeleteWhereFilter, dataDel, services)
        End If

        dtPagoConcesion = cabPago.SelOnPrimaryKey(data.IDPagoPeriodico)
        ' With no matching payment row, no state is recomputed and the empty table is still passed
        ' to UpdateTable.
        If dtPagoConcesion.Rows.Count > 0 Then

            Dim prev As New Comunes.DataValidarEstado(CInt(dtPagoConcesion.Rows(0)("ID")), enumDiarioTipoApunte.contaTipoApunteFlujoCaja)
            ' The flag marks this as a reversal, and the integer returned by ValidarEstado becomes
            ' the new Contabilizado value.
            prev.Descontabilizar = True
            dtPagoConcesion.Rows(0)("Contabilizado") = ProcessServer.ExecuteTask(Of Comunes.DataValidarEstado, Integer)(AddressOf Comunes.ValidarEstado, prev, services)
        End If

        'Actualizamos la tabla
        BusinessHelper.UpdateTable(dtPagoConcesion)
    End Sub
#End Region

End Class

#Region " Data Structures "

<Serializable()> _
Public Class DataDescontabilizacionPagoConcesion

    Public IDPagoPeriodico As Integer
    Public IDEjercicio As String

    Public Sub New(ByVal IDPagoPeriodico As Integer, ByVal IDEjercicio As String)
        Me.IDPagoPeriodico = IDPagoPeriodico
        Me.IDEjercicio = IDEjercicio
    End Sub
End Class

#End Region
