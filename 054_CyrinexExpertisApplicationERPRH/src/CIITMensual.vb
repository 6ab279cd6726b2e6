' A read-only screen that lists, for one chosen year and month, the records returned by
' RHOperarioIT.GetITsMensuales. On load it sets up the grid styles, the enum and month combos, the
' default filter values, the year list and three row actions. When the base form raises
' QueryExecuting, the handler cancels the normal query and builds a Filter from the combos. It
' then runs the task through ExpertisApp.ExecuteTask and binds the returned DataTable to the grid.
' Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

#Region "Imports"

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports System.ComponentModel
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.GridFormatStyle

#End Region

Public Class CIITMensual

    Inherits CIMnto

#Region "Constructores"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region

#Region " Eventos "

    Private Sub CIITMensual_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The designer also creates the form, so data loading and task calls are skipped at design
        ' time.
        If Not Me.DesignMode Then
            LoadGridContratosStyles()
            LoadEnums()
            InitFilterCriteria()
            CommonMembers.RellenarComboAños(Me.cboAño)
            LoadGridActions()
        End If
    End Sub
    Private Sub LoadGridContratosStyles()
        CrearFormatos(Me.Grid, TipoFormato.ReadOnly, True)
    End Sub
    Private Sub LoadEnums()
        Me.cboDiscapacitado.DataSource = New EnumData("enumBoolean")
        Me.cboTipoIT.DataSource = New EnumData("enumRHTipoIT")
        Me.cbxIncluirIncidencias.DataSource = New EnumData("enumBoolean")
        Me.cboMes.DataSource = General.GetMesesAño
    End Sub
    Private Sub InitFilterCriteria()
        ' Both combos start at All, and OnFilterClearing calls this again so clearing the filter
        ' restores these defaults rather than leaving them blank.
        Me.cboDiscapacitado.Value = CInt(enumBoolean.All)
        Me.cbxIncluirIncidencias.Value = CInt(enumBoolean.All)
    End Sub
    Private Sub LoadGridActions()
        ' Each action works on the grid's current or first selected row.
        Me.Grid.Actions.Add("Ver Detalle de IT", AddressOf AccionVerDetalleIT, ExpertisApp.GetIcon("address_book.ico", Nothing))
        Me.Grid.Actions.Add("Ver Ficha Médica", AddressOf AccionVerFichaMedica, ExpertisApp.GetIcon("first_aid.ico", Nothing))
        Me.Grid.Actions.Add("Abrir Ficha Trabajador", AddressOf AbrirFichaTrabajador, ExpertisApp.GetIcon("businessman.ico", Nothing))
    End Sub

    Private Sub CIITMensual_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        ' Year and month are both required, because the date range below is built from them;
        ' otherwise the query is cancelled with a message.
        If Length(Me.cboAño.Value) > 0 AndAlso Length(Me.cboMes.Value) > 0 Then
            ' A non-numeric value is reset to All, so the comparisons below fall through to the
            ' final Else branch.
            If Not IsNumeric(Me.cbxIncluirIncidencias.Value) Then
                Me.cbxIncluirIncidencias.Value = enumBoolean.All
            End If

            Dim _Desde As Date = New Date(CType(Me.cboAño.Value, Integer), CType(Me.cboMes.Value, Integer), 1)
            ' The range covers the whole month: for month 2 of a leap year, DaysInMonth gives 29,
            ' so _Hasta is the 29th and _Desde the 1st.
            Dim _Hasta As Date = New Date(CType(Me.cboAño.Value, Integer), CType(Me.cboMes.Value, Integer), Date.DaysInMonth(CType(Me.cboAño.Value, Integer), CType(Me.cboMes.Value, Integer)))

            Dim _Filter As New Filter
            ' True keeps only incident rows whose FechaBaja falls inside the month.
            If Me.cbxIncluirIncidencias.Value = enumBoolean.True Then
                _Filter.Add(New DateFilterItem("FechaBaja", FilterOperator.GreaterThanOrEqual, _Desde))
                _Filter.Add(New DateFilterItem("FechaBaja", FilterOperator.LessThanOrEqual, _Hasta))
                _Filter.Add("Incidente", FilterOperator.Equal, Me.cbxIncluirIncidencias.Value, FilterType.Boolean)
            ElseIf Me.cbxIncluirIncidencias.Value = enumBoolean.False Then
                Dim _FilterWithoutAltaNow2 As New Filter(FilterUnionOperator.Or)
                _FilterWithoutAltaNow2.Add(New IsNullFilterItem("FechaAlta", True))
                _FilterWithoutAltaNow2.Add(New DateFilterItem("FechaAlta", FilterOperator.GreaterThanOrEqual, _Desde))

                Dim _FilterWithoutAltaNow As New Filter
                _FilterWithoutAltaNow.Add(New DateFilterItem("FechaBaja", FilterOperator.LessThanOrEqual, _Hasta))
                _FilterWithoutAltaNow.Add(_FilterWithoutAltaNow2)

                _Filter.Add("Incidente", FilterOperator.Equal, Me.cbxIncluirIncidencias.Value, FilterType.Boolean)
                _Filter.Add(_FilterWithoutAltaNow)
            Else
                Dim _FilterWithoutAltaNow As New Filter(FilterUnionOperator.Or)
                _FilterWithoutAltaNow.Add(New IsNullFilterItem("FechaAlta", True))
                _FilterWithoutAltaNow.Add(New DateFilterItem("FechaAlta", FilterOperator.GreaterThanOrEqual, _Desde))

                Dim _FilterWithoutAltaNow2 As New Filter
                _FilterWithoutAltaNow2.Add("Incidente", FilterOperator.Equal, enumBoolean.False, FilterType.Boolean)
                _FilterWithoutAltaNow2.Add(New DateFilterItem("FechaBaja", FilterOperator.LessThanOrEqual, _Hasta))
                _FilterWithoutAltaNow2.Add(_FilterWithoutAltaNow)

                Dim _FilterCrisis As New Filter(FilterUnionOperator.Or)
                _FilterCrisis.Add(_FilterWithoutAltaNow2)

                Dim _FilterMantenidos As New Filter
                _FilterMantenidos.Add(New DateFilterItem("FechaBaja", FilterOperator.GreaterThanOrEqual, _Desde))
                _FilterMantenidos.Add(New DateFilterItem("FechaBaja", FilterOperator.LessThanOrEqual, _Hasta))
                _FilterMantenidos.Add("Incidente", FilterOperator.Equal, enumBoolean.True, FilterType.Boolean)
                _FilterCrisis.Add(_FilterMantenidos)

                _Filter.Add(_FilterCrisis)
            End If

            If Length(Me.advIdEmpresa.Value) > 0 Then
                _Filter.Add("IDEmpresa", FilterOperator.Equal, Me.advIdEmpresa.Value)
            End If
            ' All adds nothing. True requires Estadistica to equal the selected value. False also
            ' accepts a null Estadistica, so rows with no value count as not selected.
            If IsNumeric(Me.cboDiscapacitado.Value) AndAlso Me.cboDiscapacitado.Value <> enumBoolean.All Then
                If Me.cboDiscapacitado.Value = enumBoolean.True Then
                    _Filter.Add("Estadistica", FilterOperator.Equal, Me.cboDiscapacitado.Value, FilterType.Numeric)
                Else
                    Dim _Discapacitados As New Filter(FilterUnionOperator.Or)
                    _Discapacitados.Add(New IsNullFilterItem("Estadistica", True))
                    _Discapacitados.Add("Estadistica", FilterOperator.Equal, Me.cboDiscapacitado.Value)
                    _Filter.Add(_Discapacitados)
                End If
            End If

            ' Tipo is filtered only when a numeric type is chosen.
            If IsNumeric(Me.cboTipoIT.Value) AndAlso Length(Me.cboTipoIT.Value) > 0 Then
                _Filter.Add("Tipo", FilterOperator.Equal, Me.cboTipoIT.Value)
            End If

            'y ejecutamos localmente
            e.Cancel = True

            ' Month and year are already known to be present here, so the Nz fallback to 0 is only
            ' a guard.
            Dim mData As New RHOperarioIT.datainfoITs(Nz(Me.cboMes.Value, 0), Nz(Me.cboAño.Value, 0), _Filter)
            Dim dt As DataTable = ExpertisApp.ExecuteTask(Of RHOperarioIT.datainfoITs, DataTable)(AddressOf RHOperarioIT.GetITsMensuales, mData)

            Me.Grid.DataSource = dt
            ' Read mode matches the read-only grid formats set on load.
            Me.RecordsState = UI.RecordsState.ReadMode
        Else
            e.Cancel = True
            ExpertisApp.GenerateMessage("Es necesario filtrar por un Año y un Mes.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
        End If

    End Sub

    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)
        ' Restores the defaults after the base class clears the filter controls.
        InitFilterCriteria()
    End Sub
    Private Sub AccionVerDetalleIT()
        Dim _FilterITId As New Filter
        _FilterITId.Add(New NumberFilterItem("IdOperarioIT", Me.Grid.SelectedRows.Rows(0).Item("IdOperarioIT")))

        ' Only the first selected row is used, and its IdOperarioIT is passed to either dialog as
        ' its filter. The dialog is chosen by Tipo, and both open modally.
        If Me.Grid.SelectedRows.Rows(0).Item("Tipo") = 0 Then
            'Tiene que ser una IT por accidente de trabajo
            Dim frmDetalleIT As New frmITAccidente
            frmDetalleIT.FilterCriteria = _FilterITId
            frmDetalleIT.ShowDialog()
        Else
            'Puede ser tanto LM como otro tipo de IT (enfermedad profesional, enfermedad común o proceso hospitalario)
            Dim frmDetalleELMITOP As New frmITNoAccidente
            frmDetalleELMITOP.FilterCriteria = _FilterITId
            frmDetalleELMITOP.ShowDialog()
        End If
    End Sub
    Private Sub AccionVerFichaMedica()
        Dim lFilter As New Filter

        lFilter.Add("IdOperario", Me.Grid.Value("IdOperario"))
        ' An open RHFICHAMEDICA form is closed first so that it reopens filtered by the newly
        ' selected IdOperario.
        If ExpertisApp.IsFormOpen("RHFICHAMEDICA") Then
            ExpertisApp.CloseForm("RHFICHAMEDICA")
        End If
        ExpertisApp.OpenForm("RHFICHAMEDICA", lFilter, Nothing, Nothing)
    End Sub
    Private Sub AbrirFichaTrabajador()
        ' Opens RHOPER filtered by the IDOperario of the current grid row.
        ExpertisApp.OpenForm("RHOPER", New StringFilterItem("IDOperario", Me.Grid.Value("IDOperario")), Nothing, Nothing)
    End Sub

    Private Sub cboAño_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAño.ValueChanged
        ' Month stays disabled until a year is entered. Clearing the year also clears the month,
        ' so the next query stops at the year-and-month check.
        If Length(Me.cboAño.Text) > 0 Then
            Me.cboMes.Enabled = True
        Else
            Me.cboMes.Value = Nothing
            Me.cboMes.Enabled = False
        End If
    End Sub

    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        ' The cell style is looked up by name as "FMT" plus the IDTipoIT value; for example,
        ' IDTipoIT 3 uses the style "FMT3". A style with that name must exist in
        ' Grid.FormatStyles. Both the code and description cells get the same style.
        If Length(e.Row.Cells("IDTipoIT").Value) > 0 Then
            e.Row.Cells("IDTipoIT").FormatStyle = Me.Grid.FormatStyles("FMT" & e.Row.Cells("IDTipoIT").Value)
            e.Row.Cells("DescTipoIT").FormatStyle = Me.Grid.FormatStyles("FMT" & e.Row.Cells("IDTipoIT").Value)
        End If
    End Sub

    Private Sub cboDiscapacitado_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboDiscapacitado.Validating
        ' Text that doesn't resolve to a numeric value blocks leaving the control and is wiped. A
        ' blank value is later treated as All, because the query adds no Estadistica condition
        ' when the value isn't numeric.
        If Length(Me.cboDiscapacitado.Text) > 0 AndAlso Not IsNumeric(Me.cboDiscapacitado.Value) Then
            e.Cancel = True
            Me.cboDiscapacitado.Value = DBNull.Value
            Me.cboDiscapacitado.Text = String.Empty
        End If
    End Sub

    Private Sub cbxIncluirIncidencias_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxIncluirIncidencias.Validating
        ' Same clean-up as cboDiscapacitado. At query time the blanked value is turned back into
        ' All.
        If Length(Me.cbxIncluirIncidencias.Text) > 0 AndAlso Not IsNumeric(Me.cbxIncluirIncidencias.Value) Then
            e.Cancel = True
            Me.cbxIncluirIncidencias.Value = DBNull.Value
            Me.cbxIncluirIncidencias.Text = String.Empty
        End If
    End Sub

#End Region

End Class
