' Hosts the Infragistics chart in a WPF user control and redraws it whenever its size changes.
#Region " Imports "

Imports System.Windows.Controls
Imports System.Windows.Markup
Imports System.Windows
Imports Infragistics.Windows.Chart

#End Region

#Region " Declaraciones "

Partial Public Class CtrlGraphic
    Inherits UserControl

    Public Sub New()

        ' Llamada requerida por el diseñador.
        Me.InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

#Region " Métodos Privados "


    Private Sub ChartGraphic_SizeChanged(ByVal sender As Object, ByVal e As System.Windows.SizeChangedEventArgs) Handles ChartGraphic.SizeChanged

        If ChartGraphic.Series.Count > 0 Then

            ' Each series loses its Animation setting on the first resize and keeps it off
            ' afterwards, since nothing here restores it.
            For Each serie As Series In ChartGraphic.Series
                serie.Animation = Nothing
            Next

        End If

        ' Reloads the data, redraws, then forces layout, in that order.
        ChartGraphic.DataSourceRefresh()
        ChartGraphic.Refresh()
        ChartGraphic.UpdateLayout()

    End Sub

#End Region

End Class

#End Region
