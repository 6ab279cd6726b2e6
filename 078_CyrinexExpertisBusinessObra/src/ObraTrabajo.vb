' Business logic for tbObraTrabajo rows, which are keyed by IDTrabajo, grouped by IDObra and
' nested through IDTrabajoPadre and Nivel. The class adds tasks to the engine's addnew, delete and
' validate processes, and GetBusinessRules wires column changes to handlers that fill dependent
' columns on data.Current, often calling one another through ProcessServer.ExecuteTask. Context
' keys pass state between handlers: "Borrar" stops CambioTipoTrabajo from clearing the subtype
' when another rule re-runs it, and "QPrevPadre" gives CambioCantidades the parent quantity. The
' remaining shared tasks create jobs, change states, link jobs to a control job, push quantities
' down the job tree, and generate and save periodic child jobs with copies of their concepts.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum

''' <summary>
''' Every shared task here is run through ProcessServer and receives the running process's
''' ServiceProvider; instance calls such as Filter, Delete, Update and ApplyBusinessRule come from
''' BusinessHelper and act on the entity passed to the constructor.
''' </summary>
Public Class ObraTrabajo
    Inherits BusinessHelper

    ''' <summary>
    ''' Entity name handed to BusinessHelper through the constructor, so every instance created in
    ''' the tasks below reads and writes this table.
    ''' </summary>
    Private Const cnEntidad As String = "tbObraTrabajo"

    Public Sub New()
        MyBase.New(ObraTrabajo.cnEntidad)
    End Sub

    ''' <summary>
    ''' The base tasks are registered first and FillDefaultValues after them, so the new row gets
    ''' its IDTrabajo once the base defaults are in place.
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

#Region "Valores por defecto"

    ''' <summary>
    ''' The only default filled for a new row is the primary key, which comes from
    ''' AsignarClavePrimaria.
    ''' </summary>
    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarClavePrimaria, data, services)
    End Sub

    ''' <summary>
    ''' Unlike AsignarTrabajo, this overwrites IDTrabajo without checking it and always takes a
    ''' fresh number from AdminData.GetAutoNumeric.
    ''' </summary>
    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("IDTrabajo") = AdminData.GetAutoNumeric
    End Sub

#End Region

