' Business entity for the accounting journal table, whose rows are entries (apuntes) grouped into
' entries sets (NAsiento) within a fiscal year (IDEjercicio). Inserts get an auto-numbered
' IDApunte, validation requires IDEjercicio, and updates are turned into a DataPrcAddApuntes that
' the PrcAddApuntes process consumes. Filtered deletion first builds a WHERE clause that excludes
' protected entries, then loads the matching entries and cost-centre rows and validates them
' inside a transaction before deleting. DeleteWhereFilter instead checks for a closed year and
' closed periods, then delegates to a stored procedure. Field rules recompute amounts when the
' currency amount or currency changes.
Option Compare Text

Imports System
Imports System.Data
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports System.Collections.Generic
Imports Cyrinex.Expertis.Business.General.Moneda

Partial Public Class DiarioContable
    Inherits BusinessHelper

    ''' <summary>
    ''' Entity name passed to the base helper; DeleteWhereFilter also uses it as the source for its
    ''' closed-period query.
    ''' </summary>
    Private Const cnEntidad As String = "tbDiarioContable"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Tareas del proceso de inserción "

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarIdentificador, data, services)
    End Sub

    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Runs only for new rows whose IDApunte is empty, so an ID supplied by the caller is kept.
        If data.RowState = DataRowState.Added AndAlso Length(data("IDApunte")) = 0 Then
            data("IDApunte") = AdminData.GetAutoNumeric()
        End If
    End Sub

#End Region

