' Runs a looping presentation of configured actions (images, videos, Flash pages in a web form,
' PowerPoint files and tasks), each shown in its own form, and lets the user switch actions on or
' off and edit the list. On load the form joins or opens an Expertis session, binds the action
' types to the grid and, when any actions are loaded, starts the cycle at index 0. Each action
' form's Disposed event runs CerrarControl, which advances MActionNumber, wrapping to 0, and calls
' ExecActions again, so forms closing is what drives the loop. A stop sets MBlnParar before
' closing the current form, so the next Disposed ends the loop instead of advancing. A timer shows
' MReset only while the cursor is over it, and Option Compare Text makes the checks on button text
' and form names case-insensitive.
Option Compare Text

Public Class FrmMain

#Region "Variables"

    ''' <summary>
    ''' Loaded actions, one per grid row; SaveActions and the wrap checks in ExecActions and
    ''' CerrarControl rely on array index N matching grid row N.
    ''' </summary>
    Dim MStActions() As StActions
    ''' <summary>
    ''' Index of the action now running; ResetActions sets it to -1 so that the next advance lands
    ''' on 0.
    ''' </summary>
    Dim MActionNumber As Integer
    ''' <summary>
    ''' One-shot stop flag: set before a stop closes the current action form, it is read and cleared
    ''' by the CerrarControl that the close triggers.
    ''' </summary>
    Dim MBlnParar As Boolean = False
    ''' <summary>
    ''' Created once with the form and reused; it is shown and hidden as runs start and stop, and
    ''' made visible only when the cursor hovers over it.
    ''' </summary>
    Dim MReset As New FrmResetClose
    ' Whether the program opened its own session (started on its own, not from the Shell).
    Dim MSesionPropia As Boolean

#End Region