#Region "Borrado"

    ''' <summary>
    ''' BorrarPadres is added before the base delete tasks, so the rows whose IDTrabajoPadre points
    ''' at this job are removed before the job itself.
    ''' </summary>
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        deleteProcess.AddTask(Of DataRow)(AddressOf BorrarPadres)
        MyBase.RegisterDeleteTasks(deleteProcess)
    End Sub
    ''' <summary>
    ''' Deletes the direct children of the row being deleted, meaning the rows whose IDTrabajoPadre
    ''' equals its IDTrabajo. They are read in descending Nivel, so deeper levels come first. When
    ''' the filter returns Nothing or no rows, nothing is deleted.
    ''' </summary>
    <Task()> Public Shared Sub BorrarPadres(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oTrabajo As New ObraTrabajo
        Dim dtTrabajos As DataTable = oTrabajo.Filter(New NumberFilterItem("IDTrabajoPadre", data("IDTrabajo")), "Nivel DESC")
        If Not dtTrabajos Is Nothing AndAlso dtTrabajos.Rows.Count > 0 Then oTrabajo.Delete(dtTrabajos)
    End Sub

#End Region

#Region "Validaciones"

    ''' <summary>
    ''' Each entry maps a column to the handler that runs when that column changes, and several
    ''' columns share a handler. QPrev, ImpPrevTrabajoA and MargenPrevTrabajo go to
    ''' RecalcularImportes, QUnidad and TipoLinea go to CambioCantidades, and both dates go to
    ''' CambioFechas. Secuencia, DuracionPrev, AvanceCalculado and AvanceEstimado only get the
    ''' numeric check. Handlers read the new value from data.Value and usually copy it into
    ''' data.Current themselves before deriving other columns.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules
        Dim oBRL As New BusinessRules

        oBRL.Add("Secuencia", AddressOf ValidarNumerico)

        oBRL.Add("IDArticulo", AddressOf CambioArticulo)
        oBRL.Add("IDProveedor", AddressOf CambioProveedor)

        oBRL.Add("IDTipoTrabajo", AddressOf CambioTipoTrabajo)
        oBRL.Add("IDSubTipoTrabajo", AddressOf CambioSubTipoTrabajo)
        oBRL.Add("SubSubTipoTrabajo", AddressOf CambioSubSubTipoTrabajo)

        oBRL.Add("QPrev", AddressOf RecalcularImportes)
        oBRL.Add("QUnidad", AddressOf CambioCantidades)
        oBRL.Add("ImpPrevTrabajoA", AddressOf RecalcularImportes)
        oBRL.Add("MargenPrevTrabajo", AddressOf RecalcularImportes)
        oBRL.Add("ImpPrevTrabajoVentaA", AddressOf CambioImporteTrabajoVenta)

        oBRL.Add("DuracionPrev", AddressOf ValidarNumerico)
        oBRL.Add("AvanceCalculado", AddressOf ValidarNumerico)
        oBRL.Add("AvanceEstimado", AddressOf ValidarNumerico)

        oBRL.Add("FechaInicio", AddressOf CambioFechas)
        oBRL.Add("FechaFin", AddressOf CambioFechas)

        oBRL.Add("IDActividad", AddressOf CambioActividad)

        oBRL.Add("IDDireccion", AddressOf CambioDireccion)
        oBRL.Add("IDPersona", AddressOf CambioPersona)

        oBRL.Add("Estado", AddressOf ValidarTrabajoTerminado)

        oBRL.Add("TipoLinea", AddressOf CambioCantidades)

        oBRL.Add("IDUdMedida", AddressOf CambioUDMedida)

        Return oBRL
    End Function

    ''' <summary>
    ''' The value is written first so the lookup reads the new unit. An empty unit is accepted, and
    ''' a unit that UdMedida cannot find by primary key raises the error. ValidarUdMedida repeats
    ''' the same check when the row is saved.
    ''' </summary>
    <Task()> Public Shared Sub CambioUDMedida(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        data.Current(data.ColumnName) = data.Value
        If Length(data.Current("IDUDMedida")) > 0 Then
            Dim dt As DataTable
            dt = (New UdMedida).SelOnPrimaryKey(data.Current("IDUDMedida"))
            If dt.Rows.Count = 0 Then ApplicationService.GenerateError("La Unidad de Medida indicada no existe en el sistema.")
        End If
    End Sub

    ''' <summary>
    ''' Recomputes QPrev as QUnidad times the parent quantity, then recomputes the amounts. For
    ''' example, QUnidad 3 under a parent whose QPrevPadre in the context is 4 gives QPrev 12. With
    ''' no parent or no TipoLinea, CantidadPadre returns 1, so QPrev equals QUnidad. A null QUnidad
    ''' counts as 1. An empty value skips everything, and a non-numeric one raises an error without
    ''' writing anything.
    ''' </summary>
    <Task()> Public Shared Sub CambioCantidades(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                data.Current(data.ColumnName) = data.Value
                Dim cant As Double = ProcessServer.ExecuteTask(Of BusinessRuleData, Integer)(AddressOf CantidadPadre, data, services)
                data.Current("QPrev") = Nz(data.Current("QUnidad"), 1) * cant
                ' RecalcularImportes receives the same rule data, so it stores data.Value under
                ' this column again and its IsNumeric check passes. Only the QPrev just set
                ' changes the totals it computes.
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularImportes, data, services)
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Returns 1 unless the row has both TipoLinea and IDTrabajoPadre, in which case the caller
    ''' must have put QPrevPadre into data.Context. CInt turns that value into a whole number using
    ''' VB's round-half-to-even, so a parent quantity of 2.5 is used as 2.
    ''' </summary>
    <Task()> Public Shared Function CantidadPadre(ByVal data As BusinessRuleData, ByVal services As ServiceProvider) As Integer
        Dim qtrabajo As Integer = 1

        If Length(data.Current("TipoLinea")) > 0 AndAlso Length(data.Current("IDTrabajoPadre")) > 0 Then
            qtrabajo = CInt(data.Context("QPrevPadre"))
        End If

        Return qtrabajo
    End Function

    ''' <summary>
    ''' Gives the row an IDTrabajo only when it has none. Rule handlers can therefore run on rows
    ''' that never went through the addnew process, and an existing key is never replaced. Most
    ''' handlers below call this first.
    ''' </summary>
    <Task()> Public Shared Sub AsignarTrabajo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Current("IDTrabajo")) = 0 Then data.Current("IDTrabajo") = AdminData.GetAutoNumeric
    End Sub

    ''' <summary>
    ''' Only makes sure the key exists and checks that the value is numeric; the value itself is not
    ''' written here. Length of an empty value is 0, which VB treats as False, so empty input
    ''' passes.
    ''' </summary>
    <Task()> Public Shared Sub ValidarNumerico(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AsignarTrabajo, data, services)
        If Length(data.Value) Then
            If Not IsNumeric(data.Value) Then
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies CCVenta from the cached ArticuloInfo into CContable. An empty article leaves
    ''' CContable untouched.
    ''' </summary>
    <Task()> Public Shared Sub CambioArticulo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AsignarTrabajo, data, services)

        If Length(data.Value) > 0 Then
            Dim info As ArticuloInfo
            info = services.GetService(Of EntityInfoCache(Of ArticuloInfo)).GetEntity(data.Value)

            data.Current("CContable") = info.CCVenta
            ' When the article gives no account and the context carries an IDCliente,
            ' ProcesoComercial.TratarCContable gets a chance to supply one. FormatoCuentaContable
            ' then runs on whatever account resulted, even an empty one.
            If Length(data.Current("CContable")) = 0 AndAlso Length(data.Context("IDCliente")) > 0 Then _
                             ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf ProcesoComercial.TratarCContable, data, services)

            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GeneralObras.FormatoCuentaContable, data, services)
        End If

    End Sub

    ''' <summary>
    ''' Copies IDFormaPago, IDCondicionPago, IDDiaPago, IDMoneda and IDTipoIVA from the cached
    ''' ProveedorInfo into the row. An empty supplier leaves those columns as they were.
    ''' </summary>
    <Task()> Public Shared Sub CambioProveedor(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AsignarTrabajo, data, services)

        If Length(data.Value) > 0 Then
            Dim info As ProveedorInfo
            info = services.GetService(Of EntityInfoCache(Of ProveedorInfo)).GetEntity(data.Value)

            data.Current("IDFormaPago") = info.IDFormaPago
            data.Current("IDCondicionPago") = info.IDCondicionPago
            data.Current("IDDiaPago") = info.IDDiaPago
            data.Current("IDMoneda") = info.IDMoneda
            data.Current("IDTipoIva") = info.IDTipoIVA
        End If

    End Sub

    ''' <summary>
    ''' Validates the type against the row's IDTipoObra through ObraTipoTrabajo.ValidaTipoTrabajo,
    ''' then resets the columns that depend on it. SubSubTipoTrabajo is always cleared, and
    ''' IdSubTipoTrabajo is cleared too unless the context holds Borrar = False. That key is how
    ''' CambioSubTipoTrabajo and CambioSubSubTipoTrabajo re-run this rule while keeping the subtype.
    ''' DescTrabajo becomes the type's description. CodTrabajo is regenerated even when the type is
    ''' emptied.
    ''' </summary>
    <Task()> Public Shared Sub CambioTipoTrabajo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim dtTipoTrabajo As DataTable

        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AsignarTrabajo, data, services)

        data.Current(data.ColumnName) = data.Value
        If Length(data.Value) > 0 Then
            Dim DatosValidaTipoTrabajo As New ObraTipoTrabajo.DatosValidaTipoTrabajo
            DatosValidaTipoTrabajo.IDTipoObra = data.Current("IDTipoObra")
            DatosValidaTipoTrabajo.IDTipoTrabajo = data.Current("IDTipoTrabajo")
            dtTipoTrabajo = ProcessServer.ExecuteTask(Of ObraTipoTrabajo.DatosValidaTipoTrabajo, DataTable)(AddressOf ObraTipoTrabajo.ValidaTipoTrabajo, DatosValidaTipoTrabajo, services)
            ' A missing Borrar key counts as True, so an ordinary type change clears the subtype.
            If Not data.Context.ContainsKey("Borrar") OrElse CBool(data.Context("Borrar")) Then data.Current("IdSubTipoTrabajo") = DBNull.Value
            data.Current("SubSubTipoTrabajo") = DBNull.Value
            ' Rows(0) is read directly, so for a non-empty type this relies on ValidaTipoTrabajo
            ' returning at least one row.
            data.Current("DescTrabajo") = dtTipoTrabajo.Rows(0).Item("DescTipoTrabajo") & String.Empty
        End If

        ' GeneralObras.GeneraCodTrabajo receives the whole rule data after the type, subtype and
        ' description have been settled.
        data.Current("CodTrabajo") = ProcessServer.ExecuteTask(Of BusinessRuleData, String)(AddressOf GeneralObras.GeneraCodTrabajo, data, services)

    End Sub
    ''' <summary>
    ''' Validates the subtype and adopts its IdTipoTrabajo. It then recomputes Inversion from the
    ''' subtype and the row's dates, and rebuilds DescTrabajo as the type description, a dash, and
    ''' the subtype description.
    ''' </summary>
    <Task()> Public Shared Sub CambioSubTipoTrabajo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim dtSubTipoTrabajo As DataTable
        Dim DescSubTipoTrabajo As String = String.Empty

        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AsignarTrabajo, data, services)

        data.Current(data.ColumnName) = data.Value
        If Length(data.Value) > 0 Then
            Dim DatosValidaSubTipoTrabajo As New ObraSubtipoTrabajo.DatosValidaSubTipoTrabajo
            DatosValidaSubTipoTrabajo.IDTipoObra = data.Current("IDTipoObra")
            DatosValidaSubTipoTrabajo.IDTipoTrabajo = data.Current("IDTipoTrabajo")
            DatosValidaSubTipoTrabajo.IDSubTipoTrabajo = data.Current("IDSubTipoTrabajo")
            dtSubTipoTrabajo = ProcessServer.ExecuteTask(Of ObraSubtipoTrabajo.DatosValidaSubTipoTrabajo, DataTable)(AddressOf ObraSubtipoTrabajo.ValidaSubTipoTrabajo, DatosValidaSubTipoTrabajo, services)
            'DescTrabajo
            Dim pos As Integer = InStr(data.Current("DescTrabajo") & String.Empty, "-", CompareMethod.Text)
            ' Strips any earlier subtype suffix by dropping everything from the first dash onward,
            ' so "A-B" becomes "A". A type description that itself contains a dash is also cut at
            ' that point.
            If pos > 0 Then data.Current("DescTrabajo") = Mid(data.Current("DescTrabajo"), 1, pos - 1)
            If Not IsNothing(dtSubTipoTrabajo) AndAlso dtSubTipoTrabajo.Rows.Count > 0 Then
                ' The subtype row decides the type, so picking a subtype that belongs to another
                ' type moves the job to that type.
                data.Current("IdTipoTrabajo") = dtSubTipoTrabajo.Rows(0).Item("IdTipoTrabajo")
                data.Current("SubSubTipoTrabajo") = DBNull.Value

                Dim DatosObtenerTrabajoInversion As New ObraSubtipoTrabajo.stObtenerTrabajoInversion
                DatosObtenerTrabajoInversion.IDTipoObra = dtSubTipoTrabajo.Rows(0).Item("IDTipoObra")
                DatosObtenerTrabajoInversion.IDTipoTrabajo = dtSubTipoTrabajo.Rows(0).Item("IdTipoTrabajo")
                ' Inversion is asked for with the subtype's own project type and type, plus the
                ' row's subtype and dates whenever they are set.
                If Length(data.Current("IDSubtipoTrabajo")) > 0 Then DatosObtenerTrabajoInversion.IDSubtipoTrabajo = data.Current("IDSubtipoTrabajo")
                If Length(data.Current("FechaInicio")) > 0 Then DatosObtenerTrabajoInversion.FechaInicioTrabajo = data.Current("FechaInicio")
                If Length(data.Current("FechaFin")) > 0 Then DatosObtenerTrabajoInversion.FechaFinTrabajo = data.Current("FechaFin")
                data.Current("Inversion") = ProcessServer.ExecuteTask(Of ObraSubtipoTrabajo.stObtenerTrabajoInversion, Boolean)(AddressOf ObraSubtipoTrabajo.ObtenerTrabajoEsInversion, DatosObtenerTrabajoInversion, services)
                DescSubTipoTrabajo = dtSubTipoTrabajo.Rows(0).Item("DescSubTipoTrabajo") & String.Empty
            End If
        End If

        ' Re-runs the IdTipoTrabajo rule with Borrar set to False, so CambioTipoTrabajo
        ' regenerates DescTrabajo and CodTrabajo but keeps the subtype just chosen. Borrar is set
        ' back to True afterwards for later rules that share this context. This runs even when the
        ' subtype was emptied.
        data.Context("Borrar") = False
        Dim oRN As New ObraTrabajo
        oRN.ApplyBusinessRule("IdTipoTrabajo", data.Current("IdTipoTrabajo"), data.Current, data.Context)
        data.Context("Borrar") = True

        ' CambioTipoTrabajo has just reset DescTrabajo to the bare type description, so appending
        ' here turns "A" and subtype "B" into "A-B". When no subtype row was found, the
        ' description stays the type text alone.
        If Length(DescSubTipoTrabajo) > 0 Then data.Current("DescTrabajo") = data.Current("DescTrabajo") & "-" & DescSubTipoTrabajo

    End Sub

    ''' <summary>
    ''' Validates the third level against the row's type and subtype. If the row found belongs to a
    ''' different type or subtype, those two are adopted and the type rule is re-run with Borrar =
    ''' False so the subtype survives. That rule always clears SubSubTipoTrabajo, so the chosen
    ''' value is written back afterwards. If type and subtype already match, only the value is
    ''' stored. An empty value leaves the column unchanged.
    ''' </summary>
    <Task()> Public Shared Sub CambioSubSubTipoTrabajo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AsignarTrabajo, data, services)

        If Length(data.Value) Then
            data.Current(data.ColumnName) = data.Value

            Dim dtSubSubTipoTrabajo As DataTable
            Dim oRN As New ObraSubSubtipoTrabajo
            Dim DatosValidaSubSubTipoTrabajo As New ObraSubSubtipoTrabajo.DatosValidaSubSubTipoTrabajo
            DatosValidaSubSubTipoTrabajo.IDTipoObra = data.Current("IDTipoObra")
            DatosValidaSubSubTipoTrabajo.IDTipoTrabajo = data.Current("IDTipoTrabajo") & String.Empty
            DatosValidaSubSubTipoTrabajo.IDSubTipoTrabajo = data.Current("IDSubTipoTrabajo") & String.Empty
            DatosValidaSubSubTipoTrabajo.IDSubSubTipoTrabajo = data.Current("SubSubTipoTrabajo")
            dtSubSubTipoTrabajo = ProcessServer.ExecuteTask(Of ObraSubSubtipoTrabajo.DatosValidaSubSubTipoTrabajo, DataTable)(AddressOf ObraSubSubtipoTrabajo.ValidaSubSubTipoTrabajo, DatosValidaSubSubTipoTrabajo, services)

            ' String.Empty is appended on the row side so a DBNull type or subtype compares as an
            ' empty string against the looked-up row.
            If Not IsNothing(dtSubSubTipoTrabajo) AndAlso dtSubSubTipoTrabajo.Rows.Count > 0 AndAlso ((data.Current("IdTipoTrabajo") & String.Empty) <> dtSubSubTipoTrabajo.Rows(0).Item("IdTipoTrabajo") OrElse (data.Current("IdSubTipoTrabajo") & String.Empty) <> dtSubSubTipoTrabajo.Rows(0).Item("IdSubTipoTrabajo")) Then
                data.Current("IdTipoTrabajo") = dtSubSubTipoTrabajo.Rows(0).Item("IdTipoTrabajo")
                data.Current("IdSubTipoTrabajo") = dtSubSubTipoTrabajo.Rows(0).Item("IdSubTipoTrabajo")

                data.Context("Borrar") = False
                Dim oTrabajo As New ObraTrabajo
                oTrabajo.ApplyBusinessRule("IdTipoTrabajo", data.Current("IdTipoTrabajo"), data.Current, data.Context)
                data.Current("SubSubTipoTrabajo") = data.Value
                data.Context("Borrar") = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Stores the new value and recomputes both totals, counting nulls as 0. The cost total is
    ''' ImpPrevTrabajoA × QPrev. The unit sale price comes from Comunes.AplicarMargen, and the sale
    ''' total is that price × QPrev. For example, cost 10 and QPrev 3 give a cost total of 30. Empty
    ''' input does nothing, and non-numeric input raises an error.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularImportes(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AsignarTrabajo, data, services)

        If Length(data.Value) > 0 Then

            If IsNumeric(data.Value) Then
                data.Current(data.ColumnName) = data.Value


                ' Only a change of the margin itself is checked against the current cost before
                ' the amounts are recomputed.
                If data.ColumnName = "MargenPrevTrabajo" Then
                    ' --------   VALIDAR MARGEN
                    Dim oDatosCalculo As New Comunes.DatosValidarMargen(data.Current("MargenPrevTrabajo"), data.Current("ImpPrevTrabajoA"))
                    ProcessServer.ExecuteTask(Of Comunes.DatosValidarMargen)(AddressOf Comunes.ValidarMargen, oDatosCalculo, services)
                End If
                ' --------- IMPORTES DE COMPRA Y VENTA

                data.Current("ImpPrevQTrabajoA") = Nz(data.Current("ImpPrevTrabajoA"), 0) * Nz(data.Current("QPrev"), 0)

                Dim oMargen As New Comunes.datosAplicarMargen(Nz(data.Current("ImpPrevTrabajoA"), 0), Nz(data.Current("MargenPrevTrabajo"), 0))
                ProcessServer.ExecuteTask(Of Comunes.datosAplicarMargen)(AddressOf Comunes.AplicarMargen, oMargen, services)
                ' When AplicarMargen sets Cancel, the sale price and sale total keep their old
                ' values and no rounding runs. The cost total above has already been updated by
                ' then.
                If Not oMargen.Cancel Then
                    data.Current("ImpPrevTrabajoVentaA") = oMargen.Venta
                    data.Current("ImpPrevQTrabajoVentaA") = Nz(data.Current("ImpPrevTrabajoVentaA"), 0) * Nz(data.Current("QPrev"), 0)
                    ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)
                End If

            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works the other way from RecalcularImportes. The margin is derived from the new sale price
    ''' and the current cost, and the sale total becomes sale × QPrev; for example, a sale price of
    ''' 12 with QPrev 5 gives 60. The cost total is not touched here.
    ''' </summary>
    <Task()> Public Shared Sub CambioImporteTrabajoVenta(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AsignarTrabajo, data, services)

        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                data.Current(data.ColumnName) = data.Value

                ' ----------  CALCULAR Y ACTUALIZAR MARGEN
                Dim oMargen As New Comunes.DatosCalculoMargen(Nz(data.Current("ImpPrevTrabajoVentaA"), 0), Nz(data.Current("ImpPrevTrabajoA"), 0))
                ' Comunes.CalcularMargen takes the sale price first and the cost second, with
                ' nulls counted as 0.
                data.Current("MargenPrevTrabajo") = ProcessServer.ExecuteTask(Of Comunes.DatosCalculoMargen, Double)(AddressOf Comunes.CalcularMargen, oMargen, services)

                ' --------- IMPORTES DE COMPRA Y VENTA

                data.Current("ImpPrevQTrabajoVentaA") = Nz(data.Current("ImpPrevTrabajoVentaA"), 0) * Nz(data.Current("QPrev"), 0)

                ' RedondeoImportesA receives the whole row accessor and works on the amounts just
                ' written.
                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Checks that the value is a date and stores it. GeneralObras.ValidaFechasTrabajo then checks
    ''' the dates, and Inversion is recomputed for the row's type and subtype over the job's date
    ''' range. Clearing a date skips all of this.
    ''' </summary>
    <Task()> Public Shared Sub CambioFechas(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim DatosObtenerTrabajoInversion As ObraSubtipoTrabajo.stObtenerTrabajoInversion

        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AsignarTrabajo, data, services)

        If Length(data.Value) > 0 Then
            If Not IsDate(data.Value) Then
                ApplicationService.GenerateError("Fecha no válida.")
            End If
            data.Current(data.ColumnName) = data.Value

            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GeneralObras.ValidaFechasTrabajo, data, services)

            'obtenemos si el trabajosubtipotrabajo es de inversión o no
            DatosObtenerTrabajoInversion = New ObraSubtipoTrabajo.stObtenerTrabajoInversion

            If Length(data.Current("IDTipoTrabajo")) > 0 Then DatosObtenerTrabajoInversion.IDTipoTrabajo = data.Current("IDTipoTrabajo")
            If Length(data.Current("IDSubtipoTrabajo")) > 0 Then DatosObtenerTrabajoInversion.IDSubtipoTrabajo = data.Current("IDSubtipoTrabajo")

            'esto lo hacemos porque alguien ha podido poner la fechainicio sin poner la fechafin. en este caso fechafin es igual a fechainicio.
            DatosObtenerTrabajoInversion.FechaInicioTrabajo = data.Current("FechaInicio")

            ' With no FechaFin, the range collapses to the single day of FechaInicio.
            If Length(data.Current("FechaFin")) > 0 Then
                DatosObtenerTrabajoInversion.FechaFinTrabajo = data.Current("FechaFin")
            Else
                DatosObtenerTrabajoInversion.FechaFinTrabajo = data.Current("FechaInicio")
            End If

            data.Current("Inversion") = ProcessServer.ExecuteTask(Of ObraSubtipoTrabajo.stObtenerTrabajoInversion, Boolean)(AddressOf ObraSubtipoTrabajo.ObtenerTrabajoEsInversion, DatosObtenerTrabajoInversion, services)

        End If
    End Sub

    ''' <summary>
    ''' Fills the activity's dates, hour and text, plus the descriptions of its type and situation,
    ''' from EmpresaActividad, TipoActividad and SituacionActividad. A missing type or situation row
    ''' clears the matching description. An activity ID with no matching row changes nothing beyond
    ''' the ID itself.
    ''' </summary>
    <Task()> Public Shared Sub CambioActividad(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AsignarTrabajo, data, services)

        data.Current(data.ColumnName) = data.Value
        If Length(data.Current("IDActividad")) > 0 Then
            Dim dtActividad As DataTable = New EmpresaActividad().Filter(New Cyrinex.Expertis.Engine.NumberFilterItem("IDActividad", data.Current("IDActividad")))
            If Not IsNothing(dtActividad) AndAlso dtActividad.Rows.Count > 0 Then
                ' Each target is written only when data.Current contains that column, so the rule
                ' works for accessors that carry only some of these columns.
                If data.Current.ContainsKey("FechaAltaActividad") Then data.Current("FechaAltaActividad") = dtActividad.Rows(0)("FechaAlta")
                If data.Current.ContainsKey("FechaActividad") Then data.Current("FechaActividad") = dtActividad.Rows(0)("Fecha")
                If data.Current.ContainsKey("HoraActividad") Then data.Current("HoraActividad") = dtActividad.Rows(0)("Hora")
                If data.Current.ContainsKey("TextoActividad") Then data.Current("TextoActividad") = dtActividad.Rows(0)("Texto")
                Dim dtTipoActividad As DataTable = New TipoActividad().SelOnPrimaryKey(dtActividad.Rows(0)("IDTipoActividad"))
                If Not IsNothing(dtTipoActividad) AndAlso dtTipoActividad.Rows.Count > 0 Then
                    If data.Current.ContainsKey("DescTipoActividad") Then data.Current("DescTipoActividad") = dtTipoActividad.Rows(0)("DescTipoActividad")
                Else
                    If data.Current.ContainsKey("DescTipoActividad") Then data.Current("DescTipoActividad") = Nothing
                End If

                Dim dtSituacionActividad As DataTable = New SituacionActividad().SelOnPrimaryKey(dtActividad.Rows(0)("IDSituacionActividad"))
                If Not IsNothing(dtSituacionActividad) AndAlso dtSituacionActividad.Rows.Count > 0 Then
                    If data.Current.ContainsKey("DescSituacionActividad") Then data.Current("DescSituacionActividad") = dtSituacionActividad.Rows(0)("DescSituacionActividad")
                Else
                    If data.Current.ContainsKey("DescSituacionActividad") Then data.Current("DescSituacionActividad") = Nothing
                End If

            End If
        Else
            ' Emptying the activity clears the four activity columns the accessor has; the two
            ' descriptions are not touched on this path.
            If data.Current.ContainsKey("FechaAltaActividad") Then data.Current("FechaAltaActividad") = DBNull.Value
            If data.Current.ContainsKey("FechaActividad") Then data.Current("FechaActividad") = DBNull.Value
            If data.Current.ContainsKey("HoraActividad") Then data.Current("HoraActividad") = DBNull.Value
            If data.Current.ContainsKey("TextoActividad") Then data.Current("TextoActividad") = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Copies Direccion, CodPostal, Poblacion and Provincia from the ClienteDireccion row with that
    ''' primary key, each only if the accessor has the column. An emptied IDDireccion sets them to
    ''' Nothing. An ID with no row leaves them as they were.
    ''' </summary>
    <Task()> Public Shared Sub CambioDireccion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AsignarTrabajo, data, services)

        data.Current(data.ColumnName) = data.Value
        If Length(data.Current("IDDireccion")) > 0 Then
            Dim dtDireccion As DataTable = New ClienteDireccion().SelOnPrimaryKey(data.Current("IDDireccion"))
            If Not IsNothing(dtDireccion) AndAlso dtDireccion.Rows.Count > 0 Then
                If data.Current.ContainsKey("Direccion") Then data.Current("Direccion") = dtDireccion.Rows(0)("Direccion")
                If data.Current.ContainsKey("CodPostal") Then data.Current("CodPostal") = dtDireccion.Rows(0)("CodPostal")
                If data.Current.ContainsKey("Poblacion") Then data.Current("Poblacion") = dtDireccion.Rows(0)("Poblacion")
                If data.Current.ContainsKey("Provincia") Then data.Current("Provincia") = dtDireccion.Rows(0)("Provincia")
            End If
        Else
            If data.Current.ContainsKey("Direccion") Then data.Current("Direccion") = Nothing
            If data.Current.ContainsKey("CodPostal") Then data.Current("CodPostal") = Nothing
            If data.Current.ContainsKey("Poblacion") Then data.Current("Poblacion") = Nothing
            If data.Current.ContainsKey("Provincia") Then data.Current("Provincia") = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Runs only for accessors that have TextoContacto. The first ObraPersonaContacto row matching
    ''' IDPersona supplies the contact text. An empty person clears TextoContacto to an empty
    ''' string.
    ''' </summary>
    <Task()> Public Shared Sub CambioPersona(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AsignarTrabajo, data, services)

        If data.Current.ContainsKey("TextoContacto") Then
            If Length(data.Value) > 0 Then
                Dim dt As DataTable = New ObraPersonaContacto().Filter(New StringFilterItem("IDPersona", data.Value))
                If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                    ' The text is Nombre, " Tlf: " and Telefono1. It is appended after a space to
                    ' any existing text, so existing "T" with name N and phone P becomes "T N Tlf:
                    ' P".
                    Dim sTextoContacto As String = dt.Rows(0)("Nombre") & " Tlf: " & dt.Rows(0)("Telefono1")
                    If Length(data.Current("TextoContacto")) > 0 Then
                        data.Current("TextoContacto") = data.Current("TextoContacto") & " " & sTextoContacto
                    Else
                        data.Current("TextoContacto") = sTextoContacto
                    End If
                End If
            Else
                data.Current("TextoContacto") = String.Empty
            End If
        End If

    End Sub

    ''' <summary>
    ''' Guards a change to Estado_Ejecutado, and only when the context has TipoMnto = 1. The value
    ''' is stored before the checks. The change is refused if vAlquilerCIPropuestaCierreEstadoEnvios
    ''' has any row for the job. Otherwise it is refused if vAlquilerCIPropuestaCierreEstadoRetornos
    ''' has rows for the job with the deposit delivery-note type and Qpendiente of at least 1. Both
    ''' cases give the same message.
    ''' </summary>
    <Task()> Public Shared Sub ValidarTrabajoTerminado(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        If data.Context.ContainsKey("TipoMnto") AndAlso data.Context("TipoMnto") = 1 AndAlso data.Current("Estado") = enumotEstado.Estado_Ejecutado Then
            Dim dt As DataTable = New DataEngine().Filter("vAlquilerCIPropuestaCierreEstadoEnvios", New NumberFilterItem("IDTrabajo", data.Current("IDTrabajo")))
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("No se puede cambiar el estado de la Orden de Servicio a Terminado . Existen Líneas con Materiales Pendientes de Servir o de ser Devueltos .")
            Else
                Dim oParametroObra As ParametroObra = services.GetService(Of ParametroObra)()
                Dim fltFilter As New Filter
                fltFilter.Add(New NumberFilterItem("IDTrabajo", data.Current("IDTrabajo")))
                ' The delivery-note type comes from ParametroObra.TipoAlbaranDeDeposito, taken
                ' from the service provider.
                fltFilter.Add(New StringFilterItem("IDTipoAlbaran", oParametroObra.TipoAlbaranDeDeposito))
                fltFilter.Add(New NumberFilterItem("Qpendiente", FilterOperator.GreaterThanOrEqual, 1))
                Dim dtAlbaranDevolucion As DataTable = New DataEngine().Filter("vAlquilerCIPropuestaCierreEstadoRetornos", fltFilter)
                If Not IsNothing(dtAlbaranDevolucion) AndAlso dtAlbaranDevolucion.Rows.Count > 0 Then
                    ApplicationService.GenerateError("No se puede cambiar el estado de la Orden de Servicio a Terminado . Existen Líneas con Materiales Pendientes de Servir o de ser Devueltos .")
                End If
            End If
        End If
    End Sub

#End Region

#Region "Validacion al guardar"

    ''' <summary>
    ''' Save-time checks, run after the base validations in this order: IDObra, TipoLinea at root
    ''' level, unit of measure, then the periodic settings.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDObra)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarTrabajoConcepto)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarUdMedida)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarPeriodificacion)
    End Sub

    ''' <summary>
    ''' Only added or modified rows are checked. A row without IDTrabajoPadre may not have TipoLinea
    ''' Importe_Nivel.
    ''' </summary>
    <Task()> Public Shared Sub ValidarTrabajoConcepto(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Modified Or data.RowState = DataRowState.Added Then
            If Length(data("IDTrabajoPadre")) = 0 AndAlso Nz(data("TipoLinea"), Nothing) = enumTipoLineaTrabajo.Importe_Nivel Then
                ApplicationService.GenerateError("No se puede asignar un concepto a nivel raiz.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The same existence check as CambioUDMedida, repeated at save time. Deleted and unchanged
    ''' rows are skipped.
    ''' </summary>
    <Task()> Public Shared Sub ValidarUdMedida(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Modified Or data.RowState = DataRowState.Added Then
            If Length(data("IDUDMedida")) > 0 Then
                Dim dt As DataTable = New UdMedida().SelOnPrimaryKey(data("IDUDMedida"))
                If dt.Rows.Count = 0 Then ApplicationService.GenerateError("La Unidad de Medida indicada no existe en el sistema.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' A row marked Periodificable must have both Periodo and TipoPeriodo, which
    ''' AddTrabajosPeriodificados later uses as the cadence; the error message names the job by
    ''' CodTrabajo. A null Periodificable counts as False.
    ''' </summary>
    <Task()> Public Shared Sub ValidarPeriodificacion(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Modified Or data.RowState = DataRowState.Added Then
            Dim ErrorPeriodicidad As Boolean = Nz(data("Periodificable"), False) AndAlso (Length(data("Periodo")) = 0 OrElse Length(data("TipoPeriodo")) = 0)
            If ErrorPeriodicidad Then
                ApplicationService.GenerateError("El Trabajo '{0}' es periodificable. Es obligatorio indicar un Periodo y un Tipo Periodo.", data("CodTrabajo"))
            End If
        End If
    End Sub

#End Region

#Region "Otras Tareas"

    ''' <summary>
    ''' Calls spRecalcularObraTrabajo once per row. The arguments are the job ID, the columns
    ''' Material, MOD, Centros, Gastos, Varios and Medicion, their six Control counterparts, and the
    ''' importe decimals of the currency MonedaA returns for Date.MinValue. The decimals are looked
    ''' up once, before the loop. An empty or Nothing table does nothing.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularImportesObraTrabajo(ByVal dtImportesTrabajo As DataTable, ByVal services As ServiceProvider)
        If Not IsNothing(dtImportesTrabajo) AndAlso dtImportesTrabajo.Rows.Count > 0 Then
            Dim ndecimalesImporte As Double = ProcessServer.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Date.MinValue, services).NDecimalesImporte

            For Each rwImportesTrabajo As DataRow In dtImportesTrabajo.Rows
                AdminData.ExecuteNonQuery("spRecalcularObraTrabajo", False, rwImportesTrabajo("IDTrabajo"), rwImportesTrabajo("Material"), rwImportesTrabajo("MOD"), rwImportesTrabajo("Centros"), rwImportesTrabajo("Gastos"), rwImportesTrabajo("Varios"), rwImportesTrabajo("Medicion"), rwImportesTrabajo("MaterialControl"), rwImportesTrabajo("MODControl"), rwImportesTrabajo("CentrosControl"), rwImportesTrabajo("GastosControl"), rwImportesTrabajo("VariosControl"), rwImportesTrabajo("MedicionControl"), ndecimalesImporte)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Input for CambiarEstadoTrabajo: the jobs to change, as any table with an IDTrabajo column,
    ''' and the state to set on every one of them.
    ''' </summary>
    <Serializable()> _
    Public Class dataCambiarEstadoTrabajo
        Public NuevoEstado As enumotEstado
        Public dt As DataTable

        Public Sub New(ByVal dt As DataTable, ByVal NuevoEstado As enumotEstado)
            Me.dt = dt
            Me.NuevoEstado = NuevoEstado
        End Sub
    End Class

    ''' <summary>
    ''' Takes the jobs from the input table, either re-read from this entity or copied. Every
    ''' resulting row gets NuevoEstado, and the whole table is saved in one UpdateTable call.
    ''' Nothing happens when no rows result.
    ''' </summary>
    <Task()> Public Shared Sub CambiarEstadoTrabajo(ByVal data As dataCambiarEstadoTrabajo, ByVal services As ServiceProvider)
        Dim dt As DataTable = Nothing
        Dim oTrabajo As New ObraTrabajo

        ' A table from another entity is used only for its IDTrabajo values, which are ORed into
        ' one filter and read again from this entity. A table of this entity is copied instead, so
        ' the caller's rows keep their old Estado.
        If data.dt.TableName <> oTrabajo.Entity Then
            Dim fltTrabajo As New Filter(FilterUnionOperator.Or)
            For Each dr As DataRow In data.dt.Rows
                fltTrabajo.Add("IDTrabajo", dr("IDTrabajo"))
            Next
            dt = oTrabajo.Filter(fltTrabajo)
        Else
            dt = data.dt.Copy
        End If

        If dt Is Nothing OrElse dt.Rows.Count <= 0 Then Return

        For Each dr As DataRow In dt.Select
            dr("Estado") = data.NuevoEstado
        Next

        BusinessHelper.UpdateTable(dt)
    End Sub

    ''' <summary>
    ''' Deletes one job and recalculates its project. An ID that finds no row does nothing.
    ''' </summary>
    <Task()> Public Shared Sub BorrarTrabajo(ByVal IDTrabajo As Integer, ByVal services As ServiceProvider)
        Dim oTrabajo As New ObraTrabajo
        Dim dtTrabajo As DataTable = oTrabajo.SelOnPrimaryKey(IDTrabajo)
        If dtTrabajo.Rows.Count > 0 Then
            ' Obtenemos el trabajo
            Dim IdObra As Integer
            IdObra = dtTrabajo.Rows(0)("IDObra")

            ' Borramos el Trabajo
            oTrabajo.Delete(dtTrabajo)

            ' IDObra was read before the delete because the row is gone afterwards. It is used
            ' here to renumber the project's job sequence and then to recalculate the project
            ' header.
            Dim datosRecalcSecuencia As New GeneralObras.datosRecalcularSecuencia(IdObra, GeneralObras.TipoSecuencia.ObraTrabajo)
            ProcessServer.ExecuteTask(Of GeneralObras.datosRecalcularSecuencia)(AddressOf GeneralObras.RecalcularSecuencia, datosRecalcSecuencia, services)

            ' Recalculamos la Cabecera
            ProcessServer.ExecuteTask(Of Integer)(AddressOf ObraCabecera.RecalcularObraCabecera, IdObra, services)
        End If
    End Sub


    ''' <summary>
    ''' Creates one job per input row through NuevoTrabajo and records each distinct IDObra, using
    ''' the ID as both dictionary key and value. The sequence is then renumbered once per project
    ''' rather than once per job.
    ''' </summary>
    <Task()> Public Shared Sub GenerarTrabajos(ByVal dt As DataTable, ByVal services As ServiceProvider)
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            Dim IDs As New Generic.Dictionary(Of Integer, Integer)
            For Each dr As DataRow In dt.Rows
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf NuevoTrabajo, dr, services)
                If Not IDs.ContainsKey(dr("IDObra")) Then
                    IDs.Add(dr("IDObra"), dr("IDObra"))
                End If
            Next
            For Each IDObra As Integer In IDs.Values
                Dim datosRecalcSecuencia As New GeneralObras.datosRecalcularSecuencia(IDObra, GeneralObras.TipoSecuencia.ObraTrabajo)
                ProcessServer.ExecuteTask(Of GeneralObras.datosRecalcularSecuencia)(AddressOf GeneralObras.RecalcularSecuencia, datosRecalcSecuencia, services)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Builds the job on a fresh AddNewForm row. IDObra is required, and the other identifying
    ''' columns are copied only when the input table has them. Fixed defaults follow. The
    ''' ProcesoObra tasks then run in the listed order on the unsaved row, and a single Update saves
    ''' it.
    ''' </summary>
    <Task()> Public Shared Sub NuevoTrabajo(ByVal dr As DataRow, ByVal services As ServiceProvider)
        Dim oTrabajo As New ObraTrabajo
        Dim dtNewTrabajo As DataTable = oTrabajo.AddNewForm

        If dr.Table.Columns.Contains("IDObra") Then
            dtNewTrabajo.Rows(0)("IDObra") = dr("IDObra")
        Else
            ApplicationService.GenerateError("El Proyecto es un campo necesario para poder crear un trabajo. Proceso cancelado.")
        End If
        ' An input IDTrabajo replaces the key of the new row only when it is not empty; otherwise
        ' the new row keeps its own key.
        If dr.Table.Columns.Contains("IDTrabajo") AndAlso Length(dr("IDTrabajo")) > 0 Then
            dtNewTrabajo.Rows(0)("IDTrabajo") = dr("IDTrabajo")
        End If
        If dr.Table.Columns.Contains("IDTipoObra") Then
            dtNewTrabajo.Rows(0)("IDTipoObra") = dr("IDTipoObra")
        End If
        If dr.Table.Columns.Contains("IDTipoTrabajo") Then
            dtNewTrabajo.Rows(0)("IDTipoTrabajo") = dr("IDTipoTrabajo")
        End If
        If dr.Table.Columns.Contains("IDSubTipoTrabajo") Then
            dtNewTrabajo.Rows(0)("IDSubTipoTrabajo") = dr("IDSubTipoTrabajo")
        End If
        If dr.Table.Columns.Contains("CodTrabajo") Then
            dtNewTrabajo.Rows(0)("CodTrabajo") = dr("CodTrabajo")
        End If
        If dr.Table.Columns.Contains("DescTrabajo") Then
            dtNewTrabajo.Rows(0)("DescTrabajo") = dr("DescTrabajo")
        End If
        If dr.Table.Columns.Contains("FechaInicio") Then
            dtNewTrabajo.Rows(0)("FechaInicio") = dr("FechaInicio")
        End If
        If dr.Table.Columns.Contains("FechaFin") Then
            dtNewTrabajo.Rows(0)("FechaFin") = dr("FechaFin")
        End If
        ' These flags, Nivel 0 and TipoFactAlquiler Unitario are set on every job built here,
        ' whatever the input holds.
        dtNewTrabajo.Rows(0)("NoAcumular") = True
        dtNewTrabajo.Rows(0)("Facturable") = True
        dtNewTrabajo.Rows(0)("ListaMaterial") = True
        dtNewTrabajo.Rows(0)("Nivel") = 0

        dtNewTrabajo.Rows(0)("TipoFactAlquiler") = enumTipoFacturacionAlquiler.Unitario
        ' The first task receives the project document together with the new row; the later tasks
        ' receive only the row.
        Dim oDoc As New DocumentoObra(dr("IDObra"))
        Dim doc As New Business.General.DataDocRow(oDoc, dtNewTrabajo.Rows(0))

        ProcessServer.ExecuteTask(Of Business.General.DataDocRow)(AddressOf ProcesoObra.AsignarArticuloFacturacionObras, doc, services)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf ProcesoObra.TratarQPrev, dtNewTrabajo.Rows(0), services)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf ProcesoObra.AsignarEstado, dtNewTrabajo.Rows(0), services)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf ProcesoObra.AsignarUDMedida, dtNewTrabajo.Rows(0), services)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf ProcesoObra.AsignarNumeroPedido, dtNewTrabajo.Rows(0), services)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf ProcesoObra.TratarTipoFacturacion, dtNewTrabajo.Rows(0), services)

        oTrabajo.Update(dtNewTrabajo)
    End Sub

    ''' <summary>
    ''' Input for NuevoTrabajoObraFinca. The constructor does not set Context.
    ''' </summary>
    <Serializable()> _
    Public Class dataNuevoTrabajoObraFinca
        Public IDObra As Integer
        Public IDTipoObra As String
        Public IDUDMedida As String
        Public NumPedido As String
        Public CodTrabajo As String
        Public IDTipoTrabajo As String
        Public IDSubTipoTrabajo As String
        Public IDSubSubTipoTrabajo As String
        Public IDTrabajoPadre As Integer
        Public NoAcumular As Boolean
        Public GestionConstructoras As Boolean
        Public Context As BusinessData
        Public Fecha As Date
        Public DescTrabajo As String

        Public Sub New(ByVal IDObra As Integer, ByVal IDTipoObra As String, ByVal IDUDMedida As String, ByVal NumPedido As String, ByVal IDTipoTrabajo As String, ByVal IDSubTipoTrabajo As String, ByVal IDSubSubTipoTrabajo As String, ByVal IDTrabajoPadre As Integer, ByVal NoAcumular As Boolean, ByVal GestionConstructoras As Boolean, ByVal CodTrabajo As String, ByVal Fecha As String, ByVal DescTrabajo As String)
            Me.IDObra = IDObra
            Me.IDTipoObra = IDTipoObra
            Me.IDUDMedida = IDUDMedida
            Me.NumPedido = NumPedido
            Me.IDTipoTrabajo = IDTipoTrabajo
            Me.IDSubTipoTrabajo = IDSubTipoTrabajo
            Me.IDSubSubTipoTrabajo = IDSubSubTipoTrabajo
            Me.IDTrabajoPadre = IDTrabajoPadre
            Me.NoAcumular = NoAcumular
            Me.GestionConstructoras = GestionConstructoras
            Me.CodTrabajo = CodTrabajo
            ' Fecha arrives as a string and is converted with CDate, which parses according to the
            ' current culture.
            Me.Fecha = CDate(Fecha)
            Me.DescTrabajo = DescTrabajo
        End Sub
    End Class

    ''' <summary>
    ''' Creates and saves one job dated on a single day. Optional type levels, code and order number
    ''' are set only when given, and IDTrabajoPadre only when it is above 0. QPrev 1, Estado 0,
    ''' Facturable and the given unit are always set. Inversion is computed before saving. The
    ''' function returns the IdTrabajo the row holds after Update.
    ''' </summary>
    <Task()> Public Shared Function NuevoTrabajoObraFinca(ByVal data As dataNuevoTrabajoObraFinca, ByVal services As ServiceProvider) As Integer
        Dim oTrabajo As New ObraTrabajo
        Dim dtNewTrabajo As DataTable = oTrabajo.AddNewForm

        dtNewTrabajo.Rows(0)("IDObra") = data.IDObra
        dtNewTrabajo.Rows(0)("IDTipoObra") = data.IDTipoObra
        If Length(data.IDTipoTrabajo) > 0 Then dtNewTrabajo.Rows(0)("IDTipoTrabajo") = data.IDTipoTrabajo
        If Length(data.IDSubTipoTrabajo) > 0 Then dtNewTrabajo.Rows(0)("IDSubTipoTrabajo") = data.IDSubTipoTrabajo
        If Length(data.IDSubSubTipoTrabajo) > 0 Then dtNewTrabajo.Rows(0)("SubSubTipoTrabajo") = data.IDSubSubTipoTrabajo
        If Length(data.CodTrabajo) > 0 Then dtNewTrabajo.Rows(0)("CodTrabajo") = data.CodTrabajo
        ' DescTrabajo is prefixed with Fecha.ToString and two spaces; FechaInicio and FechaFin
        ' both take Fecha.
        dtNewTrabajo.Rows(0)("DescTrabajo") = data.Fecha.ToString & "  " & data.DescTrabajo
        dtNewTrabajo.Rows(0)("FechaInicio") = data.Fecha
        dtNewTrabajo.Rows(0)("FechaFin") = data.Fecha
        dtNewTrabajo.Rows(0)("Facturable") = True
        dtNewTrabajo.Rows(0)("NoAcumular") = data.NoAcumular
        ' TipoFacturacion is 3 when GestionConstructoras is set and 1 otherwise.
        dtNewTrabajo.Rows(0)("TipoFacturacion") = IIf(data.GestionConstructoras, 3, 1)
        dtNewTrabajo.Rows(0)("QPrev") = 1
        dtNewTrabajo.Rows(0)("IDUDMedida") = data.IDUDMedida
        dtNewTrabajo.Rows(0)("Estado") = 0
        If data.IDTrabajoPadre > 0 Then dtNewTrabajo.Rows(0)("IDTrabajoPadre") = data.IDTrabajoPadre
        If Length(data.NumPedido) > 0 Then dtNewTrabajo.Rows(0)("NumeroPedido") = data.NumPedido

        Dim DatosObtenerTrabajoInversion As New ObraSubtipoTrabajo.stObtenerTrabajoInversion
        DatosObtenerTrabajoInversion.IDTipoObra = dtNewTrabajo.Rows(0)("IDTipoObra")
        DatosObtenerTrabajoInversion.IDTipoTrabajo = dtNewTrabajo.Rows(0)("IdTipoTrabajo")
        If Length(dtNewTrabajo.Rows(0)("IDSubtipoTrabajo")) > 0 Then DatosObtenerTrabajoInversion.IDSubtipoTrabajo = dtNewTrabajo.Rows(0)("IDSubtipoTrabajo")
        If Length(dtNewTrabajo.Rows(0)("FechaInicio")) > 0 Then DatosObtenerTrabajoInversion.FechaInicioTrabajo = dtNewTrabajo.Rows(0)("FechaInicio")
        If Length(dtNewTrabajo.Rows(0)("FechaInicio")) > 0 Then DatosObtenerTrabajoInversion.FechaFinTrabajo = dtNewTrabajo.Rows(0)("FechaFin")
        dtNewTrabajo.Rows(0)("Inversion") = ProcessServer.ExecuteTask(Of ObraSubtipoTrabajo.stObtenerTrabajoInversion, Boolean)(AddressOf ObraSubtipoTrabajo.ObtenerTrabajoEsInversion, DatosObtenerTrabajoInversion, services)

        oTrabajo.Update(dtNewTrabajo)
        Return dtNewTrabajo.Rows(0)("IdTrabajo")
    End Function


#Region "Vincular con trabajo de control relacionados"

    ''' <summary>
    ''' Options for linking jobs to a control job: the control job's ID, one flag per concept kind
    ''' to copy, whether children of the selected jobs are included (one level, or the leaves of
    ''' several levels), and the job IDs linked before.
    ''' </summary>
    <Serializable()> _
    Public Class DatosInfoTrabajoAgrupador
        Public IDTrabajoControlRelacionado As Integer
        Public TratarMateriales As Boolean
        Public TratarMOD As Boolean
        Public TratarCentros As Boolean
        Public TratarGastos As Boolean
        Public TratarVarios As Boolean
        Public AplicarPrimerNivel As Boolean
        Public AplicarMultiNivel As Boolean
        Public IDTrabajosClienteAnterior() As String
    End Class

    ''' <summary>
    ''' Pairs the job IDs to link or unlink with the options. The empty constructor leaves both
    ''' unset.
    ''' </summary>
    <Serializable()> _
    Public Class DatosTrabajosCliente
        Public IDTrabajosCliente() As String
        Public info As ObraTrabajo.DatosInfoTrabajoAgrupador

        Public Sub New()
        End Sub

        Public Sub New(ByVal IDTrabajosCliente() As String, ByVal info As ObraTrabajo.DatosInfoTrabajoAgrupador)
            Me.IDTrabajosCliente = IDTrabajosCliente
            Me.info = info
        End Sub
    End Class

    ''' <summary>
    ''' Links the jobs from GetTrabajosCliente to the job IDTrabajoControlRelacionado. Each linked
    ''' job adds its ImpPrevTrabajoA to the control job's cost, so 100 plus jobs of 20 and 30 gives
    ''' 150. For each concept flag that is set, that kind of concept is copied into the control job
    ''' and a recalculation is configured for that entity. If the control ID has no row, nothing is
    ''' changed.
    ''' </summary>
    <Task()> Public Shared Sub VincularTrabajoControlRelacionado(ByVal data As DatosTrabajosCliente, ByVal services As ServiceProvider)
        If data.IDTrabajosCliente.Length > 0 Then
            ' Primero lo desvinculamos
            If Not IsNothing(data.info.IDTrabajosClienteAnterior) AndAlso data.info.IDTrabajosClienteAnterior.Length > 0 Then
                ' The unlink receives this same data and works on IDTrabajosCliente, the list
                ' about to be linked.
                ProcessServer.ExecuteTask(Of DatosTrabajosCliente)(AddressOf DesvincularTrabajoControlRelacionado, data, services)
            End If
            ' Tratamos primer nivel o multiples niveles
            Dim dtTrabajoCliente As DataTable = ProcessServer.ExecuteTask(Of DatosTrabajosCliente, DataTable)(AddressOf GetTrabajosCliente, data, services)
            If Not IsNothing(dtTrabajoCliente) AndAlso dtTrabajoCliente.Rows.Count > 0 Then
                ' Obtenemos el Trabajo de Origen
                Dim oTrab As New ObraTrabajo
                Dim dtOrigen As DataTable = oTrab.SelOnPrimaryKey(data.info.IDTrabajoControlRelacionado)
                If Not IsNothing(dtOrigen) AndAlso dtOrigen.Rows.Count > 0 Then
                    Dim oDoc As New DocumentoObra(dtOrigen.Rows(0)("IDObra"))

                    For Each rw As DataRow In dtTrabajoCliente.Rows
                        ' Asignamos el vínculo
                        rw("IDTrabajoControlRelacionado") = data.info.IDTrabajoControlRelacionado
                        ' Incrementamos el importe en el trabajo de origen (de coste, el de venta se recalcula luego)
                        dtOrigen.Rows(0)("ImpPrevTrabajoA") = dtOrigen.Rows(0)("ImpPrevTrabajoA") + rw("ImpPrevTrabajoA")
                        ' Recalculamos los importes del trabajo.
                        Dim datos As New GeneralObras.DatosRecalcularImportes(oDoc, GetType(ObraTrabajo).Name, dtOrigen.Rows(0)("IDTrabajo"))
                        ' Configures a recalculation of the control job's own amounts after each
                        ' addition. A new datos is built per row, so the EntityName changes below
                        ' affect only that row's concept recalculations.
                        ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datos, services)
                        ' Importamos los conceptos de los trabajos
                        If data.info.TratarMateriales OrElse data.info.TratarMOD OrElse data.info.TratarCentros OrElse data.info.TratarGastos OrElse data.info.TratarVarios Then
                            ' The concepts of the client job the loop is on are copied into the control job.
                            Dim datoscopia As New dataCopiaConceptoObra(dtOrigen.Rows(0)("IDObra"), rw("IDTrabajo"), dtOrigen.Rows(0)("IDTrabajo"), False)
                            If data.info.TratarMateriales Then
                                ProcessServer.ExecuteTask(Of dataCopiaConceptoObra)(AddressOf ObraCabecera.CopiarMateriales, datoscopia, services)
                                datos.EntityName = GetType(ObraMaterial).Name
                                ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datos, services)
                            End If
                            If data.info.TratarMOD Then
                                ProcessServer.ExecuteTask(Of dataCopiaConceptoObra)(AddressOf ObraCabecera.CopiarMod, datoscopia, services)
                                datos.EntityName = GetType(ObraMOD).Name
                                ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datos, services)
                            End If
                            If data.info.TratarCentros Then
                                ProcessServer.ExecuteTask(Of dataCopiaConceptoObra)(AddressOf ObraCabecera.CopiarCentro, datoscopia, services)
                                datos.EntityName = GetType(ObraCentro).Name
                                ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datos, services)
                            End If
                            If data.info.TratarGastos Then
                                ProcessServer.ExecuteTask(Of dataCopiaConceptoObra)(AddressOf ObraCabecera.CopiarGasto, datoscopia, services)
                                datos.EntityName = GetType(ObraGasto).Name
                                ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datos, services)
                            End If
                            If data.info.TratarVarios Then
                                ProcessServer.ExecuteTask(Of dataCopiaConceptoObra)(AddressOf ObraCabecera.CopiarVarios, datoscopia, services)
                                datos.EntityName = GetType(ObraVarios).Name
                                ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datos, services)
                            End If
                        End If
                    Next

                    ' The transaction is begun only here, after the concept copies. It covers
                    ' saving the control job first and then the linked jobs, before the whole
                    ' project's amounts are recalculated.
                    ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)
                    BusinessHelper.UpdateTable(dtOrigen)
                    BusinessHelper.UpdateTable(dtTrabajoCliente)

                    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ProcesoObra.RecalcularImportes, oDoc, services)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Undoes the linking for each job from GetTrabajosCliente that has an
    ''' IDTrabajoControlRelacionado; jobs without a link are skipped. The job's ImpPrevTrabajoA is
    ''' subtracted from that control job. For each flag set, the concepts of that kind are deleted
    ''' where IDTrabajo is the control job and IDTrabajoOrigen is this job. The transaction is begun
    ''' before any change.
    ''' </summary>
    <Task()> Public Shared Sub DesvincularTrabajoControlRelacionado(ByVal data As DatosTrabajosCliente, ByVal services As ServiceProvider)
        If data.IDTrabajosCliente.Length > 0 Then
            Dim dtTrabajoCliente As DataTable = ProcessServer.ExecuteTask(Of DatosTrabajosCliente, DataTable)(AddressOf GetTrabajosCliente, data, services)

            If Not IsNothing(dtTrabajoCliente) AndAlso dtTrabajoCliente.Rows.Count > 0 Then
                ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)
                Dim oDoc As DocumentoObra = Nothing
                For Each rw As DataRow In dtTrabajoCliente.Rows
                    ' Si tenemos un trabajo de control relacionado tratamos de desvincularlo
                    If Length(rw("IDTrabajoControlRelacionado")) > 0 Then
                        ' Obtenemos el Trabajo de Origen
                        Dim oTrab As New ObraTrabajo
                        Dim dtOrigen As DataTable = oTrab.SelOnPrimaryKey(rw("IDTrabajoControlRelacionado"))
                        If Not IsNothing(dtOrigen) AndAlso dtOrigen.Rows.Count > 0 Then
                            oDoc = New DocumentoObra(dtOrigen.Rows(0)("IDObra"))

                            ' For example, a control cost of 150 minus a job of 50 gives 100. The
                            ' control job is saved inside the loop, so a later row pointing at the
                            ' same control job reads the reduced amount through its fresh
                            ' SelOnPrimaryKey.
                            dtOrigen.Rows(0)("ImpPrevTrabajoA") = dtOrigen.Rows(0)("ImpPrevTrabajoA") - rw("ImpPrevTrabajoA")
                            ' Recalculamos los importes del trabajo.
                            Dim datos As New GeneralObras.DatosRecalcularImportes(oDoc, GetType(ObraTrabajo).Name, dtOrigen.Rows(0)("IDTrabajo"))
                            ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datos, services)
                            ' Borramos los conceptos de los trabajos
                            If data.info.TratarMateriales OrElse data.info.TratarMOD OrElse data.info.TratarCentros OrElse data.info.TratarGastos OrElse data.info.TratarVarios Then
                                Dim dtConceptos As DataTable
                                Dim fltConceptos As New Filter
                                ' Both filter items are ANDed, so only concepts that came from
                                ' this particular job into this control job are removed.
                                fltConceptos.Add(New NumberFilterItem("IDTrabajo", rw("IDTrabajoControlRelacionado")))
                                fltConceptos.Add(New NumberFilterItem("IDTrabajoOrigen", rw("IDTrabajo")))
                                If data.info.TratarMateriales Then
                                    Dim oMaterial As New ObraMaterial
                                    dtConceptos = oMaterial.Filter(fltConceptos)
                                    If Not IsNothing(dtConceptos) AndAlso dtConceptos.Rows.Count > 0 Then
                                        oMaterial.Delete(dtConceptos)
                                        datos.EntityName = GetType(ObraMaterial).Name
                                        ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datos, services)
                                    End If
                                End If
                                If data.info.TratarMOD Then
                                    Dim oMOD As New ObraMOD
                                    dtConceptos = oMOD.Filter(fltConceptos)
                                    If Not IsNothing(dtConceptos) AndAlso dtConceptos.Rows.Count > 0 Then
                                        oMOD.Delete(dtConceptos)
                                        datos.EntityName = GetType(ObraMOD).Name
                                        ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datos, services)
                                    End If
                                End If
                                If data.info.TratarCentros Then
                                    Dim oCentro As New ObraCentro
                                    dtConceptos = oCentro.Filter(fltConceptos)
                                    If Not IsNothing(dtConceptos) AndAlso dtConceptos.Rows.Count > 0 Then
                                        oCentro.Delete(dtConceptos)
                                        datos.EntityName = GetType(ObraCentro).Name
                                        ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datos, services)
                                    End If
                                End If
                                If data.info.TratarGastos Then
                                    Dim oGasto As New ObraGasto
                                    dtConceptos = oGasto.Filter(fltConceptos)
                                    If Not IsNothing(dtConceptos) AndAlso dtConceptos.Rows.Count > 0 Then
                                        oGasto.Delete(dtConceptos)
                                        datos.EntityName = GetType(ObraGasto).Name
                                        ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datos, services)
                                    End If
                                End If
                                If data.info.TratarVarios Then
                                    Dim oVarios As New ObraVarios
                                    dtConceptos = oVarios.Filter(fltConceptos)
                                    If Not IsNothing(dtConceptos) AndAlso dtConceptos.Rows.Count > 0 Then
                                        oVarios.Delete(dtConceptos)
                                        datos.EntityName = GetType(ObraVarios).Name
                                        ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datos, services)
                                    End If
                                End If
                            End If
                            BusinessHelper.UpdateTable(dtOrigen)
                        End If
                        ' The link is cleared even when the control job was not found, so such a
                        ' link is also removed.
                        rw("IDTrabajoControlRelacionado") = DBNull.Value
                    End If
                Next
                BusinessHelper.UpdateTable(dtTrabajoCliente)
                ' oDoc holds the project of the last control job found. When no row had a link it
                ' stays Nothing, and no recalculation runs.
                If Not IsNothing(oDoc) Then
                    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ProcesoObra.RecalcularImportes, oDoc, services)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an OR filter that starts with IDTrabajo in the given list. With AplicarPrimerNivel,
    ''' direct children are added (IDTrabajoPadre in the list). Otherwise, with AplicarMultiNivel,
    ''' the multilevel view is read with the ID filter and the IDs in each row's Hijos column are
    ''' added. The selected jobs themselves stay in the filter in every case. The result is read
    ''' from vNegAsignaTrabajoControlRelacionado.
    ''' </summary>
    <Task()> Public Shared Function GetTrabajosCliente(ByVal data As DatosTrabajosCliente, ByVal services As ServiceProvider) As DataTable
        Dim fltTrabajos As New Filter(FilterUnionOperator.Or)
        fltTrabajos.Add(New InListFilterItem("IDTrabajo", data.IDTrabajosCliente, FilterType.Numeric))
        If data.info.AplicarPrimerNivel Then
            Dim fltHijosNivel1 As New Filter
            fltHijosNivel1.Add(New InListFilterItem("IDTrabajoPadre", data.IDTrabajosCliente, FilterType.Numeric))
            fltTrabajos.Add(fltHijosNivel1)
        ElseIf data.info.AplicarMultiNivel Then
            'Buscamos los subtrabajos que no tengan subnivel
            Dim DatosPadres As DataTable = New DataEngine().Filter("vNegAsignaTrabajoControlRelacionadoMultinivel", fltTrabajos)
            If Not IsNothing(DatosPadres) AndAlso DatosPadres.Rows.Count > 0 Then
                For Each rwPadres As DataRow In DatosPadres.Rows
                    'estos padres los sustituimos por hijos
                    If Length(rwPadres("Hijos")) > 0 Then
                        ' Hijos is a comma-separated list, so "12,15" adds IDTrabajo in (12, 15)
                        ' as another OR branch.
                        fltTrabajos.Add(New InListFilterItem("IDTrabajo", Split(rwPadres("Hijos"), ","), FilterType.Numeric))
                    End If
                Next
            End If
        End If

        Dim dtTrabajoCliente As DataTable = New DataEngine().Filter("vNegAsignaTrabajoControlRelacionado", fltTrabajos)
        ' The view rows are given the entity's table name before callers edit them and pass them
        ' to BusinessHelper.UpdateTable.
        dtTrabajoCliente.TableName = New ObraTrabajo().Entity
        Return dtTrabajoCliente
    End Function

