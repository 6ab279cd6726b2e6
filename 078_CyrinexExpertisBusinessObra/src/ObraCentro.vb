' Business entity over the table named in cnEntidad: it holds the lines that link a work item to a
' production centre, with planned hours, a cost rate, a sale price, the amounts derived from them
' and a margin. New rows get an autonumeric key, and validation checks the work and work-item
' references through shared GeneralObras tasks. The field rules share one pattern: write the typed
' value into Current, recompute ImpPrevCentroA = HorasUnidad × TasaPrevCentroA and
' ImpPrevCentroVentaA = HorasUnidad × PrecioVentaA, derive MargenPrev through CalcularMargen, then
' round with RedondeoImportesA. Two auxiliary tasks work on whole documents or tables: one
' re-derives centre hours when a work item's QPrev changes, and one creates centres that do not
' exist yet. Option Compare Text makes string comparisons such as data.ColumnName = "HorasUnidad"
' case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE

Public Class ObraCentro
    Inherits BusinessHelper

    ''' <summary>
    ''' Table name handed to BusinessHelper by the constructor.
    ''' </summary>
    Private Const cnEntidad As String = "tbObraCentro"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " AddNew "

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
        MyBase.RegisterAddnewTasks(addnewProcess)

        ' Registered after the base addnew tasks, so the key assignment is added on top of the
        ' inherited behaviour.
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarClavePrimaria, data, services)
    End Sub

    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The line key is set when the row is created, so it exists before the row is saved or
        ' referenced by other rows.
        data("IDLineaCentro") = AdminData.GetAutoNumeric
    End Sub

#End Region

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        ' Both reference checks are appended after the inherited validation tasks.
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDObra)
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDTrabajo)
    End Sub

    ''' <summary>
    ''' Each column maps to one handler. Several columns share a handler, which then branches on
    ''' data.ColumnName to tell which field changed.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim rules As New BusinessRules

        rules.Add("CodTrabajo", AddressOf CambioTrabajo)
        rules.Add("IDCentro", AddressOf CambioCentro)

        rules.Add("FechaInicio", AddressOf ValidarFecha)
        rules.Add("FechaFin", AddressOf ValidarFecha)

        rules.Add("HorasPrevCentro", AddressOf CambioHoras)
        rules.Add("HorasUnidad", AddressOf CambioHoras)

        rules.Add("TasaPrevCentroA", AddressOf CambioPrecio)
        rules.Add("PrecioVentaA", AddressOf CambioPrecio)

        rules.Add("ImpPrevCentroVentaA", AddressOf RecalcularMargen)
        rules.Add("MargenPrev", AddressOf RecalcularImporteVenta)

        rules.Add("Manual", AddressOf CambioManual)

        Return rules
    End Function

    <Task()> Public Shared Sub CambioTrabajo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' An empty work-item code skips the billable check.
        If Length(data.Value) > 0 Then
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.EvaluarFacturable, data.Current, services)
        End If
    End Sub

    <Task()> Public Shared Sub CambioCentro(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            Dim dtCentro As DataTable
            ' Only the first returned row is read. Both the cost rate and the sale price start at
            ' the centre's TasaEjecucionA, so the initial margin is computed from two equal
            ' amounts.
            dtCentro = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf Negocio.Centro.ValidaCentro, data.Value, services)
            data.Current("DescCentro") = dtCentro.Rows(0)("DescCentro")
            data.Current("TasaPrevCentroA") = dtCentro.Rows(0)("TasaEjecucionA")
            data.Current("PrecioVentaA") = dtCentro.Rows(0)("TasaEjecucionA")

            ' For example, HorasUnidad 10 with TasaEjecucionA 25 gives 250 for both ImpPrevCentroA
            ' and ImpPrevCentroVentaA. A null HorasUnidad gives 0.
            data.Current("ImpPrevCentroA") = Nz(data.Current("HorasUnidad"), 0) * data.Current("TasaPrevCentroA")
            data.Current("ImpPrevCentroVentaA") = Nz(data.Current("HorasUnidad"), 0) * data.Current("PrecioVentaA")

            'Recalculamos margen
            Dim dcm As New General.Comunes.DatosCalculoMargen(Nz(data.Current("ImpPrevCentroVentaA"), 0), Nz(data.Current("ImpPrevCentroA"), 0))
            data.Current("MargenPrev") = ProcessServer.ExecuteTask(Of _
                    General.Comunes.DatosCalculoMargen, Double)(AddressOf General.Comunes.CalcularMargen, dcm, services)

            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)
        Else
            ' Clearing the centre clears only its description. Rates, amounts and margin keep
            ' their previous values.
            data.Current("DescCentro") = DBNull.Value
        End If
    End Sub

    <Task()> Public Shared Sub ValidarFecha(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            If IsDate(data.Value) Then
                ' The new date is written first, so the start/end comparison below uses it and not
                ' the old value.
                data.Current.Item(data.ColumnName) = data.Value
                'En este caso se debe validar la fecha inicio inferior a la fecha final
                If Length(data.Current.Item("FechaInicio")) > 0 AndAlso Length(data.Current.Item("FechaFin")) > 0 AndAlso _
                    data.Current.Item("FechaFin") <> Date.MinValue Then
                    If data.Current.Item("FechaInicio") > data.Current.Item("FechaFin") Then ApplicationService.GenerateError("La Fecha Inicial ha de ser menor o igual que la Fecha Final.")
                End If
            Else
                ApplicationService.GenerateError("Campo fecha no válido.")
            End If
        End If
    End Sub

    <Task()> Public Shared Sub CambioHoras(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                data.Current.Item(data.ColumnName) = data.Value

                ' Only a change to HorasUnidad re-derives HorasPrevCentro. It is HorasUnidad ×
                ' QPrevTrabajo from the rule context, or × 1 when Manual is set. For example, 2
                ' with QPrevTrabajo 5 gives 10, while Manual gives 2.
                If data.ColumnName = "HorasUnidad" Then _
                    data.Current.Item("HorasPrevCentro") = data.Current("HorasUnidad") * IIf(Nz(data.Current("Manual"), False), 1, data.Context("QPrevTrabajo"))
                ' The amounts are based on HorasUnidad, not on HorasPrevCentro, so editing
                ' HorasPrevCentro directly leaves them unchanged apart from re-rounding.
                data.Current.Item("ImpPrevCentroA") = Nz(data.Current("HorasUnidad"), 0) * Nz(data.Current("TasaPrevCentroA"), 0)
                data.Current.Item("ImpPrevCentroVentaA") = Nz(data.Current("HorasUnidad"), 0) * Nz(data.Current("PrecioVentaA"), 0)

                'Recalculamos margen
                Dim dcm As New General.Comunes.DatosCalculoMargen(Nz(data.Current("ImpPrevCentroVentaA"), 0), Nz(data.Current("ImpPrevCentroA"), 0))
                data.Current("MargenPrev") = ProcessServer.ExecuteTask(Of _
                        General.Comunes.DatosCalculoMargen, Double)(AddressOf General.Comunes.CalcularMargen, dcm, services)

                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If
    End Sub

    <Task()> Public Shared Sub CambioPrecio(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                data.Current.Item(data.ColumnName) = data.Value

                ' Setting a sale price while the cost rate is null or 0 copies the price into the
                ' cost rate, so ImpPrevCentroA does not stay at 0.
                If data.ColumnName = "PrecioVentaA" AndAlso Nz(data.Current("TasaPrevCentroA"), 0) = 0 Then _
                    data.Current.Item("TasaPrevCentroA") = data.Current("PrecioVentaA")
                data.Current.Item("ImpPrevCentroA") = Nz(data.Current("HorasUnidad"), 0) * Nz(data.Current("TasaPrevCentroA"), 0)
                data.Current.Item("ImpPrevCentroVentaA") = Nz(data.Current("HorasUnidad"), 0) * Nz(data.Current("PrecioVentaA"), 0)

                'Recalculamos margen
                Dim dcm As New General.Comunes.DatosCalculoMargen(Nz(data.Current("ImpPrevCentroVentaA"), 0), Nz(data.Current("ImpPrevCentroA"), 0))
                data.Current("MargenPrev") = ProcessServer.ExecuteTask(Of _
                        General.Comunes.DatosCalculoMargen, Double)(AddressOf General.Comunes.CalcularMargen, dcm, services)

                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If
    End Sub

    <Task()> Public Shared Sub RecalcularMargen(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                ' The entered sales amount is kept as typed. Only the margin is recomputed here,
                ' and no rounding is applied.
                data.Current.Item(data.ColumnName) = data.Value

                Dim dcm As New General.Comunes.DatosCalculoMargen(Nz(data.Current("ImpPrevCentroVentaA"), 0), Nz(data.Current("ImpPrevCentroA"), 0))
                data.Current("MargenPrev") = ProcessServer.ExecuteTask(Of _
                        General.Comunes.DatosCalculoMargen, Double)(AddressOf General.Comunes.CalcularMargen, dcm, services)
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If
    End Sub

    <Task()> Public Shared Sub RecalcularImporteVenta(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                data.Current.Item(data.ColumnName) = data.Value

                ' The margin is checked against the cost rate before a new sale price is derived
                ' from it.
                Dim dvm As New General.Comunes.DatosValidarMargen(Nz(data.Current("MargenPrev"), 0), Nz(data.Current("TasaPrevCentroA"), 0))
                ProcessServer.ExecuteTask(Of General.Comunes.DatosValidarMargen)(AddressOf General.Comunes.ValidarMargen, dvm, services)
                Dim dcm As New GeneralObras.datosCalculoPrecioVenta(Nz(data.Current("TasaPrevCentroA"), 0), Nz(data.Current("MargenPrev"), 0))
                'Acalculamos el nuevo precio de venta
                ProcessServer.ExecuteTask(Of GeneralObras.datosCalculoPrecioVenta)(AddressOf GeneralObras.CalcularPrecioVenta, dcm, services)
                ' The price and amounts change only when the calculation was not cancelled and it
                ' produced a price different from the current one. Otherwise the row keeps its
                ' current values.
                If Not dcm.Cancel AndAlso dcm.Venta <> data.Current.Item("PrecioVentaA") Then
                    data.Current.Item("PrecioVentaA") = dcm.Venta
                    ' The new sales amount applies the margin to the cost amount ImpPrevCentroA,
                    ' and it is written only if AplicarMargen does not cancel.
                    Dim dam As New General.Comunes.datosAplicarMargen(Nz(data.Current.Item("ImpPrevCentroA"), 0), Nz(data.Current.Item("MargenPrev"), 0))
                    ProcessServer.ExecuteTask(Of General.Comunes.datosAplicarMargen)(AddressOf General.Comunes.AplicarMargen, dam, services)
                    If (dam.Cancel = False) Then data.Current.Item("ImpPrevCentroVentaA") = dam.Venta

                    ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)
                End If

            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If
    End Sub

    <Task()> Public Shared Sub CambioManual(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Toggling Manual re-derives the planned hours at once: HorasUnidad × 1 when checked, or ×
        ' QPrevTrabajo otherwise. A null HorasUnidad gives 0.
        data.Current.Item("HorasPrevCentro") = Nz(data.Current("HorasUnidad"), 0) * IIf(data.Value, 1, data.Context("QPrevTrabajo"))
    End Sub

    '-----------------------------------------------------
    ' TAREAS AUXILIARES ASOCIADAS A LAS REGLAS DE NEGOCIO
    '-----------------------------------------------------

    '-- CambioTrabajo
    <Task()> Public Shared Sub RecalcularHorasCentros(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
        ' Rental documents are left untouched.
        If doc.Alquiler = False Then
            Dim dr As DataRow
            'obtenemos las unidades de presupuesto del trabajo modificado
            Dim oFilter As String
            Dim rowParent As DataRow
            ' The row-state filter returns added and modified rows, but the check below acts only
            ' on modified rows whose QPrev differs from its original value.
            For Each dr In doc.dtTrabajos.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)
                If dr.RowState = DataRowState.Modified AndAlso _
                        dr("QPrev") <> dr("QPrev", DataRowVersion.Original) Then

                    ' Builds an ADO filter string that selects the centre lines belonging to this
                    ' work item.
                    oFilter = New Expertis.Engine.NumberFilterItem("IDTrabajo", dr("IDTrabajo")). _
                        Compose(New Expertis.Engine.AdoFilterComposer)
                    For Each rowParent In doc.dtCentros.Select(oFilter)
                        ' Centres flagged Manual keep their hours and amounts.
                        If Not rowParent("Manual") Then
                            'Modificamos las horas y los importes del nivel Centro
                            rowParent.Item("HorasPrevCentro") = rowParent.Item("HorasUnidad") * dr("QPrev")
                            rowParent.Item("ImpPrevCentroA") = rowParent.Item("HorasUnidad") * rowParent.Item("TasaPrevCentroA")

                            'Calculamos el importe de venta del centro
                            Dim dcm As New GeneralObras.datosCalculoPrecioVenta(Nz(rowParent.Item("TasaPrevCentroA"), 0), Nz(rowParent.Item("MargenPrev"), 0))
                            ProcessServer.ExecuteTask(Of GeneralObras.datosCalculoPrecioVenta)(AddressOf GeneralObras.CalcularPrecioVenta, dcm, services)

                            ' The sales amount uses the row's current PrecioVentaA.
                            rowParent.Item("ImpPrevCentroVentaA") = Nz(rowParent.Item("HorasUnidad"), 0) * rowParent.Item("PrecioVentaA")
                            ' The amount recalculation is configured for this document, the centre
                            ' table and the work item, once for every centre row that is updated.
                            Dim DatosRecalularImportes As New GeneralObras.DatosRecalcularImportes(doc, doc.dtCentros.TableName, CInt(dr("IDTrabajo")))
                            ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, DatosRecalularImportes, services)
                        End If
                    Next

                End If
            Next

        End If
    End Sub


    <Task()> Public Shared Sub GenerarCentrosNoExistentes(ByVal data As DataTable, ByVal services As ServiceProvider)
        ' A null or empty table does nothing.
        If data IsNot Nothing AndAlso data.Rows.Count > 0 Then
            Dim oCentro As New Negocio.Centro
            Dim rowDefault As DataRow
            Dim rowCentro As DataRow
            Dim dt As DataTable
            Dim dtCentro As DataTable
            Dim row As DataRow

            Dim oParam As ParametroObra = services.GetService(Of ParametroObra)()
            ' The centre named by the BC3CentroPredeterminado parameter serves as the template for
            ' every centre that is created.
            rowDefault = oCentro.GetItemRow(oParam.BC3CentroPredeterminado)
            ' An empty centre table collects the new rows, so they are all saved in a single
            ' Update call.
            dtCentro = oCentro.AddNew
            For Each rowCentro In data.Select
                dt = oCentro.SelOnPrimaryKey(rowCentro("IDCentro"))
                ' A centre is created only when looking it up by its key returns nothing or no
                ' rows. Centres that already exist are never overwritten.
                If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                    row = dtCentro.NewRow
                    ' All columns are copied from the default centre, and then only the key is
                    ' replaced with the missing IDCentro.
                    row.ItemArray = rowDefault.ItemArray
                    row("IDCentro") = rowCentro("IDCentro")
                    dtCentro.Rows.Add(row)
                End If
            Next
            ' Update is called even when no rows were added.
            oCentro.Update(dtCentro)
        End If

    End Sub

End Class
