' Hosts CtrlGraficoRecurso1 and passes the date and data table straight through to it. The form
' closes itself whenever it is deactivated, unless the control reports AccionForm as True.
Imports System.Data

Public Class FrmGraficoRecurso

    Public WriteOnly Property Fecha() As Date
        Set(ByVal Value As Date)
            Me.CtrlGraficoRecurso1.Fecha = Value
        End Set
    End Property

    Public WriteOnly Property DataGrphic() As DataTable
        Set(ByVal Value As DataTable)
            Me.CtrlGraficoRecurso1.DataGraphic = Value
        End Set
    End Property

    Private Sub FrmGraficoRecurso_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        ' While AccionForm is True, deactivation is ignored and the form stays open.
        If Not Me.CtrlGraficoRecurso1.AccionForm Then
            Me.Close()
        End If
    End Sub
End Class