#End Region

    ''' <summary>
    ''' Fills defaults on the first row of the given table: the operator of the current user, the
    ''' default unit, the user's management centre, a code from ContadorCodTrabajo, today as both
    ''' FechaOrden and FechaInicio, Oferta_Pedido as state, QPrev 1, and billing settings. An empty
    ''' or Nothing table is returned unchanged.
    ''' </summary>
    <Task()> Public Shared Function AddNewFormAlquileres(ByVal dt As DataTable, ByVal services As ServiceProvider) As DataTable
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            dt.Rows(0)("IDOperarioOS") = ProcessServer.ExecuteTask(Of Object, String)(AddressOf Operario.ObtenerIDOperarioUsuario, Nothing, services)
            dt.Rows(0)("IDUDMedida") = New Parametro().UdMedidaPred
            Dim InfoUsuario As New UsuarioCentroGestion.UsuarioCentroGestionInfo
            InfoUsuario.NoAsignarPredeterminado = True
            InfoUsuario = ProcessServer.ExecuteTask(Of UsuarioCentroGestion.UsuarioCentroGestionInfo, UsuarioCentroGestion.UsuarioCentroGestionInfo)(AddressOf UsuarioCentroGestion.ObtenerUsuarioCentroGestion, InfoUsuario, services)
            dt.Rows(0)("IDCentroGestion") = InfoUsuario.IDCentroGestion
            ' ContadorCodTrabajo runs after IDCentroGestion is set because it chooses the counter
            ' from that centre.
            ProcessServer.ExecuteTask(Of DataRow)(AddressOf ContadorCodTrabajo, dt.Rows(0), services)
            dt.Rows(0)("FechaOrden") = Date.Today
            dt.Rows(0)("FechaInicio") = Date.Today
            dt.Rows(0)("Estado") = enumotEstado.Oferta_Pedido
            dt.Rows(0)("QPrev") = 1
            dt.Rows(0)("Facturable") = True
            dt.Rows(0)("TipoFacturacion") = enumotTipoFacturacion.PreciosYMaterialesAlquiler
            dt.Rows(0)("TipoFactAlquiler") = enumTipoFacturacionAlquiler.Unitario
            dt.Rows(0)("NoAcumular") = True
        End If

        Return dt
    End Function

    ''' <summary>
    ''' Picks the code counter configured on the row's management centre (IDContadorCodTrabajo in
    ''' CentroGestion). It looks for that counter among the counters of the ObraTrabajo entity and
    ''' writes its IDContador and ValorProvisional into the row.
    ''' </summary>
    <Task()> Public Shared Sub ContadorCodTrabajo(ByVal oRow As DataRow, ByVal services As ServiceProvider)
        If Length(oRow("IDCentroGestion")) > 0 Then

            Dim dtCounters As DataTable
            Dim oContador As New Contador

            dtCounters = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf Contador.CounterDt, "ObraTrabajo", services)
            If Not IsNothing(dtCounters) AndAlso dtCounters.Rows.Count > 0 Then
                Dim dtCentroGestion As DataTable
                dtCentroGestion = New CentroGestion().Filter(New StringFilterItem("IDCentroGestion", oRow("IDCentroGestion")))
                If Not IsNothing(dtCentroGestion) AndAlso dtCentroGestion.Rows.Count > 0 Then
                    If Length(dtCentroGestion.Rows(0)("IDContadorCodTrabajo")) > 0 Then
                        ' The StringFilterItem is composed into ADO filter syntax so the counter
                        ' table already in memory can be searched with DataTable.Select.
                        Dim sFilter As String = New StringFilterItem("IDContador", dtCentroGestion.Rows(0)("IDContadorCodTrabajo")).Compose(New AdoFilterComposer)
                        Dim counters() As DataRow = dtCounters.Select(sFilter)
                        If Not IsNothing(counters) AndAlso counters.Length > 0 Then
                            oRow("IDContador") = counters(0)("IDContador")
                            oRow("CodTrabajo") = counters(0)("ValorProvisional")
                        End If
                    End If
                End If
            End If
        End If

        ' When no centre, no configured counter or no match produced an IDContador,
        ' Contador.LoadDefaultCounterValue is asked to fill CodTrabajo for this entity.
        If Length(oRow("IDContador")) = 0 Then
            Dim ContadorData As New Contador.DatosDefaultCounterValue(oRow, GetType(ObraTrabajo).Name, "CodTrabajo", Nothing)
            ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, ContadorData, services)

        End If
    End Sub

    ''' <summary>
    ''' Input for ModificarCentroGestionAlbaranes. The two-argument constructor sets IDTrabajo to
    ''' -1, and the task narrows its filter to one job only for IDs above 0.
    ''' </summary>
    <Serializable()> _
    Public Class dataModificarCentroGestionAlbaran
        Public IDObra As Integer
        Public IDCentroGestion As String
        Public IDTrabajo As Integer

        Public Sub New(ByVal IDObra As Integer, ByVal IDCentroGestion As String)
            Me.IDObra = IDObra
            Me.IDCentroGestion = IDCentroGestion
            Me.IDTrabajo = -1
        End Sub
        Public Sub New(ByVal IDObra As Integer, ByVal IDCentroGestion As String, ByVal IDTrabajo As Integer)
            Me.IDObra = IDObra
            Me.IDCentroGestion = IDCentroGestion
            Me.IDTrabajo = IDTrabajo
        End Sub
    End Class

    ''' <summary>
    ''' Moves a project's jobs and AlbaranVentaCabecera rows to another IDCentroGestion. The view
    ''' rows for the project, and for the job when IDTrabajo &gt; 0, supply two OR filters: one of
    ''' job IDs and one of delivery-note IDs. Every job found gets the new centre and is saved.
    ''' Delivery notes are changed only where their centre differs. Nothing happens for an IDObra of
    ''' 0 or less.
    ''' </summary>
    <Task()> Public Shared Sub ModificarCentroGestionAlbaranes(ByVal data As dataModificarCentroGestionAlbaran, ByVal services As ServiceProvider)
        If data.IDObra > 0 Then
            Dim DatosFiltro As New Filter
            DatosFiltro.Add(New NumberFilterItem("IDObra", data.IDObra))
            If data.IDTrabajo > 0 Then DatosFiltro.Add(New NumberFilterItem("IDTrabajo", data.IDTrabajo))
            Dim dt As DataTable = New DataEngine().Filter("vAlquilerNegModificarCentroGestionAlbaranes", DatosFiltro, , "IDObra, IDAlbaran")
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                Dim IDTrabajos As Filter = New Filter(FilterUnionOperator.Or)
                Dim IDAlbarane As Filter = New Filter(FilterUnionOperator.Or)
                For Each dr As DataRow In dt.Rows
                    ' The job passed in is left out of the update list, so only the other jobs
                    ' that appear in the view are changed here.
                    If Length(dr("IDTrabajo")) > 0 AndAlso data.IDTrabajo <> dr("IDTrabajo") Then
                        IDTrabajos.Add(New NumberFilterItem("IDTrabajo", dr("IDTrabajo")))
                    End If
                    If Length(dr("IDAlbaran")) > 0 Then
                        IDAlbarane.Add(New NumberFilterItem("IDAlbaran", dr("IDAlbaran")))
                    End If
                Next
                Dim oTrabajo As New ObraTrabajo
                Dim dtTrabajo As DataTable = oTrabajo.Filter(IDTrabajos)
                If Not IsNothing(dtTrabajo) AndAlso dtTrabajo.Rows.Count > 0 Then
                    For Each dr As DataRow In dtTrabajo.Select
                        dr("IDCentroGestion") = data.IDCentroGestion
                    Next
                End If
                oTrabajo.Update(dtTrabajo)
                Dim oAlbaran As New AlbaranVentaCabecera
                Dim dtAlbaran As DataTable = oAlbaran.Filter(IDAlbarane)
                If Not IsNothing(dtAlbaran) AndAlso dtAlbaran.Rows.Count > 0 Then
                    For Each dr As DataRow In dtAlbaran.Select
                        If dr("IDCentroGestion") <> data.IDCentroGestion Then dr("IDCentroGestion") = data.IDCentroGestion
                    Next
                    oAlbaran.Update(dtAlbaran)
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Pushes quantity changes down the job tree. For each added or modified job, each deeper child
    ''' with TipoLinea 4 gets QPrev = QUnidad × the parent's QPrev. Its QPrev rule is re-run so its
    ''' amounts follow, and a recalculation is configured. RecalcularQTrabajosRcs then carries the
    ''' new QPrev further down. For example, parent QPrev 5 and child QUnidad 2 give 10, and a
    ''' grandchild with QUnidad 3 then gets 30.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularQTrabajos(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
        ' Only rows added or modified in the document's job table are visited, sorted by Nivel so
        ' upper levels are handled before lower ones.
        For Each dr As DataRow In doc.dtTrabajos.Select(Nothing, "Nivel", DataViewRowState.ModifiedOriginal Or DataViewRowState.Added)
            Dim fltPadre As New Filter
            fltPadre.Add(New NumberFilterItem("IDTrabajoPadre", FilterOperator.Equal, dr("IDTrabajo")))
            fltPadre.Add(New NumberFilterItem("TipoLinea", FilterOperator.Equal, 4))
            Dim sFilter As String = fltPadre.Compose(New AdoFilterComposer)
            For Each drFilles As DataRow In doc.dtTrabajos.Select(sFilter)
                ' Rows matched by the filter but not deeper than the current row are ignored.
                If drFilles("Nivel") > dr("Nivel") Then
                    drFilles("QPrev") = drFilles("QUnidad") * dr("QPrev")
                    drFilles = New ObraTrabajo().ApplyBusinessRule("QPrev", drFilles("QPrev"), drFilles, Nothing)
                    Dim datosImportes As New GeneralObras.DatosRecalcularImportes(doc, doc.dtTrabajos.TableName, drFilles("IDTrabajo"))
                    ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datosImportes, services)
                    ' doc.IDTrabajoPadre and doc.QPrev are how the recursive call receives its
                    ' parent. They live on the shared document, so the recursion overwrites them.
                    doc.IDTrabajoPadre = drFilles("IDTrabajo")
                    doc.QPrev = drFilles("QPrev")
                    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf RecalcularQTrabajosRcs, doc, services)
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Recursive step of RecalcularQTrabajos: the parent's ID and quantity come from
    ''' doc.IDTrabajoPadre and doc.QPrev. The recursion stops at a level with no deeper children of
    ''' TipoLinea 4.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularQTrabajosRcs(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
        ' QPrevPadre is captured on entry because the inner loop overwrites doc.QPrev before each
        ' deeper call.
        Dim QPrevPadre As Double = doc.QPrev
        For Each dr As DataRow In doc.dtTrabajos.Select(Nothing, "Nivel", DataViewRowState.ModifiedOriginal Or DataViewRowState.Added)
            Dim fltPadre As New Filter
            ' The filter is rebuilt from doc.IDTrabajoPadre on each pass of the outer loop. That
            ' value changes as children are processed, so a later pass looks at the children of
            ' the last row handled.
            fltPadre.Add(New NumberFilterItem("IDTrabajoPadre", FilterOperator.Equal, doc.IDTrabajoPadre))
            fltPadre.Add(New NumberFilterItem("TipoLinea", FilterOperator.Equal, 4))
            Dim sFilter As String = fltPadre.Compose(New AdoFilterComposer)
            For Each drFilles As DataRow In doc.dtTrabajos.Select(sFilter)
                If drFilles("Nivel") > dr("Nivel") Then
                    drFilles("QPrev") = drFilles("QUnidad") * QPrevPadre
                    drFilles = New ObraTrabajo().ApplyBusinessRule("QPrev", drFilles("QPrev"), drFilles, Nothing)
                    Dim datosImportes As New GeneralObras.DatosRecalcularImportes(doc, doc.dtTrabajos.TableName, drFilles("IDTrabajo"))
                    ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datosImportes, services)
                    doc.IDTrabajoPadre = drFilles("IDTrabajo")
                    doc.QPrev = drFilles("QPrev")
                    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf RecalcularQTrabajosRcs, doc, services)
                End If
            Next
        Next
    End Sub