#Region " Tareas del proceso de validación "

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarEjercicioObligatorio)
    End Sub

    <Task()> Public Shared Sub ValidarEjercicioObligatorio(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDEjercicio")) = 0 Then
            ApplicationService.GenerateError("Debe indicar un Ejercicio Contable.")
        End If
    End Sub

#End Region

#Region " Tareas del proceso de actualización "

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        ' Order matters: the package is first turned into a DataPrcAddApuntes, PrcAddApuntes then
        ' processes it, and only afterwards is the update marked as done.
        updateProcess.AddTask(Of UpdatePackage, DataPrcAddApuntes)(AddressOf PrepararAddApuntes)
        updateProcess.AddProcess(Of PrcAddApuntes)()
        updateProcess.AddTask(Of Object)(AddressOf Comunes.MarcarComoActualizado)
    End Sub

    <Task()> Public Shared Function PrepararAddApuntes(ByVal data As UpdatePackage, ByVal services As ServiceProvider) As DataPrcAddApuntes
        ' Takes the first table registered under each entity's type name, so the package must
        ' carry both journal and cost-centre tables.
        Dim tbApuntes As DataTable = data(GetType(DiarioContable).Name).First
        Dim tbApuntesCentro As DataTable = data(GetType(DiarioContableCentro).Name).First
        Return New DataPrcAddApuntes(tbApuntes, tbApuntesCentro, False)
    End Function

    ''' <summary>
    ''' Works in two passes: it first collects the distinct NAsiento values that match the caller's
    ''' filter, then re-reads every row of those asientos in the year, so whole asientos come back
    ''' even when the filter matched only some of their entries. It returns Nothing when the first
    ''' pass finds no rows.
    ''' </summary>
    <Task()> Public Shared Function ObtenerAsientosEliminar(ByVal data As DataObtenerAsientosEliminar, ByVal services As ServiceProvider) As DataTable
        'obtener el nasiento de los apuntes a eliminar
        Dim datFiltro As DataTable
        Dim oeng As New DataEngine
        Dim tb As DataTable = oeng.Filter("vFrmBorrarApuntesDiarioContable", data.Filtro, "DISTINCT NAsiento", Nothing, False, False)

        If tb.Rows.Count > 0 Then
            Dim filtroAsientos As New Filter

            filtroAsientos.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))

            ' OR group, so a row matches if it belongs to any of the collected asientos; it is
            ' nested under the IDEjercicio condition.
            Dim filtroNasiento As New Filter(FilterUnionOperator.Or)
            For Each dr As DataRow In tb.Select()
                filtroNasiento.Add(New StringFilterItem("NAsiento", dr("NAsiento")))
            Next
            filtroAsientos.Add(filtroNasiento)

            datFiltro = oeng.Filter("vFrmBorrarApuntesDiarioContable", filtroAsientos, Nothing, Nothing, False, False)
        End If

        Return datFiltro
    End Function

    ' Restringe el borrado a apuntes no vinculados a documentos (facturas, pagos, cobros,
    ' albaranes, movimientos) y excluye los tipos de apunte 47, 48 y 49 (cierre y liquidación)
    ' y 10 (re-apertura), que no se pueden eliminar de la tabla de apuntes.

    <Task()> Public Shared Sub DeleteApuntesFiltroRestricciones(ByVal data As DataDeleteApuntesFiltroRestricciones, ByVal services As ServiceProvider)
        ' The restrictions must run first, because they fill data.FiltroWhere, which is then
        ' passed on as the Where part of the deletion.
        ProcessServer.ExecuteTask(Of DataDeleteApuntesFiltroRestricciones)(AddressOf RestriccionesBorradoApuntes, data, services)
        Dim datos As New DataDeleteApuntesFiltro(data.IDEjercicio, data.Filtro, data.FiltroWhere)
        ProcessServer.ExecuteTask(Of DataDeleteApuntesFiltro)(AddressOf DeleteApuntesFiltro, datos, services)
    End Sub

    <Task()> Public Shared Sub RestriccionesBorradoApuntes(ByVal data As DataDeleteApuntesFiltroRestricciones, ByVal services As ServiceProvider)

        Dim flOtrosTiposApuntes As New Filter

        ' Limits deletion to entries with no MesCierre (not in a closed period) and TipoGeneracion
        ' equal to 1.
        flOtrosTiposApuntes.Add(New IsNullFilterItem("MesCierre", True))
        flOtrosTiposApuntes.Add(New NumberFilterItem("TipoGeneracion", FilterOperator.Equal, 1))

        data.FiltroWhere = flOtrosTiposApuntes.Compose(New AdoFilterComposer)

        ' The composed filter may be empty, so AND is added only when a condition already precedes
        ' it.
        If Length(data.FiltroWhere) > 0 Then
            data.FiltroWhere &= " AND "
        End If

        ' COALESCE turns a null IDDocumento into 0 because in SQL NULL NOT IN (...) is unknown,
        ' which would drop entries that have no document at all.
        data.FiltroWhere &= "(COALESCE(IDDocumento,0) NOT IN (SELECT [IDFactura] FROM tbFacturaVentaCabecera))"

        data.FiltroWhere &= " AND (COALESCE(IDDocumento,0) NOT IN (SELECT [IDFactura] FROM tbFacturaCompraCabecera))"

        data.FiltroWhere &= " AND (COALESCE(IDDocumento,0) NOT IN (SELECT [IDPago] FROM tbPago))"

        data.FiltroWhere &= " AND (COALESCE(IDDocumento,0) NOT IN (SELECT [IDCobro] FROM tbCobro))"

        data.FiltroWhere &= " AND (COALESCE(IDDocumento,0) NOT IN (SELECT [IDLineaAlbaran] FROM tbAlbaranCompraLinea))"

        data.FiltroWhere &= " AND (COALESCE(IDDocumento,0) NOT IN (SELECT [IDLineaAlbaran] FROM tbAlbaranVentaLinea))"

        data.FiltroWhere &= " AND (COALESCE(IDDocumento,0) NOT IN (SELECT [IDLineaMovimiento] FROM tbHistoricoMovimiento))"

        data.FiltroWhere &= " AND IDTipoApunte NOT IN (" & CStr(47) & ", " & CStr(48) & ", " & CStr(49) & ")"

        data.FiltroWhere &= " AND IDTipoApunte NOT IN (" & CStr(10) & ")"

    End Sub

    <Task()> Public Shared Sub DeleteApuntesFiltro(ByVal data As DataDeleteApuntesFiltro, ByVal services As ServiceProvider)
        Dim prcAddApuntes As DataPrcAddApuntes
        Dim dtApuntesCentro As DataTable
        Dim dtApuntes As DataTable

        ' Without a fiscal year nothing is loaded or deleted.
        If Length(data.IDEjercicio) > 0 Then
            Dim IDApuntes As String = String.Empty
            Dim IDAsientos As String = String.Empty
            ' The cost-centre rows are filtered only by this apuntes filter; the journal rows also
            ' get the year and the extra Where, e.g. year condition AND apuntes filter AND
            ' restriction clause.
            Dim filtroIDApuntes As String = data.FilterIDApuntes.Compose(New AdoFilterComposer)

            Dim filtroIDEjercicio As New Filter
            filtroIDEjercicio.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))

            IDApuntes = filtroIDEjercicio.Compose(New AdoFilterComposer)
            If Length(filtroIDApuntes) > 0 Then
                IDAsientos = filtroIDApuntes
                IDApuntes &= " AND " & filtroIDApuntes
            End If

            If Length(data.Where) > 0 Then
                IDApuntes &= " AND " & data.Where
            End If

            Dim oDCapunteCentroBusiness As New DiarioContableCentro
            dtApuntesCentro = oDCapunteCentroBusiness.Filter(wherePart:=IDAsientos)

            Dim oDCapunteBusiness As New DiarioContable
            dtApuntes = oDCapunteBusiness.Filter(wherePart:=IDApuntes)

            prcAddApuntes = New DataPrcAddApuntes(dtApuntes, dtApuntesCentro, False)

            ' The transaction starts before validation, so the validation reads and the delete
            ' share one transaction.
            ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)

            ' Validation detaches the rows of any failing asiento from dtApuntes, so the Delete
            ' below removes only asientos that passed.
            ProcessServer.ExecuteTask(Of DataPrcAddApuntes)(AddressOf ValidacionesDelete, prcAddApuntes, services)

            oDCapunteBusiness.Delete(dtApuntes)

            ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, True, services)
        End If

    End Sub

    ''' <summary>
    ''' Converts the entries into documents, validates them as asientos, and then reads the
    ''' per-asiento outcome from the DataResultadoAddApuntes service. Every asiento whose Estado is
    ''' not -1 gets its error text and its year and number appended to MsgErrores, and its rows are
    ''' removed from the entry table.
    ''' </summary>
    <Task()> Public Shared Sub ValidacionesDelete(ByVal datTrasform As DataPrcAddApuntes, ByVal services As ServiceProvider)

        Dim MsgErrores As String
        Dim ArrDocs As ArrayList

        ArrDocs = ProcessServer.ExecuteTask(Of DataPrcAddApuntes, ArrayList)(AddressOf ProcesoAddApuntes.TransformarEnDocumentos, datTrasform, services)

        ProcessServer.ExecuteTask(Of ArrayList)(AddressOf ProcesoAddApuntes.ValidarAsientosContables, ArrDocs, services)

        Dim data As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()

        If Not data.Estados Is Nothing Then
            For Each result As String In data.Estados.Items.Keys
                With data.Estados.Items(result)
                    If .Estado <> -1 Then
                        MsgErrores &= ProcessServer.ExecuteTask(Of DataAsientoEstado, String)(AddressOf DataAsientoEstado.GetMensajeError, data.Estados.Items(result), services)
                        MsgErrores &= AdminData.GetMessageText([Global].ParseFormatString("(Ejercicio: |; NAsiento: |)|", .IDEjercicio, .NAsiento, Environment.NewLine))

                        ' Matching rows are copied into a list first, because deleting rows while
                        ' the query is still enumerating the table would change the collection
                        ' under it.
                        Dim apuntesEliminar As Generic.List(Of DataRow) = (From dr In datTrasform.Apuntes Where dr("NAsiento") = .NAsiento Select dr).ToList

                        For Each dr As DataRow In apuntesEliminar
                            ' Delete followed by AcceptChanges takes an unchanged row out of the
                            ' table completely instead of leaving it marked as deleted, so a later
                            ' Delete of the table does not touch it.
                            dr.Delete()
                            dr.AcceptChanges()
                        Next

                    End If

                End With
            Next

        End If
    End Sub

    ''' <summary>
    ''' Returns True whenever no error is raised, including when IDEjercicio is empty and nothing is
    ''' done.
    ''' </summary>
    <Task()> Public Shared Function DeleteWhereFilter(ByVal data As DataDeleteWhereFilter, ByVal services As ServiceProvider) As Boolean

        Dim strFiltro As String = String.Empty


        If Not data.Filtro Is Nothing Then
            strFiltro = AdminData.ComposeFilter(data.Filtro)
        End If

        'Comprobar que el ejercicio está abierto y que los asientos no pertenecen a un período cerrado.
        If Length(data.IDEjercicio) > 0 Then

            Dim ejercicio As New EjercicioContable
            Dim dt As DataTable = ejercicio.SelOnPrimaryKey(data.IDEjercicio)

            ' A missing year row or a null EjercicioCerrado counts as open.
            If CBool(dt.Rows.Count > 0 AndAlso Nz(dt.Rows(0)("EjercicioCerrado"), False)) Then
                ApplicationService.GenerateError("El Ejercicio {0} está cerrado. No se pueden eliminar asientos.", Quoted(data.IDEjercicio))
            End If

            Dim oFilterMesCierre As New Filter

            oFilterMesCierre.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))

            oFilterMesCierre.Add(New IsNullFilterItem("MesCierre", False))

            ' Adding the caller's filter restricts the closed-period check to the rows that are
            ' actually about to be deleted.
            If Not data.Filtro Is Nothing AndAlso data.Filtro.Count > 0 Then
                oFilterMesCierre.Add(data.Filtro)
            End If

            Dim daEngine As New DataEngine
            ' TOP 1 is enough, because a single row in a closed period blocks the delete and
            ' supplies the NAsiento shown in the error.
            Dim dtAsientoMesCierre As DataTable = daEngine.Filter(cnEntidad, oFilterMesCierre, "TOP 1 IDEjercicio, NAsiento, MesCierre", Nothing, False, False)

            If dtAsientoMesCierre.Rows.Count > 0 Then
                ApplicationService.GenerateError("No se puede deshacer el cierre. El Asiento {0} ({1})está incluido en un período cerrado.", dtAsientoMesCierre.Rows(0)("NAsiento"), data.IDEjercicio)
            End If

            ' The stored procedure receives the year and the composed filter text, which is empty
            ' when no filter was given.
            AdminData.ExecuteNonQuery("sp_DCDeleteWhere", False, New Object() {data.IDEjercicio, strFiltro})
        End If

        Return True
    End Function

