' Query form that lists records filtered by operator and year. Loading sets the year box to the
' current year and adds a grid action that opens the operator form for the selected row. Clearing
' the filter resets the year again. Each query adds equality filters taken from the operator and
' year controls.
#Region " Imports "

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Constantes

#End Region

Public Class CICalendarioAno

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada
        InitializeComponent()

    End Sub


    Private Sub CICalendarioAño_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The year is set only at run time, so the designer never stores today's year.
        If Not Me.DesignMode Then
            Me.cboAnio.Value = Date.Today.Year
        End If


        Me.Grid.Actions.Add("Ver Operario", AddressOf AccionVerOperario, ExpertisApp.GetIcon("businessman.ico", Nothing))
    End Sub

    Private Sub AccionVerOperario()
        ' With no operator id in the current row, the action does nothing.
        If Length(Me.Grid.GetValue("IDOperario")) > 0 Then
            ExpertisApp.OpenForm("RHOPER", New FilterItem("IDOperario", FilterOperator.Equal, Me.Grid.GetValue("IDOperario")), Nothing, Nothing)
        End If
    End Sub


    Private Sub CICalendarioAño_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        ' Resetting the year after a clear means a year is still set for the next query.
        Me.cboAnio.Value = Date.Today.Year
    End Sub

    Private Sub CICalendarioAño_QueryExecuting(ByVal sender As System.Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' Both filters are added on every query, including when a control is empty.
        e.Filter.Add("IdOperario", FilterOperator.Equal, Me.advOperario.Value)
        e.Filter.Add("Año", FilterOperator.Equal, Me.cboAnio.Value)
    End Sub
End Class
