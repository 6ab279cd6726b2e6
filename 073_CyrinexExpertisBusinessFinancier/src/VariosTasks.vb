' Undoes the accounting of Varios payment lines and carries grouping data for their posting.
' AsientoCabVarios and DataPrcContabilizacionVarios hold the bank-grouping flag, bank and total.
' Descontabilizar registers the requested payment state, loads the process's rows whose
' Contabilizado is 0, and asks ProvocaDescuadre about each line. Lines it rejects have their
' PagoVarios journal entries deleted and their ObraVariosControl record reset, then the same is
' repeated for the linked tax exercise.
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Public Class AsientoCabVarios
    Inherits AsientoCab
    Public AgruparPorBanco As Boolean
    ''' <summary>
    ''' The constructor sets only AgruparPorBanco. IDCContableBanco and ImporteTotal stay Nothing
    ''' and 0 until assigned.
    ''' </summary>
    Public IDCContableBanco As String
    Public ImporteTotal As Double

    Public Sub New(ByVal IDEjercicio As String, ByVal FechaApunte As Date, ByVal IDTipoApunte As enumDiarioTipoApunte, ByVal AgruparPorBanco As Boolean)
        MyBase.New(IDEjercicio, FechaApunte, IDTipoApunte)
        Me.AgruparPorBanco = AgruparPorBanco
    End Sub
