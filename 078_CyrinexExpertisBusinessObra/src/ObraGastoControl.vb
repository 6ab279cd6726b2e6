' Option Compare Text makes string comparisons in this file case-insensitive. The class manages
' expense-control lines of a project, stored in tbObraGastoControl. A new line gets an
' auto-numbered key. A delete first checks the line's state, then updates the purchase delivery
' note, removes and marks the row, and finally refreshes the project header. Field-change rules
' cascade: changing the project clears the job, changing the job can realign the project, and both
' job and expense changes call ComprobarLineasGasto to pick the matching planned expense line.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class ObraGastoControl
    Inherits BusinessHelper


#Region " Constantes "
    ' Nombre de la Entidad
    Private Const cnEntidad As String = "tbObraGastoControl"
#End Region

#Region " Constructores "
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' Each read creates a new ObraCabecera business object, which the base class uses as the
    ''' target for delegated updates.
    ''' </summary>
    Public Overrides ReadOnly Property UpdateDelegatedOn() As Cyrinex.Expertis.Engine.BE.BusinessHelper
        Get
            Return BusinessHelper.CreateBusinessObject("ObraCabecera")
        End Get
    End Property
#End Region

#Region "Alta"
    ' Define las tareas del proceso AddNew
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
        ' Base tasks are registered first, so FillDefaultValues runs after them.
        MyBase.RegisterAddnewTasks(addnewProcess)
        ' Agrega campos por defecto
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarClavePrimaria, data, services)
    End Sub

    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The key always comes from AdminData.GetAutoNumeric and overwrites any value already in
        ' the row.
        data("IDLineaGastoControl") = AdminData.GetAutoNumeric()
    End Sub

#End Region

