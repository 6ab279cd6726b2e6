' Drives a three-tab fixed-asset query form in which each tab has its own filter panel and its own
' primary grid. Loading stacks the panels and fills the difference combo. Changing tabs brings the
' matching panel to the front and makes that tab's grid the primary object. When a query runs, the
' current tab's filters are added to the main query, and the first two tabs also reload a
' secondary detail grid through a separate filtered query. Text comparison mode makes the Select
' Case matches on tab keys case-insensitive.
Option Compare Text

Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine

Public Class CIAnalisisInmovilizado
    Inherits Engine.UI.CIMntoBase
    ''' <summary>
    ''' Stays True until LoadForm has finished, so tab-change events raised while the form is still
    ''' being built are ignored.
    ''' </summary>
    Public BlnStartForm As Boolean = True

    Private Sub LoadForm()
        ' The three filter panels share the same frame, and all are docked to fill
        ' it. Tab changes later only swap z-order, so the panel in front is the one shown.
        Me.PnlFiltrosValorAmort.Dock = DockStyle.Fill
        Me.PnlFiltrosValorAmort.BringToFront()
        Me.PnlFiltrosValorElem.Dock = DockStyle.Fill
        Me.PnlFiltrosValorElem.SendToBack()
        Me.PnlFiltrosDesvAmort.Dock = DockStyle.Fill
        Me.PnlFiltrosDesvAmort.SendToBack()

        ' The same enumBoolean list feeds both the filter combo and the Diferencia grid column, so
        ' stored values are shown with the same captions in both places.
        Me.CmbDiferencia.DataSource = Engine.UI.EnumData.EnumView("enumBoolean")
        Me.CmbDiferencia.Value = Business.BusinessEnum.enumBoolean.SI
        Engine.UI.EnumData.PopulateValueList( _
           "enumBoolean", Me.GrdDesvAmort.Columns("Diferencia"))

        Me.BlnStartForm = False
    End Sub

    Private Sub ClearFilters()
        ' Both Value and Text are cleared, so a half-typed search entry does not survive a filter
        ' reset.
        Me.AdvEjercicio.Value = Nothing
        Me.AdvEjercicio.Text = String.Empty
        Me.ClbFechaHasta.Value = Nothing
        Me.ClbFechaHasta.Text = String.Empty
        Me.AdvCuentaValorAmort.Value = Nothing
        Me.AdvCuentaValorAmort.Text = String.Empty
        Me.AdvGrupo.Value = Nothing
        Me.AdvGrupo.Text = String.Empty
        Me.AdvCuentaValorElem.Value = Nothing
        Me.AdvCuentaValorElem.Text = String.Empty
        Me.ClbFechaValorElem.Value = Nothing
        Me.ClbFechaValorElem.Text = String.Empty
        Me.AdvElementoValorElem.Value = Nothing
        Me.AdvElementoValorElem.Text = String.Empty
        Me.AdvElemento.Value = Nothing
        Me.AdvElemento.Text = String.Empty
        ' The combo is set back to SI, the same default LoadForm gives it, rather than blanked.
        Me.CmbDiferencia.Value = Business.BusinessEnum.enumBoolean.SI
    End Sub

    Private Sub CIAnalisisInmovilizado_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.LoadForm()
    End Sub

    Private Sub CIAnalisisInmovilizado_FilterCleared(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        Me.ClearFilters()
    End Sub

    Private Sub CIAnalisisInmovilizado_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' The selected tab decides which filters are added and which detail grid is reloaded; a
        ' key outside the three cases adds nothing.
        Dim strKey As String = Me.TabInmovilizado.SelectedTab.Key
        Dim blnIsNew As Boolean

        Select Case strKey
            Case "tbValorAmortizado"
                ' If no tab change has run since load, no grid is primary yet, so the current
                ' tab's grid is set here before the first query.
                blnIsNew = Me.CIPrimaryObject Is Nothing
                If blnIsNew Then _
                    Me.SetCIPrimaryObject(Me.GrdValorAmortContab, False)

                With e.Filter
                    .Add("IDEjercicio", FilterOperator.Equal, Me.AdvEjercicio.Value)
                    .Add("IDCContable", FilterOperator.Equal, Me.AdvCuentaValorAmort.Value)
                    .Add("Fecha", FilterOperator.LessThanOrEqual, Me.ClbFechaHasta.Value)
                    .Add("IDGrupoAmortiz", FilterOperator.Equal, Me.AdvGrupo.Value)
                End With

                ' The detail query gets a separate filter that takes only non-empty fields, so an
                ' empty box widens the result instead of matching blank. For example, with only an
                ' account chosen, the element view is filtered by IDCContable alone. The
                ' fiscal-year box is not applied here, and the group field name differs from the
                ' main query's.
                Dim fltAmortElementos As New Engine.Filter
                If Length(Me.AdvCuentaValorAmort.Value) > 0 Then fltAmortElementos.Add( _
                    "IDCContable", FilterOperator.Equal, Me.AdvCuentaValorAmort.Value)
                If Length(Me.ClbFechaHasta.Value) > 0 Then fltAmortElementos.Add( _
                    "Fecha", FilterOperator.LessThanOrEqual, Me.ClbFechaHasta.Value)
                If Length(Me.AdvGrupo.Value) > 0 Then fltAmortElementos.Add( _
                    "IDGrupoAmortizacion", FilterOperator.Equal, Me.AdvGrupo.Value)

                ' A new engine is created on each query, and its result replaces the grid's
                ' previous data source.
                Me.GrdValorAmortElementos.DataSource = New Engine.BE.DataEngine().Filter( _
                    "vInmVal12AmortizadoElemento", fltAmortElementos, Nothing, Nothing, False, False)
            Case "tbValorElemento"
                blnIsNew = Me.CIPrimaryObject Is Nothing
                If blnIsNew Then _
                    Me.SetCIPrimaryObject(Me.GrdValorElemContab, False)

                With e.Filter
                    .Add("IDCContable", FilterOperator.Equal, Me.AdvCuentaValorElem.Value)
                    .Add("FechaApunte", FilterOperator.LessThanOrEqual, Me.ClbFechaValorElem.Value)
                End With

                Dim fltValElementos As New Engine.Filter
                ' Only the element box restricts the detail grid on this tab; the account and date
                ' go to the main query alone.
                If Length(Me.AdvElementoValorElem.Value) > 0 Then fltValElementos.Add( _
                "IDElemento", FilterOperator.Equal, Me.AdvElementoValorElem.Value)

                Me.GrdValorElemElementos.DataSource = New Engine.BE.DataEngine().Filter( _
                "vInmVal22ValorElementoReval", fltValElementos, Nothing, Nothing, False, False)
            Case "tbDesviacionAmortizacion"
                blnIsNew = Me.CIPrimaryObject Is Nothing
                If blnIsNew Then _
                    Me.SetCIPrimaryObject(Me.GrdDesvAmort, False)

                With e.Filter
                    .Add("IDElemento", FilterOperator.Equal, Me.AdvElemento.Value)
                    ' NO adds no Diferencia filter, so rows with and without a difference are both
                    ' listed; SI keeps only rows whose Diferencia equals SI.
                    If Me.CmbDiferencia.Value <> Business.BusinessEnum.enumBoolean.NO Then _
                        .Add("Diferencia", FilterOperator.Equal, Me.CmbDiferencia.Value)
                End With
        End Select
    End Sub


    Private Sub TabInmovilizado_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles TabInmovilizado.SelectedTabChanged
        ' The handler does nothing until loading has finished. After that, each tab change swaps
        ' the panel in front and passes True when setting the primary grid, whereas the query path
        ' passes False.
        If Not BlnStartForm Then
            Select Case Me.TabInmovilizado.SelectedTab.Key
                Case "tbValorAmortizado"
                    Me.PnlFiltrosValorAmort.BringToFront()
                    Me.PnlFiltrosValorElem.SendToBack()
                    Me.PnlFiltrosDesvAmort.SendToBack()

                    Me.SetCIPrimaryObject(Me.GrdValorAmortContab, True)
                Case "tbValorElemento"
                    Me.PnlFiltrosValorAmort.SendToBack()
                    Me.PnlFiltrosValorElem.BringToFront()
                    Me.PnlFiltrosDesvAmort.SendToBack()

                    Me.SetCIPrimaryObject(Me.GrdValorElemContab, True)
                Case "tbDesviacionAmortizacion"
                    Me.PnlFiltrosValorAmort.SendToBack()
                    Me.PnlFiltrosValorElem.SendToBack()
                    Me.PnlFiltrosDesvAmort.BringToFront()

                    Me.SetCIPrimaryObject(Me.GrdDesvAmort, True)
            End Select
        End If

    End Sub

    Private Sub AdvEjercicio_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvEjercicio.SetPredefinedFilter
        ' Fiscal-year lookups are limited to rows whose Predeterminado field equals 1.
        e.Filter.Add("Predeterminado", FilterOperator.Equal, 1)
    End Sub

    Private Sub AdvGrupo_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvGrupo.SelectionChanged
        ' Picking a group fills the account box with that group's CCFondoAmortiz account; if the
        ' group has no such account, or nothing is selected, the account already entered stays.
        If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
            If Length(e.Selected.Rows(0).Item("CCFondoAmortiz")) > 0 Then
                Me.AdvCuentaValorAmort.Value = e.Selected.Rows(0).Item("CCFondoAmortiz")
            End If
        End If
    End Sub

End Class
