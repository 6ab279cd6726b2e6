' Filters a per-day calendar query by operario and an inclusive date range, defaulting the range
' to the last month up to today on load and after clearing. A query without both dates is refused
' with a warning. A grid action opens the RHOPER form for the selected row's operario.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class CICalendarioDia

#Region "Inicialización del formulario"

    Private Sub CICalendarioDia_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        If Length(Me.clbFechaDesde.Value) > 0 And Length(Me.clbFechaHasta.Value) > 0 Then
            e.Filter.Add("IdOperario", FilterOperator.Equal, Me.advOperario.Value)
            e.Filter.Add("Fecha", FilterOperator.GreaterThanOrEqual, Me.clbFechaDesde.Value)
            e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, Me.clbFechaHasta.Value)
        Else
            ExpertisApp.GenerateMessage("Es obligatorio introducir las fechas del filtrado.", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Cancelling stops the query, so the grid is never loaded without a date range.
            e.Cancel = True
        End If
    End Sub

    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)
        ' Runs after the base clear so the default range is restored rather than wiped.
        InitFilterCriteria()
    End Sub
    Private Sub clbFechaDesde_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles clbFechaDesde.Validating
        If Not IsDBNull(Me.clbFechaDesde.Value) And Not IsDBNull(Me.clbFechaHasta.Value) Then
            ' Only the start date is checked: a start later than the end pulls the end up to match
            ' it.
            If Me.clbFechaDesde.Value > Me.clbFechaHasta.Value Then
                Me.clbFechaHasta.Value = Me.clbFechaDesde.Value
            End If
        End If
    End Sub

#End Region

    Private Sub CICalendarioDia_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If Me.DesignMode = False Then
            InitFilterCriteria()
        End If
        ' Registered even in design mode, unlike the default dates.
        Me.Grid.Actions.Add("Ver Operario", AddressOf AccionVerOperario, ExpertisApp.GetIcon("businessman.ico", Nothing))
    End Sub

#Region "Acciones"

    Private Sub AccionVerOperario()
        If Length(Me.Grid.GetValue("IDOperario")) > 0 Then
            ExpertisApp.OpenForm("RHOPER", New FilterItem("IDOperario", FilterOperator.Equal, Me.Grid.GetValue("IDOperario")), Nothing, Nothing)
        End If
    End Sub
#End Region

#Region "Métodos de ayuda"
    Private Sub InitFilterCriteria()
        ' Start defaults to the same day one month back from today.
        Me.clbFechaDesde.Value = DateAdd(DateInterval.Month, -1, DateTime.Today)
        Me.clbFechaHasta.Value = DateTime.Today
    End Sub
#End Region

End Class
