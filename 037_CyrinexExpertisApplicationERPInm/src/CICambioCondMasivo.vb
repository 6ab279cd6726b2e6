' A form for filtering depreciable elements and applying new accounting, technical and fiscal
' depreciation codes to every checked row in one batch. On load it fills the depreciation-mode
' combo, binds depreciation-type header data to the grid dropdowns and the three target combos,
' and registers one form action and one grid action. Each query calls AplicarFiltros to turn the
' filter controls into filter items, and clearing filters resets those controls. Rows whose Estado
' is true cannot be checked, and BlnMarcandoTodos, set between the CheckingAllRecord and
' AllRecordChecked events, silences the warning during a check-all.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum


Public Class CICambioCondMasivo
    Inherits Engine.UI.CIMnto

    ''' <summary>
    ''' True only between CheckingAllRecord and AllRecordChecked, so CheckingRecord still cancels
    ''' blocked rows but does not show one message per row during a check-all.
    ''' </summary>
    Private BlnMarcandoTodos As Boolean

    ''' <summary>
    ''' The Value column is Integer because AplicarFiltros reads the combo with CInt; the initial
    ''' value Por_todos adds no PorMeses filter.
    ''' </summary>
    Private Sub LoadEnums()
        Dim dtt As New DataTable
        Dim dr As DataRow
        dtt.Columns.Add("Text", GetType(String))
        dtt.Columns.Add("Value", GetType(Integer))

        dr = dtt.NewRow
        dr("Text") = "Todos"
        dr("Value") = enumAmortizarPor.Por_todos
        dtt.Rows.Add(dr)
        dr = dtt.NewRow
        dr("Text") = "Meses"
        dr("Value") = enumAmortizarPor.Por_meses
        dtt.Rows.Add(dr)
        dr = dtt.NewRow
        dr("Text") = "Dias"
        dr("Value") = enumAmortizarPor.Por_dias
        dtt.Rows.Add(dr)
        Me.CmbAmortizarPor.DataSource = dtt
        Me.CmbAmortizarPor.Value = enumAmortizarPor.Por_todos
    End Sub

    Private Sub LoadDatos()
        Dim dtt As DataTable
        Dim TAEncabeza As New Negocio.TipoAmortizacionCabecera
        ' The one header table is bound to all three grid dropdowns and all three target combos,
        ' so every code column offers the same choices.
        dtt = TAEncabeza.Filter
        Me.Grid.Columns("IDCodigoAmortizacionContable").DropDown.SetDataBinding(dtt, Nothing)
        Me.Grid.Columns("IDCodigoAmortizacionTecnica").DropDown.SetDataBinding(dtt, Nothing)
        Me.Grid.Columns("IDCodigoAmortizacionFiscal").DropDown.SetDataBinding(dtt, Nothing)
        Me.CmbAmortContable.DataSource = dtt
        Me.CmbAmortTecnica.DataSource = dtt
        Me.CmbAmortFiscal.DataSource = dtt
    End Sub

    Private Sub LoadFormActions()
        Me.FormActions.Add("Cambiar Condiciones", New Engine.UI.ActionProcedure(AddressOf AccionCambiarCondiciones))
    End Sub

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Elemento Amortizable", New Engine.UI.ActionProcedure(AddressOf AccionAbrirElemento))
    End Sub

    Private Sub AccionAbrirElemento()
        ' Nothing opens unless the current grid row has an element id.
        If Length(Me.Grid.GetValue("IDElemento")) > 0 Then
            ExpertisApp.OpenForm("MELAMORT", New FilterItem("IDElemento", FilterOperator.Equal, Me.Grid.GetValue("IDElemento")), Nothing, Nothing)
        End If
    End Sub

    Private Sub AccionCambiarCondiciones()
        Dim Dt As DataTable = Me.Grid.CheckedRecords
        ' A Nothing or empty checked set falls through to the "select a record" message.
        If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then
            If ExpertisApp.GenerateMessage("Se va a proceder a cambiar las condiciones de los elementos seleccionados.|¿Desea Continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbCrLf) = DialogResult.Yes Then
                ' At least one of the three target codes must be chosen; the empty ones are still
                ' passed to DataActualizarCondElem together with ChkPorMeses.
                If Length(Me.CmbAmortContable.Value) > 0 OrElse Length(Me.CmbAmortTecnica.Value) > 0 OrElse Length(Me.CmbAmortFiscal.Value) > 0 Then
                    Dim ElemReval As New Negocio.ElementoRevalorizacion
                    Dim Data As New Negocio.ElementoRevalorizacion.DataActualizarCondElem(Dt, Me.CmbAmortContable.Value, _
                                                                                          Me.CmbAmortTecnica.Value, Me.CmbAmortFiscal.Value, _
                                                                                          Me.ChkPorMeses.Checked)


                    ' The update runs through ExecuteTask with Data, and the message that follows
                    ' reports Dt.Rows.Count, the number of checked rows, not a count returned by
                    ' the task.
                    ExpertisApp.ExecuteTask(Of Negocio.ElementoRevalorizacion.DataActualizarCondElem)(AddressOf ElemReval.ActualizarCondicionesElemento, Data)
                    ExpertisApp.GenerateMessage("Se completó el proceso. Se han actualizado | elementos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, Dt.Rows.Count)
                    ' Unchecking before Execute means the re-run query, which passes through
                    ' AplicarFiltros again, reloads the grid with no stale selection.
                    Me.UnCheckAllRecords()
                    Me.Execute()
                Else
                    ExpertisApp.GenerateMessage("Debe seleccionar algún cambio de condición.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        Else
            ExpertisApp.GenerateMessage("Seleccione algún registro del listado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    Private Sub AplicarFiltros(ByRef e As Engine.UI.QueryExecutingEventArgs)
        e.Filter.Add("IDElemento", FilterOperator.Equal, Me.AdvElemento.Value, FilterType.AdvanceFilter)
        ' A description filter is added only when the text is not blank after trimming.
        If Me.TxtDescElemento.Text.Trim.Length > 0 Then e.Filter.Add(New LikeFilterItem("DescElemento", Me.TxtDescElemento.Text))

        e.Filter.Add("IDGrupoAmortizacion", FilterOperator.Equal, Me.AdvGAmortiz.Value, FilterType.AdvanceFilter)
        e.Filter.Add("IDInmovilizado", FilterOperator.Equal, Me.AdvInmovilizado.Value, FilterType.AdvanceFilter)
        e.Filter.Add("IDActivo", FilterOperator.Equal, Me.AdvActivo.Value, FilterType.AdvanceFilter)

        ' The mode maps to a PorMeses filter: Por_meses adds PorMeses = True, Por_dias adds
        ' PorMeses = False, and Por_todos matches no case, so both kinds are listed.
        Select Case CInt(Me.CmbAmortizarPor.Value)
            Case (enumAmortizarPor.Por_meses)
                e.Filter.Add(New BooleanFilterItem("PorMeses", True))
            Case (enumAmortizarPor.Por_dias)
                e.Filter.Add(New BooleanFilterItem("PorMeses", False))
        End Select
    End Sub

    ''' <summary>
    ''' Besides the filters, this also empties the three target combos and unchecks ChkPorMeses, so
    ''' no change conditions survive a filter reset.
    ''' </summary>
    Private Sub LimpiarFiltros()
        Me.AdvElemento.Value = Nothing : Me.AdvElemento.Text = String.Empty
        Me.AdvActivo.Value = Nothing : Me.AdvActivo.Text = String.Empty
        Me.AdvInmovilizado.Value = Nothing : Me.AdvInmovilizado.Text = String.Empty
        Me.AdvGAmortiz.Value = Nothing : Me.AdvGAmortiz.Text = String.Empty
        Me.CmbAmortizarPor.Value = enumAmortizarPor.Por_todos
        Me.TxtDescElemento.Text = String.Empty
        Me.CmbAmortContable.Text = String.Empty : Me.CmbAmortContable.Value = Nothing
        Me.CmbAmortFiscal.Text = String.Empty : Me.CmbAmortFiscal.Value = Nothing
        Me.CmbAmortTecnica.Text = String.Empty : Me.CmbAmortTecnica.Value = Nothing
        Me.ChkPorMeses.Checked = False
    End Sub

    Private Sub CICambioCondMasivo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadEnums()
        Me.LoadDatos()
        Me.LoadFormActions()
        Me.LoadGridActions()
    End Sub

    Private Sub CICambioCondMasivo_QueryExecuting(sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        Me.AplicarFiltros(e)
    End Sub

    Private Sub CICambioCondMasivo_FilterCleared(sender As Object, e As System.EventArgs) Handles Me.FilterCleared
        Me.LimpiarFiltros()
    End Sub

    Private Sub CICambioCondMasivo_CheckingRecord(sender As Object, e As Engine.UI.CheckingEventArgs) Handles Me.CheckingRecord
        ' The block applies only when CheckState is False and the row's Estado value is true.
        If e.CheckState = False Then
            If CBool(e.Row.Cells("Estado").Value) Then
                If Not BlnMarcandoTodos Then
                    ExpertisApp.GenerateMessage("No se puede insertar un nuevo cambio de condiciones.|Puede cambiar las condiciones sobre la última revalorización generada.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, vbCrLf)
                End If
                ' The cancel happens whether or not a check-all is in progress, so check-all
                ' leaves these rows unchecked.
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub CICambioCondMasivo_CheckingAllRecord(sender As Object, e As Engine.UI.CheckingAllEventArgs) Handles Me.CheckingAllRecord
        Me.BlnMarcandoTodos = True
    End Sub

    Private Sub CICambioCondMasivo_AllRecordChecked(sender As Object, e As Engine.UI.AllCheckedEventArgs) Handles Me.AllRecordChecked
        Me.BlnMarcandoTodos = False
    End Sub
End Class
