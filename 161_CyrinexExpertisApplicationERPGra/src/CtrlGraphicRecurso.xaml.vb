' Shows a chart of resources and, when a data point is double-clicked, opens a modal resource
' detail form for that point's resource, handing it the occupancy table set through DataOcupacion.
' AccionForm is True only while that double-click handler runs, so callers can tell a dialog is
' open. On every resize, animation is removed from all chart series.
Imports Microsoft.VisualBasic
Imports System

Imports Infragistics.Windows.Chart
Imports System.Windows.Input
Imports System.Data

Partial Public Class CtrlGraphicRecurso
    Private MAccionForm As Boolean

    Public ReadOnly Property AccionForm() As Boolean
        Get
            Return MAccionForm
        End Get
    End Property

    Private MDataOcupacion As DataTable
    Public WriteOnly Property DataOcupacion() As DataTable
        Set(ByVal value As DataTable)
            MDataOcupacion = value
        End Set
    End Property


    Private Sub ChartGraphic_PreviewMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseButtonEventArgs) Handles ChartGraphic.PreviewMouseDoubleClick
        ' Raised before the hit test and lowered only after ShowDialog returns, so AccionForm
        ' stays True for the whole time the detail form is open.
        MAccionForm = True
        Dim hta As HitTestArgs = Me.ChartGraphic.HitTest(CType(e, System.Windows.Input.MouseEventArgs))

        Dim dp As DataPointSpecial
        ' TryCast gives Nothing when the double-click lands on anything that is not a
        ' DataPointSpecial, such as the background, and then no form opens.
        dp = TryCast(hta.SelectedObject, DataPointSpecial)

        If Not dp Is Nothing Then
            Using frm As New FrmDetalleRecurso
            frm.IDRecurso = dp.IDRecurso
            frm.Ocupacion = MDataOcupacion
            frm.ShowDialog()
            End Using
        End If

        ' Marking the preview event handled keeps later handlers from also acting on this
        ' double-click.
        e.Handled = True
        MAccionForm = False
    End Sub
    Private Sub ChartGraphic_SizeChanged(ByVal sender As Object, ByVal e As System.Windows.SizeChangedEventArgs) Handles ChartGraphic.SizeChanged
        ' The count check only skips the loop for an empty chart.
        If Me.ChartGraphic.Series.Count > 0 Then
            Dim serie As Series
            For Each serie In Me.ChartGraphic.Series
                serie.Animation = Nothing
            Next
        End If
    End Sub
End Class
