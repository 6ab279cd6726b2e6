' Shows grid rows filtered by worker, company and section, and opens related forms for the current
' row. On load, three grid actions are registered that open the worker record, the worker's
' calendar or the reference calendar using that row's IDs. The company and section boxes narrow
' the lookup lists of the boxes after them. A right click hides both calendar actions when the row
' has no IDCalendario, and clicking the AbrirTexto column edits the Texto field.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.Validations
Imports Cyrinex.Expertis.Engine.DAConexion
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.UI

Public Class CIGestionVacaciones
    Inherits CIMnto
    ''' <summary>
    ''' Used both to register the action and to find its command on right click, so both places
    ''' share one key; the reference calendar action repeats its caption literal in both places
    ''' instead.
    ''' </summary>
    Public Const cnABRIRCALENDARIOOP As String = "Abrir Calendario de Operario"

    Private Sub CIGestionVacaciones_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadGridActions()
    End Sub

    Private Sub LoadGridActions()
        Grid.Actions.Add("Abrir Ficha Trabajador", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AbrirFichaTrabajador), Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("businessman.ico"))
        Grid.Actions.Add(cnABRIRCALENDARIOOP, New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AbrirCalendarioOperario), Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("calendar.ico"))
        Grid.Actions.Add("Abrir Calendario de Referencia", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AbrirCalendarioReferencia), Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("calendar.ico"))
    End Sub

    Private Sub AbrirCalendarioOperario()
        Dim oParams As New Hashtable
        ' The calendar ID travels as a form parameter, while the opened form itself is filtered by
        ' IDOperario.
        oParams.Add("IDCalendario", Grid.Value("IDCalendario"))
        ExpertisApp.OpenForm("RHCALOPERARIO", New StringFilterItem("IDOperario", Grid.Value("IDOperario")), oParams)
    End Sub

    Private Sub AbrirFichaTrabajador()
        ExpertisApp.OpenForm("RHOPER", New StringFilterItem("IDOperario", Grid.Value("IDOperario")))
    End Sub

    Private Sub AbrirCalendarioReferencia()
        ExpertisApp.OpenForm("RHCALENDAREF", New FilterItem("IDCalendario", Me.Grid.Value("IDCalendario")))
    End Sub

    ''' <summary>
    ''' The texts of all three search boxes are added as equality conditions on every query.
    ''' </summary>
    Private Sub CIGestionVacaciones_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("IDOperario", FilterOperator.Equal, advIDOperario.Text)
        e.Filter.Add("IDEmpresa", FilterOperator.Equal, advIDEmpresa.Text)
        e.Filter.Add("IDSeccion", FilterOperator.Equal, advIDSeccion.Text)
    End Sub


    ''' <summary>
    ''' The section lookup is narrowed by company only when a company has been typed; an empty
    ''' company leaves the list unrestricted.
    ''' </summary>
    Private Sub advIDSeccion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDSeccion.SetPredefinedFilter
        If Length(Me.advIDEmpresa.Text) > 0 Then
            e.Filter.Add(New StringFilterItem("IDEmpresa", Me.advIDEmpresa.Text))
        End If
    End Sub

    ''' <summary>
    ''' Company and section are checked on their own, so either, both or neither may narrow the
    ''' worker lookup.
    ''' </summary>
    Private Sub advIDOperario_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDOperario.SetPredefinedFilter
        If Length(Me.advIDEmpresa.Text) > 0 Then
            e.Filter.Add(New StringFilterItem("IDEmpresa", Me.advIDEmpresa.Text))
        End If

        If Length(Me.advIDSeccion.Text) > 0 Then
            e.Filter.Add(New StringFilterItem("IDSeccion", Me.advIDSeccion.Text))
        End If
    End Sub
    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        Dim oColumn As Janus.Windows.GridEX.GridEXColumn

        With Grid
            ' Only clicks on a cell or its dropdown react; clicks elsewhere in the grid are
            ' ignored.
            If .HitTest() = Janus.Windows.GridEX.GridArea.Cell OrElse .HitTest() = Janus.Windows.GridEX.GridArea.DropDown Then
                oColumn = .ColumnFromPoint()

                If Not IsNothing(oColumn) Then
                    Select Case oColumn.Key
                        Case "AbrirTexto"
                            ' Appending String.Empty turns a null Texto into text before editing,
                            ' and the column caption is passed along with it.
                            Dim TextCell As String = General.AbrirObservaciones(Grid.Value("Texto") & String.Empty, Grid.Columns("Texto").Caption)

                            ' With Option Compare Text, an edit that only changes letter case
                            ' counts as equal and is not written back.
                            If Grid.Value("Texto") & String.Empty <> TextCell Then
                                .SetValue("Texto", TextCell)
                            End If
                    End Select
                End If
            End If

        End With
    End Sub
    Private Sub Grid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseUp
        ' Visibility is recomputed from the current row on each right click with rows present, so
        ' it follows whichever row is selected.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If Not IsNothing(Grid) AndAlso Grid.RowCount > 0 Then
                If Length(Grid.Value("IDCalendario")) > 0 Then
                    Grid.UiCommandManager1.Commands(cnABRIRCALENDARIOOP).Visible = Janus.Windows.UI.InheritableBoolean.True
                    Grid.UiCommandManager1.Commands("Abrir Calendario de Referencia").Visible = Janus.Windows.UI.InheritableBoolean.True
                Else
                    Grid.UiCommandManager1.Commands(cnABRIRCALENDARIOOP).Visible = Janus.Windows.UI.InheritableBoolean.False
                    Grid.UiCommandManager1.Commands("Abrir Calendario de Referencia").Visible = Janus.Windows.UI.InheritableBoolean.False
                End If
            End If
        End If
    End Sub
End Class
