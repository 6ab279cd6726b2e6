' Handles the planner form's menu commands, navigation and pending-change bookkeeping around the
' embedded planning control CFControl1. AddCommands copies the control's own commands into the
' form menu, so each form button forwards to the matching control command, and handlers on that
' command keep the form's check marks in step. Deleting a planned item marks it deleted, records
' it in one of three hashtables (htTrabajosPlan, htTareasPlan, htOrdenesTrabajoPlan) keyed by
' IndicePlanif, and removes it from its operator row. Guardar merges and sorts those tables, sends
' them as one update task, then reloads. Refresh, Inicial and Actualizar clear the tables,
' discarding any unsaved changes. Batch changes to the control switch CFControl1.CanPaint off and
' back on so it redraws once.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Business
Imports Cyrinex.Expertis.Engine.DatosSistema
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.PlanificadorRecursos
Imports Cyrinex.Expertis.Engine.UI.WinControls
Imports Janus.Windows.CalendarCombo
Imports Janus.Windows.UI.CommandBars
Imports Janus.Windows.UI.Dock
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports System.Drawing.Drawing2D
Imports Microsoft.VisualBasic
Imports Cyrinex.Expertis.Engine.Exceptions

Partial Public Class Planificador
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gives each key a fixed semi-transparent color. The Static table lives as long as the form
    ''' instance, so repeat calls with a key return the same Color. A new key gets a random 32-bit
    ''' ARGB value from Rnd scaled to the Int32 range, and then its alpha is forced to 128. Example:
    ''' Rnd = 0.5 gives 1073741823.5, which CInt rounds to even as 1073741824 (&amp;H40000000). That
    ''' is alpha 64 with RGB 0,0,0, which becomes (128,0,0,0).
    ''' </summary>
    Private Function fColor(ByVal key As Object) As Color
        Static fColorHash As New Hashtable

        If fColorHash.Contains(key) Then
            Return fColorHash.Item(key)
        Else
            Dim objColor As Color = Color.FromArgb(CInt(Rnd() * 2147483647))
            objColor = Color.FromArgb(128, objColor)
            fColorHash.Add(key, objColor)
            Return objColor
        End If
    End Function

#Region "Gestión de barras de la aplicación"
    ''' <summary>
    ''' Each command in the control's menu gets handlers and is then added under mnuOpciones. The
    ''' form menu therefore reaches the control's functions directly. Scroll mode and the daily
    ''' scale start out checked.
    ''' </summary>
    Private Sub AddCommands()
        For Each Command As UICommand In CFControl1.mnuMenu.Commands
            AddCommandHandler(Command)
            MenuBar.Commands("mnuOpciones").Commands.Add(Command)
        Next
        CFControl1.AllowSecuencia = False
        Me.mnuScroll.Checked = Janus.Windows.UI.InheritableBoolean.True
        Me.mnuDiario.Checked = Janus.Windows.UI.InheritableBoolean.True
    End Sub

    ''' <summary>
    ''' Walks the command tree recursively. The six known keys get a handler that updates the form's
    ''' matching toolbar check marks when the control's command fires. Any other command with
    ''' children is descended into. A command with a known key is not descended, and leaf commands
    ''' with other keys get no handler.
    ''' </summary>
    Private Sub AddCommandHandler(ByVal oCommand As UICommand)
        If oCommand.Key = "mnuZoom" Then
            AddHandler oCommand.Click, New Janus.Windows.UI.CommandBars.CommandEventHandler(AddressOf _
            Me.mnuZoom2_Click)
        ElseIf oCommand.Key = "mnuScroll" Then
            AddHandler oCommand.Click, New Janus.Windows.UI.CommandBars.CommandEventHandler(AddressOf _
            Me.mnuScroll2_Click)
        ElseIf oCommand.Key = "mnuMove" Then
            AddHandler oCommand.Click, New Janus.Windows.UI.CommandBars.CommandEventHandler(AddressOf _
            Me.mnuMove2_Click)
        ElseIf oCommand.Key = "mnuHorario" Then
            AddHandler oCommand.Click, New Janus.Windows.UI.CommandBars.CommandEventHandler(AddressOf _
            Me.mnuHorario2_Click)
        ElseIf oCommand.Key = "mnuDiario" Then
            AddHandler oCommand.Click, New Janus.Windows.UI.CommandBars.CommandEventHandler(AddressOf _
            Me.mnuDiario2_Click)
        ElseIf oCommand.Key = "mnuMensual" Then
            AddHandler oCommand.Click, New Janus.Windows.UI.CommandBars.CommandEventHandler(AddressOf _
            Me.mnuMensual2_Click)
        ElseIf oCommand.Commands.Count > 0 Then
            For Each objcmd As Janus.Windows.UI.CommandBars.UICommand In oCommand.Commands
                AddCommandHandler(objcmd)
            Next
        End If
    End Sub
