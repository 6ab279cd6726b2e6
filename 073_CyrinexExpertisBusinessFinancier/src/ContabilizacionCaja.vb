' Reverses the posting of the cash journal entries whose IDs are given. After opening a
' transaction through Comunes.BeginTransaction, it loads the matching DiarioCaja rows. For every
' row not in the Pendiente state, it deletes the PrenotaCaja ledger lines that point to it in the
' entry's IDEjercicio, and also in that year's IDEjercicioTributario when ContabilidadMultiple is
' on. Each such row then takes its new Contabilizado value from Comunes.ValidarEstado and loses
' its NAsiento, and the whole table is saved in one UpdatePackage. When no rows match, an error is
' raised instead.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General.Comunes
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General

#Region " Contabilizacion Caja "
Public Class ContabilizacionCaja

    <TaskAttribute()> _
    Public Shared Sub DescontabilizarDiarioCaja(ByVal IDDiarioCaja() As Integer, ByVal services As ServiceProvider)
        Dim cnfg As ParametroContabilizacion
        cnfg = services.GetService(Of ParametroContabilizacion)()
        Dim diario As DiarioCaja
        Dim dtDiarioCaja As DataTable
        Dim ejercCache As EntityInfoCache(Of EjercicioContableInfo)
        ejercCache = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
        Dim dParamsVal() As Object
        ' The integer IDs are copied into an Object array, the form that the InListFilterItem
        ' below receives.
        ReDim dParamsVal(IDDiarioCaja.Length - 1)
        IDDiarioCaja.CopyTo(dParamsVal, 0)
        ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)
        Dim filtro As New Filter
        filtro.Add(New InListFilterItem("IDDiarioCaja", dParamsVal))
        ' Pendiente rows pass this filter too, but the loop leaves them untouched.
        filtro.Add(New NumberFilterItem("Contabilizado", FilterOperator.GreaterThanOrEqual, enumContabilizado.Pendiente))
        ' A single filter object, cleared and refilled for each row before it is used.
        Dim filterDeleteDiarioContable As New Filter
        diario = New DiarioCaja
        dtDiarioCaja = diario.Filter(filtro)
        If dtDiarioCaja IsNot Nothing AndAlso dtDiarioCaja.Rows.Count > 0 Then
            Dim dr As DataRow
            Dim IDEjercicioTributario As String
            For Each dr In dtDiarioCaja.Rows
                IDEjercicioTributario = String.Empty
                If dr("Contabilizado") <> enumContabilizado.Pendiente Then
                    ' Ledger lines are only deleted when the row has both a fiscal year and an
                    ' entry number; without them the state is still recalculated below.
                    If Length(dr("IDEjercicio")) > 0 AndAlso Length(dr("NAsiento")) > 0 Then
                        filterDeleteDiarioContable.Clear()
                        filterDeleteDiarioContable.Add(New NumberFilterItem("IDDocumento", dr("IDDiarioCaja")))
                        filterDeleteDiarioContable.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.PrenotaCaja))
                        Dim deleteDiarioContable As New DiarioContable.DataDeleteWhereFilter(CStr(dr("IDEjercicio")), filterDeleteDiarioContable)
                        ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean)(AddressOf DiarioContable.DeleteWhereFilter, deleteDiarioContable, services)
                        If cnfg.ContabilidadMultiple Then
                            ' Borramos las contabilizaciones duplicadas
                            IDEjercicioTributario = ejercCache.GetEntity(dr("IDEjercicio")).IDEjercicioTributario
                            ' An empty IDEjercicioTributario means there is no linked tax year, so
                            ' nothing more is deleted.
                            If Length(IDEjercicioTributario) > 0 Then
                                deleteDiarioContable = New DiarioContable.DataDeleteWhereFilter(IDEjercicioTributario, filterDeleteDiarioContable)
                                ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean)(AddressOf DiarioContable.DeleteWhereFilter, deleteDiarioContable, services)
                            End If
                        End If
                    End If
                    Dim valEstado As Comunes.DataValidarEstado
                    valEstado = New Comunes.DataValidarEstado(CInt(dr("IDDiarioCaja")), enumDiarioTipoApunte.PrenotaCaja)
                    valEstado.Descontabilizar = True
                    ' Contabilizado takes whatever ValidarEstado returns for this ID and
                    ' PrenotaCaja with Descontabilizar set.
                    dr("Contabilizado") = ProcessServer.ExecuteTask(Of Comunes.DataValidarEstado, Integer)(AddressOf Comunes.ValidarEstado, valEstado, services)
                    dr("NAsiento") = DBNull.Value
                End If
            Next
            ' Rows are only written here, after every ledger deletion, all in a single package.
            BusinessHelper.UpdatePackage(New UpdatePackage(dtDiarioCaja))
        Else
            ApplicationService.GenerateError("No hay elementos a descontabilizar.")
        End If
    End Sub

End Class
#End Region
