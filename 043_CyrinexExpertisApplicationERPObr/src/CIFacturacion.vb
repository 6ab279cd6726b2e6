' Lists the due-date lines of property units in works or promotions and lets the user invoice
' them, generate their collections or delete those collections. Load binds the enumerations,
' registers the toolbar and grid actions, sets default filter values and the default counter, then
' applies any incoming parameters and runs the query. QueryExecuting builds the filter from the
' form controls, and QueryExecuted totals the listed amounts. Grid_EditingCell records which unit
' line the user is checking in mIDLocal, and RecordChecked reads it to keep a marked total and, in
' Anticipos mode, check every line of the same unit. Option Compare Text makes string comparisons
' in this class case-insensitive.
Option Compare Text

#Region "Imports"

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Negocio.Cobro
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.Primitives
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.Financiero

#End Region

Public Class CIFacturacion
    Inherits CIMnto
    
#Region " Propiedades "

    ''' <summary>
    ''' Key of the single-line delete grid action; Grid_MouseUp looks the command up by this same
    ''' text, so both must stay identical.
    ''' </summary>
    Private Const cnBORRARCOBRO As String = "Borrar Cobro"
    ''' <summary>
    ''' Set by Grid_EditingCell when the check cell is edited and compared in Grid_RecordChecked, so
    ''' only the line the user clicked spreads its check to the rest of its unit. It is reset to 0
    ''' afterwards.
    ''' </summary>
    Private mIDLocal As Integer

#End Region

#Region " Constructores "
    
    Public Sub New()
        MyBase.New()
        'Llamada requerida por el Diseñador de Windows Forms.
        InitializeComponent()

    End Sub
#End Region

#Region " Load "
    Private Sub CIFacturacion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Carga los enumerados.
        LoadEnums()

        'Carga la barra de herramientas.
        LoadToolBarActions()

        'Carga la barra de herramientas del Grid.
        LoadGridActions()

        'Establece los valores por defecto del QueryExecuting.
        LoadDefaultQueryExecuting()

        'Establece el Contador por Defecto.
        'Debe estar antes que LoadParams, porque si no se sobreescribe y al pasarle Params (una Factura) el Contador cogería
        'el contador devuelto por LoadContadorPorDefecto
        advIDContador.Text = LoadContadorPorDefecto()

        'Cargamos los filtros.
        LoadParams()

    End Sub

    ''' <summary>
    ''' Binds each filter combo to its enumeration and fills the TipoFactura grid column's value
    ''' list, so the grid shows enumeration text instead of the stored number.
    ''' </summary>
    Private Sub LoadEnums()

        Me.cmbTipoFactura.DataSource = New EnumData("enumoptvTipoFactura")
        Me.cbxTipoAgrupacion.DataSource = New EnumData("enumTipoFacturacionPromociones")
        Me.cbxEstado.DataSource = New EnumData("enumoOplvEstadoVto")
        Me.cbxCobrado.DataSource = New EnumData("enumBoolean")

        EnumData.PopulateValueList("enumoptvTipoFactura", Grid.Columns("TipoFactura"))

    End Sub

    ''' <summary>
    ''' Toolbar actions that work on the checked grid rows.
    ''' </summary>
    Private Sub LoadToolBarActions()

        Me.FormActions.Add("Facturar", AddressOf Facturacion, ExpertisApp.GetIcon("xFacturacionProyectos.ico"))
        Me.AddSeparator()
        Me.FormActions.Add("Generar Cobros", AddressOf ProcesoCobros, ExpertisApp.GetIcon("xCobros.ico"))
        Me.FormActions.Add("Borrar Cobros", AddressOf DeleteCobros, ExpertisApp.GetIcon("xBorrar.ico"))

    End Sub

    ''' <summary>
    ''' Context-menu actions that work on the current grid row; Grid_MouseUp shows or hides two of
    ''' them per row.
    ''' </summary>
    Private Sub LoadGridActions()

        With Me.Grid

            .AddSeparator()
            .Actions.Add(cnBORRARCOBRO, AddressOf DeleteCobro, ExpertisApp.GetIcon("xBorrar.ico"))
            .Actions.Add("Abrir Obra Promoción", AddressOf VerObraPromo, ExpertisApp.GetIcon("xPromociones.ico"))
            .Actions.Add("Abrir Ficha Venta", AddressOf VerFichaPromo, ExpertisApp.GetIcon("id_card.ico"))
            .Actions.Add("Abrir Factura Venta", AddressOf VerFacturasVta, ExpertisApp.GetIcon("xFacturacionProyectos.ico"))

        End With

    End Sub

    ''' <summary>
    ''' Default filter: not invoiced, type AnticipoFactObra, any collection state, no grouping.
    ''' FilterCleared applies it again.
    ''' </summary>
    Private Sub LoadDefaultQueryExecuting()

        Me.cbxEstado.Value = enumBoolean.No
        Me.cmbTipoFactura.Value = enumoptvTipoFactura.AnticipoFactObra
        Me.cbxCobrado.Value = enumBoolean.Todos
        Me.cbxTipoAgrupacion.Value = enumTipoFacturacionPromociones.SinAgrupar

    End Sub

    ''' <summary>
    ''' Asks the business layer, through ExecuteTask, for the user's default management-centre
    ''' counter for the Obra entity. Load writes the result into advIDContador.
    ''' </summary>
    Public Function LoadContadorPorDefecto() As String

        Return ExpertisApp.ExecuteTask(Of CentroGestion.ContadorEntidad, String)(AddressOf Negocio.CentroGestion.GetContadorPredeterminadoCGestionUsuario, CentroGestion.ContadorEntidad.Obra)

    End Function

    ''' <summary>
    ''' Params is expected to be a Hashtable with IDObra, NObra, IDCliente, IDTipoLocal, Piso and
    ''' Letra; a missing key leaves that control empty. When parameters arrive, the query runs at
    ''' once, so the caller opens the form already filtered.
    ''' </summary>
    Private Sub LoadParams()

        If Not IsNothing(Me.Params) Then

            With CType(Me.Params, Hashtable)


                Me.advIDObra.Value = .Item("IDObra")
                Me.advIDObra.Text = .Item("NObra")
                Me.advIDCliente.Text = .Item("IDCliente")
                Me.advIDTipoLocal.Text = .Item("IDTipoLocal")

                Me.txtPiso.Text = .Item("Piso")
                Me.txtLetra.Text = .Item("Letra")

            End With

            Execute()

        End If

    End Sub

#End Region

#Region " Acciones "

    ''' <summary>
    ''' Opens the works/promotion only when the current row has an IDObra.
    ''' </summary>
    Private Sub VerObraPromo()

        If Length(Grid.Value("IDObra")) > 0 Then
            ObraPromoGeneral.AbrirObraPromo(Me.Grid.Value("IDObra"))
        End If

    End Sub

    ''' <summary>
    ''' Opens the sales sheet of the current row's unit when IDLocal is present.
    ''' </summary>
    Private Sub VerFichaPromo()

        If Length(Grid.Value("IDLocal")) > 0 Then
            ObraPromoGeneral.AbrirFichaVenta(Me.Grid.Value("IDLocal"))
        End If

    End Sub

    ''' <summary>
    ''' Opens the sales invoice only when the current row has been invoiced and so carries an
    ''' IDFactura.
    ''' </summary>
    Private Sub VerFacturasVta()

        If Length(Grid.Value("IDFactura")) > 0 Then
            ObraPromoGeneral.AbrirFacturasVta(Me.Grid.Value("IDFactura"))
        End If

    End Sub

    ''' <summary>
    ''' Invoices the checked rows. It needs a TipoFactura value and at least one checked row, then
    ''' asks for confirmation. TratarLineaAFacturar drops rows that cannot be invoiced, and
    ''' PrcFacturacionObras runs on the rest. If that returns a proposal, the provisional form shows
    ''' it, and only on OK does PrcActualizarFactura apply the same result. Any other result is sent
    ''' straight to TratarLog.
    ''' </summary>
    Private Sub Facturacion()

        Dim dtMarcados As DataTable
        Dim dr As DialogResult

        If Length(cmbTipoFactura.Value) > 0 Then

            If Grid.CheckedRecordsCount > 0 Then

                dtMarcados = Grid.CheckedRecords

                If Not IsNothing(dtMarcados) AndAlso dtMarcados.Rows.Count > 0 Then

                    Dim codigoResultante As enumTipoFactura
                    ' Document type to create: FacturaObraPromocion by default, AnticipoFactObra
                    ' when the filter type is Anticipos.
                    codigoResultante = enumTipoFactura.FacturaObraPromocion

                    If Me.cmbTipoFactura.Value = enumoptvTipoFactura.Anticipos Then

                        codigoResultante = enumTipoFactura.AnticipoFactObra
                        dr = ExpertisApp.GenerateMessage("Se procederá a la Facturación de las líneas seleccionadas.|Sólo se tendrán en cuenta aquellos registros No Facturados.|¿Desea continuar?.", _
                                                         MessageBoxButtons.YesNo, MessageBoxIcon.Information, vbCrLf, vbCrLf)
                    Else
                        dr = ExpertisApp.GenerateMessage("Se procederá a la Facturación de las líneas seleccionadas.|Sólo se tendrán en cuenta aquellos registros No Facturados y que tengan una Fecha Vto.|¿Desea continuar?.", _
                                                         MessageBoxButtons.YesNo, MessageBoxIcon.Information, vbCrLf, vbCrLf)
                    End If

                    If dr = DialogResult.Yes Then
                        Me.Cursor = Cursors.WaitCursor

                        ' -1 means no grouping when the grouping combo is empty.
                        Dim AgruparPor As Integer = IIf(Length(Me.cbxTipoAgrupacion.Value) > 0, Me.cbxTipoAgrupacion.Value, -1)

                        Dim be As New DataEngine

                        ' This call also removes the excluded rows from dtMarcados, so the table
                        ' shrinks to the rows being invoiced.
                        Dim vaToFacturar As Object() = TratarLineaAFacturar(dtMarcados)

                        ' When every checked row was excluded, no process runs and only the cursor
                        ' is reset.
                        If vaToFacturar.Length > 0 Then

                            Dim fo As New DataPrcFacturacionObras(vaToFacturar, _
                                                                  Me.advIDContador.Text, _
                                                                  AgruparPor, _
                                                                  codigoResultante)
                            Dim result As ResultFacturacion = be.RunProcess(GetType(PrcFacturacionObras), fo)

                            If Not IsNothing(result) Then

                                If Not result.PropuestaFacturas Is Nothing AndAlso result.PropuestaFacturas.Rows.Count > 0 Then
                                    Dim frm As New frmFacturacionProvisional
                                    ' The user reviews the proposed invoices here; cancelling ends
                                    ' the process before any invoice is updated.
                                    Dim drProvisional As DialogResult = frm.AbrirFormulario(result.PropuestaFacturas)

                                    If drProvisional = DialogResult.OK Then
                                        Me.Cursor = Cursors.WaitCursor
                                        Dim dPrcActFact As New DataPrcActualizarFactura(result, codigoResultante)
                                        Dim resultFinal As ResultFacturacion = be.RunProcess(GetType(PrcActualizarFactura), dPrcActFact)
                                        TratarLog(resultFinal.Log, enumTipoDocumentoCreado.TipoFacturacion, True, True)
                                        Cursor = Cursors.Default
                                    Else
                                        ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    End If
                                Else
                                    TratarLog(result.Log, enumTipoDocumentoCreado.TipoFacturacion, True, True)
                                End If

                                ' Unchecks all rows and runs the query again so the grid shows the
                                ' new invoiced state.
                                Me.Grid.UnCheckAllRecords()

                                Me.Execute()
                            Else
                                ExpertisApp.GenerateMessage("No se ha podido generar la Factura.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            End If

                        End If

                        Me.Cursor = Cursors.Default

                    Else
                        ExpertisApp.GenerateMessage("Las líneas seleccionadas no se pueden facturar.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If

                End If

            Else
                ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        Else
            ExpertisApp.GenerateMessage("Tipo Factura tiene que tener algún valor.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Collects the IDLocalVencimiento values of the rows that can be invoiced and removes the
    ''' other rows from the table. Looping over Select() walks a snapshot array, so removing rows
    ''' inside the loop is allowed.
    ''' </summary>
    Private Function TratarLineaAFacturar(ByVal dtMarcados As DataTable) As Object()

        ' Starts as an empty array (upper bound -1); ReDim Preserve grows it by one for each kept
        ' row.
        Dim vaToFacturar(-1) As Object

        For Each drToEvaluate As DataRow In dtMarcados.Select

            ' And binds tighter than OrElse, so a row is dropped if it is invoiced, or if it has
            ' no due date and is not Anticipos. Example: not invoiced, no date, TipoFactura
            ' Anticipos, so the row is kept.
            If drToEvaluate("Facturado") OrElse Length(drToEvaluate("FechaVencimiento")) = 0 And drToEvaluate("TipoFactura") <> enumoptvTipoFactura.Anticipos Then
                dtMarcados.Rows.Remove(drToEvaluate)
            Else
                ReDim Preserve vaToFacturar(UBound(vaToFacturar) + 1)
                vaToFacturar(UBound(vaToFacturar)) = drToEvaluate("IDLocalVencimiento")
            End If

        Next

        Return vaToFacturar

    End Function

    ''' <summary>
    ''' Generates collections for the checked rows after confirmation. TratarLineaACobrar filters
    ''' the rows and Cobro.InsertarCobros receives the filtered table. Afterwards the rows are
    ''' unchecked and the query runs again.
    ''' </summary>
    Private Sub ProcesoCobros()

        Dim dtMarcados As DataTable
        Dim dr As DialogResult

        If Grid.CheckedRecordsCount > 0 Then

            dr = ExpertisApp.GenerateMessage("Se procederá a la Generación de los Cobros de las líneas seleccionadas.|Sólo se tendrán en cuenta aquellos registros No Cobrados, No Facturados y que tengan una Fecha Vencimiento.|¿Desea continuar?.", _
                                             MessageBoxButtons.YesNo, MessageBoxIcon.Information, vbCrLf, vbCrLf)

            If dr = DialogResult.Yes Then

                dtMarcados = TratarLineaACobrar()

                ' An empty table means every checked row was collected, invoiced or had no due
                ' date.
                If dtMarcados.Rows.Count > 0 Then
                    Cursor = Cursors.WaitCursor
                    Dim dInsertarCobros As New Cobro.dataInsertarCobros(dtMarcados, True)
                    ExpertisApp.ExecuteTask(Of dataInsertarCobros)(AddressOf Cobro.InsertarCobros, dInsertarCobros)
                    Cursor = Cursors.Default
                    ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Grid.UnCheckAllRecords()
                    Execute()
                Else
                    ExpertisApp.GenerateMessage("Las líneas seleccionadas no se pueden cobrar. Están cobradas,facturasdas o no tienen Fecha Vencimiento.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns the checked rows that have no collection yet, are not invoiced and have a due date.
    ''' Or evaluates all three conditions on each row, unlike OrElse.
    ''' </summary>
    Private Function TratarLineaACobrar() As DataTable

        Dim dtLineasACobrar As DataTable = Grid.CheckedRecords

        For Each drEvaluar As DataRow In dtLineasACobrar.Select

            'se borra de la tabla todo lo que ya tiene cobros o no tiene fecha de vto
            If drEvaluar("CobroGenerado") Or drEvaluar("Facturado") Or Length(drEvaluar("FechaVencimiento")) = 0 Then
                dtLineasACobrar.Rows.Remove(drEvaluar)
            End If
        Next

        Return dtLineasACobrar

    End Function


    ''' <summary>
    ''' Deletes the collections of the checked rows. Rows without CobroGenerado are removed first;
    ''' if none remain, a warning is shown and nothing is asked.
    ''' </summary>
    Private Sub DeleteCobros()

        If Grid.CheckedRecordsCount > 0 Then

            Dim dtMarcados As DataTable = Grid.CheckedRecords

            For Each drToEvaluate As DataRow In dtMarcados.Select

                If Not drToEvaluate("CobroGenerado") Then
                    dtMarcados.Rows.Remove(drToEvaluate)
                End If

            Next

            If Not IsNothing(dtMarcados) AndAlso dtMarcados.Rows.Count > 0 Then

                If ExpertisApp.GenerateMessage("Se borrarán los Cobros de la líneas seleccionadas. ¿Desea continuar.?", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                    Dim row As DataRow

                    ' One DeleteCobro call per remaining row, each by its IDCobro.
                    For Each row In dtMarcados.Select
                        ExpertisApp.ExecuteTask(Of Integer)(AddressOf Negocio.Cobro.DeleteCobro, row("IDCobro"))
                    Next

                    Me.Grid.UnCheckAllRecords()
                    Execute()
                End If

            Else
                ExpertisApp.GenerateMessage("La líneas seleccionadas no tienen Cobros generados.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Deletes the collection of the current grid row only, after confirmation, then unchecks it
    ''' and reloads.
    ''' </summary>
    Private Sub DeleteCobro()

        If Length(Grid.Value("IDCobro")) > 0 Then

            If ExpertisApp.GenerateMessage("Se borrará el Cobro de la línea seleccionada. ¿Desea continuar.?", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then

                ExpertisApp.ExecuteTask(Of Integer)(AddressOf Negocio.Cobro.DeleteCobro, Me.Grid.Value("IDCobro"))

                Me.Grid.UnCheckRecord()
                Me.Execute()

            End If

        End If


    End Sub

#End Region

#Region " Filter "

    Private Sub CIFacturacion_QueryExecuted(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutedEventArgs) Handles MyBase.QueryExecuted

        ' Sum of ImpVencimientoA over all rows of the query result, recomputed after every query.
        Me.nxtTotal.Value = Me.Grid.GetTotal(Me.Grid.Columns("ImpVencimientoA"), Janus.Windows.GridEX.AggregateFunction.Sum)

    End Sub

    Private Sub CIFacturacion_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        e.Filter.Add("IDObra", FilterOperator.Equal, advIDObra.Value, FilterType.Numeric)
        e.Filter.Add("IDCliente", FilterOperator.Equal, advIDCliente.Text, FilterType.String)
        e.Filter.Add("IDClaseLocal", FilterOperator.Equal, advIDTipoLocal.Text, FilterType.String)

        e.Filter.Add("FechaVencimiento", FilterOperator.GreaterThanOrEqual, cbxFechaDesde.Value, FilterType.DateTime)
        e.Filter.Add("FechaVencimiento", FilterOperator.LessThanOrEqual, cbxFechaHasta.Value, FilterType.DateTime)
        e.Filter.Add("Piso", FilterOperator.Equal, txtPiso.Text, FilterType.String)
        e.Filter.Add("Letra", FilterOperator.Equal, txtLetra.Text, FilterType.String)

        If Me.cbxEstado.Value <> enumBoolean.Todos Then
            e.Filter.Add("Facturado", FilterOperator.Equal, cbxEstado.Value, FilterType.Boolean)
        End If

        If Me.cbxCobrado.Value <> enumBoolean.Todos Then
            e.Filter.Add("CobroGenerado", FilterOperator.Equal, cbxCobrado.Value, FilterType.Boolean)
        End If

        ' Factura or AnticipoFactObra filter on that exact type; Anticipos lists every type except
        ' Factura. Any other value adds no type condition.
        Select Case CType(Me.cmbTipoFactura.Value, enumoptvTipoFactura)
            Case enumoptvTipoFactura.Factura, enumoptvTipoFactura.AnticipoFactObra
                e.Filter.Add("TipoFactura", FilterOperator.Equal, cmbTipoFactura.Value, FilterType.Numeric)
            Case enumoptvTipoFactura.Anticipos
                e.Filter.Add("TipoFactura", FilterOperator.NotEqual, enumoptvTipoFactura.Factura, FilterType.Numeric)
        End Select

    End Sub


    Private Sub CIFacturacion_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared

        LoadDefaultQueryExecuting()

    End Sub

#End Region

#Region " Grid "

    ''' <summary>
    ''' Starting an edit on the check column records that row's IDLocalVencimiento for
    ''' Grid_RecordChecked. Editing TipoFactura is always cancelled.
    ''' </summary>
    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell

        With Me.Grid

            Select Case e.Column.Key
                Case "Expertis.Check"
                    mIDLocal = .Value(.Columns("IDLocalVencimiento").Index)
                Case "TipoFactura"
                    e.Cancel = True
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Anticipos rows get the FacturaFinal style, switched to FacturaFinalCobroGenerado once a
    ''' collection exists. Other rows are styled only when a collection exists.
    ''' </summary>
    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow

        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then

            If e.Row.Cells("TipoFactura").Value = enumoptvTipoFactura.Anticipos Then
                e.Row.RowStyle = Me.Grid.FormatStyles("FacturaFinalFormatStyle")
                If e.Row.Cells("CobroGenerado").Value Then
                    e.Row.RowStyle = Me.Grid.FormatStyles("FacturaFinalCobroGeneradoFormatStyle")
                End If
            Else
                If e.Row.Cells("CobroGenerado").Value Then
                    e.Row.RowStyle = Me.Grid.FormatStyles("CobroGeneradoFormatStyle")
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Keeps nxtTotalMarcado as the running sum of the checked rows' ImpVencimientoA. Example:
    ''' checking 100 and 250 gives 350, and unchecking the 100 leaves 250.
    ''' </summary>
    Private Sub Grid_RecordChecked(ByVal sender As Object, ByVal e As Engine.UI.CheckedEventArgs) Handles MyBase.RecordChecked

        If e.CheckState = CheckStates.Checked Then
            Me.nxtTotalMarcado.Value += e.Row.Cells("ImpVencimientoA").Value
        Else
            Me.nxtTotalMarcado.Value -= e.Row.Cells("ImpVencimientoA").Value
        End If

        ' Matches only the row whose check cell the user edited.
        If Me.mIDLocal = e.Row.Cells("IDLocalVencimiento").Value Then

            'para facturas finales marcamos todo lo de la Local
            If Me.cmbTipoFactura.Value = enumoptvTipoFactura.Anticipos Then

                ' Builds an IDLocal = current unit condition so FindAll finds the unit's other
                ' lines before they are checked or unchecked together.
                Dim condicion As New Janus.Windows.GridEX.GridEXFilterCondition
                condicion.Clear()
                condicion.AddCondition()
                condicion.Conditions(0).Column = Me.Grid.Columns("IDLocal")
                condicion.Conditions(0).ConditionOperator = Janus.Windows.GridEX.ConditionOperator.Equal
                condicion.Conditions(0).Value1 = e.Row.Cells("IDLocal").Value
                Me.Grid.FindAll(condicion)

                If e.CheckState = CheckStates.Checked Then
                    Me.Grid.CheckRecord()
                Else
                    Me.Grid.UnCheckRecord()
                End If

                ' Cleared so later check events, including those raised by the calls above, do not
                ' spread the check again.
                mIDLocal = 0

                ' Clears the selection FindAll left behind.
                Me.Grid.SelectedItems.Clear()

            End If

        End If

    End Sub

    ''' <summary>
    ''' On right-click, shows Abrir Factura Venta only for invoiced rows and the delete-collection
    ''' command only for rows that have an IDCobro.
    ''' </summary>
    Private Sub Grid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseUp

        If e.Button = Windows.Forms.MouseButtons.Right Then

            If Not IsNothing(Me.Grid) AndAlso Me.Grid.RowCount > 0 Then
                With Me.Grid

                    If Length(.Value("IDFactura")) > 0 Then
                        .UiCommandManager1.Commands("Abrir Factura Venta").Visible = Janus.Windows.UI.InheritableBoolean.True
                    Else
                        .UiCommandManager1.Commands("Abrir Factura Venta").Visible = Janus.Windows.UI.InheritableBoolean.False
                    End If

                    If Length(.Value("IDCobro")) > 0 Then
                        .UiCommandManager1.Commands(cnBORRARCOBRO).Visible = Janus.Windows.UI.InheritableBoolean.True
                    Else
                        .UiCommandManager1.Commands(cnBORRARCOBRO).Visible = Janus.Windows.UI.InheritableBoolean.False
                    End If

                End With

            End If
        End If
    End Sub

#End Region

#Region " Dock "

    ''' <summary>
    ''' Limits the counter search to counters whose entity is FacturaVentaCabecera.
    ''' </summary>
    Private Sub AdvIDContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles advIDContador.SetPredefinedFilter
        e.Filter.Add("Entidad", FilterOperator.Equal, GetType(FacturaVentaCabecera).Name)
    End Sub

#End Region

End Class
