' Feeds the report's EXPFACT alias with only the grid's checked records, leaving every other
' report alias unchanged.
Option Compare Text

Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI

Public Class CIExpedientesCompra

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub CIExpedientesCompra_SetReportDataSource(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDataSourceEventArgs) Handles MyBase.SetReportDataSource

        ' Option Compare Text makes this alias comparison case-insensitive, so "expfact" also
        ' matches.
        If e.Alias = "EXPFACT" Then
            e.DataSource = Me.Grid.CheckedRecords

        End If
    End Sub
End Class
