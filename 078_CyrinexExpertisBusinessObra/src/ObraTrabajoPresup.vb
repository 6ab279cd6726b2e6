' Business object for the work items of a works budget (tbObraTrabajoPresup), which form a tree
' through IDTrabajoPresupPadre with a depth in Nivel. New rows get an autonumeric key. Deletes are
' refused once the budget header is accepted, and the row's children are removed first.
' Field-change rules keep quantity, cost, margin, sale amounts and the type/subtype/sub-subtype
' classification in step, and the subtype rules re-enter the type rule with the context key
' "Borrar" set to False so the subtype survives. RecalcularQTrabajos walks the tree in a DataTable
' and pushes each parent's QPresup down to its concept lines. Option Compare Text makes the string
' comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class ObraTrabajoPresup
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper


#Region " Constantes "

    ''' <summary>
    ''' Entity name handed to the base helper by the constructor; its Filter, SelOnPrimaryKey and
    ''' Delete calls on this class go against it.
    ''' </summary>
    Private Const cnEntidad As String = "tbObraTrabajoPresup"

#End Region

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Tareas de Addnew "

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        ' Registered after the base addnew tasks, so the key assignment runs after them.
        addnewProcess.AddTask(Of DataRow)(AddressOf Me.FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValoresPredeterminados, data, services)
    End Sub

    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Each new work item takes a fresh autonumeric key; child rows point back to it through
        ' IDTrabajoPresupPadre, which the delete and quantity code below rely on.
        data("IDTrabajoPresup") = AdminData.GetAutoNumeric
    End Sub

#End Region