End Class
Public Class ContabilizacionVarios
    ''' <summary>
    ''' The order is required. The ProcessInfoContabilizacion service registered first is read when
    ''' records are reset, and DescontabilizarVarios works on the table that
    ''' RecuperarElementosDescontabilizar stores in data.
    ''' </summary>
    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub Descontabilizar(ByVal data As DataDescontabilizacion, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of DataDescontabilizacion)(AddressOf PrepararInformacionProceso, data, services)
        Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of DataDescontabilizacion)(AddressOf RecuperarElementosDescontabilizar, data, services)
        Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of DataDescontabilizacion)(AddressOf DescontabilizarVarios, data, services)
    End Sub

    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub PrepararInformacionProceso(ByVal data As DataDescontabilizacion, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        ' A missing NuevaSituacion becomes -1, which the reset step treats as "leave Pagado
        ' unchanged".
        Dim iNuevaSituacion As Integer = CInt(Expertis.Engine.Global.Nz(data.NuevaSituacion, -1))
        services.RegisterService(New ProcessInfoContabilizacion(iNuevaSituacion))
    End Sub

    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub RecuperarElementosDescontabilizar(ByVal data As DataDescontabilizacion, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        Dim flt As New Filter
        flt.Add(New GuidFilterItem("IDProcess", data.IDProcess))
        flt.Add(New NumberFilterItem("Contabilizado", FilterOperator.Equal, 0))
        data.ElementosDescontabilizar = New Engine.BE.DataEngine().Filter("NegDescontabilizarVarios", flt, "IDLineaVariosControl,IDEjercicio", Nothing, False, False)
    End Sub

    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub DescontabilizarVarios(ByVal data As DataDescontabilizacion, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        ' An empty table ends the task here, before any descuadre check is made.
        If data.ElementosDescontabilizar.Rows.Count = 0 Then Exit Sub

        ' Starts as a zero-length Object array and gains one slot per row, collecting every
        ' IDLineaVariosControl. For example, rows 12 and 15 give {12, 15}.
        Dim ldummy() As Object = System.Array.CreateInstance(GetType(Object), 0)
        Dim irows As DataRow
        For Each irows In data.ElementosDescontabilizar.Rows
            ReDim Preserve ldummy(ldummy.Length)
            ldummy(ldummy.Length - 1) = irows("IDLineaVariosControl")
        Next

        Dim fltComprobar As New Filter
        fltComprobar.Add(New InListFilterItem("IDDocumento", ldummy, FilterType.Numeric))
        ' The ids returned here replace the list: ReDim without Preserve resizes ldummy to their
        ' count and CopyTo refills it. An empty result leaves a zero-length array.
        Dim iDdescuadra() As Integer = BE.BusinessProcesses.ProcessServer.ExecuteTask(Of Filter, Integer())(AddressOf ProcesoContabilizacion.ComprobarDescuadreAsiento, fltComprobar, services)
        ' en data se tienen los que falta realmente

        ReDim ldummy(iDdescuadra.Length - 1)
        iDdescuadra.CopyTo(ldummy, 0)

        ' Buscamos los descuadrados
        Dim bh As Engine.BE.BusinessHelper = Engine.BE.BusinessHelper.CreateBusinessObject("ObraVariosControl")
        ' When no id was returned, dtoDescuadra stays Nothing and DataProvocaDescuadre is still
        ' built with it.
        Dim dtoDescuadra As DataTable
        If ldummy.Length > 0 Then _
            dtoDescuadra = bh.Filter(New InListFilterItem("IDLineaVariosControl", ldummy, FilterType.Numeric), Nothing, Nothing)

        ' acabamos preparando los datos para provocar el descuadre
        Dim data_Descuadrada As New ProcesoContabilizacion.DataProvocaDescuadre(dtoDescuadra, "IDLineaVariosControl")

        ' One DataProvocaDescuadre is reused, with IDDescuadra switched per row. True from
        ' ProvocaDescuadre sends the row to the empty task, and False deletes its entries.
        For Each rowData As DataRow In data.ElementosDescontabilizar.Rows
            data_Descuadrada.IDDescuadra = rowData("IDLineaVariosControl")
            If BE.BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataProvocaDescuadre, Boolean)(AddressOf ProcesoContabilizacion.ProvocaDescuadre, data_Descuadrada, services) Then
                BE.BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataProvocaDescuadre)(AddressOf DescontabilizarVariosDescuadrado, data_Descuadrada, services)
            Else
                BE.BusinessProcesses.ProcessServer.ExecuteTask(Of DataRow)(AddressOf DescontabilizarVariosNoDescuadrado, rowData, services)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The body is empty, so a True from ProvocaDescuadre leaves nothing else for this class to do
    ''' with that row.
    ''' </summary>
    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub DescontabilizarVariosDescuadrado(ByVal data As ProcesoContabilizacion.DataProvocaDescuadre, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        '' El propio tasks correspondiente de ProcesoContabilizacion insertará el diario descuadrado
    End Sub

    ''' <summary>
    ''' The tax exercise is read before the row's IDEjercicio is overwritten. The recursive call
    ''' then looks up the tax exercise of that exercise and stops once none is named or multiple
    ''' accounting is off.
    ''' </summary>
    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub DescontabilizarVariosNoDescuadrado(ByVal data As DataRow, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        ' elimina el asiento
        Dim param As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
        Dim IDEjercicioTributario As String = String.Empty
        If param.ContabilidadMultiple Then
            Dim infoEjercicios As Cyrinex.Expertis.Business.General.EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of Cyrinex.Expertis.Business.General.EntityInfoCache(Of EjercicioContableInfo))()
            Dim infoEjercicio As EjercicioContableInfo = infoEjercicios.GetEntity(data("IDEjercicio"))
            IDEjercicioTributario = infoEjercicio.IDEjercicioTributario
        End If

        ' borrar asientos
        Dim process As ProcessInfoContabilizacion = services.GetService(Of ProcessInfoContabilizacion)()
        Dim flt As New Filter
        ' The delete is scoped to the row's exercise, document id and PagoVarios type, so entries
        ' in a tax exercise wait for the recursive call.
        flt.Add(New NumberFilterItem("IDDocumento", data("IDLineaVariosControl")))
        flt.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.PagoVarios))
        Dim DeleteData As New DiarioContable.DataDeleteWhereFilter(CType(data("IDEjercicio"), String), flt)
        BE.BusinessProcesses.ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean)(AddressOf DiarioContable.DeleteWhereFilter, DeleteData, services)

        ' insertar el documento descontabilizado
        Dim bh As Engine.BE.BusinessHelper = Engine.BE.BusinessHelper.CreateBusinessObject("ObraVariosControl")
        Dim dtDocumento As DataTable = bh.SelOnPrimaryKey(data("IDLineaVariosControl"))
        ' When no record is found, the state update is skipped, but the tax-exercise pass below
        ' still runs.
        If Not dtDocumento Is Nothing AndAlso dtDocumento.Rows.Count > 0 Then
            ' en data se tienen los que falta realmente
            Dim dsInfo As New Cyrinex.Expertis.Business.General.Comunes.DataValidarEstado(CType(data("IDLineaVariosControl"), Integer), enumDiarioTipoApunte.PagoVarios)
            ' With Descontabilizar set, ValidarEstado returns the state that is written to
            ' Contabilizado.
            dsInfo.Descontabilizar = True
            ' actualiza el Estado del documento
            dtDocumento.Rows(0)("Contabilizado") = BE.BusinessProcesses.ProcessServer.ExecuteTask(Of Cyrinex.Expertis.Business.General.Comunes.DataValidarEstado, Integer)(AddressOf Cyrinex.Expertis.Business.General.Comunes.ValidarEstado, dsInfo, services)
            ' no se ha contabilizado
            dtDocumento.Rows(0)("FechaContabilizacion") = DBNull.Value
            ' actualizamos la situacion de pago
            If Not process.NuevaSituacion Is Nothing AndAlso process.NuevaSituacion >= 0 Then dtDocumento.Rows(0)("Pagado") = process.NuevaSituacion
            ' Pagado changes only when NuevaSituacion is set and non-negative, so the default -1
            ' keeps it. One package saves Contabilizado, FechaContabilizacion and Pagado together.
            BE.BusinessHelper.UpdatePackage(New UpdatePackage(dtDocumento))
        End If

        If param.ContabilidadMultiple AndAlso Length(IDEjercicioTributario) > 0 Then
            ' This overwrites IDEjercicio in the caller's row, which belongs to
            ' data.ElementosDescontabilizar. AcceptChanges clears its modified state before the
            ' same steps run against the tax exercise.
            data("IDEjercicio") = IDEjercicioTributario
            data.AcceptChanges()
            Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of DataRow)(AddressOf DescontabilizarVariosNoDescuadrado, data, services)
        End If
    End Sub
End Class

<System.Serializable()> _
Public Class DataPrcContabilizacionVarios
    Inherits DataPrcContabilizacion

    Public AgruparBanco As Boolean
    Public IDBancoPropio As String
    Public ImporteTotal As Double

    ''' <summary>
    ''' Copies the grouping flag and the bank from the simulation info. ImporteTotal is not set here
    ''' and stays 0 until assigned.
    ''' </summary>
    Public Sub New(ByVal data As DataSimulacionContableInfo)
        MyBase.New(data)
        AgruparBanco = data.AgruparPorBanco
        IDBancoPropio = data.IDBancoPropio
    End Sub
End Class
