' Lists records filtered by company, an open flag, a statistic flag and a year, for browsing,
' opening the linked worker and printing. Load wires up the combos, grid actions, format styles
' and default criteria, and clearing the filter restores those defaults. Each query reads the
' current combo values in QueryExecuting to build its filter. A right-click shows or hides the
' open-worker action for the current row. Printing is blocked when no rows are shown.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class CIBajasIT
    Inherits CIMnto

#Region " Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()

        'Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        'Añadir cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Skipped in design mode so the designer never fills combos or touches the grid. LoadEnums
    ''' must run before InitFilterCriteria, because the combos need their data source before values
    ''' are set.
    ''' </summary>
    Private Sub CIBajasIT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadEnums()
            RellenarCombo()
            LoadGridActions()
            LoadGridContratosStyles()
            InitFilterCriteria()
        End If
    End Sub

    Private Sub LoadEnums()
        Me.cbxAbierto.DataSource = New EnumData("enumBoolean")
        Me.cbxDiscapacidad.DataSource = New EnumData("enumBoolean")

    End Sub
    Private Sub RellenarCombo()
        CommonMembers.RellenarComboAños(Me.cboAño, 5, True)
    End Sub
    Private Sub LoadGridContratosStyles()
        GridFormatStyle.CrearFormatos(Me.Grid, GridFormatStyle.TipoFormato.AusenciasIT)
    End Sub

    Private Sub LoadGridActions()
        ' The caption is also the command key that Grid_MouseUp looks up, so both strings must
        ' stay identical.
        Me.Grid.Actions.Add("Abrir Ficha Trabajador", New ActionProcedure(AddressOf AbrirTrabajador), _
                            ExpertisApp.GetIcon("businessman.ico"))
    End Sub
    Private Sub InitFilterCriteria()
        Me.cbxAbierto.Value = CInt(enumBoolean.Both)
        Me.cbxDiscapacidad.Value = CInt(enumBoolean.Both)
        Me.cboAño.Value = DateTime.Today.Year
    End Sub
    ''' <summary>
    ''' The base clear runs first, so re-applying the defaults leaves the year at the current year
    ''' rather than empty.
    ''' </summary>
    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)
        InitFilterCriteria()
    End Sub
    Private Sub CIBajasIT_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        Dim FilterConsulta1 As Filter
        Dim FilterConsulta2 As Filter
        Dim FilterAños As Filter

        e.Filter.Add("IDEmpresa", FilterOperator.Equal, AdvEmpresa.Text)
        ' A non-numeric value, such as DBNull after validation clears the combo, adds no
        ' condition, the same as choosing Both.
        If IsNumeric(Me.cbxAbierto.Value) AndAlso Me.cbxAbierto.Value <> enumBoolean.Both Then
            e.Filter.Add("Abierta", FilterOperator.Equal, Me.cbxAbierto.Value)
        End If

        If IsNumeric(Me.cbxDiscapacidad.Value) AndAlso Me.cbxDiscapacidad.Value <> enumBoolean.Both Then
            e.Filter.Add("Estadistica", FilterOperator.Equal, Me.cbxDiscapacidad.Value)
        End If

        ' A row matches the selected year Y if it starts in Y, or starts in or before Y and ends
        ' in Y, or starts in or before Y with no end date. With Y selected, a row starting in Y-2
        ' with no end matches, but one starting in Y-2 and ending in Y-1 does not.
        FilterAños = New Filter(FilterUnionOperator.Or)
        FilterAños.Add("YEAR(FechaInicioIT)", FilterOperator.Equal, Me.cboAño.Value)
        FilterConsulta1 = New Filter(FilterUnionOperator.And)
        FilterConsulta1.Add("YEAR(FechaInicioIT)", FilterOperator.LessThanOrEqual, Me.cboAño.Value)
        FilterConsulta1.Add("YEAR(FechaFinIT)", FilterOperator.Equal, Me.cboAño.Value)
        FilterAños.Add(FilterConsulta1)

        FilterConsulta2 = New Filter(FilterUnionOperator.And)
        FilterConsulta2.Add("YEAR(FechaInicioIT)", FilterOperator.LessThanOrEqual, Me.cboAño.Value)
        FilterConsulta2.Add(New IsNullFilterItem("YEAR(FechaFinIT)", True))
        FilterAños.Add(FilterConsulta2)
        e.Filter.Add(FilterAños)

    End Sub

    Private Sub AbrirTrabajador()
        ExpertisApp.OpenForm("RHOPER", New StringFilterItem("IDOperario", Me.Grid.Value("IDOperario")))
    End Sub
    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        ' The style is picked by name from the type value, so IDTipoIT 3 uses the style named
        ' "FMT3".
        e.Row.Cells("IDTipoIT").FormatStyle = Me.Grid.FormatStyles.Item("FMT" & e.Row.Cells("IDTipoIT").Value)
    End Sub

    Private Sub Grid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The action is only enabled when the current row has an IDOperario, because
            ' AbrirTrabajador passes that value to the opened form.
            If Not IsNothing(Me.Grid) AndAlso Me.Grid.RowCount > 0 Then
                If Length(Me.Grid.Value("IDOperario")) > 0 Then
                    Me.Grid.UiCommandManager1.Commands("Abrir Ficha Trabajador").Visible = Janus.Windows.UI.InheritableBoolean.True
                Else
                    Me.Grid.UiCommandManager1.Commands("Abrir Ficha Trabajador").Visible = Janus.Windows.UI.InheritableBoolean.False
                End If
            End If
        End If
    End Sub

    Private Sub CIBajasIT_SetReportDesignObjects(ByVal sender As Object, ByVal e As Engine.UI.ReportDesignObjectsEventArgs) Handles MyBase.SetReportDesignObjects

        Select Case e.Alias
            ' Only this report alias is handled, and the selected year is passed to its formula so
            ' the printout shows the same year used to filter the grid.
            Case "RHBAJASIT"

                If Me.Grid.DataRowCount < 1 Then
                    ExpertisApp.GenerateMessage("Imposible imprimir, no hay datos en pantalla.")
                    e.Cancel = True
                Else
                    e.Formulas("AñoSeleccion").Text = Me.cboAño.Value
                End If

        End Select

    End Sub
    Private Sub cbxAbierto_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxAbierto.Validating
        ' Typed text that does not resolve to a list item is cleared, and focus is kept. The query
        ' then skips this condition.
        If Length(cbxAbierto.Text) > 0 AndAlso Not IsNumeric(Me.cbxAbierto.Value) Then
            e.Cancel = True
            Me.cbxAbierto.Value = Convert.DBNull
            Me.cbxAbierto.Text = String.Empty
        End If
    End Sub

    Private Sub cbxDiscapacidad_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxDiscapacidad.Validating
        ' Same rule as cbxAbierto: unmatched text is cleared so it never reaches the filter.
        If Length(cbxDiscapacidad.Text) > 0 AndAlso Not IsNumeric(Me.cbxDiscapacidad.Value) Then
            e.Cancel = True
            Me.cbxDiscapacidad.Value = Convert.DBNull
            Me.cbxDiscapacidad.Text = String.Empty
        End If
    End Sub
End Class