#Region "Métodos generales"

    Private Function LoadStart() As Boolean

        ' Opened from the Shell, the program works in the Shell's session; on its own it opens one.
        If Expertis.Engine.UI.ExpertisApp.Token IsNot Nothing Then Return True
        ' Open's result is stored so that FrmMain_Disposed closes only a session this program
        ' opened itself.
        MSesionPropia = Expertis.Engine.UI.ExpertisApp.Open(True, Expertis.Engine.SessionInfo.All, True, True)
        Return MSesionPropia

    End Function

    Private Sub LoadFormats()

        Dim FntActionsButtons As New Font("Verdana", 14)

        BtnEditActions.Font = FntActionsButtons
        BtnExecActions.Font = FntActionsButtons

    End Sub

    Private Sub LoadActionTypes()

        ' The table feeds the Recurso column's drop-down, so the grid can show each action's type
        ' from the value in that column.
        Dim DtActionTypes As DataTable = General.GetActionTypesDatatable

        DirectCast(Me.GrdActions.Columns("Recurso").DropDown, Janus.Windows.GridEX.GridEXDropDown).SetDataBinding(DtActionTypes, Nothing)

    End Sub

    Private Sub LoadCheckActions()

        ' If the options check fails, the form closes without loading anything.
        If General.CheckXmlOptions Then

            MStActions = General.LoadActions

            ' The data source is cleared before being set again, so the grid rebinds to the new
            ' table.
            GrdActions.DataSource = Nothing
            GrdActions.DataSource = General.LoadDtActions(MStActions)

            If GrdActions.RecordCount > 0 Then

                BtnExecActions.Text = "DETENER ACCIONES"

                TimerCheckCenter.Enabled = True

                ' Show followed by Visible = False creates the reset form but keeps it hidden;
                ' TimerCheckCenter later reveals it on hover.
                MReset.Show()
                MReset.Visible = False

                ' The run starts on its own at load whenever the list has rows, with no
                ' confirmation prompt.
                ExecActions(0)

            End If

        Else

            Me.Close()

        End If

    End Sub

    Private Sub ExecActions(ByVal IntAction As Integer)

        ' Counts active actions first; with none active, the skip branch below would recurse
        ' forever, so that case is handled by the final Else instead.
        Dim IntStAction As Integer = MStActions.Count(Function(StActiv As StActions) StActiv.Activated)

        If IntStAction > 0 Then

            Dim StAction As StActions = MStActions(IntAction)

            ' Keeps the grid's current row on the action being run.
            GrdActions.Row = IntAction

            If StAction.Activated Then

                Select Case StAction.Type

                    Case General.ActionType.Image

                        Dim FrmImageAction As New FrmImage

                        FrmImageAction.Time = StAction.Secs
                        FrmImageAction.ImagePath = StAction.Path

                        FrmImageAction.ImageMode = StAction.ImgSrcMode

                        ' Every action form gets this handler; disposing of the form is the only
                        ' thing that moves the loop on to the next action.
                        AddHandler FrmImageAction.Disposed, AddressOf CerrarControl

                        FrmImageAction.Show()

                    Case General.ActionType.Video

                        Dim FrmMovieAction As New FrmMovie

                        FrmMovieAction.MoviePath = StAction.Path

                        AddHandler FrmMovieAction.Disposed, AddressOf CerrarControl

                        FrmMovieAction.Show()

                    Case General.ActionType.Flash

                        Dim FrmWebAction As New FrmWeb

                        FrmWebAction.Time = StAction.Secs
                        FrmWebAction.FlashPath = StAction.Path

                        AddHandler FrmWebAction.Disposed, AddressOf CerrarControl

                        FrmWebAction.Show()

                    Case General.ActionType.PowerPoint

                        Dim FrmPptAction As New FrmPpt

                        FrmPptAction.Time = StAction.Secs
                        FrmPptAction.PPTPath = StAction.Path

                        AddHandler FrmPptAction.Disposed, AddressOf CerrarControl

                        FrmPptAction.Show()

                    Case General.ActionType.Task

                        Dim FrmQueryAction As New FrmTask

                        FrmQueryAction.ModoVistaPrevia = False
                        FrmQueryAction.InfoActions = StAction
                        FrmQueryAction.Time = StAction.Secs

                        AddHandler FrmQueryAction.Disposed, AddressOf CerrarControl

                        FrmQueryAction.Show()

                End Select

            Else

                ' An inactive action is skipped at once by moving to the next index. For example,
                ' with three rows where only row 2 is active, a start at 0 goes 0, then 1, then 2,
                ' and runs row 2.
                MActionNumber = MActionNumber + 1

                If MActionNumber >= GrdActions.RecordCount Then

                    MActionNumber = 0

                End If

                ExecActions(MActionNumber)

            End If

        Else

            ' No active action: warn the user and put every piece of run state back to idle, as
            ' StopActions does.
            Expertis.Engine.UI.ExpertisApp.GenerateMessage("Revise el listado de acciones, no hay ninguna activa para ejecutar", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            BtnExecActions.Text = "EJECUTAR ACCIONES"

            TimerCheckCenter.Enabled = False

            MReset.Hide()

            MActionNumber = 0

            GrdActions.Row = 0

            MBlnParar = False

        End If

    End Sub

    ''' <summary>
    ''' Handles Disposed for each action form. For example, with 3 rows and MActionNumber at 2, it
    ''' becomes 3, which is not below RecordCount, so it wraps to 0 and the first action runs again.
    ''' </summary>
    Private Sub CerrarControl(ByVal sender As Object, ByVal e As System.EventArgs)

        If Not MBlnParar Then

            MActionNumber = MActionNumber + 1

            If MActionNumber >= GrdActions.RecordCount Then

                MActionNumber = 0

            End If

            ExecActions(MActionNumber)

        Else

            ' A stop closed this form, so the loop ends here and the flag is cleared for the next
            ' run.
            MBlnParar = False

        End If

    End Sub

    Private Sub EditActions()

        ' Unsaved Activated edits are either saved or discarded before the editor opens, so the
        ' grid and MStActions agree when the list is handed over.
        If CheckPendingChanges() Then

            If Expertis.Engine.UI.ExpertisApp.GenerateMessage("Existen cambios pendientes, ¿desea grabar los cambios?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                SaveActions()

            Else

                CancelPendingChanges()

            End If

        End If

        Dim FrmEditActions As New FrmActions

        FrmActions.Actions = MStActions

        ' Only an OK result replaces MStActions and rebinds the grid; any other result leaves both
        ' as they were.
        If FrmActions.ShowDialog = Windows.Forms.DialogResult.OK Then

            MStActions = FrmActions.Actions

            GrdActions.DataSource = Nothing
            GrdActions.DataSource = General.LoadDtActions(MStActions)

        End If

    End Sub

    Private Function CheckPendingChanges() As Boolean

        If GrdActions.DataSource IsNot Nothing Then

            ' GetChanges returns Nothing when no row is modified, hence the Nothing check; rows
            ' that were added or deleted do not count here.
            Dim DtChanges As DataTable = CType(GrdActions.DataSource, DataTable).GetChanges(DataRowState.Modified)

            If DtChanges IsNot Nothing AndAlso DtChanges.Rows.Count > 0 Then

                Return True

            Else

                Return False

            End If

        Else

            Return False

        End If

    End Function

    Private Sub CancelPendingChanges()

        Dim DtChanges As DataTable = CType(GrdActions.DataSource, DataTable)

        ' RejectChanges puts every row back to its last accepted values, undoing the edits to
        ' Activated.
        DtChanges.RejectChanges()

        GrdActions.DataSource = DtChanges

        ' Hides the accept and cancel panel that GrdActions_CellValueChanged showed when the edit
        ' began.
        PnlButtons.Visible = False

    End Sub

    Private Sub SaveActions()

        Dim DtActions As DataTable = CType(GrdActions.DataSource, DataTable)

        For IntAction As Integer = 0 To DtActions.Rows.Count - 1

            If DtActions.Rows(IntAction).RowState = DataRowState.Modified Then

                ' Only the Activated column is copied back, by row index, into the matching
                ' action.
                MStActions(IntAction).Activated = CBool(DtActions.Rows(IntAction)("Activated"))

            End If

        Next

        General.SaveActions(MStActions)

        ' AcceptChanges after persisting clears the Modified states, so CheckPendingChanges then
        ' returns False.
        DtActions.AcceptChanges()

        GrdActions.DataSource = DtActions

        PnlButtons.Visible = False

    End Sub

    Public Sub ResetActions()

        ' Keeps the current index before overwriting it, so the form that is running can still be
        ' found.
        Dim IntAction As Integer = MActionNumber
        Dim StAction As StActions

        ' With MBlnParar still False, closing the form below fires CerrarControl, which moves -1
        ' to 0 and restarts the loop at the first action.
        MActionNumber = -1

        StAction = MStActions(IntAction)

        Select Case StAction.Type

            Case General.ActionType.Image

                ' Looks for the open form by both type and Name; leaving the loop right after
                ' Close avoids enumerating OpenForms any further once the closed form has left it.
                For Each FrmOpen As Form In Application.OpenForms

                    If TypeOf FrmOpen Is FrmImage AndAlso FrmOpen.Name = "frmImage" Then

                        FrmOpen.Close()

                        Exit For

                    End If

                Next

            Case General.ActionType.Video

                For Each FrmOpen As Form In Application.OpenForms

                    If TypeOf FrmOpen Is FrmMovie AndAlso FrmOpen.Name = "frmMovie" Then

                        FrmOpen.Close()

                        Exit For

                    End If

                Next

            Case General.ActionType.Flash

                For Each FrmOpen As Form In Application.OpenForms

                    If TypeOf FrmOpen Is FrmWeb AndAlso FrmOpen.Name = "frmWeb" Then

                        FrmOpen.Close()

                        Exit For

                    End If

                Next

            Case General.ActionType.PowerPoint

                For Each FrmOpen As Form In Application.OpenForms

                    If TypeOf FrmOpen Is FrmPpt AndAlso FrmOpen.Name = "frmPpt" Then

                        ' The PowerPoint form exposes its process through Proceso, and that
                        ' process is killed before the form is closed.
                        Dim ProcessPPT As Process = CType(FrmOpen, FrmPpt).Proceso

                        ProcessPPT.Kill()

                        FrmOpen.Close()

                        Exit For

                    End If

                Next

            Case General.ActionType.Task

                For Each FrmOpen As Form In Application.OpenForms

                    If TypeOf FrmOpen Is FrmTask AndAlso FrmOpen.Name = "frmTask" Then

                        FrmOpen.Close()

                        Exit For

                    End If

                Next

        End Select

        GrdActions.Row = 0

    End Sub

    Public Sub StopActions()

        BtnExecActions.Text = "EJECUTAR ACCIONES"

        ' The flag is set before any form is closed; that way the CerrarControl fired by the close
        ' sees it and does not start the next action.
        MBlnParar = True

        TimerCheckCenter.Enabled = False

        MReset.Hide()

        Dim StAction As StActions = MStActions(MActionNumber)

        Select Case StAction.Type

            Case General.ActionType.Image

                For Each FrmOpen As Form In Application.OpenForms

                    If TypeOf FrmOpen Is FrmImage AndAlso FrmOpen.Name = "frmImage" Then

                        FrmOpen.Close()

                        Exit For

                    End If

                Next

            Case General.ActionType.Video

                For Each FrmOpen As Form In Application.OpenForms

                    If TypeOf FrmOpen Is FrmMovie AndAlso FrmOpen.Name = "frmMovie" Then

                        FrmOpen.Close()

                        Exit For

                    End If

                Next

            Case General.ActionType.Flash

                For Each FrmOpen As Form In Application.OpenForms

                    If TypeOf FrmOpen Is FrmWeb AndAlso FrmOpen.Name = "frmWeb" Then

                        FrmOpen.Close()

                        Exit For

                    End If

                Next

            Case General.ActionType.PowerPoint

                For Each FrmOpen As Form In Application.OpenForms

                    If TypeOf FrmOpen Is FrmPpt AndAlso FrmOpen.Name = "frmPpt" Then

                        Dim ProcessPPT As Process = CType(FrmOpen, FrmPpt).Proceso

                        ProcessPPT.Kill()

                        FrmOpen.Close()

                        Exit For

                    End If

                Next

            Case General.ActionType.Task

                For Each FrmOpen As Form In Application.OpenForms

                    If TypeOf FrmOpen Is FrmTask AndAlso FrmOpen.Name = "frmTask" Then

                        FrmOpen.Close()

                        Exit For

                    End If

                Next

        End Select

        ' The next run starts from the first action.
        MActionNumber = 0

        GrdActions.Row = 0

    End Sub

#End Region

#Region "Controles Principal"

    Private Sub FrmMain_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

        If MSesionPropia Then Expertis.Engine.UI.ExpertisApp.CloseSession()

    End Sub

    Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The rest of the set-up runs only with a session; the action types are bound to the
        ' drop-down before LoadCheckActions fills the grid.
        If LoadStart() Then

            Expertis.Engine.UI.ExpertisApp.CloseSplash()

            LoadFormats()

            LoadActionTypes()

            LoadCheckActions()

        Else

            MessageBox.Show("No se ha podido establecer conexión con Expertis.", "Error Conexión con Expertis", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            ' Without a session, the buttons and the action list stay disabled for the life of the
            ' form.
            BtnEditActions.Enabled = False

            BtnExecActions.Enabled = False

            FrmListActions.Enabled = False

        End If


    End Sub

    Private Sub GrdActions_CellValueChanged(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GrdActions.CellValueChanged

        Dim StrKey As String = e.Column.Key

        Select Case StrKey

            Case "Activated"

                ' Any change to the Activated checkbox shows the accept and cancel panel; other
                ' columns do not.
                PnlButtons.Visible = True

        End Select

    End Sub

    Private Sub GrdActions_FormattingRow(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GrdActions.FormattingRow

        If e.Row IsNot Nothing Then

            Dim objType As Object = e.Row.Cells("Recurso").Value

            ' Recurso values map to icon indexes in a different order (4 goes to 2, 2 to 3, 3 to
            ' 4); any other value leaves the icon unchanged.
            Select Case objType

                'Imagen
                Case 0

                    e.Row.Cells("Icon").ImageIndex = 0

                    'Vídeo
                Case 1

                    e.Row.Cells("Icon").ImageIndex = 1

                    'Consulta
                Case 4

                    e.Row.Cells("Icon").ImageIndex = 2

                    'Presentación
                Case 2

                    e.Row.Cells("Icon").ImageIndex = 3

                    'Web/Flash
                Case 3

                    e.Row.Cells("Icon").ImageIndex = 4

            End Select

        End If

    End Sub

#End Region

#Region "Botonera"

#Region "Inferior"

    Private Sub BtnExecActions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExecActions.Click

        ' With an empty grid the button does nothing.
        If GrdActions.RecordCount > 0 Then

            If CheckPendingChanges() Then

                If Expertis.Engine.UI.ExpertisApp.GenerateMessage("Existen cambios pendientes, ¿desea grabar los cambios?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    SaveActions()

                Else

                    CancelPendingChanges()

                End If

            End If


            ' The button's caption serves as the run state: one caption means idle, the other
            ' means running.
            If BtnExecActions.Text = "EJECUTAR ACCIONES" Then

                If Expertis.Engine.UI.ExpertisApp.GenerateMessage("¿Desea lanzar el listado de acciones actual?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    BtnExecActions.Text = "DETENER ACCIONES"

                    TimerCheckCenter.Enabled = True

                    MReset.Show()
                    MReset.Visible = False

                    ExecActions(0)

                End If

            ElseIf BtnExecActions.Text = "DETENER ACCIONES" Then

                ' Same stop steps as StopActions: set the flag first, then close the current
                ' action's form, then reset to index 0.
                BtnExecActions.Text = "EJECUTAR ACCIONES"

                MBlnParar = True

                TimerCheckCenter.Enabled = False

                MReset.Hide()

                Dim StAction As StActions = MStActions(MActionNumber)

                Select Case StAction.Type

                    Case General.ActionType.Image

                        For Each FrmOpen As Form In Application.OpenForms

                            If TypeOf FrmOpen Is FrmImage AndAlso FrmOpen.Name = "frmImage" Then

                                FrmOpen.Close()

                                Exit For

                            End If

                        Next

                    Case General.ActionType.Video

                        For Each FrmOpen As Form In Application.OpenForms

                            If TypeOf FrmOpen Is FrmMovie AndAlso FrmOpen.Name = "frmMovie" Then

                                FrmOpen.Close()

                                Exit For

                            End If

                        Next

                    Case General.ActionType.Flash

                        For Each FrmOpen As Form In Application.OpenForms

                            If TypeOf FrmOpen Is FrmWeb AndAlso FrmOpen.Name = "frmWeb" Then

                                FrmOpen.Close()

                                Exit For

                            End If

                        Next

                    Case General.ActionType.PowerPoint

                        For Each FrmOpen As Form In Application.OpenForms

                            If TypeOf FrmOpen Is FrmPpt AndAlso FrmOpen.Name = "frmPpt" Then

                                Dim ProcessPPT As Process = CType(FrmOpen, FrmPpt).Proceso

                                ProcessPPT.Kill()

                                FrmOpen.Close()

                                Exit For

                            End If

                        Next

                    Case General.ActionType.Task

                        For Each FrmOpen As Form In Application.OpenForms

                            If TypeOf FrmOpen Is FrmTask AndAlso FrmOpen.Name = "frmTask" Then

                                FrmOpen.Close()

                                Exit For

                            End If

                        Next

                End Select

                MActionNumber = 0

                GrdActions.Row = 0

            End If

        End If

    End Sub

    Private Sub BtnEditActions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEditActions.Click

        EditActions()

    End Sub
#End Region

#Region "Superior"

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click

        SaveActions()

    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click

        CancelPendingChanges()

    End Sub

#End Region

#End Region

#Region "Timers"

    Private Sub TimerCheckCenter_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerCheckCenter.Tick

        Dim PointCursor As Point = Cursor.Position

        ' Bounds are inclusive. For example, with the reset form at (100, 50) and a size of 200 by
        ' 80, it becomes visible for cursor X from 100 to 300 and Y from 50 to 130.
        If PointCursor.X >= MReset.Location.X AndAlso PointCursor.X <= MReset.Location.X + MReset.Width AndAlso PointCursor.Y >= MReset.Location.Y AndAlso PointCursor.Y <= MReset.Location.Y + MReset.Height Then

            MReset.Visible = True

        Else

            MReset.Visible = False

        End If

    End Sub

#End Region

End Class
