' Shows a Reporting report in the embedded chart preview control. The caller must set ChartReport
' before Load, because the preview is generated only there and only when a report was given. Each
' activation re-enables the maximize box.
Option Explicit On
Imports Cyrinex.Expertis.Engine.UI

Public Class FrmPreviewReportChart
    Dim MReport As Infragistics.Windows.Reporting.Report

    Public WriteOnly Property ChartReport() As Infragistics.Windows.Reporting.Report
        Set(ByVal value As Infragistics.Windows.Reporting.Report)
            MReport = value
        End Set
    End Property

    Private Sub FrmPreviewReportChart_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.MaximizeBox = True
    End Sub

    Private Sub FrmPreviewReportChart_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If MReport IsNot Nothing Then
            ' Without a report, Load leaves the preview empty.
            CtrlPreviewChart1.PreviewChart.GeneratePreview(MReport, False, False)
        End If
    End Sub

End Class
