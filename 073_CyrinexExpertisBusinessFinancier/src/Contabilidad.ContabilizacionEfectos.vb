' Reverses the accounting of payment remittances by removing their RemesaPago journal lines and
' returning the payments to an unaccounted state. Descontabilizar runs three tasks in order. The
' first registers a ProcessInfoContabilizacion holding the target situation, the second fills
' data.ElementosDescontabilizar, and the third sends each payment to either the unbalanced or the
' balanced undo path, and both paths read that registered info. DescontabilizarRemesa undoes a
' single remittance, either all of its entries or one entry number. Each deletion is preceded by a
' closed-month check, and Option Compare Text makes string comparisons in the file
' case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

'''<summary>
''' Clase para la Contabilidad de Efectos
'''</summary>
Public Class ContabilizacionEfectos

    ''' <summary>
    ''' The order is required because the third task reads the service registered by the first and
    ''' the ElementosDescontabilizar table filled by the second.
    ''' </summary>
    <Task()> Public Shared Sub Descontabilizar(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataDescontabilizacion)(AddressOf PrepararInformacionProceso, data, services)
        ProcessServer.ExecuteTask(Of DataDescontabilizacion)(AddressOf RecuperarElementosDescontabilizar, data, services)
        ProcessServer.ExecuteTask(Of DataDescontabilizacion)(AddressOf DescontabilizarPagosRemesa, data, services)
    End Sub

    ''' <summary>
    ''' A null NuevaSituacion is stored as -1, which both undo paths treat as leaving Situacion
    ''' unchanged.
    ''' </summary>
    <Task()> Public Shared Sub PrepararInformacionProceso(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)
        Dim info As New ProcessInfoContabilizacion(CInt(Nz(data.NuevaSituacion, -1)))
        services.RegisterService(info)
    End Sub

    ''' <summary>
    ''' Selects rows of this process with the remittance-payment entry type whose
    ''' GeneradoAsientoRemesa is anything but NoContabilizado. The column list supplies IDPago and
    ''' IDEjercicio, which later steps read by name, and a payment can appear on more than one row.
    ''' </summary>
    <Task()> Public Shared Sub RecuperarElementosDescontabilizar(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)
        Dim fil As New Filter
        fil.Add(New GuidFilterItem("IDProcess", data.IDProcess))
        fil.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.RemesaPago))
        fil.Add(New NumberFilterItem("GeneradoAsientoRemesa", FilterOperator.NotEqual, enumContabilizado.NoContabilizado))
        data.ElementosDescontabilizar = New BE.DataEngine().Filter("NegDescontabilizarRemesaPago", fil, "IDPago,IDEjercicio,IDTipoApunte,NAsiento")
    End Sub

    ''' <summary>
    ''' Works on payments of the remittance that are flagged as remittance-entry generated and whose
    ''' Contabilizado is not 1. After the closed-month check and deletion, each payment's flag is
    ''' recomputed. The function returns True whenever it reaches the end, and errors surface
    ''' through GenerateError.
    ''' </summary>
    <Task()> Public Shared Function DescontabilizarRemesa(ByVal data As DataDescontabilizarRemesa, ByVal services As ServiceProvider) As Boolean
        AdminData.BeginTx()
        Dim dtRemesa As DataTable = New RemesaPago().SelOnPrimaryKey(data.IDRemesa)
        Dim pagos As DataTable

        ' The array starts empty and grows one slot per payment, so three payments give length 3
        ' with their IDs at positions 0 to 2.
        Dim docs() As Object = New Object() {}
        If data.TodosAsientos Then
            Dim f As New Filter
            f.Add(New NumberFilterItem("GeneradoAsientoRemesa", FilterOperator.NotEqual, enumContabilizado.NoContabilizado))
            f.Add(New NumberFilterItem("Contabilizado", FilterOperator.NotEqual, 1))
            f.Add(New NumberFilterItem("IDRemesa", data.IDRemesa))
            pagos = New Pago().Filter(f)
        Else
            Dim f As New Filter
            f.Add(New NumberFilterItem("GeneradoAsientoRemesa", FilterOperator.NotEqual, enumContabilizado.NoContabilizado))
            f.Add(New NumberFilterItem("Contabilizado", FilterOperator.NotEqual, 1))
            f.Add(New NumberFilterItem("IDRemesa", data.IDRemesa))
            ' The filter is composed to an ADO string so it can be joined to the subquery, which
            ' keeps only payments referenced as IDDocumento by the given entry number and
            ' exercise. Single quotes in IDEjercicio are doubled for the SQL literal.
            pagos = New Pago().Filter(, "IdPago IN (Select IdDocumento From tbDiarioContable Where NAsiento=" & data.NAsiento & " AND IdEjercicio='" & Replace(data.IDEjercicio, "'", "''") & "') AND " & f.Compose(New AdoFilterComposer))
        End If

        For Each drPago As DataRow In pagos.Rows
            ReDim Preserve docs(docs.Length)
            docs(docs.Length - 1) = drPago("IDPago")
        Next

        If data.TodosAsientos Then
            ' When no payment matched, nothing is checked or deleted in this branch.
            If docs.Length > 0 Then
                Dim fcheck As New Filter
                fcheck.Add(New InListFilterItem("IDDocumento", docs, FilterType.Number))
                fcheck.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.RemesaPago))
                Dim fEjerCierre As New Filter
                fEjerCierre.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
                fEjerCierre.Add(New IsNullFilterItem("MesCierre", False))
                fEjerCierre.Add(fcheck)
                ' A single journal line with a non-null MesCierre among the targeted lines is
                ' enough to raise the error, which stops the method before DeleteWhere runs.
                Dim dtPC As DataTable = New BE.DataEngine().Filter("tbDiarioContable", fEjerCierre, "TOP 1 IDApunte, MesCierre")
                If dtPC.Rows.Count > 0 Then
                    ApplicationService.GenerateError("No se puede eliminar la Remesa, ya que el Periodo {0} está cerrado.", Quoted(CStr(dtPC.Rows(0)("MesCierre"))))
                End If
                NegocioGeneral.DeleteWhere(data.IDEjercicio, fcheck)
            End If
        Else
            ' The filter holds only NAsiento, so every line of that entry number in the exercise
            ' is targeted. This branch runs even when no payment matched.
            Dim fcheck As New Filter
            fcheck.Add(New NumberFilterItem("NAsiento", data.NAsiento))
            Dim fEjerCierre As New Filter
            fEjerCierre.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
            fEjerCierre.Add(New IsNullFilterItem("MesCierre", False))
            fEjerCierre.Add(fcheck)
            Dim dtPC As DataTable = New BE.DataEngine().Filter("tbDiarioContable", fEjerCierre, "TOP 1 IDApunte, MesCierre")
            If dtPC.Rows.Count > 0 Then
                ApplicationService.GenerateError("No se puede eliminar la Remesa, ya que el Periodo {0} está cerrado.", Quoted(CStr(dtPC.Rows(0)("MesCierre"))))
            End If
            NegocioGeneral.DeleteWhere(data.IDEjercicio, fcheck)
        End If

        For Each dr As DataRow In pagos.Rows
            Dim dataEst As New Comunes.DataValidarEstado(dr("IDPago"), enumDiarioTipoApunte.RemesaPago)
            dataEst.Descontabilizar = True
            ' Descontabilizar=True makes ValidarEstado recompute the flag after the deletion. Only
            ' a result of NoContabilizado resets Situacion to Pendiente.
            dr("GeneradoAsientoRemesa") = ProcessServer.ExecuteTask(Of Comunes.DataValidarEstado, Integer)(AddressOf Comunes.ValidarEstado, dataEst, services)
            If dr("GeneradoAsientoRemesa") = enumContabilizado.NoContabilizado Then
                dr("Situacion") = enumPagoSituacion.Pendiente
            End If
        Next

        ' All modified payment rows are saved in one call.
        BE.BusinessHelper.UpdateTable(pagos)
        Return True
    End Function

    ''' <summary>
    ''' Collects every IDPago into docs and asks ComprobarDescuadreAsiento which of those documents
    ''' sit in unbalanced entries. Those payments are loaded into a table wrapped by
    ''' DataProvocaDescuadre, keyed by IDPago. Each retrieved row is then handled on its own, so a
    ''' payment that appears on two rows is processed twice.
    ''' </summary>
    <Task()> Public Shared Sub DescontabilizarPagosRemesa(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)
        Dim docs() As Object = New Object() {}
        For Each dr As DataRow In data.ElementosDescontabilizar.Rows
            ReDim Preserve docs(docs.Length)
            docs(docs.Length - 1) = dr("IDPago")
        Next

        Dim f As New Filter
        f.Add(New InListFilterItem("IDDocumento", docs, FilterType.Number))
        Dim descuadradosBase As Integer() = ProcessServer.ExecuteTask(Of Filter, Integer())(AddressOf ProcesoContabilizacion.ComprobarDescuadreAsiento, f, services)
        ' The returned IDs are copied into their own list, and the payment query below reads
        ' only that list.
        Dim idsDescuadrados() As Object = New Object(descuadradosBase.Length - 1) {}
        ' Array.CopyTo boxes each Integer into the Object array. An empty result gives New
        ' Object(-1) {}, which is a zero-length array, so the payment query gets an empty list.
        descuadradosBase.CopyTo(idsDescuadrados, 0)
        Dim pagos As DataTable = New Pago().Filter(New InListFilterItem("IDPago", idsDescuadrados, FilterType.Number))

        Dim dataDescuadre As New ProcesoContabilizacion.DataProvocaDescuadre(pagos, "IDPago")

        For Each dr As DataRow In data.ElementosDescontabilizar.Rows
            ' The same dataDescuadre and its payment table are reused, and only IDDescuadra
            ' changes per row.
            dataDescuadre.IDDescuadra = dr("IDPago")
            ' When ProvocaDescuadre returns True, the payment goes through the unbalanced path.
            ' Otherwise its own remittance entries are deleted one payment at a time.
            If ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataProvocaDescuadre, Boolean)(AddressOf ProcesoContabilizacion.ProvocaDescuadre, dataDescuadre, services) Then
                ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataProvocaDescuadre)(AddressOf DescontabilizarRemesaPagoDescuadrado, dataDescuadre, services)
            Else
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf DescontabilizarRemesaPagoNoDescuadrado, dr, services)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Deletes no journal lines itself. It resets only the rows of ElementosDescuadrados that match
    ''' IDDescuadra and then saves that whole table.
    ''' </summary>
    <Task()> Public Shared Sub DescontabilizarRemesaPagoDescuadrado(ByVal data As ProcesoContabilizacion.DataProvocaDescuadre, ByVal services As ServiceProvider)
        If data.ElementosDescuadrados IsNot Nothing AndAlso data.ElementosDescuadrados.Rows.Count > 0 Then
            Dim info As ProcessInfoContabilizacion = services.GetService(Of ProcessInfoContabilizacion)()
            ' For a payment 42 the expression is "IDPago=42".
            Dim rowes() As DataRow = data.ElementosDescuadrados.Select("IDPago=" & data.IDDescuadra)
            For i As Integer = 0 To rowes.Length - 1
                Dim dr As DataRow = rowes(i)
                dr("GeneradoAsientoRemesa") = enumContabilizado.NoContabilizado
                ' With NuevaSituacion unset or -1, Situacion is kept.
                If info.NuevaSituacion.HasValue AndAlso info.NuevaSituacion >= 0 Then dr("Situacion") = info.NuevaSituacion
                dr("FechaPago") = DBNull.Value
                ' FechaPago is cleared before these calls, so both date updates see an empty
                ' payment date.
                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Pago.ActualizarFechaParaDeclaracionFactura, New DataRowPropertyAccessor(dr), services)
                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Cobro.ActualizarFechaCobroDesdePago, New DataRowPropertyAccessor(dr), services)
            Next
            BE.BusinessHelper.UpdatePackage(New UpdatePackage(data.ElementosDescuadrados))
        End If
    End Sub

    ''' <summary>
    ''' Checks for closed months across the row's exercise and, under multiple accounting, its tax
    ''' exercise. It then deletes this payment's remittance lines in each of them and reloads the
    ''' payment to reset its state.
    ''' </summary>
    <Task()> Public Shared Sub DescontabilizarRemesaPagoNoDescuadrado(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim param As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
        Dim dataDelete As DiarioContable.DataDeleteWhereFilter

        Dim dtEjerCerr As DataTable
        Dim Sfiltr As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
        Dim fDelete As New Filter
        fDelete.Add(New NumberFilterItem("IDDocumento", data("IDPago")))
        fDelete.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.RemesaPago))

        ' This is an OR group, so with exercise A linked to tax exercise B the check matches
        ' closed lines in either A or B.
        Dim fc As New Filter(FilterUnionOperator.Or)
        Dim fEjerCierre As New Filter
        fc.Add(New StringFilterItem("IDEjercicio", data("IDEjercicio")))

        Dim IdEjercNO As String
        Dim EjerConf As EjercicioContableInfo
        ' The exercise info comes from the cached EjercicioContableInfo. An empty
        ' IDEjercicioTributario leaves only the row's own exercise in the check and the deletion.
        If param.ContabilidadMultiple Then
            EjerConf = Sfiltr.GetEntity(data("IDEjercicio"))
            IdEjercNO = EjerConf.IDEjercicioTributario
            If (Length(IdEjercNO) > 0) Then
                fc.Add(New StringFilterItem("IDEjercicio", IdEjercNO))
            End If
        End If

        fEjerCierre.Add(fc)
        fEjerCierre.Add(New IsNullFilterItem("MesCierre", False))
        fEjerCierre.Add(fDelete)
        dtEjerCerr = New BE.DataEngine().Filter("tbDiarioContable", fEjerCierre, "TOP 1 IDApunte, MesCierre")
        If dtEjerCerr.Rows.Count > 0 Then
            ApplicationService.GenerateError("No se puede eliminar la Remesa, ya que el Periodo {0} está cerrado.", Quoted(CStr(dtEjerCerr.Rows(0)("MesCierre"))))
        End If

        ' The same fDelete is used for both exercises, so the document and entry-type conditions
        ' are identical in each deletion.
        dataDelete = New DiarioContable.DataDeleteWhereFilter(data("IDEjercicio"), fDelete)
        ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean)(AddressOf DiarioContable.DeleteWhereFilter, dataDelete, services)
        If Length(IdEjercNO) > 0 Then
            dataDelete = New DiarioContable.DataDeleteWhereFilter(IdEjercNO, fDelete)
            ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean)(AddressOf DiarioContable.DeleteWhereFilter, dataDelete, services)
        End If

        ' The payment is reread after the deletion, and nothing is updated if it no longer exists.
        Dim dtPag As DataTable = New Pago().SelOnPrimaryKey(data("IDPago"))
        If Not dtPag Is Nothing AndAlso dtPag.Rows.Count > 0 Then
            Dim info As ProcessInfoContabilizacion = services.GetService(Of ProcessInfoContabilizacion)()
            'Actualizamos el estado del pago
            Dim dataEst As New Comunes.DataValidarEstado(data("IDPago"), enumDiarioTipoApunte.RemesaPago)
            dataEst.Descontabilizar = True
            ' Unlike DescontabilizarRemesa, Situacion here follows NuevaSituacion rather than the
            ' recomputed flag.
            dtPag.Rows(0)("GeneradoAsientoRemesa") = ProcessServer.ExecuteTask(Of Comunes.DataValidarEstado, Integer)(AddressOf Comunes.ValidarEstado, dataEst, services)

            If info.NuevaSituacion.HasValue AndAlso info.NuevaSituacion >= 0 Then
                dtPag.Rows(0)("Situacion") = info.NuevaSituacion
            End If
            dtPag.Rows(0)("FechaPago") = DBNull.Value
            'Finalmente actualizamos la información del pago contablizado
            BE.BusinessHelper.UpdatePackage(New UpdatePackage(dtPag))
            ' Here the date updates run after the save, whereas the unbalanced path runs them
            ' before UpdatePackage.
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Pago.ActualizarFechaParaDeclaracionFactura, New DataRowPropertyAccessor(dtPag.Rows(0)), services)
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Cobro.ActualizarFechaCobroDesdePago, New DataRowPropertyAccessor(dtPag.Rows(0)), services)
        End If
    End Sub

    <Serializable()> _
    Public Class DataDescontabilizarRemesa
        Public IDRemesa As Integer
        Public TodosAsientos As Boolean
        Public IDEjercicio As String
        Public NAsiento As Integer
    End Class

End Class

''' <summary>
''' Extends the accounting process data with a bank-grouping flag taken from the simulation info.
''' ImporteTotal is not set by the constructor.
''' </summary>
<Serializable()> _
Public Class DataPrcContabilizacionEfectos
    Inherits DataPrcContabilizacion

    Public AgruparBanco As Boolean
    Public ImporteTotal As Double

    ''' <summary>
    ''' The base constructor receives the simulation info, and only AgruparPorBanco is copied here.
    ''' </summary>
    Public Sub New(ByVal data As DataSimulacionContableInfo)
        MyBase.New(data)
        Me.AgruparBanco = data.AgruparPorBanco
    End Sub
End Class
