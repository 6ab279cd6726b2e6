' Option Compare Text makes string comparisons in this file case-insensitive. The form searches
' workers' medical check-up records. On load it fills the lookup combos, adds a grid action that
' opens the RHOPER form for the selected row's IDOperario, and sets default criteria. Before each
' query, the search controls become equality filters. Clearing the filter restores the defaults,
' the section lookup is limited to the chosen company, and the two boolean combos reject text with
' no numeric value.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine

Public Class CIReconocimientosMedicos
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

#Region "Constructor"

    Public Sub New()
        MyBase.New()
        InitializeComponent()

    End Sub

#End Region

#Region "Inicializaciones"

    Private Sub CIReconocimientosMedicos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Data sources, grid actions and defaults are set up only at run time, not in the
        ' designer.
        If Not Me.DesignMode Then
            Me.LoadEnums()
            Me.LoadGridActions()
            Me.InitFilterCriteria()
            RellenarComboAños(Me.cboAño)
        End If
    End Sub

    Private Sub LoadEnums()
        Me.cbxReconocimiento.DataSource = New EnumData("enumBoolean")
        Me.cboDiscapacitado.DataSource = New EnumData("enumBoolean")
    End Sub

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Ficha Trabajador", New ActionProcedure(AddressOf Me.AbrirFichaTrabajador), ExpertisApp.GetIcon("businessman.ico", Nothing))
    End Sub

    Private Sub InitFilterCriteria()
        ' With these defaults a query filters Reconocimiento = True and adds no Estadistica
        ' condition, because False is skipped in QueryExecuting.
        Me.cbxReconocimiento.Value = enumBoolean.True
        Me.cboDiscapacitado.Value = enumBoolean.False
    End Sub

    Private Sub AbrirFichaTrabajador()
        ExpertisApp.OpenForm("RHOPER", New StringFilterItem("IDOperario", Me.Grid.Value("IDOperario")))
    End Sub
#End Region

#Region "Eventos"

    Private Sub CIReconocimientosMedicos_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        e.Filter.Add("IdEmpresa", FilterOperator.Equal, advIdEmpresa.Text, FilterType.String)
        e.Filter.Add("IdSeccion", FilterOperator.Equal, advIdSeccion.Text, FilterType.String)
        e.Filter.Add("IdTipoReconocimiento", FilterOperator.Equal, advTipoReconocimiento.Text, FilterType.String)
        e.Filter.Add("IDAptitud", FilterOperator.Equal, cmbAptitud.Value, FilterType.String)
        e.Filter.Add("Año", FilterOperator.Equal, Me.cboAño.Value, FilterType.Numeric)
        ' IsNumeric skips an empty or DBNull selection, and a False choice also adds no condition,
        ' so False means "any" rather than "not recognised".
        If IsNumeric(Me.cbxReconocimiento.Value) AndAlso Me.cbxReconocimiento.Value <> enumBoolean.False Then
            e.Filter.Add("Reconocimiento", FilterOperator.Equal, Me.cbxReconocimiento.Value, FilterType.Numeric)
        End If
        If IsNumeric(Me.cboDiscapacitado.Value) AndAlso Me.cboDiscapacitado.Value <> enumBoolean.False Then
            If Me.cboDiscapacitado.Value = enumBoolean.True Then
                e.Filter.Add("Estadistica", FilterOperator.Equal, Me.cboDiscapacitado.Value, FilterType.Numeric)
            Else
                ' Reached for any numeric value other than True or False: rows match when
                ' Estadistica is null or equals that value.
                Dim filt As New Filter(FilterUnionOperator.Or)
                filt.Add(New Engine.IsNullFilterItem("Estadistica", True))
                filt.Add("Estadistica", FilterOperator.Equal, Me.cboDiscapacitado.Value)
                e.Filter.Add(filt)
            End If

        End If

    End Sub

    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        ' Defaults are reapplied after the base clear, so a cleared form shows True/False rather
        ' than blank combos.
        MyBase.OnFilterClearing(e)
        Me.InitFilterCriteria()
    End Sub

    Private Sub advIdSeccion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIdSeccion.SetPredefinedFilter
        Dim dr As DataRow = advIdEmpresa.SelectedRow
        ' The section list depends on the company: with no company selected, NoRowsFilterItem
        ' leaves the section lookup empty.
        If Not dr Is Nothing AndAlso Length(dr("IdEmpresa")) > 0 Then
            e.Filter.Add(New StringFilterItem("IDEmpresa", dr("IDEmpresa")))
        Else
            e.Filter.Add(New NoRowsFilterItem)
        End If
    End Sub

    Private Sub cbxReconocimiento_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxReconocimiento.Validating
        ' Typed text with no numeric value cancels leaving the control and blanks it, so the
        ' IsNumeric guard in QueryExecuting then adds no filter.
        If Length(Me.cbxReconocimiento.Text) > 0 AndAlso Not IsNumeric(Me.cbxReconocimiento.Value) Then
            e.Cancel = True
            Me.cbxReconocimiento.Value = DBNull.Value
            Me.cbxReconocimiento.Text = String.Empty
        End If
    End Sub

    Private Sub cboDiscapacitado_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboDiscapacitado.Validating
        If Length(Me.cboDiscapacitado.Text) > 0 AndAlso Not IsNumeric(Me.cboDiscapacitado.Value) Then
            e.Cancel = True
            Me.cboDiscapacitado.Value = DBNull.Value
            Me.cboDiscapacitado.Text = String.Empty
        End If
    End Sub
#End Region

    End Class
