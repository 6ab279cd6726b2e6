' Lists the precinta history with optional pattern filters from four text boxes, lets the user
' open the article behind the selected grid row, and adds two actions that work on a whole
' declaration picked by year and period in a frmFecha dialog. Both declaration actions follow the
' same path: build a stEstadoPrecintas from the dialog, ask
' BdgHistoricoPrecintas.ExistenPrecintasAñoPeriodo for one of three states, branch on that state,
' run the change task, and on success call Execute so the grid shows the new data. Option Compare
' Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine.UI

Public Class BdgCIHistoricoPrecintas

#Region " Declaraciones "

    ''' <summary>
    ''' Form key used by AccionAbrirArticulo to check, close and open the article form, so all three
    ''' calls refer to the same form.
    ''' </summary>
    Const CN_Art As String = "MARTICULO"

#End Region 'Declaraciones

#Region "Init"

    Private Sub BdgCIHistoricoPrecintas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadToolbarActions()
    End Sub

    ''' <summary>
    ''' Each box adds a LikeFilterItem only when it holds text, so empty boxes set no condition;
    ''' with all four empty the query has none of these filters. The year box txtEjercicio filters
    ''' the Año column.
    ''' </summary>
    Private Sub BdgCIHistoricoPrecintas_QueryExecuting(ByVal sender As System.Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        If Length(txtLote.Text) > 0 Then
            e.Filter.Add(New Engine.LikeFilterItem("Lote", txtLote.Text))
        End If

        If Length(txtSerie.Text) > 0 Then
            e.Filter.Add(New Engine.LikeFilterItem("SeriePrecinta", txtSerie.Text))
        End If

        If Length(txtEjercicio.Text) > 0 Then
            e.Filter.Add(New Engine.LikeFilterItem("Año", txtEjercicio.Text))
        End If

        If Length(txtPeriodo.Text) > 0 Then
            e.Filter.Add(New Engine.LikeFilterItem("Periodo", txtPeriodo.Text))
        End If
    End Sub

    ''' <summary>
    ''' The grid action works on the current grid row, while the two form actions ignore the
    ''' selection and ask for year and period in their own dialog.
    ''' </summary>
    Private Sub LoadToolbarActions()
        Grid.Actions.Add("Abrir artículo", AddressOf Me.AccionAbrirArticulo, ExpertisApp.GetIcon("xArticulos.ico"))

        FormActions.Add("Marcar/desmarcar Declaración como presentada", AddressOf Me.ExecuteMarcarDeclaracionPresentada, ExpertisApp.GetIcon("element_preferences.ico"))
        FormActions.Add("Eliminar Declaración", AddressOf Me.ExecuteBorrarHistorico, ExpertisApp.GetIcon("element_preferences.ico"))

    End Sub

    Private Sub AccionAbrirArticulo()
        ' Returns without doing anything when no row is selected or the row has no IDArticulo.
        If Length(Grid.GetValue("IDArticulo")) = 0 Then
            Return
        End If
        ' An already open article form is closed first so that OpenForm opens it again with this
        ' row's IDArticulo filter.
        If ExpertisApp.IsFormOpen(CN_Art) Then
            ExpertisApp.CloseForm(CN_Art)
        End If
        ExpertisApp.OpenForm(CN_Art, New StringFilterItem("IDArticulo", FilterOperator.Equal, Grid.GetValue("IDArticulo")))
    End Sub

    ''' <summary>
    ''' Deletion goes ahead only when records exist for the year and period and the declaration is
    ''' not yet presented; the other two states show a message and stop. If the dialog is not
    ''' confirmed with OK, nothing happens.
    ''' </summary>
    Private Sub ExecuteBorrarHistorico()
        Dim mdl As New frmFecha
        If mdl.ShowDialog = DialogResult.OK Then
            Dim x As New BdgHistoricoPrecintas.stEstadoPrecintas(mdl.Año, mdl.Periodo, True)
            ' The same struct x goes to the existence check and to the delete task, so both act on
            ' the same year and period.
            Dim eres As BdgHistoricoPrecintasEnum = ExpertisApp.ExecuteTask(Of BdgHistoricoPrecintas.stEstadoPrecintas, BdgHistoricoPrecintasEnum)(New Task(Of BdgHistoricoPrecintas.stEstadoPrecintas, BdgHistoricoPrecintasEnum)(AddressOf BdgHistoricoPrecintas.ExistenPrecintasAñoPeriodo), x)
            Select Case eres
                Case BdgHistoricoPrecintasEnum.EstadoPrecintasPresentadas
                    ExpertisApp.GenerateMessage("La declaración ha sido presentada y no se puede eliminar.", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Question)
                    Exit Sub
                Case BdgHistoricoPrecintasEnum.NoEstadoPrecintas
                    ExpertisApp.GenerateMessage("No existen registros para el año y periodo indicados.", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Question)
                    Exit Sub
                Case BdgHistoricoPrecintasEnum.EstadoPrecintasNoPresentadas
                    Dim res As Boolean = ExpertisApp.ExecuteTask(Of BdgHistoricoPrecintas.stEstadoPrecintas, Boolean)(New Task(Of BdgHistoricoPrecintas.stEstadoPrecintas, Boolean)(AddressOf BdgHistoricoPrecintas.BorrarEstadoPrecintas), x)
                    If Not res Then
                        ExpertisApp.GenerateMessage("Se ha producido un error en el borrado.", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                        Exit Sub
                    Else
                        ExpertisApp.GenerateMessage("Histórico borrado correctamente.", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                        ' Re-runs the form query so the deleted rows leave the grid.
                        Me.Execute()
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Works as a toggle driven by the presentation date entered in the dialog. For example, a
    ''' presented declaration with no date given is unmarked, while one with a date is rejected as
    ''' already presented. A non-presented declaration with a date is marked, while one with no date
    ''' is rejected. Both the mark and unmark branches call MarcarDeclaracionPresentada with x.
    ''' </summary>
    Private Sub ExecuteMarcarDeclaracionPresentada()
        Dim mdl As New frmFecha
        ' Presentar is set before ShowDialog, so the dialog is shown in its presenting mode and
        ' FechaPresentacion is read from it afterwards.
        mdl.Presentar = True
        If mdl.ShowDialog = DialogResult.OK Then
            Dim x As New BdgHistoricoPrecintas.stEstadoPrecintas(mdl.Año, mdl.Periodo, True)
            ' The date is copied into x before the check, so the struct later passed to
            ' MarcarDeclaracionPresentada carries the date, or Nothing when none was given.
            x.FechaPresentacion = mdl.FechaPresentacion

            Dim eres As BdgHistoricoPrecintasEnum = ExpertisApp.ExecuteTask(Of BdgHistoricoPrecintas.stEstadoPrecintas, BdgHistoricoPrecintasEnum)(New Task(Of BdgHistoricoPrecintas.stEstadoPrecintas, BdgHistoricoPrecintasEnum)(AddressOf BdgHistoricoPrecintas.ExistenPrecintasAñoPeriodo), x)
            Select Case eres
                Case BdgHistoricoPrecintasEnum.EstadoPrecintasPresentadas
                    If Not mdl.FechaPresentacion Is Nothing Then
                        ExpertisApp.GenerateMessage("La declaración ya ha sido presentada.", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Question)
                        Exit Sub
                    Else
                        Dim res As Boolean = ExpertisApp.ExecuteTask(Of BdgHistoricoPrecintas.stEstadoPrecintas, Boolean)(New Task(Of BdgHistoricoPrecintas.stEstadoPrecintas, Boolean)(AddressOf BdgHistoricoPrecintas.MarcarDeclaracionPresentada), x)
                        If Not res Then
                            ExpertisApp.GenerateMessage("Se ha producido un error en el marcado de la declaración.", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                            Exit Sub
                        Else
                            ExpertisApp.GenerateMessage("Declaración desmarcada como presentada correctamente.", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                            ' Reached only from the presented state with no date, so the success
                            ' message reports unmarking.
                            Me.Execute()
                        End If
                    End If
                Case BdgHistoricoPrecintasEnum.NoEstadoPrecintas
                    ExpertisApp.GenerateMessage("No existen registros para el año y periodo indicados.", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Question)
                    Exit Sub
                Case BdgHistoricoPrecintasEnum.EstadoPrecintasNoPresentadas
                    If mdl.FechaPresentacion Is Nothing Then
                        ExpertisApp.GenerateMessage("La declaración todavía no ha sido presentada.", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Question)
                        Exit Sub
                    Else
                        Dim res As Boolean = ExpertisApp.ExecuteTask(Of BdgHistoricoPrecintas.stEstadoPrecintas, Boolean)(New Task(Of BdgHistoricoPrecintas.stEstadoPrecintas, Boolean)(AddressOf BdgHistoricoPrecintas.MarcarDeclaracionPresentada), x)
                        If Not res Then
                            ExpertisApp.GenerateMessage("Se ha producido un error en el marcado de la declaración.", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                            Exit Sub
                        Else
                            ExpertisApp.GenerateMessage("Declaración marcada como presentada correctamente.", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                            ' Reached only from the non-presented state with a date, so the
                            ' success message reports marking, and Execute refreshes the grid.
                            Me.Execute()
                        End If
                    End If
            End Select
        End If

    End Sub

#End Region

End Class