#End Region

#Region "Reglas de negocio"

    ''' <summary>
    ''' Maps each edited column to the rule that recalculates dependent fields; ImpMoneda and
    ''' IDMoneda drive the currency conversion.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules

        Dim businessRules As New BusinessRules

        businessRules.Add("IDCContable", AddressOf CambioCContable)
        businessRules.Add("ImpDebeA", AddressOf CambioImporteDebe)
        businessRules.Add("NAsiento", AddressOf CambioNAsiento)
        businessRules.Add("FechaApunte", AddressOf CambioFechaApunte)
        businessRules.Add("DescApunte", AddressOf CambioDescApunte)

        businessRules.Add("ImpMoneda", AddressOf CambioImpMoneda)
        businessRules.Add("IDMoneda", AddressOf CambioIDMonedaDivisa)
        businessRules.Add("ImpDebeB", AddressOf CambioImporteDebeB)

        Return businessRules

    End Function

    ''' <summary>
    ''' Stores the new value, then converts it only when both IDMoneda and FechaApunte are set,
    ''' using the rate in force on the entry date.
    ''' </summary>
    <Task()> Public Shared Sub CambioImpMoneda(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        data.Current(data.ColumnName) = data.Value
        'calculo el importeDivisa
        If Length(data.Current("IDMoneda")) > 0 AndAlso Nz(data.Current("FechaApunte"), Date.MinValue) <> Date.MinValue Then
            Dim oDatos As New DatosObtenerMoneda
            oDatos.IDMoneda = data.Current("IDMoneda")
            oDatos.Fecha = data.Current("FechaApunte")
            Dim m As MonedaInfo = ProcessServer.ExecuteTask(Of DatosObtenerMoneda, MonedaInfo)(AddressOf Moneda.ObtenerMoneda, oDatos, services)
            Dim cambio As Double = m.CambioA

            ' Example: ImpMoneda -100, CambioA 0.5 and NDecimalesImporte 2 give 50.00; the
            ' negative sign sends it to the credit side (DH H, ImpHaberA 50.00).
            Dim importeMoneda As Double = [Global].xRound(Math.Abs(Nz(data.Current("ImpMoneda"), 0) * cambio), m.NDecimalesImporte)
            ' A zero or empty amount goes to the debit side.
            If Nz(data.Current("ImpMoneda"), 0) < 0 Then
                data.Current("DH") = "H"
                data.Current("ImpHaberA") = importeMoneda
            Else
                data.Current("DH") = "D"
                data.Current("ImpDebeA") = importeMoneda
            End If

            ' The flag is set on the row before CambioImporteDebe runs on it.
            data.Current("NoRecalcularImpMoneda") = True

            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CambioImporteDebe, data, services)

        End If

    End Sub


    ''' <summary>
    ''' The new currency is written before the recalculation, so AplicarCambioDivisa sees it.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDMonedaDivisa(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AplicarCambioDivisa, data, services)
    End Sub


    <Task()> Public Shared Sub AplicarCambioDivisa(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        'Recalcular el importe moneda, por si se ha cambiado de moneda
        If Not Nz(data.Current("IDTipoApunte"), -1) = -1 Then
            If Length(data.Current("IDCContable")) > 0 AndAlso Length(data.Current("IDEjercicio")) > 0 Then
                ' When the row carries an IDMonedaOrigen value, that value overwrites IDMoneda,
                ' including one the user has just entered; the key check covers rows that lack the
                ' column.
                If data.Current.ContainsKey("IDMonedaOrigen") AndAlso Length(data.Current("IDMonedaOrigen")) > 0 Then
                    data.Current("IDMoneda") = data.Current("IDMonedaOrigen")
                End If
                ' Passes the whole row accessor, so the division calculation works from the
                ' account, year and currency now held on the row.
                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf CalcularImporteDivisa, data.Current, services)
            End If
        End If
    End Sub

#End Region

End Class
