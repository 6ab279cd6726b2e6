' Handles mouse actions on the WPF chart in this control. A right-click on a data point shows a
' message with the point's value and label. A double-click on a data point opens a modal employee
' list, filtered by the point's label read as an age. Both handlers act only while an open Windows
' Forms form has the age-curve chart caption, compared case-insensitively because of Option
' Compare Text. Resizing clears every series' animation.
Option Compare Text

Imports System.Windows.Media.Animation
Imports System.Windows.Media.Media3D
Imports System.Drawing.Image
Imports Cyrinex.Expertis.Engine.UI

Public Class CtrlGraphicRH
    Private Sub ChartGraphic_MouseRightButtonUp(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs) Handles ChartGraphic.MouseRightButtonUp
        '' Variables
        Dim Form As System.Windows.Forms.Form
        Dim point As Infragistics.Windows.Chart.DataPoint
        Dim args As Infragistics.Windows.Chart.HitTestArgs

        '' Recorremos todos los forms para localizar el gráfico de curva de edad
        For Each Form In System.Windows.Forms.Application.OpenForms
            ' The caption only gates the behaviour: the hit test runs on this control's chart, not
            ' on the matched form, and runs once at most per event.
            If Form.Text = "Gráfico de Curva de Edad" Then
                args = Me.ChartGraphic.HitTest(e) 'call hit test method prperty
                point = TryCast(args.SelectedObject, Infragistics.Windows.Chart.DataPoint)
                If point IsNot Nothing Then
                    ' The point's Value and Label go in as extra arguments for the message text.
                    ExpertisApp.GenerateMessage("|: Operario/s en la Edad: |", MessageBoxButtons.OK, MessageBoxIcon.Information, point.Value, point.Label)
                End If
                ' Handled is set even when no data point was hit, so the right-click stops here
                ' whenever the age-curve form is open.
                e.Handled = True
                Exit Sub
            End If
        Next
    End Sub

    Private Sub ChartGraphic_PreviewMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs) Handles ChartGraphic.PreviewMouseDoubleClick
        '' Variables 
        Dim Form As System.Windows.Forms.Form
        Dim point As Infragistics.Windows.Chart.DataPoint
        Dim args As Infragistics.Windows.Chart.HitTestArgs
        Dim FormToShow As FrmListadoOperarios

        '' Recorremos todos los forms para localizar el gráfico de curva de edad
        For Each Form In System.Windows.Forms.Application.OpenForms
            If Form.Text = "Gráfico de Curva de Edad" Then
                args = Me.ChartGraphic.HitTest(e) 'call hit test method prperty
                point = TryCast(args.SelectedObject, Infragistics.Windows.Chart.DataPoint)
                If point IsNot Nothing Then
                    FormToShow = New FrmListadoOperarios
                    ' The label must convert to an Integer, e.g. a label "35" gives RangoEdad 35;
                    ' otherwise the conversion throws.
                    FormToShow.RangoEdad = CType(point.Label, Integer)
                    FormToShow.ShowDialog()
                    ' A form shown with ShowDialog is not disposed when it closes, so it is
                    ' disposed here after the dialog returns.
                    FormToShow.Dispose()
                End If
                e.Handled = True
                Exit Sub
            End If
        Next
    End Sub

    Private Sub ChartGraphic_SizeChanged(ByVal sender As Object, ByVal e As System.Windows.SizeChangedEventArgs) Handles ChartGraphic.SizeChanged
        '' Quitamos la animación del Gráfico
        If Me.ChartGraphic.Series.Count > 0 Then
            Dim ser As Infragistics.Windows.Chart.Series
            For Each ser In ChartGraphic.Series
                ' Each series is left with no Animation, so redraws after this resize run without
                ' it.
                ser.Animation = Nothing
            Next
        End If
    End Sub
End Class
