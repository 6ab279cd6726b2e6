' Lists workers whose probation period ends inside a date window, optionally limited to one
' company. On load the window and heading text get their defaults, and a grid action for opening
' the selected worker's record is registered. Each query adds the company and both date bounds to
' the filter. Clearing the filter restores the default window. Right-clicking the grid shows or
' hides the open-worker command depending on the current row. Printing is cancelled when the grid
' holds no rows. With Option Compare Text, string comparisons such as the report alias match
' ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class CIFinalizacionPeriodoPrueba

    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Private Sub CIFinalizacionPeriodoPrueba_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            ' Fills the date bounds and heading before the grid action is added.
            Me.InitFilterCriteria()
            Me.LoadGridActions()
        End If
    End Sub

    Private Sub InitFilterCriteria()
        Me.cbxInicio.Value = Date.Today
        ' The window runs from the start of today to 15 days ahead. Opened on day N, it lists probation periods
        ' ending between day N and day N+15.
        Me.cbxFin.Value = Date.Now.AddDays(15)
        ' The heading is built from the bound values as they are now, so later edits to the dates
        ' do not update it.
        Me.txtTexto.Text = ExpertisApp.Traslate("FINALIZACION DEL PERIODO DE PRUEBA ENTRE " + Me.cbxInicio.Value + "  Y  " + Me.cbxFin.Value)
    End Sub

    Private Sub LoadGridActions()
        Dim oMIAte As Expertis.Engine.UI.Action
        'Action
        Grid.Actions.Add("Abrir Ficha Trabajador", New Expertis.Engine.UI.ActionProcedure(AddressOf AbrirTrabajador), ExpertisApp.GetIcon("businessman.ico", Nothing))
    End Sub

    Private Sub AbrirTrabajador()
        ' Opens the worker form filtered to the IDOperario of the grid's current row.
        ExpertisApp.OpenForm("RHOPER", New Expertis.Engine.StringFilterItem("IDOperario", Me.Grid.Value("IDOperario")), Nothing, Nothing)
    End Sub

    Private Sub CIFinalizacionPeriodoPrueba_QueryExecuting(ByVal sender As Object, ByRef e As Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' Filtro por Empresa        
        If Length(Me.AdvIDEmpresa.Text) > 0 Then
            ' The company filter is added only when a company is entered; otherwise every company
            ' is included.
            e.Filter.Add("IdEmpresa", FilterOperator.Equal, Me.AdvIDEmpresa.Text, FilterType.String)
        End If

        ' Filtro FechaFinPerPrueba.
        e.Filter.Add("FechaFinPPrueba", FilterOperator.GreaterThanOrEqual, Me.cbxInicio.Value, FilterType.DateTime)
        ' Both bounds are inclusive, and the upper one keeps the current time of day.
        e.Filter.Add("FechaFinPPrueba", FilterOperator.LessThanOrEqual, Me.cbxFin.Value, FilterType.DateTime)
    End Sub

    Private Sub CIFinalizacionPeriodoPrueba_FilterCleared(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.FilterCleared
        ' Restores the default window, so queries still get both date bounds after a clear.
        Me.InitFilterCriteria()
    End Sub

    Private Sub Grid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' On an empty grid the command keeps whatever visibility it had before.
            If Not IsNothing(Grid) AndAlso (Me.Grid.RowCount > 0) Then
                If Length(Me.Grid.Value("IDOperario")) > 0 Then
                    Me.Grid.UiCommandManager1.Commands("Abrir Ficha Trabajador").Visible = Janus.Windows.UI.InheritableBoolean.True
                Else
                    Me.Grid.UiCommandManager1.Commands("Abrir Ficha Trabajador").Visible = Janus.Windows.UI.InheritableBoolean.False
                End If
            End If
        End If
    End Sub
    Private Sub CIFinalizacionPeriodoPrueba_SetReportDesignObjects(ByVal sender As Object, ByVal e As Expertis.Engine.UI.ReportDesignObjectsEventArgs) Handles MyBase.SetReportDesignObjects
        Select Case e.Alias
            Case "RHFINPERPRUEBA"
                ' With zero data rows the print is cancelled and the user is told why.
                If Me.Grid.DataRowCount < 1 Then
                    ExpertisApp.GenerateMessage("Imposible imprimir, no hay datos en pantalla.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    e.Cancel = True
                End If
        End Select
    End Sub
End Class
