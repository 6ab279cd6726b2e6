' Lists workers through a query form filtered by company, section and an enumBoolean combo applied
' to the Estadistica field. On load it sets default criteria, hides the ExecuteActions toolbar
' command, binds the combo and adds a grid action that opens the RHOPER form for the selected
' row's IDOperario. QueryExecuting turns the search controls into filter items before each query,
' and clearing the filter restores the defaults. A checkbox shows or hides the section controls
' and grid column. Option Compare Text makes string comparisons here case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.[Global]

Public Class CITrabajadoresPorCentro

#Region "Eventos Clase"
    Private Sub CITrabajadoresPorCentro_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitFilterCriteria()
        LoadConfigToolbar()
        LoadEnums()
        LoadGridActions()
    End Sub

    Private Sub InitFilterCriteria()
        chbConSinSecciones.Checked = True
        cboDiscapacitado.Value = Business.BusinessEnum.enumBoolean.None
    End Sub

    Private Sub LoadConfigToolbar()
        Me.Toolbar.Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub LoadEnums()
        cboDiscapacitado.DataSource = New EnumData("enumBoolean")
    End Sub

    Private Sub LoadGridActions()
        grid.Actions.Add("Abrir Ficha Trabajador", New ActionProcedure(AddressOf AbrirFichaTrabajador), ExpertisApp.GetIcon("businessman.ico"))
    End Sub
#End Region

#Region "Eventos CIMnto"
    Private Sub AbrirFichaTrabajador()
        ExpertisApp.OpenForm("RHOPER", New Engine.StringFilterItem("IDOperario", grid.Value("IDOperario")))
    End Sub

    Private Sub CITrabajadoresPorCentro_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("IdEmpresa", , advIdEmpresa.Text)
        ' IdSeccion is always taken from advIdSeccion.Text, so its value must be emptied whenever
        ' the section controls are hidden.
        e.Filter.Add("IdSeccion", , advIdSeccion.Text)

        ' The IsNumeric guard skips an empty or DBNull combo, and None adds no Estadistica filter
        ' at all.
        If IsNumeric(cboDiscapacitado.Value) AndAlso cboDiscapacitado.Value <> Business.BusinessEnum.enumBoolean.None Then
            If cboDiscapacitado.Value = Business.BusinessEnum.enumBoolean.Si Then
                e.Filter.Add("Estadistica", , cboDiscapacitado.Value)
            Else
                ' Any other value, such as No, also matches rows whose Estadistica is null,
                ' through an OR group added as one item.
                Dim flUnion As New Engine.Filter(Engine.FilterUnionOperator.Or)
                flUnion.Add(New Engine.IsNullFilterItem("Estadistica", True))
                flUnion.Add("Estadistica", , cboDiscapacitado.Value)
                e.Filter.Add(flUnion)
            End If
        End If
    End Sub

    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)

        ' Runs after the base clear so the checkbox and combo return to their load-time defaults.
        InitFilterCriteria()
    End Sub

    Private Sub chbConSinSecciones_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbConSinSecciones.CheckedChanged
        If chbConSinSecciones.Checked Then
            chbConSinSecciones.Text = "Sin Secciones"
            lblSeccion.Visible = False
            advIdSeccion.Visible = False
            ' Emptied here so a hidden, stale section cannot still narrow the query.
            advIdSeccion.Value = String.Empty
            ulDescSeccion.Visible = False
            ulDescSeccion.Text = String.Empty
            grid.Columns("DescSeccion").Visible = False
        Else
            chbConSinSecciones.Text = "Con Secciones"
            lblSeccion.Visible = True
            advIdSeccion.Visible = True
            ulDescSeccion.Visible = True

            grid.Columns("DescSeccion").Visible = True
        End If
    End Sub

    Private Sub advIdSeccion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles advIdSeccion.SetPredefinedFilter
        ' Section lookup is limited to the chosen company only when one is entered, and otherwise
        ' offers every section.
        If Length(advIdEmpresa.Text) > 0 Then
            e.Filter.Add("IdEmpresa", , advIdEmpresa.Text)
        End If
    End Sub

    Private Sub cboDiscapacitado_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboDiscapacitado.Validating
        ' Typed text that matches no list item leaves a non-numeric Value. Focus is kept and the
        ' combo is reset to empty, which QueryExecuting then ignores.
        If Length(cboDiscapacitado.Text) > 0 AndAlso Not IsNumeric(cboDiscapacitado.Value) Then
            e.Cancel = True
            cboDiscapacitado.Value = DBNull.Value
            cboDiscapacitado.Text = String.Empty
        End If
    End Sub
#End Region

End Class
