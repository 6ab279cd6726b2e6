' Query form for listing contracts with their subsidies, filtered by company, section, state,
' subsidy, subsidy validity, statistics flag and eight date bounds. On load the combos are bound
' to enums and given default values, and a grid action is registered. When a query runs, the
' QueryExecuting handler turns the current control values into filter items. Clearing the filter
' puts the combos back to those defaults and empties the date boxes. The section lookup depends on
' the company chosen first.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum

Partial Public Class CIContratosSubvencion

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#Region "Métodos del formulario"

#Region "Eventos del DesignTime"

    ''' <summary>
    ''' Skipped in design mode so the designer does not bind enum data, register grid actions or set
    ''' default values.
    ''' </summary>
    Private Sub CIContratosSubvencion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadEnums()
            LoadGridActions()
            InitFilterCriteria()
        End If
    End Sub

#End Region

#Region "Métodos generados"

    Private Sub LoadEnums()
        Me.cbxVigente.DataSource = New EnumData("enumBoolean")
        Me.cbxEstado.DataSource = New EnumData("enumBajaAlta")
        ' The same enum also fills the value list of the grid's Estado column, so the combo and
        ' the grid column map state values the same way.
        EnumData.PopulateValueList("enumBajaAlta", Me.Grid.Columns("Estado"))
        Me.cbxDiscapacidad.DataSource = New EnumData("enumBoolean")
    End Sub

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Ficha Trabajador", AddressOf AbrirFichaTrabajador, ExpertisApp.GetIcon("businessman.ico", Nothing))
    End Sub

    Private Sub InitFilterCriteria()
        Me.cbxVigente.Value = enumBoolean.enumBAtrue
        Me.cbxEstado.Value = enumBajaAlta.enumDAAlta
        Me.cbxDiscapacidad.Value = 2
    End Sub

    ''' <summary>
    ''' Opens the RHOPER form filtered by the IDOperario of the grid's current row.
    ''' </summary>
    Private Sub AbrirFichaTrabajador()
        ExpertisApp.OpenForm("RHOPER", New StringFilterItem("IDOperario", Me.Grid.Value("IDOperario")))
    End Sub

    Private Sub CIContratosSubvencion_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("IDEmpresa", FilterOperator.Equal, Me.advIdEmpresa.Text, FilterType.String)
        e.Filter.Add("IDSeccion", FilterOperator.Equal, Me.advIdSeccion.Text, FilterType.String)

        ' State is filtered only when the combo holds a number. The Validating handler below
        ' blanks any text that does not resolve to one.
        If IsNumeric(Me.cbxEstado.Value) Then
            e.Filter.Add("Estado", FilterOperator.Equal, Me.cbxEstado.Value, FilterType.Numeric)
        End If

        'Contrato Fechas
        e.Filter.Add("FechaInicio", FilterOperator.MoreEqualThan, Me.cbxFechaInicioContratoDesde.Value, FilterType.Date)
        ' Each Desde/Hasta pair adds a lower and an upper bound on the same column, giving an
        ' inclusive range.
        e.Filter.Add("FechaInicio", FilterOperator.LessEqualThan, Me.cbxFechaInicioContratoHasta.Value, FilterType.Date)
        e.Filter.Add("FechaFin", FilterOperator.MoreEqualThan, Me.cbxFechaFinContratoDesde.Value, FilterType.Date)
        e.Filter.Add("FechaFin", FilterOperator.LessEqualThan, Me.cbxFechaFinContratoHasta.Value, FilterType.Date)
        'Subvención Fechas
        e.Filter.Add("FechaInicioSubvencion", FilterOperator.MoreEqualThan, Me.cbxFechaInicioSubvencionDesde.Value, FilterType.Date)
        e.Filter.Add("FechaInicioSubvencion", FilterOperator.LessEqualThan, Me.cbxFechaInicioSubvencionHasta.Value, FilterType.Date)
        e.Filter.Add("FechaFinSubvencion", FilterOperator.MoreEqualThan, Me.cbxFechaFinSubvencionDesde.Value, FilterType.Date)
        e.Filter.Add("FechaFinSubvencion", FilterOperator.LessEqualThan, Me.cbxFechaFinSubvencionHasta.Value, FilterType.Date)

        'Filtramos por IDSubvención pasado por el usuario en algún momento
        e.Filter.Add("IDSubvencion", FilterOperator.Equal, Me.advIdSubvencion.Text, FilterType.String)

        ' A numeric value equal to enumBAnull adds no filter, the same as an empty combo.
        If IsNumeric(Me.cbxVigente.Value) AndAlso Me.cbxVigente.Value <> enumBoolean.enumBAnull Then
            e.Filter.Add("SubvencionVigente", FilterOperator.Equal, Me.cbxVigente.Value, FilterType.Numeric)
        End If

        ' Compared against enumBoolean.enumBAnull even though the value is set to the raw number 2
        ' in InitFilterCriteria.
        If IsNumeric(Me.cbxDiscapacidad.Value) AndAlso Me.cbxDiscapacidad.Value <> enumBoolean.enumBAnull Then
            e.Filter.Add("Estadistica", FilterOperator.Equal, Me.cbxDiscapacidad.Value, FilterType.Numeric)
        End If

    End Sub

    ''' <summary>
    ''' Defaults are restored first, then the eight date boxes are emptied through their TextBox.
    ''' </summary>
    Private Sub CIContratosSubvencion_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        InitFilterCriteria()

        Me.cbxFechaInicioContratoDesde.TextBox.Clear()
        Me.cbxFechaInicioContratoHasta.TextBox.Clear()
        Me.cbxFechaFinContratoDesde.TextBox.Clear()
        Me.cbxFechaFinContratoHasta.TextBox.Clear()

        Me.cbxFechaInicioSubvencionDesde.TextBox.Clear()
        Me.cbxFechaInicioSubvencionHasta.TextBox.Clear()
        Me.cbxFechaFinSubvencionDesde.TextBox.Clear()
        Me.cbxFechaFinSubvencionHasta.TextBox.Clear()
    End Sub

    Private Sub cbxVigente_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxVigente.Validating
        ' Text that maps to no enum value cancels validation, keeping focus in the combo, and
        ' resets both Value and Text to empty.
        If Length(Me.cbxVigente.Text) > 0 AndAlso Not IsNumeric(Me.cbxVigente.Value) Then
            e.Cancel = True
            Me.cbxVigente.Value = DBNull.Value
            Me.cbxVigente.Text = String.Empty
        End If
    End Sub

    Private Sub cbxEstado_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxEstado.Validating
        If Length(Me.cbxEstado.Text) > 0 AndAlso Not IsNumeric(Me.cbxEstado.Value) Then
            e.Cancel = True
            Me.cbxEstado.Value = DBNull.Value
            Me.cbxEstado.Text = String.Empty
        End If
    End Sub

#End Region

    Private Sub advIdSeccion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIdSeccion.SetPredefinedFilter
        ' Sections are offered only for the chosen company. With no company selected,
        ' NoRowsFilterItem makes the lookup return nothing, so a company must be picked first.
        If Length(Me.advIdEmpresa.Value) > 0 Then
            e.Filter.Add(New StringFilterItem("IDEmpresa", Me.advIdEmpresa.Value))
        Else
            e.Filter.Add(New NoRowsFilterItem)
        End If
    End Sub

#End Region

End Class