#End Region

#Region "Funciones de navegacion"

    ''' <summary>
    ''' Converts the row to OperarioPlanif through an implicit conversion. It then opens the
    ''' operator maintenance form filtered by the row's Key.
    ''' </summary>
    Private Sub VerOperario(ByVal objRown As Row)
        Me.Cursor = Cursors.WaitCursor
        Dim O As OperarioPlanif
        O = objRown

        ExpertisApp.OpenForm("MNTOOPER", New StringFilterItem("IDOperario", O.Key))
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Opens MGEO filtered by the item's obra. VerTrabajo and IDTrabajo are passed as parameters so
    ''' that the given trabajo is shown.
    ''' </summary>
    Private Sub AbrirTrabajoPlanif(ByVal objOperacion As Item)
        Me.Cursor = Cursors.WaitCursor
        Dim objTrabajo As ItemTrabajoPlanif
        objTrabajo = objOperacion


        Dim params As New Hashtable
        params("VerTrabajo") = True
        params("IDTrabajo") = objTrabajo.IDTrabajo

        ExpertisApp.OpenForm("MGEO", New FilterItem("IDObra", objTrabajo.IDObra), params)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub AbrirTareaPlanif(ByVal objOperacion As Item)
        Me.Cursor = Cursors.WaitCursor
        Dim objTrabajo As ItemTareaPlanif
        objTrabajo = objOperacion


        ExpertisApp.OpenForm("MGOTAREA", New FilterItem("IDTarea", objTrabajo.IDItem))
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub AbrirOTPlanif(ByVal objOperacion As Item)
        Me.Cursor = Cursors.WaitCursor
        Dim objOT As ItemOrdenTrabajoPlanif
        objOT = objOperacion


        ExpertisApp.OpenForm("MNTOOT", New FilterItem("IDOT", objOT.IDOT))
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Asks the user whether to delete only this item or every item of its whole TrabajoPlanif
    ''' chain, which is linked through PreviousTP and NextTP. Cancelling the dialog changes nothing.
    ''' Painting is suspended during the deletes.
    ''' </summary>
    Private Sub DeleteTrabajoPlanif(ByVal objOperacion As Item)
        Dim prvItem As ItemTrabajoPlanif
        prvItem = objOperacion
        If Not prvItem Is Nothing Then
            Dim oTP As TrabajoPlanif = prvItem.MyTP
            Dim frmConfig As New frmConfigDeletePlanificacion
            frmConfig.DeleteTrabajos = True
            If frmConfig.ShowDialog() = DialogResult.OK Then
                CFControl1.CanPaint = False
                If frmConfig.rbtDeleteItem.Checked Then
                    DeleteItem(prvItem)
                ElseIf frmConfig.rbtAllItems.Checked Then
                    ' Rewinds to the head of the chain. Example: for chain A<-B<-C with the item
                    ' in C, oTPPrevio starts at B, moves to A (which has no PreviousTP), and the
                    ' forward loop then deletes the items of A, B and C. If C has no predecessor,
                    ' oTP stays C.
                    Dim oTPPrevio As TrabajoPlanif = oTP.PreviousTP
                    While Not oTPPrevio Is Nothing AndAlso Not oTPPrevio.PreviousTP Is Nothing
                        oTPPrevio = oTPPrevio.PreviousTP
                    End While
                    If Not oTPPrevio Is Nothing Then
                        oTP = oTPPrevio
                    End If
                    While Not oTP Is Nothing

                        For Each objpt As ItemTrabajoPlanif In oTP.TPItems
                            DeleteItem(objpt)
                        Next

                        oTP = oTP.NextTP
                    End While
                End If
                CFControl1.CanPaint = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same flow as DeleteTrabajoPlanif, applied to a TareaPlanif chain: either the single item, or
    ''' every item from the head of the chain to its end.
    ''' </summary>
    Private Sub DeleteTareaPlanif(ByVal objOperacion As Item)
        Dim prvItem As ItemTareaPlanif
        prvItem = objOperacion
        If Not prvItem Is Nothing Then
            Dim oTP As TareaPlanif = prvItem.MyTP
            Dim frmConfig As New frmConfigDeletePlanificacion
            frmConfig.DeleteTareas = True
            If frmConfig.ShowDialog() = DialogResult.OK Then

                CFControl1.CanPaint = False
                If frmConfig.rbtDeleteItem.Checked Then
                    DeleteItem(prvItem)
                ElseIf frmConfig.rbtAllItems.Checked Then

                    Dim oTPPrevio As TareaPlanif = oTP.PreviousTP
                    While Not oTPPrevio Is Nothing AndAlso Not oTPPrevio.PreviousTP Is Nothing
                        oTPPrevio = oTPPrevio.PreviousTP
                    End While
                    If Not oTPPrevio Is Nothing Then
                        oTP = oTPPrevio
                    End If
                    While Not oTP Is Nothing

                        For Each objpt As ItemTareaPlanif In oTP.TPItems
                            DeleteItem(objpt)
                        Next

                        oTP = oTP.NextTP
                    End While
                End If
                CFControl1.CanPaint = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as DeleteTrabajoPlanif, applied to an OrdenTrabajoPlanif chain.
    ''' </summary>
    Private Sub DeleteOTPlanif(ByVal objOperacion As Item)
        Dim prvItem As ItemOrdenTrabajoPlanif
        prvItem = objOperacion
        If Not prvItem Is Nothing Then

            Dim oTP As OrdenTrabajoPlanif = prvItem.MyTP
            Dim frmConfig As New frmConfigDeletePlanificacion
            frmConfig.DeleteOrdenesTrabajo = True
            If frmConfig.ShowDialog() = DialogResult.OK Then

                CFControl1.CanPaint = False
                If frmConfig.rbtDeleteItem.Checked Then
                    DeleteItem(prvItem)
                ElseIf frmConfig.rbtAllItems.Checked Then

                    Dim oTPPrevio As OrdenTrabajoPlanif = oTP.PreviousTP
                    While Not oTPPrevio Is Nothing AndAlso Not oTPPrevio.PreviousTP Is Nothing
                        oTPPrevio = oTPPrevio.PreviousTP
                    End While
                    If Not oTPPrevio Is Nothing Then
                        oTP = oTPPrevio
                    End If
                    While Not oTP Is Nothing
                        For Each objpt As ItemOrdenTrabajoPlanif In oTP.TPItems
                            DeleteItem(objpt)
                        Next
                        oTP = oTP.NextTP
                    End While
                End If

                CFControl1.CanPaint = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Marks the item deleted, finds its operator row, records the change in the pending table for
    ''' its type, and finally removes it from that row. An item with a type other than the three
    ''' listed is removed from the row but not recorded, so Guardar never sends it.
    ''' </summary>
    Private Sub DeleteItem(ByVal O As ItemPlanif)
        O.Delete = True
        Dim intIndex As Integer = O.GetRowIndex
        Dim oOperario As OperarioPlanif = CFControl1.Rows(intIndex)
        If O.Tipo = ItemPlanif.TipoPlanif.Trabajo Then
            ' Already tracked: with a positive IDOperarioPlan the entry is replaced by the deleted
            ' item, so Guardar sends the delete. Otherwise the entry is dropped and nothing is
            ' sent for it. An item not yet tracked is added whatever its IDOperarioPlan.
            If htTrabajosPlan.ContainsKey(O.IndicePlanif) Then
                If O.IDOperarioPlan > 0 Then
                    htTrabajosPlan(O.IndicePlanif) = O
                Else
                    htTrabajosPlan.Remove(O.IndicePlanif)
                End If

            Else
                htTrabajosPlan.Add(O.IndicePlanif, O)
            End If
        ElseIf O.Tipo = ItemPlanif.TipoPlanif.Tarea Then
            If htTareasPlan.ContainsKey(O.IndicePlanif) Then
                If O.IDOperarioPlan > 0 Then
                    htTareasPlan(O.IndicePlanif) = O
                Else
                    htTareasPlan.Remove(O.IndicePlanif)
                End If
            Else
                htTareasPlan.Add(O.IndicePlanif, O)
            End If
        ElseIf O.Tipo = ItemPlanif.TipoPlanif.OrdenTrabajo Then
            If htOrdenesTrabajoPlan.ContainsKey(O.IndicePlanif) Then
                If O.IDOperarioPlan > 0 Then
                    htOrdenesTrabajoPlan(O.IndicePlanif) = O
                Else
                    htOrdenesTrabajoPlan.Remove(O.IndicePlanif)
                End If

            Else
                htOrdenesTrabajoPlan.Add(O.IndicePlanif, O)
            End If
        End If
        oOperario.Delete(O)
    End Sub

#End Region

#Region "Commands"

    ''' <summary>
    ''' Removes every lapse from each row, then rebuilds the operators' calendars. Lapses are walked
    ''' from the last one backwards, using FindPrev on the start date of the lapse just deleted,
    ''' until none remain. Pending changes are then discarded and painting is turned on.
    ''' </summary>
    Private Sub mnuActualizar_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuActualizar.Click
        Me.Cursor = Cursors.WaitCursor
        '--------------------------------------------------------------------
        'Version no optimizada
        '--------------------------------------------------------------------
        Dim i As Integer
        Dim objlapse As PeriodoPlanif
        For i = 0 To CFControl1.Rows.Length - 1
            objlapse = CFControl1.Rows(i).Lapses.Last
            While Not objlapse Is Nothing
                CFControl1.Rows(i).Lapses.Delete(objlapse)
                objlapse = CFControl1.Rows(i).Lapses.FindPrev(objlapse.StartDate)
            End While
        Next
        LoadCalendarioOperarios()
        '--------------------------------------------------------------------
        htTrabajosPlan.Clear()
        htTareasPlan.Clear()
        htOrdenesTrabajoPlan.Clear()
        CFControl1.CanPaint = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Inicial behaves exactly like Refresh.
    ''' </summary>
    Private Sub mnuInicial_Click1(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuInicial.Click
        mnuRefresh_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Reloads the planned items with painting suspended, so the control redraws once at the end.
    ''' </summary>
    Private Sub mnuRefresh_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuRefresh.Click
        Me.Cursor = Cursors.WaitCursor
        CFControl1.CanPaint = False
        RefreshPlanificacion()
        htTrabajosPlan.Clear()
        htTareasPlan.Clear()
        htOrdenesTrabajoPlan.Clear()
        CFControl1.CanPaint = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Empties every row using the array returned by GetItems, then reloads the planned data. The
    ''' pending tables are cleared because the reloaded items replace whatever they referred to.
    ''' </summary>
    Private Sub RefreshPlanificacion()
        Dim i As Integer
        Dim arritems As Item()
        Dim objItem As Item
        For i = 0 To CFControl1.Rows.Length - 1
            arritems = CFControl1.Rows(i).GetItems
            For Each objItem In arritems
                CFControl1.Rows(i).Delete(objItem)
            Next
        Next
        LoadDatosPlanificados()
        htTrabajosPlan.Clear()
        htTareasPlan.Clear()
        htOrdenesTrabajoPlan.Clear()
    End Sub

    ''' <summary>
    ''' Saves the pending changes, reloads, and clears the tables.
    ''' </summary>
    Private Sub mnuGuardar_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuGuardar.Click
        Me.Cursor = Cursors.WaitCursor

        ' Sized to the sum of the three counts. Example: 2 trabajos, 1 tarea and 3 OTs give 6
        ' slots, which are filled at offsets 0, 2 and 3. With all tables empty the bound is -1,
        ' giving an empty array that UpdatePlanificador skips.
        Dim arrOTOP(htTrabajosPlan.Count + htTareasPlan.Count + htOrdenesTrabajoPlan.Count - 1) As ItemPlanif
        htTrabajosPlan.Values.CopyTo(arrOTOP, 0)
        htTareasPlan.Values.CopyTo(arrOTOP, htTrabajosPlan.Count)
        htOrdenesTrabajoPlan.Values.CopyTo(arrOTOP, htTrabajosPlan.Count + htTareasPlan.Count)
        ' Array.Sort relies on ItemPlanif's own comparison, so the items reach the update in that
        ' order.
        Array.Sort(arrOTOP)
        UpdatePlanificador(arrOTOP)

        RefreshPlanificacion()


        htTrabajosPlan.Clear()
        htTareasPlan.Clear()
        htOrdenesTrabajoPlan.Clear()

        ' VerPaneles toggles Closed. Calling it while the panel is open therefore closes the panel
        ' and hides the filter commands after the filters and grids are reset.
        If Not Me.uiPanel0.Closed Then
            ' evitar posibles errores de desfase en las fechas.
            DeleteAllFilterPanels()
            VerPaneles()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Turns each non-null item into a dataTrabajosPlanificados record, with Asignado always the
    ''' opposite of Delete. All records go to DatosPlanificador.UpdatePlanificador in one
    ''' ExecuteTask call. An empty input sends nothing.
    ''' </summary>
    Private Function UpdatePlanificador(ByVal arOTOPs() As ItemPlanif) As Boolean
        If arOTOPs.Length > 0 Then
            Dim arrDatos(-1) As dataTrabajosPlanificados
            For Each objitemPlanif As ItemPlanif In arOTOPs
                If Not objitemPlanif Is Nothing Then
                    Dim objTarea As New dataTrabajosPlanificados(objitemPlanif.IDOperarioPlan, objitemPlanif.Tipo, objitemPlanif.IDItem, objitemPlanif.StartDate, objitemPlanif.HorasAsignadas, objitemPlanif.IDOperario)
                    objTarea.Delete = objitemPlanif.Delete
                    objTarea.Asignado = Not objitemPlanif.Delete
                    ' Grows the array by one slot: length 0 gives upper bound 0, which is length
                    ' 1, and the new record goes in the last slot.
                    ReDim Preserve arrDatos(arrDatos.Length)
                    arrDatos(arrDatos.Length - 1) = objTarea
                End If
            Next
            ExpertisApp.ExecuteTask(Of dataTrabajosPlanificados())(AddressOf DatosPlanificador.UpdatePlanificador, arrDatos)
        End If
    End Function

    Private Sub mnuSavePlanificacion_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuSavePlanificacion.Click

    End Sub

    Private Sub SavePlanificacion()

    End Sub

    ''' <summary>
    ''' LoadPlanificacion has no body, so this command currently has no effect.
    ''' </summary>
    Private Sub mnuLoadPlanificacion_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuLoadPlanificacion.Click
        LoadPlanificacion()
    End Sub

    Private Sub LoadPlanificacion()

    End Sub

    Private Sub OpenPlanificacion(ByVal strFilename As String, Optional ByVal blnInicial As Boolean = False)
    End Sub

    ''' <summary>
    ''' Forwards to the control's Scroll command. That command's handler, added by
    ''' AddCommandHandler, then runs mnuScroll2_Click to update the check marks.
    ''' </summary>
    Private Sub mnuScroll_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuScroll.Click
        CFControl1.mnuMenu.Commands("mnuState").Commands("mnuScroll").InvokeOnClick()
    End Sub

    ''' <summary>
    ''' Keeps the three interaction modes (move, scroll, zoom) mutually exclusive on the toolbar.
    ''' </summary>
    Private Sub mnuScroll2_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        mnuMove.Checked = Janus.Windows.UI.InheritableBoolean.False
        mnuScroll.Checked = Janus.Windows.UI.InheritableBoolean.True
        mnuZoom.Checked = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub mnuMove_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuMove.Click
        CFControl1.mnuMenu.Commands("mnuState").Commands("mnuMove").InvokeOnClick()
    End Sub

    Private Sub mnuMove2_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        mnuMove.Checked = Janus.Windows.UI.InheritableBoolean.True
        mnuScroll.Checked = Janus.Windows.UI.InheritableBoolean.False
        mnuZoom.Checked = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    ''' <summary>
    ''' Undo zoom is offered only while the control reports that a zoom can be undone.
    ''' </summary>
    Private Sub mnuZoom_Popup(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuZoom.Popup
        If CFControl1.EnabledUndoZoom Then
            mnuUndoZoom.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Else
            mnuUndoZoom.Enabled = Janus.Windows.UI.InheritableBoolean.False
        End If
    End Sub

    ''' <summary>
    ''' TagString holds the last action chosen for the button. "Zoom" forwards to the control's zoom
    ''' mode; any other value undoes the last zoom.
    ''' </summary>
    Private Sub mnuZoom_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuZoom.Click
        If mnuZoom.TagString = "Zoom" Then
            CFControl1.mnuMenu.Commands("mnuState").Commands("mnuZoom").InvokeOnClick()
        Else
            CFControl1.UndoZoom()
        End If
    End Sub

    Private Sub mnuZoom2_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        mnuMove.Checked = Janus.Windows.UI.InheritableBoolean.False
        mnuScroll.Checked = Janus.Windows.UI.InheritableBoolean.False
        mnuZoom.Checked = Janus.Windows.UI.InheritableBoolean.True
    End Sub

    ''' <summary>
    ''' Makes the zoom button show and repeat zoom-in: its tag, icon and tooltip are taken from
    ''' mnuZoomIn.
    ''' </summary>
    Private Sub mnuZoomIn_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuZoomIn.Click
        mnuZoom.TagString = "Zoom"
        mnuZoom.Icon = mnuZoomIn.Icon
        mnuZoom.ToolTipText = mnuZoomIn.ToolTipText
    End Sub

    ''' <summary>
    ''' After undoing, the control's cursor is reset to the default.
    ''' </summary>
    Private Sub mnuUndoZoom_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuUndoZoom.Click
        CFControl1.UndoZoom()
        CFControl1.Cursor = Cursors.Default
    End Sub

    Private Sub mnuHoy_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuHoy.Click
        CFControl1.mnuMenu.Commands("mnuHoy").InvokeOnClick()
    End Sub

    ''' <summary>
    ''' Forwards to the control's hourly scale. Its handler then updates the three scale check
    ''' marks.
    ''' </summary>
    Private Sub mnuHorario_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuHorario.Click
        CFControl1.mnuMenu.Commands("mnuEscala").Commands("mnuHorario").InvokeOnClick()
    End Sub

    ''' <summary>
    ''' Keeps the hourly, daily and monthly scale check marks mutually exclusive.
    ''' </summary>
    Private Sub mnuHorario2_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuHorario.Click
        mnuDiario.Checked = Janus.Windows.UI.InheritableBoolean.False
        mnuHorario.Checked = Janus.Windows.UI.InheritableBoolean.True
        mnuMensual.Checked = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub mnuDiario_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuDiario.Click
        CFControl1.mnuMenu.Commands("mnuEscala").Commands("mnuDiario").InvokeOnClick()
    End Sub

    Private Sub mnuDiario2_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuDiario.Click
        mnuDiario.Checked = Janus.Windows.UI.InheritableBoolean.True
        mnuHorario.Checked = Janus.Windows.UI.InheritableBoolean.False
        mnuMensual.Checked = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub mnuMensual_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuMensual.Click
        CFControl1.mnuMenu.Commands("mnuEscala").Commands("mnuMensual").InvokeOnClick()
    End Sub

    Private Sub mnuMensual2_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuMensual.Click
        mnuDiario.Checked = Janus.Windows.UI.InheritableBoolean.False
        mnuHorario.Checked = Janus.Windows.UI.InheritableBoolean.False
        mnuMensual.Checked = Janus.Windows.UI.InheritableBoolean.True
    End Sub

#End Region

    ''' <summary>
    ''' Shows the Trabajos tab, resets all filters and grids, then toggles the panel open or closed.
    ''' </summary>
    Private Sub mnuPaneles1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuPaneles1.Click
        Me.uiPanel0.SelectedPanel = Me.uiPanelTrabajos
        ' evitar posibles errores de desfase en las fechas.
        DeleteAllFilterPanels()
        VerPaneles()
    End Sub

    ''' <summary>
    ''' Toggles the panel and docks it, and sets a fixed floating position and size for when it is
    ''' undocked. The filter commands are shown only while the panel is open.
    ''' </summary>
    Private Sub VerPaneles()
        Me.uiPanel0.Closed = Not Me.uiPanel0.Closed
        Me.uiPanel0.AutoHide = False
        Dim enabledValue As Janus.Windows.GridEX.InheritableBoolean = Janus.Windows.GridEX.InheritableBoolean.True
        If Me.uiPanel0.Closed Then
            enabledValue = Janus.Windows.GridEX.InheritableBoolean.False
        End If
        Dim i As Integer
        Me.uiPanel0.FloatingLocation = New Point(225, 400)
        Me.uiPanel0.FloatingSize = New Size(780, 300)
        Me.UiCommandManager1.Commands("FilterPanel").Visible = enabledValue
        Me.UiCommandManager1.Commands("DeleteFilterPanel").Visible = enabledValue

        If enabledValue = Janus.Windows.GridEX.InheritableBoolean.False Then
        Else
            ' When the panel opens, Visible is set again on each row whose OperarioPlanif Visible
            ' reads True, with painting suspended.
            CFControl1.CanPaint = False
            For i = 0 To CFControl1.Rows.Length - 1
                If DirectCast(CFControl1.Rows(i), OperarioPlanif).Visible = True Then
                    CFControl1.Rows(i).Visible = True
                End If
            Next
            CFControl1.CanPaint = True
        End If
    End Sub

    Private Sub FilterPanel1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles FilterPanel1.Click
        FiltrarPaneles()
    End Sub

    ''' <summary>
    ''' Runs the filter for the selected tab. Any other panel name does nothing.
    ''' </summary>
    Private Sub FiltrarPaneles()
        Select Case Me.uiPanel0.SelectedPanel.Name
            Case "uiPanelTrabajos" : FiltrarTrabajos()
            Case "uiPanelTareas" : FiltrarTareas()
            Case "uiPanelOTs" : FiltrarOTs()
        End Select
    End Sub

    Private Sub DeleteFilterPanel1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles DeleteFilterPanel1.Click
        DeleteFilterPaneles()
    End Sub

    ''' <summary>
    ''' Unlike DeleteFilterPaneles, this also unbinds the grids. Save and panel toggling use it so
    ''' that no stale rows stay bound.
    ''' </summary>
    Private Sub DeleteAllFilterPanels()
        DeleteFilterTrabajos()
        DeleteFilterTareas()
        DeleteFilterOTs()
        ClearGrids()
    End Sub

    Private Sub DeleteFilterPaneles()
        DeleteFilterTrabajos()
        DeleteFilterTareas()
        DeleteFilterOTs()
    End Sub

    Private Sub ClearGrids()
        Me.GridTrabajos.DataSource = Nothing
        Me.GridTareas.DataSource = Nothing
        Me.GridTrabajos.DataSource = Nothing
    End Sub

#Region "Acciones de los grids"


    ''' <summary>
    ''' Opens MGEO for the obra of the trabajos grid's current row.
    ''' </summary>
    Private Sub AccionAbrirObra()
        'Abrir la obra al hacer doble click sobre la obra en el grid de 
        'trabajos a realizar
        Me.Cursor = Cursors.WaitCursor
        Dim nfi As NumberFilterItem
        nfi = New NumberFilterItem("IDObra", Me.GridTrabajos.GetValue("IDObra"))
        ExpertisApp.OpenForm("MGEO", nfi)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Any open MGEO is closed first, so it is opened again with this obra filter and the
    ''' VerTrabajo and IDTrabajo parameters.
    ''' </summary>
    Private Sub AccionAbrirTrabajo()
        Me.Cursor = Cursors.WaitCursor
        Dim Parametros As New Hashtable
        Parametros("VerTrabajo") = True
        Parametros("IDTrabajo") = Me.GridTrabajos.GetValue("IDTrabajo")

        If ExpertisApp.IsFormOpen("MGEO") Then
            ExpertisApp.CloseForm("MGEO")
        End If

        ExpertisApp.OpenForm("MGEO", New FilterItem("IDObra", Me.GridTrabajos.GetValue("IDObra")), Parametros)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same as AccionAbrirObra, but reads IDObra from the tareas grid.
    ''' </summary>
    Private Sub AccionAbrirObraTareas()
        Me.Cursor = Cursors.WaitCursor
        ExpertisApp.OpenForm("MGEO", New NumberFilterItem("IDObra", Me.GridTareas.GetValue("IDObra")))
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same as AccionAbrirTrabajo, but reads IDObra and IDTrabajo from the tareas grid's current
    ''' row.
    ''' </summary>
    Private Sub AccionAbrirTrabajoTareas()
        Me.Cursor = Cursors.WaitCursor
        Dim Parametros As New Hashtable
        Parametros("VerTrabajo") = True
        Parametros("IDTrabajo") = Me.GridTareas.GetValue("IDTrabajo")

        If ExpertisApp.IsFormOpen("MGEO") Then
            ExpertisApp.CloseForm("MGEO")
        End If

        ExpertisApp.OpenForm("MGEO", New FilterItem("IDObra", Me.GridTareas.GetValue("IDObra")), Parametros)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the task form for the tareas grid's current IDTarea.
    ''' </summary>
    Private Sub AccionAbrirTarea()
        Me.Cursor = Cursors.WaitCursor
        ExpertisApp.OpenForm("MGOTAREA", New FilterItem("IDTarea", Me.GridTareas.GetValue("IDTarea")))
        Me.Cursor = Cursors.Default
    End Sub


#End Region

End Class
