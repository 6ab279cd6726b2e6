' Event handlers for the offer maintenance form, covering the header fields and the concept,
' discount, rate, budget and article grids. ActualizarDatosMoneda copies the current row's
' currency into mMonedaOferta and into the captions, and RecordUpdated reruns it together with the
' defaults after every save. The type and state combos cache their flags in mPropiedadesTipoOferta
' and mPropiedadesEstadoOferta. The grid handlers lock cells, add lookup filters and assign new
' line IDs. For configurable articles, grxArticulo_CellUpdated stores the original values and
' opens the EVALUADOR form, and FrmActionClosed writes the result back and commits. Option Compare
' Text makes every string comparison here case-insensitive, including the alias, column key and
' currency checks.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DB
Imports Cyrinex.Expertis.Engine.UI

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Comercial
Imports Cyrinex.Expertis.Business.Financiero

Partial Public Class MntoOfertas
    Inherits SimpleMnto

#Region " Procedimientos "

    ''' <summary>
    ''' Builds a new mMonedaOferta on each call, so no value survives from the previous record.
    ''' Without a current row it falls back to exchange rates of 1, zero decimals and an empty
    ''' abbreviation. CambioA and CambioB are converted without Nz, so the row must hold values for
    ''' both.
    ''' </summary>
    Protected Overridable Sub ActualizarDatosMoneda()

        mMonedaOferta = New MonedaInfo
        If Not CurrentRow Is Nothing Then
            mMonedaOferta.Abreviatura = CStr(Cyrinex.Expertis.Engine.Global.Nz(CurrentRow("Abreviatura"), Nothing))
            mMonedaOferta.CambioA = CType(CurrentRow("CambioA"), Double)
            mMonedaOferta.CambioB = CType(CurrentRow("CambioB"), Double)
            mMonedaOferta.NDecimalesImporte = CInt(Cyrinex.Expertis.Engine.Global.Nz(CurrentRow("NDecimalesImp"), 0))
            mMonedaOferta.NDecimalesPrecio = CInt(Cyrinex.Expertis.Engine.Global.Nz(CurrentRow("NDecimalesPrec"), 0))
        Else
            mMonedaOferta.Abreviatura = String.Empty
            mMonedaOferta.CambioA = 1
            mMonedaOferta.CambioB = 1
            mMonedaOferta.NDecimalesImporte = 0
            mMonedaOferta.NDecimalesPrecio = 0
        End If

        ' Captions change only when an abbreviation exists, and an empty one leaves the previous
        ' captions in place. For example, an abbreviation of "EUR" yields "Importe (EUR)" and
        ' "Precio Venta (EUR)".
        If Len(mMonedaOferta.Abreviatura) > 0 Then
            grxConcepto.Columns("ImpOfertaVenta").Caption = String.Concat("Importe", " (", mMonedaOferta.Abreviatura, ")")
            grxConcepto.Columns("ImpCosteOferta").Caption = String.Concat("Coste", " (", mMonedaOferta.Abreviatura, ")")
            grxArticulo.Columns("ImpOfertaVenta").Caption = String.Concat("Total Venta", " (", mMonedaOferta.Abreviatura, ")")
            grxArticulo.Columns("ImpCosteOferta").Caption = String.Concat("Coste", " (", mMonedaOferta.Abreviatura, ")")
            grxArticulo.Columns("Precio").Caption = String.Concat("Precio Venta", " (", mMonedaOferta.Abreviatura, ")")
            grxArticulo.Columns("CosteUnitario").Caption = String.Concat("Coste Unit.", " (", mMonedaOferta.Abreviatura, ")")
        End If

        ' The labels are set unconditionally, so an empty abbreviation shows "()".
        lblAbreviatura1Moneda.Text = "(" + mMonedaOferta.Abreviatura + ")"
        lblAbreviatura2Moneda.Text = "(" + mMonedaOferta.Abreviatura + ")"


    End Sub

    ''' <summary>
    ''' Only the "IOC" report is filtered, by offer number and revision. This limits it to the
    ''' revision that is open on screen.
    ''' </summary>
    Protected Overridable Sub MntoOfertas_SetReportSelectionCriteria(ByVal sender As Object, ByVal e As ReportSelectionCriteriaEventArgs) Handles Me.SetReportSelectionCriteria

        If e.Alias = "IOC" Then

            ' Filtro
            e.Filter.Add(New StringFilterItem("NumOferta", Me.CurrentRow("NumOferta")))
            e.Filter.Add(New NumberFilterItem("RevOferta", Me.CurrentRow("RevOferta")))
        End If

    End Sub

    ''' <summary>
    ''' Before the "IOC" report is designed, an offer whose state is 0 is moved to state 1 and saved
    ''' through the Ok button. This requires CurrentRow to be set.
    ''' </summary>
    Protected Overridable Sub MntoOfertas_SetReportDesignObjects(ByVal sender As Object, ByVal e As ReportDesignObjectsEventArgs) Handles Me.SetReportDesignObjects

        If e.Alias = "IOC" Then
            If CurrentRow("IDEstadoOferta") = 0 Then
                CurrentRow("IDEstadoOferta") = 1
                Ok.InvokeOnClick()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs after each save in this order: defaults, then unbound controls, then currency. Currency
    ''' comes last so the captions and labels match the saved row.
    ''' </summary>
    Protected Overridable Sub MntoOfertas_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated
        ValoresPorDefecto()
        ActualizarControlesNoEnlazados()
        ActualizarDatosMoneda()
    End Sub

    ''' <summary>
    ''' Checking the box clears both dates and unticks the consumed-quantity validity, and the three
    ''' controls are disabled while it is checked. Unchecking re-enables them but does not restore
    ''' the cleared values.
    ''' </summary>
    Protected Overridable Sub chkIndefinida_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIndefinida.CheckedChanged
        If chkIndefinida.Checked = True Then
            cbxFechaInicio.Value = Nothing
            cbxFechaFin.Value = Nothing
            chkVigenciaQConsumida.Checked = False
        End If

        cbxFechaInicio.Enabled = Not chkIndefinida.Checked
        cbxFechaFin.Enabled = Not chkIndefinida.Checked
        chkVigenciaQConsumida.Enabled = Not chkIndefinida.Checked
    End Sub

    ''' <summary>
    ''' The three flags are reset to False first, so an empty or unmatched selection leaves every
    ''' permission off. The new values come from the columns of the selected item's DataRowView.
    ''' ValoresPorDefecto then runs with the updated flags.
    ''' </summary>
    Protected Overridable Sub cbxTipoOferta_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTipoOferta.ValueChanged
        mPropiedadesTipoOferta.PermiteActualizarCliente = False
        mPropiedadesTipoOferta.PermiteLanzarCompra = False
        mPropiedadesTipoOferta.PermiteLanzarVenta = False

        If Length(cboTipoOferta.Value) > 0 And Not cboTipoOferta.SelectedItem Is Nothing Then
            Dim row As DataRow = CType(cboTipoOferta.SelectedItem, DataRowView).Row
            mPropiedadesTipoOferta.PermiteActualizarCliente = CBool(row("ActualizarCliente"))
            mPropiedadesTipoOferta.PermiteLanzarCompra = CBool(row("LanzarCompra"))
            mPropiedadesTipoOferta.PermiteLanzarVenta = CBool(row("LanzarVenta"))
        End If
        ValoresPorDefecto()
    End Sub

    ''' <summary>
    ''' Runs ComprobarEstadoOferta only after the combo has passed validation, not on every change.
    ''' </summary>
    Protected Overridable Sub cboEstado_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEstado.Validated
        ComprobarEstadoOferta()
    End Sub

    ''' <summary>
    ''' Uses the same reset-then-read pattern as the type combo for the state flags. Unlike the type
    ''' combo, it does not call ValoresPorDefecto afterwards.
    ''' </summary>
    Protected Overridable Sub cbxEstado_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEstado.ValueChanged
        mPropiedadesEstadoOferta.LanzarAccion = False
        mPropiedadesEstadoOferta.ModificarOferta = False
        mPropiedadesEstadoOferta.Sistema = False

        If Length(cboEstado.Value) > 0 And Not cboEstado.SelectedItem Is Nothing Then
            Dim row As DataRow = CType(cboEstado.SelectedItem, DataRowView).Row
            mPropiedadesEstadoOferta.LanzarAccion = CBool(row("LanzarAccion"))
            mPropiedadesEstadoOferta.ModificarOferta = CBool(row("ModificarOferta"))
            mPropiedadesEstadoOferta.Sistema = CBool(row("Sistema"))
        End If
    End Sub

#Region "Vaciar los datos de la dirección si es ya que no se puede introducir uno sin el otro"


    ''' <summary>
    ''' Both the company and customer validators share VaciarDireccion, so either lookup can trigger
    ''' the clearing.
    ''' </summary>
    Protected Overridable Sub advEmpresa_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles advEmpresa.Validating
        VaciarDireccion()
    End Sub

    Protected Overridable Sub advCliente_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles advCliente.Validating
        VaciarDireccion()
    End Sub

    ''' <summary>
    ''' Clears the contact and address fields only when both customer and company are empty. If
    ''' either holds text, the fields are kept.
    ''' </summary>
    Protected Overridable Sub VaciarDireccion()
        If Length(advCliente.Text) = 0 And Length(advEmpresa.Text) = 0 Then
            txtEmail.Text = String.Empty
            txtDireccion.Text = String.Empty
            txtCodPostal.Text = String.Empty
            txtPoblacion.Text = String.Empty
            txtProvincia.Text = String.Empty
        End If
    End Sub

#End Region

#Region "grxConcepto"

    ''' <summary>
    ''' Concept rows with Acciones above 0 show image 0 in the Bloquear cell, and the others show
    ''' none (-1).
    ''' </summary>
    Protected Overridable Sub grxConcepto_FormattingRow(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grxConcepto.FormattingRow
        If e.Row.Cells("Acciones").Value > 0 Then
            e.Row.Cells("Bloquear").ImageIndex = 0
        Else
            e.Row.Cells("Bloquear").ImageIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Checks apply only to record rows. A row with Acciones above 0 is fully read-only, while the
    ''' sale amount, margin and cost columns are locked only when Acumular is true. The IDConcepto
    ''' button style belongs to the whole column, so it follows the result of the latest edit
    ''' attempt. For example, editing ImpOfertaVenta on an accumulating row cancels the edit and
    ''' hides that button.
    ''' </summary>
    Protected Overridable Sub grxConcepto_EditingCell(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles grxConcepto.EditingCell
        If grxConcepto.GetRow.RowType = Janus.Windows.GridEX.RowType.Record Then
            If grxConcepto.Value("Acciones") > 0 Then
                e.Cancel = True
            ElseIf e.Column.Key = "ImpOfertaVenta" Or e.Column.Key = "MargenOfertaTrabajo" Or e.Column.Key = "ImpCosteOferta" Then
                e.Cancel = grxConcepto.Value("Acumular")
            End If
        End If

        If e.Cancel Then
            grxConcepto.Columns("IDConcepto").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
        Else
            grxConcepto.Columns("IDConcepto").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EditButton
        End If

    End Sub

    ''' <summary>
    ''' The description can be opened through the column button or with F4. Both paths pass the same
    ''' Acciones &gt; 0 flag to FormularioTexto.
    ''' </summary>
    Protected Overridable Sub grxConcepto_ColumnButtonClick(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles grxConcepto.ColumnButtonClick
        If e.Column.Key = "DescConcepto" Then
            FormularioTexto(grxConcepto, e.Column.Key, grxConcepto.Value("Acciones") > 0)
        End If
    End Sub

    Protected Overridable Sub grxConcepto_KeyDown(ByVal sender As System.Object, ByVal e As KeyEventArgs) Handles grxConcepto.KeyDown
        ' Shift+F4 is excluded, so only a plain F4 opens the text form.
        If e.KeyCode = Keys.F4 And e.Shift = False Then
            Dim col As Janus.Windows.GridEX.GridEXColumn = grxConcepto.CurrentColumn
            If Not col Is Nothing Then
                If col.Key = "DescConcepto" Then
                    FormularioTexto(grxConcepto, col.Key, grxConcepto.Value("Acciones") > 0)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The new concept row takes its IDLineaOfertaComercial from a fresh AddNewForm table. If that
    ''' table has no rows, the ID is left as it was.
    ''' </summary>
    Protected Overridable Sub grxConcepto_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles grxConcepto.AddingRecord
        Dim objOfertasLinea As New OfertaComercialLinea()
        Dim dt As DataTable = objOfertasLinea.AddNewForm()

        If dt.Rows.Count > 0 Then
            Me.grxConcepto.GetRow.Cells("IDLineaOfertaComercial").Value = dt.Rows(0)("IDLineaOfertaComercial")
        End If

    End Sub

#End Region

#Region "grxDto"


    ''' <summary>
    ''' The family lookup is narrowed to the row's IDTipo when one is set. Otherwise the lookup has
    ''' no predefined filter.
    ''' </summary>
    Protected Overridable Sub grxDto_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As GridAdvSearchFilterEventArgs) Handles grxDto.AdvSearchSetPredefinedFilter
        If e.Key = "IDFamilia" Then
            If Length(grxDto.Value("IDTipo")) > 0 Then
                e.Filter.Add(New StringFilterItem("IDTipo", grxDto.Value("IDTipo")))
            End If
        End If
    End Sub

#End Region

#Region "Tarifas"

    ''' <summary>
    ''' The rate lookup accepts two groups joined by Or. The first is rates whose FechaDesde ≤ today
    ''' ≤ FechaHasta, so FechaDesde on the 1st and FechaHasta on the 31st matches on the 15th. The
    ''' second is rates whose dates are both null.
    ''' </summary>
    Protected Overridable Sub grxTarifa_AdvSearchSetPredefinedFilter(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles grxTarifa.AdvSearchSetPredefinedFilter
        If e.Key = "IDTarifa" Then
            Dim filterTarifaValida As New Filter

            ' Campo fecha desde menor o igual a hoy
            filterTarifaValida.Add("FechaDesde", FilterOperator.LessThanOrEqual, Today.Date)
            filterTarifaValida.Add("FechaHasta", FilterOperator.GreaterThanOrEqual, Today.Date)

            Dim filterFechasNull As New Filter
            filterFechasNull.Add(New IsNullFilterItem("FechaDesde"))
            filterFechasNull.Add(New IsNullFilterItem("FechaHasta"))

            Dim filterUnion As New Filter(FilterUnionOperator.Or)
            filterUnion.Add(filterTarifaValida)
            filterUnion.Add(filterFechasNull)

            e.Filter.Add(filterUnion)
        End If

    End Sub

    ''' <summary>
    ''' Rates can only be chosen after a customer is set. Without one, a message is shown, the
    ''' lookup button is hidden and the edit is cancelled.
    ''' </summary>
    Protected Overridable Sub grxTarifa_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles grxTarifa.EditingCell


        If e.Column.Key = "IDTarifa" Then
            If Len(advCliente.Text) > 0 Then
                e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EditButton
            Else
                Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("No se ha asignado ningún cliente a la oferta.", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works like the concept grid but takes IDLineaOfertaDetalle from a new OfertaComercialDetalle
    ''' table.
    ''' </summary>
    Protected Overridable Sub grxTarifa_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles grxTarifa.AddingRecord
        Dim objOfertasLineaDT As New OfertaComercialDetalle()
        Dim dt As DataTable = objOfertasLineaDT.AddNewForm()

        If dt.Rows.Count > 0 Then
            Me.grxTarifa.GetRow.Cells("IDLineaOfertaDetalle").Value = dt.Rows(0)("IDLineaOfertaDetalle")
        End If

    End Sub

#End Region

#Region "Grid Presupuestos"

    ''' <summary>
    ''' Opens the budget when the click lands on the AbrirPresupuesto column, either in a cell or in
    ''' the record preview.
    ''' </summary>
    Protected Overridable Sub grxPresupuesto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grxPresupuesto.Click

        Dim ha As Janus.Windows.GridEX.GridArea = grxPresupuesto.HitTest
        If ha = Janus.Windows.GridEX.GridArea.Cell Or ha = Janus.Windows.GridEX.GridArea.RecordPreview Then
            Dim col As Janus.Windows.GridEX.GridEXColumn = grxPresupuesto.ColumnFromPoint
            If Not IsNothing(col) Then
                If col.Key = "AbrirPresupuesto" Then
                    AbrirPresupuesto()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A non-empty customer takes precedence over the company, and either one adds Estado = 0. With
    ''' neither set, the message is shown and the filter is rebuilt with a single IsNull condition
    ''' on IDPresupuesto, discarding the NPresupuesto condition added above.
    ''' </summary>
    Protected Overridable Sub grxPresupuesto_AdvSearchSetPredefinedFilter(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles grxPresupuesto.AdvSearchSetPredefinedFilter
        If e.Key = "NPresupuesto" Then
            e.Filter.Add(New IsNullFilterItem("NPresupuesto", False))
            If Len(Me.advCliente.Text) > 0 Then
                e.Filter.Add(New StringFilterItem("IDCliente", advCliente.Text))
                e.Filter.Add(New NumberFilterItem("Estado", 0))
            ElseIf Len(Me.advEmpresa.Text) > 0 Then
                e.Filter.Add(New StringFilterItem("IDEmpresa", advEmpresa.Text))
                e.Filter.Add(New NumberFilterItem("Estado", 0))
            Else
                Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Cliente y Empresa no pueden estar vacíos a la vez.", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                e.Filter.Clear()
                e.Filter.Add(New IsNullFilterItem("IDPresupuesto"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads the price grid for whichever budget row is now selected.
    ''' </summary>
    Protected Overridable Sub grxPresupuesto_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grxPresupuesto.SelectionChanged
        Me.grxPresupPrecio.Requery(grxPresupuesto.GetRow)
    End Sub

    ''' <summary>
    ''' New budget rows start with IDEstadoLineaOferta set to 0.
    ''' </summary>
    Protected Overridable Sub grxPresupuesto_FormattingColumns() Handles grxPresupuesto.FormattingColumns
        Me.grxPresupuesto.Columns("IDEstadoLineaOferta").DefaultValue = 0
    End Sub

#End Region

#Region "Grid Artículos"

    ''' <summary>
    ''' Appending String.Empty turns a null provider currency into "". Such a row differs from any
    ''' non-empty offer currency and receives the highlight style. The comparison ignores case.
    ''' </summary>
    Protected Overridable Sub grxArticulo_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grxArticulo.FormattingRow
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            If e.Row.Cells("IDMonedaProveedor").Value & String.Empty <> Me.advMoneda.Text Then
                e.Row.RowStyle = Me.grxArticulo.FormatStyles("FormatStyleMonedaProvDiferente")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The article lookup lists only articles flagged both Venta and Activo.
    ''' </summary>
    Protected Overridable Sub grxArticulo_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As GridAdvSearchFilterEventArgs) Handles grxArticulo.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDArticulo"
                e.Filter.Add(New BooleanFilterItem("Venta", True))
                e.Filter.Add(New BooleanFilterItem("Activo", True))
        End Select
    End Sub

    ''' <summary>
    ''' Unlike the budget grid, only a cell hit counts here; a record-preview hit does not open the
    ''' article.
    ''' </summary>
    Protected Overridable Sub grxArticulo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grxArticulo.Click
        Dim ha As Janus.Windows.GridEX.GridArea = grxArticulo.HitTest
        If ha = Janus.Windows.GridEX.GridArea.Cell Then
            Dim col As Janus.Windows.GridEX.GridEXColumn = grxArticulo.ColumnFromPoint
            If Not IsNothing(col) Then
                If col.Key = "AbrirArticulo" Then
                    AbrirArticulo()
                End If
            End If
        End If
    End Sub



    ''' <summary>
    ''' IDArticulo is editable only while the grid's Row is -1, and on any other row it is locked
    ''' with no button. The margin is locked whenever any of Dto1, Dto2 or Dto3 is above 0, with
    ''' nulls counted as 0.
    ''' </summary>
    Protected Overridable Sub grxArticulo_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles grxArticulo.EditingCell
        With grxArticulo
            Select Case e.Column.Key

                Case "IDArticulo"
                    If (.Row <> -1) Then
                        e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                        e.Cancel = True
                    Else
                        e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EditButton
                        e.Column.EditType = Janus.Windows.GridEX.EditType.TextBox
                    End If

                Case "MargenOfertaTrabajo"
                    If (Nz(.Value("Dto1"), 0) > 0) OrElse (Nz(.Value("Dto2"), 0) > 0) OrElse (Nz(.Value("Dto3"), 0) > 0) Then
                        e.Cancel = True
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Reloads the article price grid for the selected article row.
    ''' </summary>
    Protected Overridable Sub grxArticulo_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grxArticulo.SelectionChanged
        Me.grxArticuloPrecio.Requery(grxArticulo.GetRow)
    End Sub

    ''' <summary>
    ''' Each time the article grid gains focus, the defaults are reapplied.
    ''' </summary>
    Protected Overridable Sub grxArticulo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles grxArticulo.GotFocus
        ValoresPorDefecto()
    End Sub

#End Region

#Region " Evaluador "

    ''' <summary>
    ''' Reacts only to IDArticulo changes while mblnAbrirEvaluador is set. If the user accepts, it
    ''' stores the original article, quantity and margin, then turns off UpdateOnLeave so the row is
    ''' not committed while the evaluator is open. FrmActionClosed later uses the stored values as
    ''' the old values for business rules.
    ''' </summary>
    Protected Overridable Sub grxArticulo_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles grxArticulo.CellUpdated
        Dim Parameters As Hashtable
        Dim objForm As Object

        Select Case e.Column.Key

            Case "IDArticulo"
                If mblnAbrirEvaluador Then
                    If (Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Este Artículo es configurable. ¿Desea realizar su configuración.?", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)) = Windows.Forms.DialogResult.Yes Then

                        mOriginalValueArticulo = grxArticulo.Value("IDArticulo")
                        mOriginalValueQEstimadaConsumo = grxArticulo.Value("QEstimadaConsumo")
                        mOriginalValueMargenOfertaTrabajo = grxArticulo.Value("MargenOfertaTrabajo")
                        mIDArticuloConfig = grxArticulo.Value("IDArticulo")
                        grxArticulo.UpdateOnLeave = False
                        Parameters = New Hashtable
                        Parameters("IDArticulo") = grxArticulo.Value("IDArticulo")
                        objForm = ExpertisApp.OpenForm("EVALUADOR", Nothing, Parameters, Nothing)
                        ' The Closed handler is what resumes the flow. FrmActionClosed detaches it
                        ' again, so each opened form triggers it once.
                        AddHandler CType(objForm, Form).Closed, AddressOf FrmActionClosed
                    End If
                    ' The flag is cleared whatever the answer, so the prompt appears once per time
                    ' the flag is set.
                    mblnAbrirEvaluador = False
                End If

        End Select

    End Sub

    Protected Overridable Sub grxArticulo_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles grxArticulo.RecordAdded
        ' After an article row is added, the line order is rebuilt over IDOrdenLinea and the
        ' result is reassigned as the data source.
        grxArticulo.DataSource = CommonMembers.TratarOrdenesLinea(grxArticulo.DataSource, "IDOrdenLinea", True)
    End Sub

    ''' <summary>
    ''' The handler is detached first so the closed form does not keep a reference to this one. The
    ''' evaluator's IDArticuloConfigurado and IDEvaluacion are read late-bound from sender.
    ''' </summary>
    Protected Overridable Sub FrmActionClosed(ByVal sender As Object, ByVal e As EventArgs)
        RemoveHandler CType(sender, Form).Closed, AddressOf FrmActionClosed

        If Length(sender.IDArticuloConfigurado) > 0 Then
            mIDArticuloConfig = sender.IDArticuloConfigurado
        End If

        ' If the evaluator returned no article, mIDArticuloConfig still holds the original ID set
        ' before opening, and nothing changes. Otherwise, with original "A1" and configured
        ' "A1-X", the row gets "A1-X", quantity 1 and margin 0. Each value passes through its
        ' business rules with the stored original as the old value.
        If mIDArticuloConfig <> mOriginalValueArticulo Then

            Me.grxArticulo.SetValue("IDArticulo", mIDArticuloConfig)
            grxArticulo.InvokeBusinessRules("IDArticulo", mIDArticuloConfig, mOriginalValueArticulo)

            Me.grxArticulo.SetValue("QEstimadaConsumo", 1)
            grxArticulo.InvokeBusinessRules("QEstimadaConsumo", 1, mOriginalValueQEstimadaConsumo)

            Me.grxArticulo.SetValue("margenOfertaTrabajo", 0)
            grxArticulo.InvokeBusinessRules("margenOfertaTrabajo", 0, mOriginalValueMargenOfertaTrabajo)
        End If

        ' The evaluation ID is written only when it differs from the current IDEvaluador, with a
        ' null current value counted as 0.
        If Length(sender.IDEvaluacion) > 0 Then
            If Nz(grxArticulo.Value("IDEvaluador"), 0) <> sender.IDEvaluacion Then
                Me.grxArticulo.SetValue("IDEvaluador", sender.IDEvaluacion)
            End If
        End If

        ' Re-enables commit-on-leave and pushes the row's pending changes in one step. The stored
        ' originals are then reset for the next configuration.
        grxArticulo.UpdateOnLeave = True
        grxArticulo.UpdateData()

        mOriginalValueArticulo = String.Empty
        mOriginalValueQEstimadaConsumo = 0

    End Sub

#End Region

#End Region

End Class
