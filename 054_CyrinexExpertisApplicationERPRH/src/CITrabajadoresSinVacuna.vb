' Lists records through a query form whose filter is built from a vaccine lookup, a company
' lookup, a section lookup and a yes/no/both combo on the Estadistica field. Load wires two grid
' actions that open other forms for the selected row, hides the ExecuteActions toolbar command,
' binds the combo to enumBoolean and sets it to Ambos. QueryExecuting turns the current control
' values into filter conditions. Clearing the filters puts the combo back to Ambos, and the
' section lookup is restricted to the chosen company.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum

#Region " Name space "

#End Region

Public Class CITrabajadoresSinVacuna

#Region " Eventos del formulario "

    Private Sub CITrabajadoresSinVacuna_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setup runs only at run time. LoadEnums must come before InitFilterCriteria so the combo
        ' has its data source before its default value is set.
        If Not Me.DesignMode Then
            LoadGridActions()
            LoadConfigToolbar()
            LoadEnums()
            InitFilterCriteria()
        End If
    End Sub


#End Region

#Region " Eventos del grid "

    Private Sub LoadGridActions()
        Grid.Actions.Add("Ver ficha médica", AddressOf AccionVerFichaTrabajador, ExpertisApp.GetIcon("", Nothing))
        Grid.Actions.Add("Ver Operario", AddressOf AccionVerOperario, ExpertisApp.GetIcon("businessman.ico", Nothing))
    End Sub


    Private Sub LoadConfigToolbar()
        Me.Toolbar.Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub LoadEnums()
        cboDiscapacitado.DataSource = New EnumData("enumBoolean")
    End Sub

    ''' <summary>
    ''' Load and OnFilterClearing both call this, so the combo starts at Ambos each time and the
    ''' query adds no Estadistica condition.
    ''' </summary>
    Private Sub InitFilterCriteria()
        cboDiscapacitado.Value = CInt(enumBoolean.Ambos)
    End Sub

#End Region

#Region " Acciones "

    Private Sub AccionVerFichaTrabajador()
        ExpertisApp.OpenForm("RHFICHAMEDICA", New StringFilterItem("IdOperario", Grid.Value("IdOperario")))
    End Sub

    Private Sub AccionVerOperario()
        ' The operator form opens only when the selected row has an operator id; otherwise nothing
        ' happens.
        If Length(Grid.GetValue("IDOperario")) > 0 Then
            ExpertisApp.OpenForm("RHOPER", New FilterItem("IDOperario", FilterOperator.Equal, Grid.GetValue("IDOperario")), Nothing, Nothing)
        End If
    End Sub

#End Region

#Region " Eventos funcionales "


    Private Sub CITrabajadoresSinVacuna_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' The three lookup values are added as equality filters whatever they hold.
        e.Filter.Add("IDVacuna", FilterOperator.Equal, Me.advIdVacuna.Value)
        e.Filter.Add("IdEmpresa", FilterOperator.Equal, Me.advIdEmpresa.Value)
        e.Filter.Add("IdSeccion", FilterOperator.Equal, Me.advIdSeccion.Value)
        ' Ambos or a non-numeric value adds no Estadistica filter. Si requires an exact match. Any
        ' other numeric choice also accepts rows where Estadistica is null, using a nested OR
        ' filter that is added as a single condition.
        If IsNumeric(Me.cboDiscapacitado.Value) AndAlso Me.cboDiscapacitado.Value <> enumBoolean.Ambos Then
            If Me.cboDiscapacitado.Value = enumBoolean.Si Then
                e.Filter.Add("Estadistica", FilterOperator.Equal, Me.cboDiscapacitado.Value, FilterType.Numeric)
            Else
                Dim Fil As New Cyrinex.Expertis.Engine.Filter(Cyrinex.Expertis.Engine.FilterUnionOperator.Or)
                Fil.Add("Estadistica", FilterOperator.Equal, DBNull.Value)
                Fil.Add("Estadistica", FilterOperator.Equal, Me.cboDiscapacitado.Value)
                e.Filter.Add(Fil)
            End If
        End If
    End Sub

    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)
        InitFilterCriteria()
    End Sub

    Private Sub advIdSeccion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIdSeccion.SetPredefinedFilter
        ' Section search offers only sections of the company currently chosen in advIdEmpresa.
        e.Filter.Add("IdEmpresa", FilterOperator.Equal, Me.advIdEmpresa.Value)
    End Sub


    Private Sub cboDiscapacitado_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboDiscapacitado.Validating
        ' Typed text that did not resolve to a numeric value is cleared and focus stays in the
        ' combo. Empty text passes.
        If Length(Me.cboDiscapacitado.Text) > 0 AndAlso Not IsNumeric(Me.cboDiscapacitado.Value) Then
            e.Cancel = True
            Me.cboDiscapacitado.Value = DBNull.Value
            Me.cboDiscapacitado.Text = String.Empty
        End If
    End Sub

#End Region

End Class
