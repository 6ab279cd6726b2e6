' Opens the PARTMENSIN report, optionally bounded by an incident-date range from two date boxes.
' Loading the form adjusts toolbar commands and registers the report as a form action; clearing
' the filter blanks both boxes.
Option Compare Text
Option Explicit On 

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class ParteRechazos
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    Private Sub ParteRechazos_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing
        ' Text is cleared as well as Value because the report action tests Text length to decide
        ' whether a bound applies.
        Me.ClbFechaDesde.Value = Nothing
        Me.ClbFechaDesde.Text = String.Empty

        Me.ClbFechaHasta.Value = Nothing
        Me.ClbFechaHasta.Text = String.Empty
    End Sub

#Region "Acciones"

    Private Sub AccionLanzarInforme()
        Dim irpt As New Report("PARTMENSIN")
        ' Both bounds are inclusive and optional; with only Desde filled, incidents on or after
        ' that date are listed, and with neither, the report is unfiltered.
        If Length(Me.ClbFechaDesde.Text) > 0 Then
            irpt.Filter.Add("FechaIncidencia", FilterOperator.GreaterThanOrEqual, Me.ClbFechaDesde.Value, FilterType.DateTime)
        End If
        If Length(Me.ClbFechaHasta.Text) > 0 Then
            irpt.Filter.Add("FechaIncidencia", FilterOperator.LessThanOrEqual, Me.ClbFechaHasta.Value, FilterType.DateTime)
        End If
        ExpertisApp.OpenReport(irpt)
    End Sub
#End Region

#Region "Carga inicial"

    Private Sub ParteRechazos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Toolbar.Enabled = True

        Me.Toolbar.Commands(1).IsEnabled = True
        Me.Toolbar.Commands(12).IsEnabled = True 'ancla

        Me.Toolbar.Commands(13).IsVisible = False 'método facturación
        Me.Toolbar.Commands(14).IsVisible = False 'facturar

        ' Acciones
        Me.FormActions.Add( _
            "Lanzar Parte Mensual de Incidencias Proveedores", _
            AddressOf Me.AccionLanzarInforme)

    End Sub
#End Region

End Class
