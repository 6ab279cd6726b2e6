' Reverses the posting of expense lines stored in ObraGastoControl for one process.
' Descontabilizar runs three tasks in a fixed order. First it registers a
' ProcessInfoContabilizacion holding the requested payment situation. Next it loads the process
' rows from NegDescontabilizarGasto whose Contabilizado is not No. Last it handles each row: if
' ProvocaDescuadre reports that removing the row would unbalance its entry, only Pagado changes;
' any other row has its Gasto journal lines deleted and its state recomputed. The later tasks read
' ProcessInfoContabilizacion and ParametroContabilizacion from services, so the first step must
' run before them.
Option Compare Text
#If Not PocketPC Then
Option Strict Off
Option Explicit On


Imports Cyrinex.Expertis.Business.BusinessEnum

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.General.Comunes

Public Class ContabilizacionGastos

    <Task()> Public Shared Sub Descontabilizar(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataDescontabilizacion)(AddressOf PrepararInformacionProceso, data, services)
        ProcessServer.ExecuteTask(Of DataDescontabilizacion)(AddressOf RecuperarElementosDescontabilizar, data, services)
        ProcessServer.ExecuteTask(Of DataDescontabilizacion)(AddressOf DescontabilizarGastos, data, services)
    End Sub

    <Task()> Public Shared Sub PrepararInformacionProceso(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)
        ' A missing NuevaSituacion becomes -1, and the later tasks only write Pagado when the
        ' value is zero or more, so -1 leaves the payment situation untouched.
        Dim nSituacion As Integer = CInt(Nz(data.NuevaSituacion, -1))
        services.RegisterService(New ProcessInfoContabilizacion(nSituacion))
    End Sub

    <Task()> Public Shared Sub RecuperarElementosDescontabilizar(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)
        Dim flt As New Filter
        flt.Add(New GuidFilterItem("IDProcess", data.IDProcess))
        ' Any Contabilizado value other than No qualifies; rows come ordered by line and then by
        ' exercise.
        flt.Add(New NumberFilterItem("Contabilizado", FilterOperator.DistinctTo, enumContabilizado.No))

        data.ElementosDescontabilizar = New DataEngine().Filter("NegDescontabilizarGasto", flt, "IDLineaGastoControl,IDEjercicio")
    End Sub


    <Task()> Public Shared Sub DescontabilizarGastos(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)

        ' With no rows the descuadre check is never run.
        If data.ElementosDescontabilizar.Rows.Count = 0 Then Return
        ' Starts empty and grows by one slot per row, so three rows give three line IDs.
        Dim IDDocumento(-1) As Object
        For Each dr As DataRow In data.ElementosDescontabilizar.Rows
            ReDim Preserve IDDocumento(IDDocumento.Length)
            IDDocumento(IDDocumento.Length - 1) = dr!IDLineaGastoControl
        Next
        Dim ff As New Filter
        ff.Add(New InListFilterItem("IDDocumento", IDDocumento))
        'Aquí miraremos si la contabilización que queremos borrar implica que el asiento quede desquadrado
        Dim lIDDescuadra() As Integer = ProcessServer.ExecuteTask(Of Filter, Integer())(AddressOf ProcesoContabilizacion.ComprobarDescuadreAsiento, ff, services)
        ' The same array is reused for the unbalancing IDs, copied from Integer() to Object() for
        ' the list filter; an empty result makes ReDim(-1) yield a zero-length array.
        ReDim IDDocumento(lIDDescuadra.Length - 1)
        lIDDescuadra.CopyTo(IDDocumento, 0)
        Dim dtElementosDescuadrados As DataTable
        Dim oBO As BusinessHelper = Expertis.Engine.BE.BusinessHelper.CreateBusinessObject("ObraGastoControl")
        ' The array is never Nothing after the ReDim, so with no unbalancing IDs the table stays
        ' Nothing and is passed that way to DataProvocaDescuadre.
        If Not IDDocumento Is Nothing AndAlso IDDocumento.Length > 0 Then
            dtElementosDescuadrados = oBO.Filter(New InListFilterItem("IDLineaGastoControl", IDDocumento))
        End If

        ' Reused for every row; only IDDescuadra changes between iterations.
        Dim oData As New ProcesoContabilizacion.DataProvocaDescuadre(dtElementosDescuadrados, "IDLineaGastoControl")
        For Each dr As DataRow In data.ElementosDescontabilizar.Rows
            oData.IDDescuadra = dr!IDLineaGastoControl
            If ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataProvocaDescuadre, Boolean)(AddressOf ProcesoContabilizacion.ProvocaDescuadre, oData, services) Then
                'Eliminamos los elementos desquadrados teniendo en cuenta el estado del proceso
                'Si no hay estado del proceso, dejamos pendiente
                'Si hay estado de proceso, ponemos al estado que le corresponde
                ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataProvocaDescuadre)(AddressOf DescontabilizarGastoDescuadrado, oData, services)
            Else
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf DescontabilizarGastoNoDescuadrado, dr, services)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Finds the line in the unbalanced table and, when a situation was requested, writes it to
    ''' Pagado and saves that table. Journal lines and Contabilizado stay as they were, so the entry
    ''' remains balanced, and a line missing from the table updates nothing.
    ''' </summary>
    <Task()> Public Shared Sub DescontabilizarGastoDescuadrado(ByVal data As ProcesoContabilizacion.DataProvocaDescuadre, ByVal services As ServiceProvider)
        Dim oInfoProcess As ProcessInfoContabilizacion = services.GetService(Of ProcessInfoContabilizacion)()

        Dim oFilt As New Filter
        oFilt.Add(New NumberFilterItem("IDLineaGastoControl", data.IDDescuadra))
        Dim strSel As String = oFilt.Compose(New AdoFilterComposer)
        Dim lElementos() As DataRow = data.ElementosDescuadrados.Select(strSel)

        If lElementos.Length > 0 Then
            If oInfoProcess.NuevaSituacion >= 0 Then
                lElementos(0)!Pagado = oInfoProcess.NuevaSituacion
                Dim oBO As BusinessHelper = Expertis.Engine.BE.BusinessHelper.CreateBusinessObject("ObraGastoControl")
                oBO.Update(New UpdatePackage(lElementos(0).Table))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the line's Gasto journal lines in the row's exercise, then recomputes Contabilizado
    ''' through ValidarEstado with Descontabilizar set, clears FechaContabilizacion and applies the
    ''' requested Pagado. With multiple accounting, the tax exercise of the row's exercise is looked
    ''' up first, and the method then calls itself for that exercise.
    ''' </summary>
    <Task()> Public Shared Sub DescontabilizarGastoNoDescuadrado(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oParametroContabilizacion As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()

        Dim eje As String = String.Empty
        If oParametroContabilizacion.ContabilidadMultiple Then
            Dim oCache As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
            Dim oEjercicio As EjercicioContableInfo = oCache.GetEntity(data("IDEjercicio"))
            eje = oEjercicio.IDEjercicioTributario
        End If
        Dim oProcessInfo As ProcessInfoContabilizacion = services.GetService(Of ProcessInfoContabilizacion)()
        Dim oFilterDelete As New Filter
        oFilterDelete.Add(New NumberFilterItem("IDDocumento", data("IDLineaGastoControl")))
        oFilterDelete.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.Gasto))
        Dim DataDelete As New DiarioContable.DataDeleteWhereFilter(CStr(data("IDEjercicio")), oFilterDelete)
        ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean)(AddressOf DiarioContable.DeleteWhereFilter, DataDelete, services)

        Dim oBO As BusinessHelper = Expertis.Engine.BE.BusinessHelper.CreateBusinessObject("ObraGastoControl")
        ' Aquí cargamos el elemento que queremos marcar como pendiente
        Dim oTable As DataTable = oBO.SelOnPrimaryKey(data.Item("IDLineaGastoControl"))
        'Cambiar a Estado PENDIENTE los elementos
        If Not oTable Is Nothing AndAlso oTable.Rows.Count > 0 Then
            Dim oData As New DataValidarEstado(CInt(data!IDLineaGastoControl), enumDiarioTipoApunte.Gasto)
            oData.Descontabilizar = True
            ' The state comes from ValidarEstado for this line and the Gasto type, rather than
            ' being set straight to not posted.
            oTable.Rows(0)("Contabilizado") = ProcessServer.ExecuteTask(Of General.Comunes.DataValidarEstado, Integer)(AddressOf General.Comunes.ValidarEstado, oData, services)
            oTable.Rows(0)("FechaContabilizacion") = DBNull.Value
            If oProcessInfo.NuevaSituacion >= 0 Then
                oTable.Rows(0)("Pagado") = oProcessInfo.NuevaSituacion
            End If
            BusinessHelper.UpdatePackage(New UpdatePackage(oTable))
        End If
        If oParametroContabilizacion.ContabilidadMultiple Then
            If Length(eje) > 0 Then
                ' The caller's row is rewritten to the tax exercise and marked unchanged before
                ' recursing. Example: a row in exercise A whose tax exercise is B deletes lines in
                ' A, then in B, and stops once B has no tax exercise of its own.
                data("IDEjercicio") = eje
                data.AcceptChanges()
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf DescontabilizarGastoNoDescuadrado, data, services)
            End If
        End If
    End Sub

End Class
#End If