#Region "Borrado"

    ' Define las tareas del proceso Delete
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Process)
        ' Order matters here. ComprobarEstados runs first, so an invoiced, paid or posted line
        ' raises its error before the delivery note is touched or the row is deleted.
        ' ActualizarCabecera runs last, after the row is gone.
        MyBase.RegisterDeleteTasks(deleteProcess)
        ' Prevalidamos y Actualizamos albaran
        deleteProcess.AddTask(Of DataRow)(AddressOf ComprobarEstados)
        deleteProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ActualizarAlbaranCompra)

        deleteProcess.AddTask(Of DataRow)(AddressOf Comunes.DeleteEntityRow)
        'Marcar los registros de la tabla al borrar
        deleteProcess.AddTask(Of DataRow)(AddressOf Comunes.MarcarComoEliminado)
        ' Actualizamos los datos de cabecera
        deleteProcess.AddTask(Of DataRow)(AddressOf ActualizarCabecera)
    End Sub

    <Task()> Public Shared Sub ComprobarEstados(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The flags are tested in this order and only the first true one is reported; for example,
        ' a line both invoiced and paid reports only "Facturada".
        If CType(data("Facturado"), Boolean) Then
            ApplicationService.GenerateError("No se puede borrar esta línea. Está Facturada.")
        ElseIf CType(data("Pagado"), Boolean) Then
            ApplicationService.GenerateError("No se puede borrar esta línea. Está Pagada.")
        ElseIf CType(data("Contabilizado"), Boolean) Then
            ApplicationService.GenerateError("No se puede borrar esta línea. Está Contabilizada.")
        End If
    End Sub

    <Task()> Public Shared Sub ActualizarCabecera(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim dtCab As DataTable
        Dim oCabecera As New ObraCabecera
        ' The header is loaded by the IdObra of the line being deleted.
        dtCab = oCabecera.SelOnPrimaryKey(data("IdObra"))
        Dim oUpCabecera As New UpdatePackage(dtCab)
        ' The whole table of the deleted row is passed under the key "ObraGastoControl", so the
        ' header update package receives the removal as deleted child data.
        oUpCabecera.DeletedData("ObraGastoControl") = data.Table
        BusinessHelper.UpdatePackage(oUpCabecera)
    End Sub

#End Region

#Region "Validaciones"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        ' Validation only checks the project ID, through GeneralObras.
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDObra)
    End Sub

#End Region

#Region "Reglas de Negocio"

    Public Overrides Function GetBusinessRules() As Engine.BE.BusinessRules

        GetBusinessRules = New BusinessRules

        ' Rules are keyed by column name. Each handler receives the new value in data.Value and
        ' must write it into data.Current itself.
        GetBusinessRules.Add("IDObra", AddressOf CambioIDObra)
        GetBusinessRules.Add("IDTrabajo", AddressOf CambioIDTrabajo)
        GetBusinessRules.Add("IDGasto", AddressOf CambioGasto)
        GetBusinessRules.Add("ImpRealGastoA", AddressOf CambioImporte)
        GetBusinessRules.Add("Tarjeta", AddressOf CambioTarjeta)

    End Function

    <Task()> Public Shared Sub CambioIDObra(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim dtObra As DataTable
        Dim mObra As BusinessHelper

        ' The job and expense-line fields belong to the previous project, so they are cleared as
        ' soon as the new value is written.
        data.Current(data.ColumnName) = data.Value
        data.Current("IDTrabajo") = DBNull.Value
        data.Current("CodTrabajo") = DBNull.Value
        data.Current("IDLineaGasto") = DBNull.Value

        ' An empty project skips the existence lookup; only a non-empty ID is checked against
        ' ObraCabecera.
        If Length(data.Current("IDObra")) Then
            ' IDObra
            mObra = BusinessHelper.CreateBusinessObject("ObraCabecera")
            dtObra = mObra.SelOnPrimaryKey(data.Current("IDObra"))
            If dtObra Is Nothing OrElse dtObra.Rows.Count = 0 Then
                ' The | in the message is replaced by the quoted new value.
                ApplicationService.GenerateError("El Proyecto | no existe.", Quoted(data.Value))
            End If
        End If
    End Sub

    <Task()> Public Shared Sub CambioIDTrabajo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim dtTrabajos As DataTable
        Dim dtObra As DataTable
        data.Current(data.ColumnName) = data.Value
        data.Current("IDLineaGasto") = DBNull.Value

        If Length(data.Current(data.ColumnName)) > 0 Then
            dtTrabajos = AdminData.GetData("tbObraTrabajo", New NumberFilterItem("IDTrabajo", data.Current(data.ColumnName)))
            If dtTrabajos Is Nothing OrElse dtTrabajos.Rows.Count = 0 Then
                ApplicationService.GenerateError("El Trabajo '|' no existe.", data.Value)
            Else
                ' ComprobarTTerminado receives the first job row and returns the project data
                ' (IDObra, NObra, Facturable, TipoFacturacion) read below.
                dtObra = ProcessServer.ExecuteTask(Of DataRow, DataTable)(AddressOf GeneralObras.ComprobarTTerminado, dtTrabajos.Rows(0), services)

                If Not dtObra Is Nothing AndAlso dtObra.Rows.Count > 0 Then
                    ' The project is taken from the job when none is set or when it differs from
                    ' the job's project.
                    If Length(data.Current("IDObra")) = 0 OrElse data.Current("IDObra") <> dtObra.Rows(0)("IDObra") Then
                        data.Current("IDObra") = dtObra.Rows(0)("IDObra")
                        data.Current("NObra") = dtObra.Rows(0)("NObra")
                    End If
                    ' The expense line is looked up only after the project has been aligned with
                    ' the job.
                    data.Current = ProcessServer.ExecuteTask(Of IPropertyAccessor, IPropertyAccessor)(AddressOf ComprobarLineasGasto, data.Current, services)
                    ' The job's Facturable is used only when no single expense line was found, the
                    ' job's value is not empty and billing is against tasks and hours.
                    If Length(data.Current("IDLineaGasto")) = 0 AndAlso Length(dtObra.Rows(0)("Facturable")) > 0 AndAlso dtObra.Rows(0)("TipoFacturacion") = enumotTipoFacturacion.tfContraTareasHoras Then
                        'Actualizamos el campo Facturable de la tabla tbObraGastoControl si el campo Facturable(tbObraTrabajo) es diferente de Nulo y Tipo Facturacion del Trabajo es Contra Tareas y Horas
                        data.Current("Facturable") = dtObra.Rows(0)("Facturable")
                    End If
                End If
            End If
        End If
    End Sub

    <Task()> Public Shared Sub CambioGasto(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            data.Current(data.ColumnName) = data.Value
            Dim oGasto As New Gasto
            Dim dr As DataRow
            ' The expense master row supplies the description shown on the line.
            dr = oGasto.GetItemRow(data.Value)
            data.Current("DescGasto") = dr("DescGasto")
            data.Current = ProcessServer.ExecuteTask(Of IPropertyAccessor, IPropertyAccessor)(AddressOf ComprobarLineasGasto, data.Current, services)
        Else
            ' Clearing the expense removes its description and any expense line already picked.
            data.Current("DescGasto") = DBNull.Value
            data.Current("IDLineaGasto") = DBNull.Value
        End If
    End Sub

    ''' <summary>
    ''' Returns the same accessor it received. Without a job, nothing changes. With one,
    ''' IDLineaGasto is cleared first and filled only on an exact single match. For example, job 10
    ''' with expense "G1" filters on both fields; if two ObraGasto lines match, IDLineaGasto stays
    ''' null and the amounts are left as they were.
    ''' </summary>
    <Task()> Public Shared Function ComprobarLineasGasto(ByVal current As IPropertyAccessor, ByVal services As ServiceProvider) As IPropertyAccessor
        Dim f As Filter
        Dim dt As DataTable
        If Length(current("IDTrabajo")) > 0 Then
            current("IDLineaGasto") = DBNull.Value
            ' Proyecto, Trabajo, Gasto
            f = New Filter
            f.Add(New NumberFilterItem("IDTrabajo", current("IDTrabajo")))
            If Length(current("IDGasto")) > 0 Then
                f.Add(New StringFilterItem("IDGasto", current("IDGasto")))
            End If

            dt = New ObraGasto().Filter(f)

            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                If dt.Rows.Count = 1 Then
                    current("IDLineaGasto") = dt.Rows(0)("IDLineaGasto")
                    ' The planned amount of the matched line becomes the real amount.
                    current("ImpRealGastoA") = dt.Rows(0)("ImpPrevGastoA")
                    ' Facturable is copied only for lines billed against a delivery note; any
                    ' other billing type forces it to False.
                    If dt.Rows(0)("TipoFacturacion") = enumogTipoFacturacion.FacturarContraAlbaran Then
                        current("Facturable") = dt.Rows(0)("Facturable")
                    Else
                        current("Facturable") = False
                    End If
                End If
            End If
        End If
        Return current
    End Function

    <Task()> Public Shared Sub CambioImporte(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' An empty value does nothing. A numeric value is mirrored into ImpFactGastoA, and a
        ' non-numeric one raises an error.
        If Length(data.Value) > 0 Then
            If Not IsNumeric(data.Value) Then
                ApplicationService.GenerateError("Campo no numérico.")
            Else
                data.Current("ImpFactGastoA") = data.Value
            End If
        End If
    End Sub

    <Task()> Public Shared Sub CambioTarjeta(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' The card flag is copied into Pagado, so a line marked as paid by card is also marked as
        ' paid.
        data.Current("Pagado") = data.Value
    End Sub

#End Region

#Region "Otros"

    <Task()> Public Shared Sub CambiarEstadoPagado(ByVal dt As DataTable, ByVal services As ServiceProvider)
        ' A null or empty table skips both the loop and the save.
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                ' Pagado is toggled, not set, and only on rows not paid by card. For example,
                ' Pagado True with Tarjeta False becomes False, while card rows keep their value.
                If (Not dr("Tarjeta")) Then dr("Pagado") = Not dr("Pagado")
            Next
            ' All rows of the table are saved in one call after the loop.
            BusinessHelper.UpdateTable(dt)
        End If
    End Sub

#End Region

End Class
