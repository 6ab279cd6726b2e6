' A query form lists manufacturing orders from the filter controls and adds grid actions to open
' the selected order or its origin records. On load it binds the combos and registers the grid
' actions. Before each query it turns the control values into the query filter, and clearing
' resets the controls to the same defaults the load sets. When the report with alias CARGAMAQCENT
' is designed, the filled-in filter texts are copied into that report's formulas. Option Compare
' Text makes the alias check case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class CISituacionFabricaCentro

    ''' <summary>
    ''' Binds both combos and maps numeric Estado values in the grid column to their enum text.
    ''' CmbActiva starts at 1, which AplicarFiltros turns into the
    ''' EnCurso/Finalizada/Pendiente/Parada state group, so the first query is already limited by
    ''' state.
    ''' </summary>
    Private Sub LoadEnums()
        CmbEstado.DataSource = New EnumData("enumofEstado")
        CmbActiva.DataSource = New EnumData("enumBoolean")
        EnumData.PopulateValueList("enumofEstado", Grid.Columns("Estado"))
        CmbActiva.Value = 1
    End Sub

    ''' <summary>
    ''' Each action works on the grid's current row and reads its order id when invoked.
    ''' </summary>
    Private Sub LoadGridActions()
        Grid.Actions.Add("Abrir Orden Fabricación", AddressOf AccionCargarOf)
        Grid.Actions.Add("Abrir Origen Orden", AddressOf AccionCargarOrigenOf)
    End Sub

    Private Sub AccionCargarOf()
        ' Does nothing when the current row has no order id. Otherwise the id goes both into the
        ' filter and into the parameter table passed to the opened form.
        If Length(Grid.GetValue("IDOrden")) > 0 Then
            Dim params As Hashtable = New Hashtable()
            params.Add("IDOrden", Grid.GetValue("IDOrden"))

            ExpertisApp.OpenForm("MORDFABR", New FilterItem("IdOrden", FilterOperator.Equal, Grid.GetValue("IDOrden")), params, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' The origin dialog opens only when the lookup returns at least one row. It is disposed
    ''' whether or not it was shown.
    ''' </summary>
    Private Sub AccionCargarOrigenOf()
        Dim odrden As New OrdenFabricacionOrigen()
        Dim dt As DataTable
        Dim frmOrigen As New FrmOrigenOrden()
        dt = odrden.Filter(New FilterItem("IdOrden", FilterOperator.Equal, Grid.GetValue("IdOrden")), Nothing, Nothing)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            frmOrigen.DtOrigen = dt
            frmOrigen.ShowDialog()
        End If
        frmOrigen.Dispose()
    End Sub

    ''' <summary>
    ''' Fills e.Filter in place, and the query runs with whatever is added here. The Estado rules
    ''' depend on whether a state is chosen and on CmbActiva's value (0, 1 or 2).
    ''' </summary>
    Private Sub AplicarFiltros(ByRef e As Engine.UI.QueryExecutingEventArgs)
        e.Filter.Add("IdArticulo", FilterOperator.Equal, AdvArticulo.Text, FilterType.String)
        e.Filter.Add("NOrden", FilterOperator.MoreThanOrEqual, AdvOrdenDesde.Text, FilterType.String)
        e.Filter.Add("NOrden", FilterOperator.LessThanOrEqual, AdvOrdenHasta.Text, FilterType.String)
        e.Filter.Add("FechaInicio", FilterOperator.MoreThanOrEqual, ClbFechaDesde.Value, FilterType.DateTime)
        e.Filter.Add("FechaInicio", FilterOperator.LessThanOrEqual, ClbFechaHasta.Value, FilterType.DateTime)
        e.Filter.Add("IdCentro", FilterOperator.Equal, AdvCentro.Text, FilterType.String)

        If Length(CmbEstado.Value) > 0 Then
            If Length(CmbActiva.Value) > 0 Then
                ' Value 1 allows only states other than Propuesta and Planificada, value 0 allows
                ' only those two, and value 2 accepts any state.
                Select Case CInt(CmbActiva.Value)
                    Case 1
                        ' A conflicting pick shows a warning but does not stop the query. The
                        ' condition is inverted instead, so with CmbActiva 1 and Estado Propuesta
                        ' the filter becomes Estado <> Propuesta and every other state is
                        ' returned.
                        If (CmbEstado.Value = enumofEstado.Propuesta Or CmbEstado.Value = enumofEstado.Planificada) Then
                            ExpertisApp.GenerateMessage("El estado no es correcto", MessageBoxButtons.OK, MessageBoxIcon.Warning, "Estado no Correcto")
                            e.Filter.Add("Estado", FilterOperator.NotEqual, CmbEstado.Value, FilterType.Numeric)
                        Else
                            e.Filter.Add("Estado", FilterOperator.Equal, CmbEstado.Value, FilterType.Numeric)
                        End If
                    Case 0
                        ' Mirror of case 1: with CmbActiva 0 and Estado EnCurso, the warning
                        ' appears and the filter becomes Estado <> EnCurso.
                        If Not (CmbEstado.Value = enumofEstado.Propuesta Or CmbEstado.Value = enumofEstado.Planificada) Then
                            ExpertisApp.GenerateMessage("El estado no es correcto", MessageBoxButtons.OK, MessageBoxIcon.Warning, "Estado no Correcto")
                            e.Filter.Add("Estado", FilterOperator.NotEqual, CmbEstado.Value, FilterType.Numeric)
                        Else
                            e.Filter.Add("Estado", FilterOperator.Equal, CmbEstado.Value, FilterType.Numeric)
                        End If

                    Case 2
                        e.Filter.Add("Estado", FilterOperator.Equal, CmbEstado.Value, FilterType.Numeric)
                End Select
            End If
        Else
            ' With no state chosen, the state group implied by CmbActiva is used. Value 2 or any
            ' other value adds no state condition.
            If Length(CmbActiva.Value) > 0 Then
                Select Case CInt(CmbActiva.Value)
                    Case 1
                        ' The equalities are joined with OR inside their own Filter, then added as
                        ' one nested group, so any listed state matches.
                        Dim ftrEst As Filter = New Filter(FilterUnionOperator.Or)
                        ftrEst.Add("Estado", FilterOperator.Equal, enumofEstado.EnCurso, FilterType.Numeric)
                        ftrEst.Add("Estado", FilterOperator.Equal, enumofEstado.Finalizada, FilterType.Numeric)
                        ftrEst.Add("Estado", FilterOperator.Equal, enumofEstado.Pendiente, FilterType.Numeric)
                        ftrEst.Add("Estado", FilterOperator.Equal, enumofEstado.Parada, FilterType.Numeric)
                        e.Filter.Add(ftrEst)
                    Case 0
                        Dim ftrEst As Filter = New Filter(FilterUnionOperator.Or)
                        ftrEst.Add("Estado", FilterOperator.Equal, enumofEstado.Propuesta, FilterType.Numeric)
                        ftrEst.Add("Estado", FilterOperator.Equal, enumofEstado.Planificada, FilterType.Numeric)
                        e.Filter.Add(ftrEst)
                End Select
            End If
        End If
        ' After LimpiarFiltros sets this box to 0, only rows with QPendiente above zero are
        ' returned.
        e.Filter.Add("QPendiente", FilterOperator.MoreThan, NtbPendiente.Text, FilterType.Numeric)
        e.Filter.Add("FechaCreacion", FilterOperator.Equal, ClbFechaCreacion.Value, FilterType.DateTime)
    End Sub

    ''' <summary>
    ''' Clears both Value and the inner TextBox of each control, since the filters and report
    ''' formulas read Text as well as Value. CmbActiva goes back to 1, as on load.
    ''' </summary>
    Private Sub LimpiarFiltros()
        AdvArticulo.Value = Nothing
        AdvArticulo.TextBox.Clear()
        Me.ULblIdArticulo.Text = String.Empty

        AdvOrdenDesde.Value = Nothing
        AdvOrdenDesde.TextBox.Clear()
        ClbFechaDesde.Value = Nothing
        ClbFechaDesde.TextBox.Clear()

        AdvOrdenHasta.Value = Nothing
        AdvOrdenHasta.TextBox.Clear()
        ClbFechaHasta.Value = Nothing
        ClbFechaHasta.TextBox.Clear()

        ClbFechaCreacion.Value = Nothing
        ClbFechaCreacion.TextBox.Clear()

        AdvCentro.Value = Nothing
        AdvCentro.TextBox.Clear()

        CmbEstado.Value = Nothing
        CmbEstado.TextBox.Clear()

        NtbPendiente.Value = 0
        NtbPendiente.Text = CStr(0)

        CmbActiva.Value = 1
    End Sub

    Private Sub CISituacionFabricaCentro_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEnums()
        LoadGridActions()
    End Sub

    ''' <summary>
    ''' e is passed ByRef so AplicarFiltros can add to the filter the query will use.
    ''' </summary>
    Private Sub CISituacionFabricaCentro_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        AplicarFiltros(e)
    End Sub

    Private Sub CISituacionFabricaCentro_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        LimpiarFiltros()
    End Sub

    ''' <summary>
    ''' Formulas are set only for alias CARGAMAQCENT. Each one is written only when its control has
    ''' text, so empty filters leave the report's own formula text in place. Combo formulas get the
    ''' displayed text, not the numeric value.
    ''' </summary>
    Private Sub CISituacionFabricaCentro_SetReportDesignObjects(ByVal sender As Object, ByVal e As Engine.UI.ReportDesignObjectsEventArgs) Handles MyBase.SetReportDesignObjects
        If e.Alias = "CARGAMAQCENT" Then
            If Length(AdvArticulo.Text) > 0 Then
                e.Formulas("FwiIdArticulo").Text = AdvArticulo.Text
            End If

            If Length(AdvOrdenDesde.Text) > 0 Then
                e.Formulas("FwiNOrdenDesde").Text = AdvOrdenDesde.Text
            End If

            If Length(AdvOrdenHasta.Text) > 0 Then
                e.Formulas("FwiNOrdenHasta").Text = AdvOrdenHasta.Text
            End If

            If Length(ClbFechaDesde.Text) > 0 Then
                e.Formulas("FwIFechaDesde").Text = ClbFechaDesde.Text
            End If

            If Length(ClbFechaHasta.Text) > 0 Then
                e.Formulas("FwIFechaHasta").Text = ClbFechaHasta.Text
            End If

            If Length(ClbFechaCreacion.Text) > 0 Then
                e.Formulas("FwiFechaCreacion").Text = ClbFechaCreacion.Text
            End If

            If Length(AdvCentro.Text) > 0 Then
                e.Formulas("FwiCentro").Text = AdvCentro.Text
            End If

            If Length(CmbEstado.Text) > 0 Then
                e.Formulas("FwiEstado").Text = CmbEstado.Text
            End If

            If Length(CmbActiva.Text) > 0 Then
                e.Formulas("FwiActiva").Text = CmbActiva.Text
            End If

        End If
    End Sub

End Class