#Region " Tareas de Delete "

    ''' <summary>
    ''' The state check is registered first, so an accepted budget stops the delete before any child
    ''' row is removed; both run before the base delete tasks, so children go before the row itself.
    ''' </summary>
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        deleteProcess.AddTask(Of DataRow)(AddressOf Me.ComprobarEstadoPresupuesto)
        deleteProcess.AddTask(Of DataRow)(AddressOf Me.BorrarTrabajosPresupPadres)
        MyBase.RegisterDeleteTasks(deleteProcess)
    End Sub

    <Task()> Public Shared Sub ComprobarEstadoPresupuesto(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim objEstado As ObraPresupCabecera = New ObraPresupCabecera
        Dim dt As DataTable = objEstado.SelOnPrimaryKey(data("IDPresup"))
        ' Only an ACEPTADO header blocks the delete; any other state, or a header that cannot be
        ' found, lets it go on.
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 AndAlso dt.Rows(0)("Estado") = enumopcEstado.ObraPresupCabeceraACEPTADO Then
            ApplicationService.GenerateError("El trabajo no se puede borrar. El Presupuesto ha sido aceptado.")
        End If
    End Sub

    <Task()> Public Shared Sub BorrarTrabajosPresupPadres(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim dt As DataTable
        Dim objTrabajo As ObraTrabajoPresup

        objTrabajo = New ObraTrabajoPresup
        ' Fetches the rows whose parent is this row, deepest Nivel first, and deletes them in one
        ' call.
        dt = objTrabajo.Filter(New NumberFilterItem("IDTrabajoPresupPadre", data("IDTrabajoPresup")), "Nivel DESC", Nothing)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            objTrabajo.Delete(dt)
        End If

    End Sub

    ''' <summary>
    ''' Deletes one work item by its key, then renumbers the work-item sequence of its budget and
    ''' recalculates the budget header. IDPresup is read before the delete because the row is gone
    ''' afterwards. An unknown key deletes and recalculates nothing.
    ''' </summary>
    <Task()> Public Shared Sub BorrarTrabajo(ByVal IDTrabajo As Integer, ByVal services As ServiceProvider)

        Dim dt As DataTable
        Dim objTrabajo As ObraTrabajoPresup
        Dim IDPresup As Integer
        Dim datosRecalcular As GeneralObras.datosRecalcularSecuencia

        objTrabajo = New ObraTrabajoPresup
        dt = objTrabajo.SelOnPrimaryKey(IDTrabajo)
        If dt.Rows.Count > 0 Then
            IDPresup = dt.Rows(0)("IDPresup")
            objTrabajo.Delete(dt)
            datosRecalcular = New GeneralObras.datosRecalcularSecuencia(IDPresup, GeneralObras.TipoSecuencia.PresupTrabajo)
            ProcessServer.ExecuteTask(Of GeneralObras.datosRecalcularSecuencia)(AddressOf GeneralObras.RecalcularSecuencia, datosRecalcular, services)
            ProcessServer.ExecuteTask(Of Integer)(AddressOf ObraPresupCabecera.RecalcularPresupuestoCabecera, IDPresup, services)
        End If
    End Sub

#End Region

#Region " Tareas Business Rules "

    ''' <summary>
    ''' Maps each editable column to the rule run when it changes. Cost, margin and QPresup share
    ''' CambioImportes; QUnidad and TipoLinea both go through CambioCantidades, so changing the line
    ''' type also recomputes QPresup and the amounts.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules
        Dim br As New BusinessRules

        br.Add("ImpPresupTrabajoA", New Task(Of BusinessRuleData)(AddressOf CambioImportes))
        br.Add("MargenTrabajo", New Task(Of BusinessRuleData)(AddressOf CambioImportes))
        br.Add("QPresup", New Task(Of BusinessRuleData)(AddressOf CambioImportes))
        br.Add("QUnidad", New Task(Of BusinessRuleData)(AddressOf CambioCantidades))
        br.Add("ImpPresupTrabajoVentaA", New Task(Of BusinessRuleData)(AddressOf CambioImpVenta))
        br.Add("Secuencia", New Task(Of BusinessRuleData)(AddressOf CambioSecuencia))
        br.Add("IDTipoTrabajo", New Task(Of BusinessRuleData)(AddressOf CambioTipoTrabajo))
        br.Add("IDSubTipoTrabajo", New Task(Of BusinessRuleData)(AddressOf CambioSubTipoTrabajo))
        br.Add("SubSubTipoTrabajo", New Task(Of BusinessRuleData)(AddressOf CambioSubSubTipoTrabajo))
        br.Add("FechaInicio", New Task(Of BusinessRuleData)(AddressOf CambioFechas))
        br.Add("FechaFin", New Task(Of BusinessRuleData)(AddressOf CambioFechas))
        br.Add("TipoLinea", New Task(Of BusinessRuleData)(AddressOf CambioCantidades))

        Return br
    End Function

    ''' <summary>
    ''' Stores the changed value, sets QPresup to QUnidad times the parent quantity and recomputes
    ''' the amounts. Example: QUnidad 2.5 under a parent whose context QPresupPadre is 4 gives
    ''' QPresup 10; with no parent the factor is 1, so QPresup equals QUnidad. An empty value does
    ''' nothing; a non-numeric one raises an error.
    ''' </summary>
    <Task()> Public Shared Sub CambioCantidades(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim QPresup As Double

        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                data.Current(data.ColumnName) = data.Value

                QPresup = ProcessServer.ExecuteTask(Of BusinessRuleData, Integer)(AddressOf CantidadPadre, data, services)

                ' A null QUnidad counts as 1. CambioImportes then gets the same data, so it
                ' rewrites this same column and, the column not being MargenTrabajo, skips the
                ' margin validation.
                data.Current("QPresup") = Nz(data.Current("QUnidad"), 1) * QPresup

                'Recalcula importes
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CambioImportes, data, services)
            Else 'Si el dato no es numérico
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Gives the factor for QUnidad: the caller-supplied context value QPresupPadre when the row
    ''' has both a line type and a parent, otherwise 1. The context must therefore hold QPresupPadre
    ''' whenever both fields are set.
    ''' </summary>
    <Task()> Public Shared Function CantidadPadre(ByVal data As BusinessRuleData, ByVal services As ServiceProvider) As Integer
        Dim rtn As Integer = 1
        If Length(data.Current("TipoLinea")) > 0 AndAlso Length(data.Current("IDTrabajoPresupPadre")) > 0 Then
            rtn = data.Context("QPresupPadre")
        End If

        rtn = rtn
        Return rtn
    End Function

    ''' <summary>
    ''' Stores the changed value and recomputes from unit cost, margin and QPresup, nulls counting
    ''' as 0: cost total = unit cost times QPresup (cost 12, QPresup 5 gives 60), unit sale price
    ''' from Comunes.AplicarMargen, sale total = unit sale times QPresup, then
    ''' GeneralObras.RedondeoImportesA on the row.
    ''' </summary>
    <Task()> Public Shared Sub CambioImportes(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim objMargen As Comunes.datosAplicarMargen
        Dim objDatosValidacion As Comunes.DatosValidarMargen

        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                data.Current(data.ColumnName) = data.Value

                ' Only a margin edit is validated against the unit cost; under Option Compare Text
                ' this column-name test ignores letter case.
                If data.ColumnName = "MargenTrabajo" Then
                    objDatosValidacion = New Comunes.DatosValidarMargen(Nz(data.Current("MargenTrabajo"), 0), Nz(data.Current("ImpPresupTrabajoA"), 0))
                    ProcessServer.ExecuteTask(Of Comunes.DatosValidarMargen)(AddressOf Comunes.ValidarMargen, objDatosValidacion, services)
                End If

                'Calcula el precio de venta
                data.Current("ImpPresupQTrabajoA") = Nz(data.Current("ImpPresupTrabajoA"), 0) * Nz(data.Current("QPresup"), 0)
                objMargen = New Comunes.datosAplicarMargen(Nz(data.Current("ImpPresupTrabajoA"), 0), Nz(data.Current("MargenTrabajo"), 0))
                ProcessServer.ExecuteTask(Of Comunes.datosAplicarMargen)(AddressOf Comunes.AplicarMargen, objMargen, services)

                ' If AplicarMargen cancels, the unit sale price and sale total keep their old
                ' values while the cost total above is already updated, and no rounding pass runs.
                If Not objMargen.Cancel Then
                    data.Current("ImpPresupTrabajoVentaA") = objMargen.Venta
                    data.Current("ImpPresupQTrabajoVentaA") = Nz(data.Current("ImpPresupTrabajoVentaA"), 0) * Nz(data.Current("QPresup"), 0)
                    'Calcula los importes adicionales
                    ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)
                End If

            Else 'Si el dato no es numérico
                ApplicationService.GenerateError("Campo no numérico.")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Reverse of CambioImportes for a sale-price edit: the margin is derived from the new unit
    ''' sale price and the unit cost by Comunes.CalcularMargen, and the sale total becomes unit sale
    ''' times QPresup (sale 15, QPresup 4 gives 60). Unit cost and cost total are left untouched.
    ''' </summary>
    <Task()> Public Shared Sub CambioImpVenta(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        Dim objMargen As Comunes.DatosCalculoMargen
        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                data.Current(data.ColumnName) = data.Value
                objMargen = New Comunes.DatosCalculoMargen(Nz(data.Current("ImpPresupTrabajoVentaA"), 0), Nz(data.Current("ImpPresupTrabajoA"), 0))
                data.Current("MargenTrabajo") = ProcessServer.ExecuteTask(Of Comunes.DatosCalculoMargen, Double)(AddressOf Comunes.CalcularMargen, objMargen, services)

                data.Current("ImpPresupQTrabajoVentaA") = Nz(data.Current("ImpPresupTrabajoVentaA"), 0) * Nz(data.Current("QPresup"), 0)
                'Calcula los importes adicionales
                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)

            Else 'Si el dato no es numérico
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only validates: a non-empty, non-numeric sequence raises an error. This rule does not copy
    ''' the value into the row.
    ''' </summary>
    <Task()> Public Shared Sub CambioSecuencia(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        If Length(data.Value) > 0 Then
            If Not IsNumeric(data.Value) Then 'Si el dato no es numerico
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Stores the new type even when empty. A non-empty type is validated against the row's
    ''' IDTipoObra, the sub-subtype is cleared, the subtype is cleared unless Borrar is False, and
    ''' DescTrabajo becomes the bare type description. CodTrabajo is regenerated in every case.
    ''' </summary>
    <Task()> Public Shared Sub CambioTipoTrabajo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        Dim dt As DataTable
        Dim datos As ObraTipoTrabajo.DatosValidaTipoTrabajo

        data.Current(data.ColumnName) = data.Value

        If Length(data.Value) > 0 Then
            'Cargamos los datos de la interfaz para llamar al método que valida el tipo de trabajo y obtener el código del tipo de trabajo
            datos = New ObraTipoTrabajo.DatosValidaTipoTrabajo
            datos.IDTipoObra = data.Current("IdTipoObra") & String.Empty
            datos.IDTipoTrabajo = data.Current("IdTipoTrabajo") & String.Empty

            ' The first returned row is read below without a count check, so this call is expected
            ' to yield a row for any non-empty type that reaches here.
            dt = ProcessServer.ExecuteTask(Of ObraTipoTrabajo.DatosValidaTipoTrabajo, DataTable)(AddressOf ObraTipoTrabajo.ValidaTipoTrabajo, datos, services)
            ' A missing Borrar key counts as True, so a direct edit of the type clears the
            ' subtype; the subtype and sub-subtype rules set it to False before re-running this
            ' rule.
            If (Not data.Context.ContainsKey("Borrar") OrElse data.Context("Borrar")) Then
                data.Current("IdSubTipoTrabajo") = DBNull.Value  'Si cambia el tipo de trabajo se borra el subtipo de trabajo 
            End If
            data.Current("SubSubTipoTrabajo") = DBNull.Value
            data.Current("DescTrabajo") = dt.Rows(0)("DescTipoTrabajo") & String.Empty
        End If

        'Llamada a métodos comunes
        data.Current("CodTrabajo") = ProcessServer.ExecuteTask(Of BusinessRuleData, String)(AddressOf GeneralObras.GeneraCodTrabajo, data, services)

    End Sub


    ''' <summary>
    ''' Stores and validates the new subtype, takes IdTipoTrabajo from the validated subtype and
    ''' clears the sub-subtype. It then re-runs the type rule so description and CodTrabajo follow
    ''' the type, and appends the subtype description: type "Obra civil" plus subtype "Zanjas"
    ''' leaves DescTrabajo as "Obra civil-Zanjas".
    ''' </summary>
    <Task()> Public Shared Sub CambioSubTipoTrabajo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        Dim dt As DataTable
        Dim cod As String = String.Empty
        Dim datos As ObraSubtipoTrabajo.DatosValidaSubTipoTrabajo
        Dim IdxSeparador As Integer
        Dim objTrabajo As ObraTrabajoPresup

        data.Current(data.ColumnName) = data.Value

        If Length(data.Value) > 0 Then
            datos = New ObraSubtipoTrabajo.DatosValidaSubTipoTrabajo

            datos.IDTipoObra = data.Current("IDTipoObra") & String.Empty
            datos.IDTipoTrabajo = data.Current("IDTipoTrabajo") & String.Empty
            datos.IDSubTipoTrabajo = data.Current("IDSubTipoTrabajo") & String.Empty

            dt = ProcessServer.ExecuteTask(Of ObraSubtipoTrabajo.DatosValidaSubTipoTrabajo, DataTable)(AddressOf ObraSubtipoTrabajo.ValidaSubTipoTrabajo, datos, services)

            'Esto es para actualizar bien la descripción
            IdxSeparador = InStr(data.Current("DescTrabajo") & String.Empty, "-")
            ' Cuts DescTrabajo back to the text before its first "-", dropping an earlier subtype
            ' suffix: "Obra civil-Zanjas" becomes "Obra civil".
            If IdxSeparador > 0 Then
                data.Current("DescTrabajo") = Mid(CStr(data.Current("DescTrabajo")), 1, IdxSeparador - 1)
            End If

            'Actualizo los dos campos del tipo de trabajo
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                data.Current("IdTipoTrabajo") = dt.Rows(0)("IdTipoTrabajo")
                data.Current("SubSubTipoTrabajo") = DBNull.Value 'Al borrar el subtipo, se borra el subsubtipo de trabajo
                cod = dt.Rows(0)("DescSubTipoTrabajo") & String.Empty
            End If
        End If

        'Corremos el código del tipo de trabajo así rellenamos el padre
        data.Context("Borrar") = False
        ' Borrar is False while the type rule runs, so the subtype just written is kept; it is set
        ' back to True afterwards so a later direct type edit clears the subtype again. The rule
        ' runs even for an empty subtype, so CodTrabajo is regenerated.
        objTrabajo = New ObraTrabajoPresup
        objTrabajo.ApplyBusinessRule("IdTipoTrabajo", data.Current("IdTipoTrabajo"), data.Current, data.Context)
        data.Context("Borrar") = True

        ' cod is only set when validation returned a row, so an empty or unmatched subtype leaves
        ' DescTrabajo as the type rule wrote it.
        If Length(cod) > 0 Then
            data.Current("DescTrabajo") = data.Current("DescTrabajo") & "-" & cod
        End If

    End Sub

    ''' <summary>
    ''' Stores and validates a non-empty sub-subtype; an empty value changes nothing. When the
    ''' validated row belongs to another type or subtype, both are copied from it and the type rule
    ''' is re-run with Borrar False so the subtype survives.
    ''' </summary>
    <Task()> Public Shared Sub CambioSubSubTipoTrabajo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        Dim dt As DataTable
        Dim datos As ObraSubSubtipoTrabajo.DatosValidaSubSubTipoTrabajo
        Dim objTrabajo As ObraTrabajoPresup

        If Length(data.Value) > 0 Then
            data.Current(data.ColumnName) = data.Value
            datos = New ObraSubSubtipoTrabajo.DatosValidaSubSubTipoTrabajo

            datos.IDTipoObra = data.Current("IDTipoObra") & String.Empty
            datos.IDTipoTrabajo = data.Current("IDTipoTrabajo") & String.Empty
            datos.IDSubTipoTrabajo = data.Current("IDSubTipoTrabajo") & String.Empty
            datos.IDSubSubTipoTrabajo = data.Current("SubSubTipoTrabajo") 'sí que hay que castear el datos a string

            dt = ProcessServer.ExecuteTask(Of ObraSubSubtipoTrabajo.DatosValidaSubSubTipoTrabajo, DataTable)(AddressOf ObraSubSubtipoTrabajo.ValidaSubSubTipoTrabajo, datos, services)

            'Si se devuelve el mismo Tipo de trabajo y Subtipo no es necesario actualizar la estructura del padre del trabajo actual.
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 AndAlso _
              (data.Current("IdTipoTrabajo") & String.Empty <> dt.Rows(0)("IdTipoTrabajo") OrElse _
              data.Current("IdSubTipoTrabajo") & String.Empty <> dt.Rows(0)("IdSubTipoTrabajo")) Then

                ' The differences tested above are text comparisons, so under Option Compare Text
                ' IDs that differ only in letter case count as equal and skip this update.
                data.Current("IdTipoTrabajo") = dt.Rows(0)("IdTipoTrabajo")
                data.Current("IdSubTipoTrabajo") = dt.Rows(0)("IdSubTipoTrabajo")
                data.Context("Borrar") = False
                objTrabajo = New ObraTrabajoPresup
                objTrabajo.ApplyBusinessRule("IdTipoTrabajo", data.Current("IdTipoTrabajo"), data.Current, data.Context)
                ' The type rule clears SubSubTipoTrabajo, so the edited value is written back
                ' after it.
                data.Current("SubSubTipoTrabajo") = data.Value
                data.Context("Borrar") = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' A non-empty value must be a date; it is stored and GeneralObras.ValidaFechasTrabajo then
    ''' checks it against the row. An empty value is neither stored nor checked.
    ''' </summary>
    <Task()> Public Shared Sub CambioFechas(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        If Length(data.Value) > 0 Then
            If Not IsDate(data.Value) Then ApplicationService.GenerateError("Campo fecha no válido.")
            data.Current(data.ColumnName) = data.Value
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf GeneralObras.ValidaFechasTrabajo, data, services)
        End If


    End Sub


#End Region


#Region " Tareas de validate "

    ''' <summary>
    ''' Validation order: base tasks, then the budget key check, then the concept-line check.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDPresup)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarTrabajoConcepto)
    End Sub
    ''' <summary>
    ''' Applies only to added or modified rows: a concept line must have a parent, since root-level
    ''' rows cannot be concepts.
    ''' </summary>
    <Task()> Public Shared Sub ValidarTrabajoConcepto(ByVal data As DataRow, ByVal services As ServiceProvider)

        If data.RowState = DataRowState.Modified Or data.RowState = DataRowState.Added Then
            If Length(data("IDTrabajoPresupPadre")) = 0 AndAlso data("TipoLinea") = enumTipoLineaTrabajo.Concepto Then
                'No se puede asignar un concepto a nivel 0
                ApplicationService.GenerateError("No se puede asignar un concepto a nivel raiz.")
            End If
        End If

    End Sub

#End Region

    ''' <summary>
    ''' For each row, passes the work ID with its Material, MOD, Centros, Gastos, Varios and
    ''' Medicion values to spRecalcularPresupuestoTrabajo, together with the amount decimals of the
    ''' company's currency A. A null or empty table does nothing, and the currency is only looked up
    ''' when there are rows.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularImportesObraTrabajoPresup(ByVal dtImportesTrabajo As DataTable, ByVal services As ServiceProvider)
        Dim MonedaInfo As MonedaInfo
        If Not IsNothing(dtImportesTrabajo) AndAlso dtImportesTrabajo.Rows.Count > 0 Then

            ' recupera los n decimales de Importe de la moneda A de la empresa
            Dim objMoneda As MonedaCache = services.GetService(Of MonedaCache)
            MonedaInfo = objMoneda.MonedaA

            ' Actualiza los registros originales
            For Each row As DataRow In dtImportesTrabajo.Rows
                AdminData.ExecuteNonQuery("spRecalcularPresupuestoTrabajo", False, _
                row("IDTrabajo"), row("Material"), row("MOD"), row("Centros"), _
                row("Gastos"), row("Varios"), row("Medicion"), MonedaInfo.NDecimalesImporte)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Pushes quantities down the tree in doc.dtTrabajos: each concept child of an added or
    ''' modified row, with deeper Nivel, gets QPresup = QUnidad times the parent's QPresup, has its
    ''' amounts recomputed, and becomes the parent for RecalcularQTrabajosRcs. Example: parent
    ''' QPresup 5, child QUnidad 2 gives 10; a grandchild with QUnidad 3 then gives 30.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularQTrabajos(ByVal doc As DocumentoPresupuesto, ByVal services As ServiceProvider)
        Dim bResultado As Boolean = False
        Dim rTrabajoPadre As DataRow
        Dim oFilter As Filter
        Dim strFiltro As String
        Dim rTrabajo As DataRow

        ' Rows are visited shallowest Nivel first, so a changed row that is also a concept
        ' descendant of an earlier row already has its new QPresup when it is visited as a parent.
        For Each rTrabajoPadre In doc.dtTrabajos.Select(Nothing, "Nivel", DataViewRowState.ModifiedOriginal Or DataViewRowState.Added)
            'buscar los hijos directos del padre
            oFilter = New Filter
            oFilter.Add(New NumberFilterItem("IDTrabajoPresupPadre", FilterOperator.Equal, rTrabajoPadre("IDTrabajoPresup")))
            oFilter.Add(New NumberFilterItem("TipoLinea", FilterOperator.Equal, enumTipoLineaTrabajo.Concepto))
            ' Both conditions become an ADO filter expression for DataTable.Select, picking only
            ' concept lines that are direct children of this row.
            strFiltro = oFilter.Compose(New AdoFilterComposer)
            For Each rTrabajo In doc.dtTrabajos.Select(strFiltro)
                'En el caso que sea un hijo actualizarle las cantidades del padre
                If rTrabajo("Nivel") > rTrabajoPadre("Nivel") Then
                    rTrabajo("QPresup") = rTrabajo("QUnidad") * rTrabajoPadre("QPresup")
                    'recalcularle el trabajo
                    rTrabajo = New ObraTrabajoPresup().ApplyBusinessRule("QPresup", rTrabajo("QPresup"), rTrabajo, Nothing)
                    'recalcular trabajo concepto
                    Dim rdatos As New GeneralObras.DatosRecalcularImportes(doc, doc.dtTrabajos.TableName, rTrabajo("IDTrabajoPresup"))
                    ' The QPresup rule was applied with no context, which is enough because
                    ' CambioImportes reads none; the document, table name and child key then go to
                    ' GeneralObras.ConfigurarRecalculoImportes.
                    ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, rdatos, services)
                    'buscar los hijos de manera recursiva
                    doc.IDTrabajoPadre = rTrabajo("IDTrabajoPresup")
                    ' doc carries the child's key and quantity into the recursive call; both are
                    ' overwritten, so after the loop they hold the last descendant's values.
                    doc.QPresup = rTrabajo("QPresup")
                    ProcessServer.ExecuteTask(Of DocumentoPresupuesto)(AddressOf RecalcularQTrabajosRcs, doc, services)
                End If
            Next
        Next

    End Sub
    ''' <summary>
    ''' Recursive step of RecalcularQTrabajos: the children looked up are the concept lines whose
    ''' parent is doc.IDTrabajoPadre, and the outer loop's row only supplies the Nivel a child must
    ''' exceed. Recursion ends at a row with no concept children.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularQTrabajosRcs(ByVal doc As DocumentoPresupuesto, ByVal services As ServiceProvider)
        Dim rTrabajoPadre As DataRow
        Dim oFilter As Filter
        Dim strFiltro As String
        Dim rTrabajo As DataRow
        Dim QPresupPadre As Double = doc.QPresup

        For Each rTrabajoPadre In doc.dtTrabajos.Select(Nothing, "Nivel", DataViewRowState.ModifiedOriginal Or DataViewRowState.Added)
            'buscar los hijos directos del padre
            oFilter = New Filter
            oFilter.Add(New NumberFilterItem("IDTrabajoPresupPadre", FilterOperator.Equal, doc.IDTrabajoPadre))
            oFilter.Add(New NumberFilterItem("TipoLinea", FilterOperator.Equal, enumTipoLineaTrabajo.Concepto))
            strFiltro = oFilter.Compose(New AdoFilterComposer)
            For Each rTrabajo In doc.dtTrabajos.Select(strFiltro)
                'En el caso que sea un hijo actualizarle las cantidades del padre
                If rTrabajo("Nivel") > rTrabajoPadre("Nivel") Then
                    ' The quantity comes from doc.QPresup as it was on entry, which is the
                    ' quantity of the work item recorded in doc.IDTrabajoPadre.
                    rTrabajo("QPresup") = rTrabajo("QUnidad") * QPresupPadre
                    'recalcularle el trabajo
                    rTrabajo = New ObraTrabajoPresup().ApplyBusinessRule("QPresup", rTrabajo("QPresup"), rTrabajo, Nothing)
                    'recalcular trabajo concepto
                    Dim rdatos As New GeneralObras.DatosRecalcularImportes(doc, doc.dtTrabajos.TableName, rTrabajo("IDTrabajoPresup"))
                    ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, rdatos, services)
                    'buscar los hijos de manera recursiva
                    doc.IDTrabajoPadre = rTrabajo("IDTrabajoPresup")
                    doc.QPresup = rTrabajo("QPresup")
                    ProcessServer.ExecuteTask(Of DocumentoPresupuesto)(AddressOf RecalcularQTrabajosRcs, doc, services)
                End If
            Next
        Next

    End Sub


End Class
