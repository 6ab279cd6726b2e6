' Undoes the posting of the leasing purchase invoices and payments of one process run, identified
' by IDProcess. Descontabilizar finds the invoices and, for each linked payment, calls
' DescontabilizarPagosLeasing to remove that payment's journal entries. It then recomputes the
' payment's posted state, unlinks the payment from its invoice and saves it, and finally deletes
' the invoices. One DataDescontabilizarLeasing object is passed through both tasks, and its
' IDFactura is rewritten for each payment to narrow the second task's search.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.General.Comunes
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE

Public Class ContabilizacionLeasing

    '        Descontabilizar facturas y pagos
    <BusinessProcesses.Task()> _
    Public Shared Sub Descontabilizar(ByVal data As DataDescontabilizarLeasing, ByVal services As BusinessProcesses.ServiceProvider)

        ' The process's IDFactura values become one OR filter, reused for both invoice headers and
        ' payments, so both sets cover the same invoices.
        Dim dt As DataTable
        Dim fil As New Filter
        fil.Add(New GuidFilterItem("IDProcess", data.IDProcess))
        dt = New DataEngine().Filter("vCtlCIPagoCont", fil, "IDFactura")
        fil.Clear()

        If dt.Rows.Count > 0 Then
            fil.UnionOperator = FilterUnionOperator.Or
            For Each dr As DataRow In dt.Select()
                fil.Add(New NumberFilterItem("IDFactura", dr("IDFactura")))
            Next

        Else
            ' With no invoice IDs the filter gets a NoRowsFilterItem rather than staying empty;
            ' the block below runs only when the invoice lookup returns rows.
            fil.Add(New NoRowsFilterItem)
        End If

        Dim dtFactura As DataTable = New FacturaCompraCabecera().Filter(fil)

        If Not dtFactura Is Nothing AndAlso dtFactura.Rows.Count > 0 Then
            ' Estado is only changed on these in-memory rows; the same table is later handed to
            ' Delete.
            For Each dr As DataRow In dtFactura.Select
                dr.Item("Estado") = enumContabilizado.noContabilizado
            Next
            'Desccontabilizamos la factura y el pago
            Dim oPagos As New Pago()
            Dim dtPagos As DataTable = oPagos.Filter(fil, "IDFactura,NFactura,IDPago,Contabilizado,IDEjercicio,FechaContabilizacion,Situacion")


            If dtPagos.Rows.Count > 0 Then
                For Each drPago As DataRow In dtPagos.Select()
                    ' data is shared across iterations, so IDFactura is overwritten per payment; a
                    ' null IDFactura becomes 0, which makes DescontabilizarPagosLeasing search the
                    ' whole process.
                    data.IDFactura = Nz(drPago.Item("IDFactura"), 0)
                    BusinessProcesses.ProcessServer.ExecuteTask(Of DataDescontabilizarLeasing)(AddressOf ContabilizacionLeasing.DescontabilizarPagosLeasing, data, services)
                    ' With Descontabilizar set, ValidarEstado recomputes Contabilizado once the
                    ' journal entries are gone, rather than it being forced to noContabilizado.
                    Dim estado As New DataValidarEstado(CType(drPago.Item("IDPago"), Integer), enumDiarioTipoApunte.Pago)
                    estado.Descontabilizar = True
                    drPago("Contabilizado") = BusinessProcesses.ProcessServer.ExecuteTask(Of DataValidarEstado, Integer)(AddressOf Comunes.ValidarEstado, estado, services)
                    drPago("FechaContabilizacion") = DBNull.Value
                    drPago("IDFactura") = DBNull.Value
                    drPago("NFactura") = DBNull.Value
                    ' NuevaSituacion is 0 when the constructor gets no value, so Situacion is then
                    ' set to 0; only a negative value leaves it untouched.
                    If data.NuevaSituacion >= 0 Then
                        drPago("Situacion") = data.NuevaSituacion
                    End If
                Next

                ' Payments are saved with their invoice link cleared before the invoices are
                ' deleted.
                BusinessHelper.UpdateTable(dtPagos)
            End If

            Dim oFacturasCompras As New FacturaCompraCabecera()
            oFacturasCompras.Delete(dtFactura)
        End If

    End Sub

    ''' <summary>
    ''' Deletes the journal entries of the process's posted payments, only for one invoice when
    ''' data.IDFactura is non-zero. A payment's entries are removed only when ProvocaDescuadre
    ''' returns False for it, judged against the payments that ComprobarDescuadreAsiento returns.
    ''' Entries are removed from the payment's exercise and, under multiple accounting, also from
    ''' its linked tax exercise.
    ''' </summary>
    <BusinessProcesses.Task()> _
    Public Shared Sub DescontabilizarPagosLeasing(ByVal data As DataDescontabilizarLeasing, ByVal services As BusinessProcesses.ServiceProvider)

        Dim fil As New Filter
        fil.Add(New GuidFilterItem("IDProcess", data.IDProcess))
        fil.Add(New BooleanFilterItem("Contabilizado", FilterOperator.NotEqual, enumContabilizado.noContabilizado))
        If CType(Nz(data.IDFactura, 0), Integer) <> 0 Then fil.Add(New NumberFilterItem("IDFactura", data.IDFactura))
        Dim dt As DataTable = New DataEngine().Filter("NegDescontabilizarPago", fil, "IDPago,IDEjercicio,IDTipoApunte,NAsiento")

        If dt.Rows.Count > 0 Then
            Dim dv As DataView = dt.DefaultView
            ' Rows whose IDTipoApunte is 20 are left out of everything below.
            dv.RowFilter = "IDTipoApunte<>" & 20

            If dv.Count > 0 Then
                Dim filAsI As New Filter(FilterUnionOperator.Or)
                Dim dtPagosGen As DataTable
                For ind As Integer = 0 To dv.Count - 1
                    filAsI.Add(New NumberFilterItem("IDDocumento", dv.Item(ind).Row("IDPago")))
                Next

                Dim servicesContabilizacion As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
                Dim EjerService As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
                ' InListFilterItem takes Object values, so the returned Integer IDs are copied
                ' into this array; when no IDs come back, dtPagosGen stays Nothing and is passed
                ' that way.
                Dim vPagosGen(-1) As Object
                Dim IDPagosGen() As Integer = BusinessProcesses.ProcessServer.ExecuteTask(Of Filter, Integer())(AddressOf ProcesoContabilizacion.ComprobarDescuadreAsiento, filAsI, services)
                If Not (IDPagosGen Is Nothing) Then
                    ReDim vPagosGen(IDPagosGen.Length - 1)
                    IDPagosGen.CopyTo(vPagosGen, 0)
                End If
                If Not (IDPagosGen Is Nothing) AndAlso IDPagosGen.Length > 0 Then
                    dtPagosGen = New Pago().Filter(New InListFilterItem("IDPago", vPagosGen, FilterType.Numeric))
                End If

                Dim pDataProvocaDescuadreGen As New ProcesoContabilizacion.DataProvocaDescuadre(dtPagosGen, "IDPago")

                For Each drDoc As DataRowView In dv
                    pDataProvocaDescuadreGen.IDDescuadra = drDoc.Row("IDPago")
                    If Not BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataProvocaDescuadre, Boolean)(AddressOf ProcesoContabilizacion.ProvocaDescuadre, pDataProvocaDescuadreGen, services) Then

                        Dim CodEjerTrab As String = String.Empty
                        Dim filDiarioContable As New Filter
                        filDiarioContable.Add(New NumberFilterItem("IDDocumento", drDoc.Row("IDPago")))
                        filDiarioContable.Add(New NumberFilterItem("IDTipoApunte", CType(enumDiarioTipoApunte.Pago, Integer)))

                        Dim diDataDelete As New DiarioContable.DataDeleteWhereFilter(CType(drDoc.Row("IDEjercicio"), String), filDiarioContable)
                        BusinessProcesses.ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean)(AddressOf DiarioContable.DeleteWhereFilter, diDataDelete, services)

                        If servicesContabilizacion.ContabilidadMultiple Then
                            ' The same filter is applied again in the tax exercise; an empty
                            ' IDEjercicioTributario skips this second delete.
                            CodEjerTrab = CType(EjerService.GetEntity(drDoc.Row("IDEjercicio")), EjercicioContableInfo).IDEjercicioTributario
                            If Length(CodEjerTrab) > 0 Then
                                diDataDelete = New DiarioContable.DataDeleteWhereFilter(CodEjerTrab, filDiarioContable)
                                BusinessProcesses.ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean)(AddressOf DiarioContable.DeleteWhereFilter, diDataDelete, services)
                            End If
                        End If

                    End If
                Next
            End If
        End If

    End Sub

End Class

''' <summary>
''' Carries the process to undo, the Situacion for unposted payments (negative keeps it) and an
''' optional invoice that narrows DescontabilizarPagosLeasing.
''' </summary>
<Serializable()> _
Public Class DataDescontabilizarLeasing
    Public IDProcess As Guid
    Public NuevaSituacion As Integer
    Public IDFactura As Integer?
    Public Sub New(ByVal IDProcess As Guid, Optional ByVal NuevaSituacion As Integer = Nothing)
        Me.IDProcess = IDProcess
        Me.NuevaSituacion = NuevaSituacion
    End Sub
End Class
