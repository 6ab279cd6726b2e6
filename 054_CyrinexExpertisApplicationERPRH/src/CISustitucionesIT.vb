' Lists temporary-incapacity substitution records filtered by company, year and three yes/no
' combos. On load the combos are bound to enumBoolean and the year list is filled. The form then
' registers a grid action that opens the substitute worker's card, applies the contract format
' styles and sets default filter values, which are restored whenever the filter is cleared. Each
' query requires a year and keeps records that started in that year or were active during it. A
' right-click shows the action only for rows with a substitute, and printing passes the selected
' year to the report.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class CISustitucionesIT

#Region " PROPIEDADES Y ATRIBUTOS "

    ''' <summary>
    ''' This caption is both the action's key in Grid.Actions and the key looked up in
    ''' UiCommandManager1.Commands on right-click, so both uses follow any change to it.
    ''' </summary>
    Private Const cnABRIROPERARIOSUSTITUTO As String = "Abrir Ficha Trabajador (Sustituto)"
#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " REVISAR "

    Private Sub CISustitucionesIT_Load(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) Handles Me.Load

        'Establecer los enumerados
        LoadEnums()

        'Rellenar los combos
        RellenarCombo()

        'Cargar las acciones del grid
        LoadGridActions()

        ' Defaults are set last, after the combos have their data sources and the year list is
        ' filled.
        LoadGridContratosStyles()

        InitFilterCriteria()
    End Sub

    Private Sub LoadEnums()
        cbxDiscapacidad.DataSource = New UI.EnumData("enumBoolean")
        cbxVigente.DataSource = New UI.EnumData("enumBoolean")
        cbxConIT.DataSource = New UI.EnumData("enumBoolean")
    End Sub

    Private Sub LoadGridActions()
        Grid.Actions.Add( _
           cnABRIROPERARIOSUSTITUTO, _
           New ActionProcedure(AddressOf Me.AbrirSustituto), _
           UI.ExpertisApp.GetIcon("businessman.ico", Nothing))
    End Sub
    Private Sub LoadGridContratosStyles()
        'Pongo los estilos predefinidos
        GridFormatStyle.CrearFormatos(Grid, GridFormatStyle.TipoFormato.Contrato, True)
    End Sub

    Private Sub RellenarCombo()
        CommonMembers.RellenarComboAños(cboAño, 5, True, _
                                        CommonMembers.enumTipoGeneracionAños.yearMenos5De2)
    End Sub
    ''' <summary>
    ''' Discapacidad and Vigente default to No, which adds no condition in the query handler. ConIT
    ''' defaults to Si, so by default only rows with IT set are shown. The year defaults to the
    ''' current one.
    ''' </summary>
    Private Sub InitFilterCriteria()
        cbxDiscapacidad.Value = CInt(enumBoolean.No)
        cbxVigente.Value = CInt(enumBoolean.No)
        cbxConIT.Value = CInt(enumBoolean.Si)
        cboAño.Value = DateTime.Today.Year
    End Sub

    Private Sub AbrirSustituto()
        ' Takes the substitute's id from the current grid row and opens the RHOPER form filtered
        ' to that worker.
        Dim filtroOperario As Engine.StringFilterItem = New Engine.StringFilterItem("IDOperario", Grid.Value("IDSustituto"))
        UI.ExpertisApp.OpenForm("RHOPER", filtroOperario, Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Defaults are reapplied after the base clearing so the year is never left empty, because an
    ''' empty year would block every query.
    ''' </summary>
    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)
        InitFilterCriteria()
    End Sub

#End Region

    Private Sub CISustitucionesIT_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' Without a year, a warning is shown and e.Cancel stops the query.
        If Length(cboAño.Value) > 0 Then
            e.Filter.Add("IDEmpresa", FilterOperator.Equal, AdvEmpresa.Text, FilterType.String)
            ' A combo set to No or to a non-numeric value adds no condition, so No means "any"
            ' rather than "only No".
            If IsNumeric(cbxVigente.Value) AndAlso cbxVigente.Value <> enumBoolean.No Then e.Filter.Add("Estado", FilterOperator.Equal, cbxVigente.Value, FilterType.Numeric)
            If IsNumeric(cbxDiscapacidad.Value) AndAlso cbxDiscapacidad.Value <> enumBoolean.No Then e.Filter.Add("Estadistica", FilterOperator.Equal, cbxDiscapacidad.Value, FilterType.Numeric)
            If IsNumeric(cbxConIT.Value) AndAlso cbxConIT.Value <> enumBoolean.No Then e.Filter.Add("IT", FilterOperator.Equal, cbxConIT.Value, FilterType.Numeric)
            Dim andFilter As Filter
            Dim orFilter As Filter
            ' Despite the names, andFilter joins its parts with Or and each orFilter joins its
            ' parts with And. For year 2023, a row matches if it started in 2023, started by 2023
            ' and ended in or after 2023, or started by 2023 with no end date. A row starting in
            ' 2021 and ending in 2024 matches the second case, and one starting in 2024 matches
            ' none.
            andFilter = New Filter(FilterUnionOperator.Or)
            andFilter.Add("YEAR(FechaInicio)", FilterOperator.Equal, cboAño.Value, FilterType.Numeric)

            orFilter = New Filter(FilterUnionOperator.And)
            orFilter.Add("YEAR(FechaInicio)", FilterOperator.LessThanOrEqual, cboAño.Value, FilterType.Numeric)
            orFilter.Add("YEAR(FechaBaja)", FilterOperator.GreaterThanOrEqual, cboAño.Value, FilterType.Numeric)
            andFilter.Add(orFilter)

            orFilter = New Filter(FilterUnionOperator.And)
            orFilter.Add("YEAR(FechaInicio)", FilterOperator.LessThanOrEqual, cboAño.Value, FilterType.Numeric)
            ' This branch keeps open-ended records whose FechaBaja is empty.
            orFilter.Add(New IsNullFilterItem("YEAR(FechaBaja)", True))
            andFilter.Add(orFilter)

            e.Filter.Add(andFilter)

        Else
            UI.ExpertisApp.GenerateMessage("Es obligatorio filtrar por un año.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
        End If

    End Sub


    Private Sub GridIT_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        ' The style name is "FMT" plus the row's IDTipoIT, so type 3 uses "FMT3", one of the
        ' styles created by CrearFormatos.
        e.Row.Cells("IDTipoIT").FormatStyle = Grid.FormatStyles("FMT" & e.Row.Cells("IDTipoIT").Value)

    End Sub
    Private Sub Grid_MouseUp(ByVal sender As Object, _
                             ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseUp
        'debe ser botón derecho
        If e.Button = Windows.Forms.MouseButtons.Right Then
            'debe haber columnas en el grid
            If Not IsNothing(Grid) AndAlso Grid.RowCount > 0 Then
                ' existe una baja posterior
                If Length(Grid.Value("IDSustituto")) > 0 Then
                    ' Visibility is set on each right-click from the current row, so the menu
                    ' offers the action only when IDSustituto has a value.
                    Grid.UiCommandManager1.Commands(cnABRIROPERARIOSUSTITUTO).Visible = Janus.Windows.UI.InheritableBoolean.True
                Else
                    Grid.UiCommandManager1.Commands(cnABRIROPERARIOSUSTITUTO).Visible = Janus.Windows.UI.InheritableBoolean.False
                End If

            End If

        End If
    End Sub

    Private Sub cbxVigente_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxVigente.Validating
        ' Text that matches no list item leaves a non-numeric Value. Cancelling keeps focus here,
        ' and clearing both Value and Text makes the query handler skip this filter.
        If Length(cbxVigente.Text) > 0 AndAlso Not IsNumeric(cbxVigente.Value) Then
            e.Cancel = True
            cbxVigente.Value = DBNull.Value
            cbxVigente.Text = String.Empty
        End If
    End Sub

    Private Sub cbxConIT_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxConIT.Validating
        If Length(cbxConIT.Text) > 0 AndAlso Not IsNumeric(cbxConIT.Value) Then
            e.Cancel = True
            cbxConIT.Value = DBNull.Value
            cbxConIT.Text = String.Empty
        End If
    End Sub

    Private Sub cbxDiscapacidad_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxDiscapacidad.Validating
        If Length(cbxDiscapacidad.Text) > 0 AndAlso Not IsNumeric(cbxDiscapacidad.Value) Then
            e.Cancel = True
            cbxDiscapacidad.Value = DBNull.Value
            cbxDiscapacidad.Text = String.Empty
        End If
    End Sub


    Private Sub CISustitucionesIT_SetReportDesignObjects(ByVal sender As Object, ByVal e As Engine.UI.ReportDesignObjectsEventArgs) Handles Me.SetReportDesignObjects
        Select Case e.Alias
            Case "RHSUSTITUCIONIT"
                ' With no data rows, printing is cancelled with a message.
                If Me.Grid.DataRowCount < 1 Then
                    UI.ExpertisApp.GenerateMessage("Imposible imprimir, no hay datos en pantalla.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    e.Cancel = True
                    Exit Sub
                End If
                ' The report formula receives the year the grid was filtered by.
                e.Formulas("AñoSeleccion").Text = cboAño.Value
        End Select

    End Sub


End Class
