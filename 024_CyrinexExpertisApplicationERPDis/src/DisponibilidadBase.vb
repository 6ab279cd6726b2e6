' Code-behind for an availability search form with three linked pickers: Tipo, Familia and
' Subfamilia. Each lower picker is filtered by the higher ones. Picking a lower item writes its
' parents back into the higher pickers. Editing a higher picker clears the ones below it. A date
' is required before a query may run. The grid's "Ver Disponibilidad" action passes the current
' row to a detail form as a hashtable of parameters.
Option Strict Off
Option Explicit On 

Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class DisponibilidadBase
    Inherits CIMntoBase

    ''' <summary>
    ''' Each toolbar command opens another form through ExpertisApp, identified by a fixed key.
    ''' </summary>
    Private Sub DisponibilidadArticulo_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles DisponibilidadArticulo.Click
        ExpertisApp.OpenForm("DISPART")
    End Sub

    Private Sub DisponibilidadArticuloAlmacen_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles DisponibilidadArticuloAlmacen.Click
        ExpertisApp.OpenForm("DISPARTALM")
    End Sub

    Private Sub DisponibilidadObra_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles DisponibilidadObra.Click
        ExpertisApp.OpenForm("DISPOBRA")
    End Sub

    Private Sub DisponibilidadPedidoVenta_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles DisponibilidadPedidoVenta.Click
        ExpertisApp.OpenForm("DISPPV")
    End Sub

    Private Sub DisponibilidadPedidoCompra_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles DisponibilidadPedidoCompra.Click
        ExpertisApp.OpenForm("DISPPC")
    End Sub

    ''' <summary>
    ''' The date is preset to today so OnQueryExecuting does not reject the first search.
    ''' </summary>
    Private Sub DisponibilidadBase_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.clbFecha.Value = Today

        ' The grid action calls AbrirDisponibilidad for the row the user is on.
        Me.Grid.Actions.Add("Ver Disponibilidad", New ActionProcedure(AddressOf AbrirDisponibilidad))

    End Sub

    ''' <summary>
    ''' With Option Strict Off, a non-zero Len counts as True, so an empty Tipo adds no filter and
    ''' every Familia is offered.
    ''' </summary>
    Private Sub fwiFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advFamilia.SetPredefinedFilter
        If Len(Me.advTipo.Text) Then
            e.Filter.Add(New StringFilterItem("IDTipo", FilterOperator.Equal, Me.advTipo.Text))
        End If
    End Sub

    ''' <summary>
    ''' Both filters are added with an AND-style list, so a Subfamilia must match the chosen Tipo
    ''' and the chosen Familia when each is filled.
    ''' </summary>
    Private Sub fwiSubfamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advSubfamilia.SetPredefinedFilter
        If Len(Me.advTipo.Text) Then
            e.Filter.Add(New StringFilterItem("IDTipo", FilterOperator.Equal, Me.advTipo.Text))
        End If
        If Len(Me.advFamilia.Text) Then
            e.Filter.Add(New StringFilterItem("IDFamilia", FilterOperator.Equal, Me.advFamilia.Text))
        End If
    End Sub

    ''' <summary>
    ''' Tipo is written before Familia because a change to Tipo clears Familia and Subfamilia
    ''' through fwiTipo_TextChanged. Familia must come afterwards to survive. Only the first
    ''' selected row is read, and empty values leave the current text untouched.
    ''' </summary>
    Private Sub fwiSubfamilia_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advSubfamilia.SelectionChanged
        If e.Selected.Rows.Count Then
            If Length(e.Selected.Rows(0).Item("IDTipo")) Then
                Me.advTipo.Text = e.Selected.Rows(0).Item("IDTipo")
            End If
            If Length(e.Selected.Rows(0).Item("IDFamilia")) Then
                Me.advFamilia.Text = e.Selected.Rows(0).Item("IDFamilia")
            End If
        End If
    End Sub

    Private Sub fwiFamilia_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advFamilia.SelectionChanged
        If e.Selected.Rows.Count Then
            If Length(e.Selected.Rows(0).Item("IDTipo")) Then
                Me.advTipo.Text = e.Selected.Rows(0).Item("IDTipo")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the hierarchy consistent: a lower picker never keeps a code from a different parent.
    ''' </summary>
    Private Sub fwiTipo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles advTipo.TextChanged
        Me.advFamilia.Text = Nothing
        Me.advSubfamilia.Text = Nothing
    End Sub

    Private Sub fwiFamilia_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles advFamilia.TextChanged
        Me.advSubfamilia.Text = Nothing
    End Sub

    ''' <summary>
    ''' A non-numeric entry is left as typed. A numeric one is reformatted with at least one and at
    ''' most four decimals, using the current culture's separators. For example, 1234.56789 becomes
    ''' "1,234.5679" and 7 becomes "7.0".
    ''' </summary>
    Private Sub txtDisponible_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDisponible.Validated
        If IsNumeric(Me.txtDisponible.Text) Then
            Me.txtDisponible.Text = Format(CDbl(Me.txtDisponible.Text), "#,0.0###")
        End If
    End Sub

    ''' <summary>
    ''' Setting e.Cancel stops the query, and the message tells the user why.
    ''' </summary>
    Protected Overrides Sub OnQueryExecuting(ByVal e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs)
        If Not IsDate(Me.clbFecha.Value) Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("La fecha es obligatoria.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' The ID and description of the current grid row always go into the parameters. IDAlmacen is
    ''' added only when the grid has that column. Fecha comes from the row's FechaEntrega when that
    ''' column exists, otherwise from the date picker.
    ''' </summary>
    Protected Sub AbrirDisponibilidad()

        Dim ht As New Hashtable()
        ht.Item("IDArticulo") = Me.Grid.GetValue("IDArticulo")
        ht.Item("DescArticulo") = Me.Grid.GetValue("DescArticulo")

        If Me.Grid.Columns.Contains("IDAlmacen") Then
            ht.Item("IDAlmacen") = Me.Grid.GetValue("IDAlmacen")
        End If

        If Me.Grid.Columns.Contains("FechaEntrega") Then
            ht.Item("Fecha") = Me.Grid.GetValue("FechaEntrega")
        Else
            ht.Item("Fecha") = Me.clbFecha.Value
        End If

        ExpertisApp.OpenForm("DISP", , ht)

    End Sub

    ''' <summary>
    ''' The date picker is not cleared here, so the required date stays in place after clearing the
    ''' filters.
    ''' </summary>
    Private Sub DisponibilidadBase_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing
        Me.advArticulo.Text = Nothing
        Me.advTipo.Text = Nothing
        Me.advFamilia.Text = Nothing
        Me.advSubfamilia.Text = Nothing
        Me.txtDisponible.Text = Nothing
    End Sub


End Class