#Region "periodificables"

    ''' <summary>
    ''' Input for generating a proposal of periodic jobs: the parent job IDs and the limit date.
    ''' PorcentajeIncrDecr is optional and is not set by the constructor.
    ''' </summary>
    <Serializable()> _
    Public Class dataGenerarPropuestaTrabajosPeriodificables
        Public IDTrabajo() As Object
        Public FechaFinPeriodificacion As DateTime
        Public PorcentajeIncrDecr As System.Nullable(Of Double)
        Public Sub New(ByVal IDTrabajo() As Object, ByVal FechaFinPeriodificacion As DateTime)
            Me.IDTrabajo = IDTrabajo
            Me.FechaFinPeriodificacion = FechaFinPeriodificacion
        End Sub
    End Class

    ''' <summary>
    ''' Working data for AddTrabajosPeriodificados for one parent: the parent row, the table that
    ''' collects the proposed rows, the limit for starting a new period, an optional hard end for
    ''' the last period, and the percentage applied to each period's sale price.
    ''' </summary>
    Public Class dataAddTrabajoPeriodificado
        Public drTrabajoPadre As DataRow
        Public dtTrabajosPropuestos As DataTable
        Public FechaFinPeriodificacion As DateTime
        Public FechaFinTrabajo As System.Nullable(Of DateTime)
        Public PorcentajeIncrDecr As Double
    End Class

    ''' <summary>
    ''' Concept-copy input, with the start date that CopiarObraTrabajoTipoFacturacion gives to the
    ''' copied rows.
    ''' </summary>
    <Serializable()> _
    Public Class dataCopiarConceptosTrabajoPeriodificacion
        Inherits dataCopiaConceptoObra

        Public FechaInicio As DateTime

        Public Sub New(ByVal IDObraDestino As Integer, ByVal IDTrabajoOrigen As Integer, ByVal IDTrabajoDestino As Integer, ByVal Facturable As Boolean)
            MyBase.New(IDObraDestino, IDTrabajoOrigen, IDTrabajoDestino, Facturable)
        End Sub
    End Class

    ''' <summary>
    ''' Appends to dtTrabajosPropuestos one child row per period of the parent job, without saving
    ''' anything. It continues after the existing periodic children in vNegTrabajosPeriodicos, read
    ''' latest FechaFin first. The next period starts the day after that FechaFin, and Secuencia
    ''' carries on from that child. With AplicarSobreUltimo, that child's sale price becomes the
    ''' base. Without existing children, the parent's FechaInicio, Secuencia and sale price are
    ''' used.
    ''' </summary>
    <Task()> Public Shared Sub AddTrabajosPeriodificados(ByVal data As dataAddTrabajoPeriodificado, ByVal services As ServiceProvider)
        Dim dtTrabajosPeriodificados As DataTable
        Dim ImportePadre As Double = data.drTrabajoPadre("ImpPrevTrabajoVentaA")
        Dim FechaSiguientePeriodo As DateTime = data.drTrabajoPadre("FechaInicio")
        Dim TFinalizado As Boolean
        Dim Secuencia As Integer
        Dim ctdTrabajosHermanos As Integer = 0
        Dim Moneda As MonedaInfo

        Secuencia = data.drTrabajoPadre("Secuencia")

        dtTrabajosPeriodificados = New DataEngine().Filter("vNegTrabajosPeriodicos", New NumberFilterItem("IDTrabajoPadre", data.drTrabajoPadre("IDTrabajo")), , "FechaFin DESC")
        If dtTrabajosPeriodificados.Rows.Count > 0 Then
            If data.drTrabajoPadre("AplicarSobreUltimo") Then
                ImportePadre = dtTrabajosPeriodificados.Rows(0)("ImpPrevTrabajoVentaA")
            End If
            If Length(dtTrabajosPeriodificados.Rows(0)("FechaFin")) > 0 Then
                FechaSiguientePeriodo = CType(dtTrabajosPeriodificados.Rows(0)("FechaFin"), DateTime).AddDays(1)
            End If
            If Length(dtTrabajosPeriodificados.Rows(0)("Secuencia")) > 0 Then
                Secuencia = dtTrabajosPeriodificados.Rows(0)("Secuencia")
            End If

            ' The child counter resumes from the last dot-separated part of the latest child's
            ' CodTrabajo. A latest child coded "X.3" gives 3, so the next row gets the parent code
            ' followed by ".4".
            Dim listaSubTrabajos() As String = Split(dtTrabajosPeriodificados.Rows(0)("CodTrabajo"), ".", , CompareMethod.Text)
            If listaSubTrabajos.Length > 0 Then
                ctdTrabajosHermanos = listaSubTrabajos(UBound(listaSubTrabajos))
            End If

        End If

        Moneda = services.GetService(Of MonedaCache).MonedaA

        ' Each pass builds one period. The loop ends when the following period would start after
        ' FechaFinPeriodificacion, in which case the row just built is discarded. It also ends
        ' when the period is cut at FechaFinTrabajo.
        Do While Not TFinalizado
            Dim dtTrabajoPeriodificado As DataTable
            Dim drTrabajoPeriodificado As DataRow
            Dim dataFechaVto As New GenerarVencimientos.dataCalculoFechaVto(FechaSiguientePeriodo)


            dtTrabajoPeriodificado = New ObraTrabajo().AddNew
            drTrabajoPeriodificado = dtTrabajoPeriodificado.NewRow
            drTrabajoPeriodificado("IDTrabajo") = AdminData.GetAutoNumeric
            drTrabajoPeriodificado("IDObra") = data.drTrabajoPadre("IDObra")
            drTrabajoPeriodificado("IDTipoObra") = data.drTrabajoPadre("IDTipoObra")
            drTrabajoPeriodificado("IDTipoTrabajo") = data.drTrabajoPadre("IDTipoTrabajo")
            drTrabajoPeriodificado("IDSubTipoTrabajo") = data.drTrabajoPadre("IDSubTipoTrabajo")

            ctdTrabajosHermanos += 1
            drTrabajoPeriodificado("CodTrabajo") = data.drTrabajoPadre("CodTrabajo") & "." & ctdTrabajosHermanos
            drTrabajoPeriodificado("FechaInicio") = FechaSiguientePeriodo

            dataFechaVto.NumeroVto = 1
            dataFechaVto.TipoCadencia = data.drTrabajoPadre("TipoPeriodo")
            dataFechaVto.Cadencia = data.drTrabajoPadre("Periodo")
            ' The date GenerarFechaVencimiento returns for the parent's Periodo and TipoPeriodo
            ' becomes FechaSiguientePeriodo. It serves as the loop test and as the start of the
            ' next pass.
            FechaSiguientePeriodo = ProcessServer.ExecuteTask(Of GenerarVencimientos.dataCalculoFechaVto, Date)(AddressOf GenerarVencimientos.GenerarFechaVencimiento, dataFechaVto, services)

            ' A period is kept only when the next start falls on or before
            ' FechaFinPeriodificacion. A period that begins inside the limit but whose successor
            ' would begin after it is therefore not added.
            If FechaSiguientePeriodo <= data.FechaFinPeriodificacion Then
                dataFechaVto.FechaInicio = drTrabajoPeriodificado("FechaInicio")
                Dim FechaFinTrabajo As Date = ProcessServer.ExecuteTask(Of GenerarVencimientos.dataCalculoFechaVto, Date)(AddressOf GenerarVencimientos.GenerarFechaVencimiento, dataFechaVto, services)
                ' The period ends the day before the date computed from its own start. If the
                ' optional FechaFinTrabajo is earlier, it becomes the end and this period is the
                ' last.
                drTrabajoPeriodificado("FechaFin") = FechaFinTrabajo.AddDays(-1)
                If data.FechaFinTrabajo.HasValue AndAlso drTrabajoPeriodificado("FechaFin") > data.FechaFinTrabajo Then
                    drTrabajoPeriodificado("FechaFin") = data.FechaFinTrabajo
                    TFinalizado = True
                End If
                ' Secuencia steps by 10 per period, continuing from the parent or from the latest
                ' existing child.
                Secuencia += 10
                drTrabajoPeriodificado("Secuencia") = Secuencia
                drTrabajoPeriodificado("DescTrabajo") = data.drTrabajoPadre("DescTrabajo") & " " & AdminData.GetMessageText("Periodo") & ": " & drTrabajoPeriodificado("FechaInicio") & " - " & drTrabajoPeriodificado("FechaFin")
                drTrabajoPeriodificado("ImpPrevTrabajoA") = data.drTrabajoPadre("ImpPrevTrabajoA")
                ' The sale price is ImportePadre × (100 + PorcentajeIncrDecr) / 100. With 200 and
                ' 5 this gives 210. With AplicarSobreUltimo, the next period starts from 210 and
                ' gets 220.5; without it, every period gets 210.
                drTrabajoPeriodificado("ImpPrevTrabajoVentaA") = ImportePadre * (100 + data.PorcentajeIncrDecr) / 100
                If data.drTrabajoPadre("AplicarSobreUltimo") Then
                    ImportePadre = drTrabajoPeriodificado("ImpPrevTrabajoVentaA")
                End If

                ' The margin is computed from the unrounded sale price, which is rounded to the
                ' currency's importe decimals right afterwards.
                Dim oMargen As New Comunes.DatosCalculoMargen(drTrabajoPeriodificado("ImpPrevTrabajoVentaA"), drTrabajoPeriodificado("ImpPrevTrabajoA"))
                drTrabajoPeriodificado("MargenPrevTrabajo") = ProcessServer.ExecuteTask(Of Comunes.DatosCalculoMargen, Double)(AddressOf Comunes.CalcularMargen, oMargen, services)

                drTrabajoPeriodificado("ImpPrevTrabajoVentaA") = xRound(Nz(drTrabajoPeriodificado("ImpPrevTrabajoVentaA"), 0), Moneda.NDecimalesImporte)

                drTrabajoPeriodificado("IDArticulo") = data.drTrabajoPadre("IDArticulo")
                drTrabajoPeriodificado("IDProveedor") = data.drTrabajoPadre("IDProveedor")
                drTrabajoPeriodificado("NoAcumular") = data.drTrabajoPadre("NoAcumular")
                drTrabajoPeriodificado("Facturable") = data.drTrabajoPadre("Facturable")
                drTrabajoPeriodificado("ListaMaterial") = data.drTrabajoPadre("ListaMaterial")
                drTrabajoPeriodificado("Nivel") = data.drTrabajoPadre("Nivel") + 1
                drTrabajoPeriodificado("TipoFactAlquiler") = data.drTrabajoPadre("TipoFactAlquiler")
                drTrabajoPeriodificado("QPrev") = data.drTrabajoPadre("QPrev")
                drTrabajoPeriodificado("QUnidad") = data.drTrabajoPadre("QUnidad")
                drTrabajoPeriodificado("DuracionPrev") = data.drTrabajoPadre("DuracionPrev")
                drTrabajoPeriodificado("Estado") = data.drTrabajoPadre("Estado")
                drTrabajoPeriodificado("IDUDMedida") = data.drTrabajoPadre("IDUDMedida")
                drTrabajoPeriodificado("NumeroPedido") = data.drTrabajoPadre("NumeroPedido")
                drTrabajoPeriodificado("TipoFacturacion") = data.drTrabajoPadre("TipoFacturacion")
                drTrabajoPeriodificado("IDCentroGestion") = data.drTrabajoPadre("IDCentroGestion")
                drTrabajoPeriodificado("IDArticulo") = data.drTrabajoPadre("IDArticulo")
                drTrabajoPeriodificado("CContable") = data.drTrabajoPadre("CContable")

                drTrabajoPeriodificado("IDTrabajoPadre") = data.drTrabajoPadre("IDTrabajo")
                drTrabajoPeriodificado("TipoLinea") = data.drTrabajoPadre("TipoLinea")
                ' ItemArray copies the values by position into a new row of the proposal table, so
                ' both tables need their columns in the same order. The row built from the entity
                ' table is never added to its own table.
                data.dtTrabajosPropuestos.Rows.Add(drTrabajoPeriodificado.ItemArray)
            Else
                TFinalizado = True
            End If

        Loop

    End Sub

    ''' <summary>
    ''' Saves the proposal. Each row's values are copied into a new entity row column by column, and
    ''' all rows are saved with one UpdateTable call. Each new job then gets copies of its parent's
    ''' concepts through CopiarMateriales, CopiarMod, CopiarCentro, CopiarGasto and CopiarVarios,
    ''' plus its billing-type rows. Finally, each distinct project gets its job sequence renumbered
    ''' and is recalculated.
    ''' </summary>
    <Task()> Public Shared Sub GuardarPropuestaTrabajosPeriodificables(ByVal data As DataTable, ByVal services As ServiceProvider)
        If Not IsNothing(data) AndAlso data.Rows.Count > 0 Then
            Dim dtTrabajos As DataTable = New ObraTrabajo().AddNew
            For Each drData As DataRow In data.Rows
                Dim drTrabajo As DataRow = dtTrabajos.NewRow
                For Each col As DataColumn In dtTrabajos.Columns
                    ' drTrabajo belongs to dtTrabajos, so this test holds for every column, and
                    ' each entity column must therefore also exist in the proposal rows.
                    If drTrabajo.Table.Columns.Contains(col.ColumnName) Then
                        drTrabajo(col.ColumnName) = drData(col.ColumnName)
                    End If
                Next
                dtTrabajos.Rows.Add(drTrabajo)
            Next
            ' Guardamos los trabajos
            BusinessHelper.UpdateTable(dtTrabajos)

            Dim IDs As New Generic.Dictionary(Of Integer, Integer)

            For Each drTrabajo As DataRow In dtTrabajos.Rows
                If Not IDs.ContainsKey(drTrabajo("IDObra")) Then
                    IDs.Add(drTrabajo("IDObra"), drTrabajo("IDObra"))
                End If

                ' Copiamos conceptos
                Dim datoDuplicado As New dataCopiarConceptosTrabajoPeriodificacion(drTrabajo("IDObra"), drTrabajo("IDTrabajoPadre"), drTrabajo("IDTrabajo"), drTrabajo("Facturable"))
                ' IDTrabajoPadre is the copy source, so the concepts come from the parent job the
                ' periods were generated from.
                ProcessServer.ExecuteTask(Of dataCopiarConceptosTrabajoPeriodificacion)(AddressOf ObraCabecera.CopiarMateriales, datoDuplicado, services)
                ProcessServer.ExecuteTask(Of dataCopiarConceptosTrabajoPeriodificacion)(AddressOf ObraCabecera.CopiarMod, datoDuplicado, services)
                ProcessServer.ExecuteTask(Of dataCopiarConceptosTrabajoPeriodificacion)(AddressOf ObraCabecera.CopiarCentro, datoDuplicado, services)
                ProcessServer.ExecuteTask(Of dataCopiarConceptosTrabajoPeriodificacion)(AddressOf ObraCabecera.CopiarGasto, datoDuplicado, services)
                ProcessServer.ExecuteTask(Of dataCopiarConceptosTrabajoPeriodificacion)(AddressOf ObraCabecera.CopiarVarios, datoDuplicado, services)
                ' FechaInicio is set after the five concept copies and is read only by
                ' CopiarObraTrabajoTipoFacturacion.
                datoDuplicado.FechaInicio = drTrabajo("FechaInicio")
                ProcessServer.ExecuteTask(Of dataCopiarConceptosTrabajoPeriodificacion)(AddressOf CopiarObraTrabajoTipoFacturacion, datoDuplicado, services)
            Next

            For Each IDObra As Integer In IDs.Values
                Dim datosRecalcSecuencia As New GeneralObras.datosRecalcularSecuencia(IDObra, GeneralObras.TipoSecuencia.ObraTrabajo)
                ProcessServer.ExecuteTask(Of GeneralObras.datosRecalcularSecuencia)(AddressOf GeneralObras.RecalcularSecuencia, datosRecalcSecuencia, services)
                ' Recalculamos la Obra
                ProcessServer.ExecuteTask(Of Integer)(AddressOf ObraCabecera.RecalcularObra, IDObra, services)
            Next

        End If
    End Sub

    ''' <summary>
    ''' Copies the ObraTrabajoTipoFacturacion rows of the origin job to the destination job. Every
    ''' column is copied except the key, the job and the five line links. Each copy gets a new
    ''' IDTipoVencimiento, the destination IDTrabajo and the start date from the input. Nothing is
    ''' done for a destination ID of 0 or less, or when the origin has no rows.
    ''' </summary>
    <Task()> Public Shared Sub CopiarObraTrabajoTipoFacturacion(ByVal data As dataCopiarConceptosTrabajoPeriodificacion, ByVal services As ServiceProvider)
        If data.IDTrabajoDestino > 0 Then
            Dim oTipoFact As New ObraTrabajoTipoFacturacion
            Dim dtRelacionadas As DataTable = oTipoFact.Filter(New NumberFilterItem("IDTrabajo", data.IDTrabajoOrigen))
            If Not dtRelacionadas Is Nothing AndAlso dtRelacionadas.Rows.Count > 0 Then
                Dim dtNewTipoFacts As DataTable = oTipoFact.AddNew
                For Each dr As DataRow In dtRelacionadas.Rows
                    Dim drNewTipoFact As DataRow = dtNewTipoFacts.NewRow
                    For Each col As DataColumn In dr.Table.Columns
                        If col.ColumnName <> "IDTipoVencimiento" And col.ColumnName <> "IDTrabajo" And col.ColumnName <> "IDLineaMaterial" And col.ColumnName <> "IDLineaMod" And col.ColumnName <> "IDLineaCentro" And col.ColumnName <> "IDLineaGasto" And col.ColumnName <> "IDLineaVarios" Then
                            If drNewTipoFact.Table.Columns.Contains(col.ColumnName) Then
                                drNewTipoFact(col.ColumnName) = dr(col.ColumnName)
                            End If
                        End If
                    Next
                    drNewTipoFact("IDTipoVencimiento") = AdminData.GetAutoNumeric()
                    drNewTipoFact("IDTrabajo") = data.IDTrabajoDestino
                    drNewTipoFact("FechaInicio") = data.FechaInicio
                    dtNewTipoFacts.Rows.Add(drNewTipoFact)
                    ' UpdateTable is called after each added row, on the table that holds every
                    ' row added so far.
                    BusinessHelper.UpdateTable(dtNewTipoFacts)
                Next
            End If
        End If
    End Sub


#End Region

#End Region

End Class
