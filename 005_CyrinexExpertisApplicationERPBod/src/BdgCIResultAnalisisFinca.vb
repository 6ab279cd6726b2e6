' Lists farm analysis results filtered by date range, analysis, variable, a numeric value range
' and farm and location fields, and adds a grid action that opens a farm analysis form for the
' selected row. The QueryExecuting handler rebuilds the filter from the controls on every query.
' The numeric bounds are set to 0 on load and after the filter is cleared, and a zero bound adds
' no condition, so 0 means "no limit". Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI.CommonClasses
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine


Public Class BdgCIResultAnalisisFinca
    Inherits CIMnto

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' These DBNull values are replaced by 0 when the form loads.
        Me.NTxtValorDesde.Value = DBNull.Value
        Me.NTxtValorHasta.Value = DBNull.Value
    End Sub

#Region "Eventos Windows Form"


    Private Sub BdgCIResultAnalisisFinca_Load(ByVal sender As Object, _
                             ByVal e As System.EventArgs) Handles MyBase.Load
        ' The grid action runs for the selected row, using its CFinca and fecha columns.
        Me.Grid.Actions.Add("Ver Análisis Finca", AddressOf accionAbrirAnalisisFincas)
        Me.NTxtValorDesde.Value = 0
        Me.NTxtValorHasta.Value = 0
    End Sub

    Private Sub accionAbrirAnalisisFincas()

        ' The action needs both the farm code and the date, and does nothing if either is null in
        ' the selected row.
        If Not IsDBNull(Me.Grid.GetValue("CFinca")) And Not IsDBNull(Me.Grid.GetValue("fecha")) Then
            Dim varParams As New Hashtable
            varParams.Add("CFinca", Me.Grid.GetValue("CFinca"))

            ' The target form receives the row date as separate integer anyo, mes and dia
            ' parameters, not as a DateTime.
            Dim d As DateTime = CDate(Me.Grid.GetValue("fecha"))

            Dim año, mes, dia As Integer
            año = d.Year
            mes = d.Month
            dia = d.Day

            varParams.Add("anyo", año)
            varParams.Add("mes", mes)
            varParams.Add("dia", dia)

            Dim sNombreFormulario As String = "BDGANFIN"

            ' An open instance is closed first, so the form reopens with this row's parameters.
            If ExpertisApp.IsFormOpen(sNombreFormulario) Then
                ExpertisApp.CloseForm(sNombreFormulario)
            End If
            ExpertisApp.OpenForm(sNombreFormulario, Nothing, varParams, Nothing)
        End If
    End Sub


#End Region


    Private Sub BdgCIResultAnalisis_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("Fecha", FilterOperator.MoreThanOrEqual, Me.dttFechaDesde.Text, FilterType.DateTime)
        e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, Me.dttFechaHasta.Text, FilterType.DateTime)
        e.Filter.Add("IdAnalisis", FilterOperator.Equal, Me.AdvIdAnalisis.Text, FilterType.String)
        e.Filter.Add("IdVariable", FilterOperator.Equal, Me.AdvIdVariable.Text, FilterType.String)
        ' Nz turns DBNull into 0, so an empty bound and a bound of exactly 0 both leave
        ' ValorNumerico unfiltered on that side.
        If [Global].Nz(Me.NTxtValorDesde.Value, 0) <> 0 Then
            e.Filter.Add("ValorNumerico", FilterOperator.MoreThanOrEqual, Me.NTxtValorDesde.Value, FilterType.Numeric)
        End If
        If [Global].Nz(Me.NTxtValorHasta.Value, 0) <> 0 Then
            e.Filter.Add("ValorNumerico", FilterOperator.LessThanOrEqual, Me.NTxtValorHasta.Value, FilterType.Numeric)
        End If

        e.Filter.Add("CFinca", FilterOperator.Equal, Me.advIDFinca.Text, FilterType.String)
        e.Filter.Add("nfincaAnalisis", FilterOperator.Equal, Me.advNFincaAnalisis.Text, FilterType.String)
        e.Filter.Add("IDMunicipio", FilterOperator.Equal, Me.advIDMunicipio.Text, FilterType.String)
        e.Filter.Add("IDpropietario", FilterOperator.Equal, Me.advIDpropietario.Text, FilterType.String)
        e.Filter.Add("CExplotacion", FilterOperator.Equal, Me.advIDFincaPadre.Text, FilterType.String)
        e.Filter.Add("IDZonaFinca", FilterOperator.Equal, Me.advZonaFinca.Text, FilterType.String)
        e.Filter.Add("IDExplotacionFinca", FilterOperator.Equal, Me.advExplotacionFinca.Text, FilterType.String)
    End Sub

    Private Sub BdgCIResultAnalisis_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing
        ' The date pickers are emptied as part of clearing the filter.
        Me.dttFechaDesde.TextBox.Clear()
        Me.dttFechaHasta.TextBox.Clear()
    End Sub

    ''' <summary>
    ''' The value bounds go back to 0, matching the load state, so the range filters stay off until
    ''' the user enters a nonzero value.
    ''' </summary>
    Protected Overrides Sub OnFilterCleared(ByVal e As System.EventArgs)
        Me.NTxtValorDesde.Value = 0
        Me.NTxtValorHasta.Value = 0
    End Sub

End Class
