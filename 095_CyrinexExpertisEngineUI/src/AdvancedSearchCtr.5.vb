' Builds and maintains the filter-criteria panel of the advanced search control. Each filter item
' gets a draggable caption label and one or more OR rows, each made of an operator combo and a
' value control. Dragging one label onto another changes the items' Order values and rebuilds the
' panel through ShowFilterCriteria. ResizeControlCriteria lays the OR rows out side by side across
' the frame width. The removal paths detach event handlers and dispose controls. Shared state is
' mCurrentDynamicFilter, the floating btnDragDrop button and the controls of pnlFilter.
Imports Cyrinex.Expertis.Engine.Dynamic.BE
Imports Cyrinex.Expertis.Engine.Dynamic.BL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BL.SecurityBL
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine.Dynamic.BE.DynamicBE
Imports Cyrinex.Expertis.Engine.UI.Resources
Imports Cyrinex.Expertis.Engine.DM

Partial Public Class AdvancedSearchCtr
    Inherits System.Windows.Forms.UserControl

    'Creados para implementar el DragDrop

    Private Sub LabelDragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        ' Refresh erases the arrows drawn for the previous target, because arrows painted through
        ' CreateGraphics are not kept by the panel.
        pnlFilter.Refresh()
        e.Effect = DragDropEffects.Move
        ' e.X and e.Y are screen coordinates, so they are converted to panel coordinates before
        ' the floating button is moved; the button is created here if none exists yet.
        MoveDragDrop(pnlFilter.PointToClient(New System.Drawing.Point(e.X, e.Y)), CType(sender, Control))
        If TypeOf sender Is Label Then
            Dim lblData As Label = CType(sender, Label)
            e.Effect = DragDropEffects.Move
            ' Draws two red arrows pointing inward, from x 0 to 9 and from x 118 to 107, two
            ' pixels below the target label's top, to mark the drop row; Using disposes the pen
            ' and the graphics object.
            Using miPen As New Pen(Color.Red, 4), g As Graphics = pnlFilter.CreateGraphics
                miPen.EndCap = Drawing2D.LineCap.ArrowAnchor
                g.DrawLine(miPen, 0, lblData.Location.Y + 2, 9, lblData.Location.Y + 2)
                g.DrawLine(miPen, 118, lblData.Location.Y + 2, 107, lblData.Location.Y + 2)
            End Using
        End If
    End Sub
    Private Sub LabelDragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        ' LabelMouseMove passes the label itself as drag data, so it is read back by its Label
        ' type to move the floating button with the cursor.
        Dim oLabel As Label = CType(e.Data.GetData(GetType(Label)), Label)
        MoveDragDrop(pnlFilter.PointToClient(New System.Drawing.Point(e.X, e.Y)), oLabel)
        e.Effect = DragDropEffects.Move
    End Sub
    Private Sub LabelDragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        Try
            pnlFilter.Refresh()
            ' The floating button exists at this point because DragEnter or DragOver created it;
            ' RemoveDragDrop does not check for Nothing.
            RemoveDragDrop()
            If TypeOf sender Is Label Then
                ' Processes pending messages so the panel repaints after the refresh and the
                ' button removal before the wait cursor is shown.
                Application.DoEvents()
                Cursor = Cursors.WaitCursor
                Dim dataLabel As Label = CType(e.Data.GetData(GetType(Label)), Label)
                Dim targetLabel As Label = CType(sender, Label)
                Dim oDraggedFilterItem As DynamicFilterItem = Me.GetDynamicFilterItemByLabel(dataLabel)
                Dim oTargetFilterItem As DynamicFilterItem = GetDynamicFilterItemByLabel(targetLabel)

                ' Moving up: dragged order 5 onto target 2 gives the dragged item 2 and the target
                ' 3. Moving down: dragged 2 onto target 5 lowers items 3 and 4 to 2 and 3, and the
                ' dragged item takes 4, just above the target. Dropping onto the same item or the
                ' next one changes nothing.
                If oTargetFilterItem.Order < oDraggedFilterItem.Order Then
                    oDraggedFilterItem.Order = oTargetFilterItem.Order
                    oTargetFilterItem.Order += 1
                ElseIf oTargetFilterItem.Order > oDraggedFilterItem.Order + 1 Then
                    For Each oFilterItem As DynamicFilterItem In mCurrentDynamicFilter.DynamicFilterItems
                        If oFilterItem.Order > oDraggedFilterItem.Order AndAlso oFilterItem.Order < oTargetFilterItem.Order Then oFilterItem.Order -= 1
                    Next
                    oDraggedFilterItem.Order = oTargetFilterItem.Order - 1
                End If

                Dim i As Integer
                ' Moving up can leave two items with the same order, so every item is renumbered
                ' 1..n in the sequence GetSortedFields returns.
                For Each oFilterItem As DynamicFilterItem In mCurrentDynamicFilter.GetSortedFields
                    i += 1
                    oFilterItem.Order = i
                Next
                ' Rebuilds every row so that the labels and controls follow the new order.
                Me.ShowFilterCriteria()
            End If
        Catch
            Throw
        Finally
            ' The cursor is restored whether the reorder succeeds or the exception is rethrown.
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub LabelMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' A drag starts on any mouse move with the left button held.
        If e.Button = MouseButtons.Left Then
            Dim ctr As Control = CType(sender, Control)
            CreateDragDrop(pnlFilter.PointToClient(ctr.Location), ctr.Text, ctr.Width)
            ' DoDragDrop blocks until the drop or cancel; the sender is the drag data that
            ' LabelDragOver and LabelDragDrop retrieve.
            ctr.DoDragDrop(sender, DragDropEffects.Move)
            ' A successful drop on a label has already removed the button, so this only clears it
            ' after a cancelled drag or a drop elsewhere.
            If btnDragDrop IsNot Nothing Then RemoveDragDrop()
        End If
    End Sub
    Private Sub MoveDragDrop(ByVal point As System.Drawing.Point, ByVal lbl As Control)
        If btnDragDrop Is Nothing Then
            CreateDragDrop(point, lbl.Text, lbl.Width)
        End If
        ' Centres the button horizontally on the cursor and puts it 4 pixels below it, for example
        ' width 100 at cursor x 60 gives Left 10.
        btnDragDrop.Left = point.X - btnDragDrop.Size.Width / 2
        btnDragDrop.Top = point.Y + 4
        ' Lets the button repaint at its new position during the drag loop.
        Application.DoEvents()
    End Sub
    Private Sub CreateDragDrop(ByVal point As System.Drawing.Point, ByVal text As String, ByVal width As Integer)
        btnDragDrop = New Button
        pnlFilter.Controls.Add(btnDragDrop)
        btnDragDrop.Font = Settings.LabelFont
        btnDragDrop.ForeColor = Settings.LabelForeColor
        btnDragDrop.Location = point
        btnDragDrop.Name = "btnDragDrop"
        btnDragDrop.Size = New System.Drawing.Size(80, 20)
        btnDragDrop.TabIndex = 0
        btnDragDrop.UseThemes = True
        btnDragDrop.Text = text
        ' This replaces the 80 pixel width set above, so only the 20 pixel height of that size
        ' remains.
        btnDragDrop.Width = width + MAXNUMBEROFFILTERCRITERIA
        ' Keeps the floating button above the labels and value controls of the panel.
        btnDragDrop.BringToFront()
    End Sub
    Private Sub RemoveDragDrop()
        ' Callers must check that btnDragDrop is not Nothing first; clearing the field lets the
        ' next drag create a fresh button.
        btnDragDrop.Visible = False
        pnlFilter.Controls.Remove(btnDragDrop)
        btnDragDrop = Nothing
    End Sub
    Private Sub LabelMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = MouseButtons.Right Then
            eleRemoveFilterField.Text = ExpertisApp.Traslate("Eliminar | del conjunto de criterios.", sender.text)
            ' The Tag carries the filter item so that eleRemoveFilterField_Click can read it back
            ' from sender.tag.
            eleRemoveFilterField.Tag = GetDynamicFilterItemByLabel(CType(sender, Control))
            ctxFilterCriteria.Show()
        End If
    End Sub
    ''' <summary>
    ''' Builds one OR row for a filter item. With no previous control it is the first row: a label
    ''' is created, the value control is chosen from the data type, and tabIndex is the row index.
    ''' Otherwise the new row joins the previous control's line and reuses its Y. Returns the value
    ''' control.
    ''' </summary>
    Private Function AddControlToCriteria(ByVal oDfoi As DynamicFilterORItem, Optional ByVal txtPreviousControl As Control = Nothing, Optional ByVal tabIndex As Integer = 0) As Control
        Dim asf As AdvancedSearchField = GetASFFromFilterItem(oDfoi.DynamicFilterItem)
        Dim lbl As Label
        Dim y As Double
        Dim ctrOperator As ComboBox

        If txtPreviousControl Is Nothing Then
            lbl = New Label
            lbl.BackColor = Settings.LabelBackColor
            lbl.Font = Settings.LabelFont
            lbl.ForeColor = Settings.LabelForeColor
            lbl.AutoSize = True
            lbl.Name = "lbl" & oDfoi.DynamicFilterItem.Field
            ' Row 0 sits at y 7, row 1 at VERSPACE + 7, and so on; X is fixed at 8, left of the
            ' 120 pixel column start used by ResizeControlCriteria.
            lbl.Location = New Point(8, tabIndex * VERSPACE + 7)
            lbl.Size = New System.Drawing.Size(110, 20)
            lbl.TabIndex = 2 * tabIndex
            lbl.Text = oDfoi.DynamicFilterItem.Caption
            'Se añaden los nuevos eventos para implementar el DragDrop
            lbl.AllowDrop = True
            'Se añaden los eventos de control del DragDrop con el ratón
            AddHandler lbl.DragOver, AddressOf LabelDragOver
            AddHandler lbl.DragDrop, AddressOf LabelDragDrop
            AddHandler lbl.MouseUp, AddressOf LabelMouseUp
            AddHandler lbl.MouseMove, AddressOf LabelMouseMove
            AddHandler lbl.DragEnter, AddressOf LabelDragEnter
            ' Storing the label on the item lets GetDynamicFilterItemByLabel and RemoveHandlers
            ' find it later.
            oDfoi.DynamicFilterItem.Label = lbl
        End If

        Dim ctr As Control
        If txtPreviousControl Is Nothing Then
            ' DataTypeName is filled from the CreatingNewControl event in
            ' AddColumnToDynamicFilter. No type means a plain text box; a Date with the DateRange
            ' operator gets a DateRange; any other Date gets a CalendarBox.
            If asf.DataTypeName Is Nothing Then
                ctr = New TextBox
            ElseIf Type.GetType(asf.DataTypeName) Is GetType(Date) Then
                If oDfoi.Operator = ASearchFilterOperator.DateRange Then
                    ctr = New DateRange
                    DirectCast(ctr, DateRange).ColumnName = oDfoi.DynamicFilterItem.Field
                Else
                    ctr = New CalendarBox
                End If
            Else
                ctr = New TextBox
            End If
        Else
            ' For an extra OR row only a CalendarBox is carried over; after a DateRange or a
            ' TextBox the new row gets a TextBox.
            If txtPreviousControl.GetType Is GetType(CalendarBox) Then
                ctr = New CalendarBox
            Else
                ctr = New TextBox
            End If
        End If
        oDfoi.FirstControl = ctr
        ctr.BringToFront()
        ctr.Name = "txt" & oDfoi.DynamicFilterItem.Field

        ctrOperator = New ComboBox
        ctrOperator.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        ' A GUID name keeps the combo names unique, because one field can have several OR rows and
        ' so several operator combos.
        ctrOperator.Name = Guid.NewGuid.ToString
        ctrOperator.DataSource = LoadOperatorTable(oDfoi.DynamicFilterItem.FieldType)
        ctrOperator.DisplayMember = "Desc"
        ctrOperator.ValueMember = "Value"
        ' The operator table's first two columns are hidden, so the drop-down shows only the third
        ' column, captioned Operación.
        ctrOperator.DropDownList.Columns(0).Visible = False
        ctrOperator.DropDownList.Columns(1).Visible = False
        ctrOperator.DropDownList.Columns(2).Caption = "Operación"
        ctrOperator.BringToFront()
        ctrOperator.Size = New System.Drawing.Size(40, 20)
        oDfoi.CtrOperator = ctrOperator
        ' The value is set before the ValueChanged handler is attached, so showing the stored
        ' operator does not fire OperatorSelected.
        ctrOperator.Value = oDfoi.Operator
        AddHandler ctrOperator.ValueChanged, AddressOf OperatorSelected

        Dim lblDesc As UnderLineLabel = Nothing
        ' Foreign-key text fields get an ellipsis button that opens a nested advanced search, plus
        ' an UnderLineLabel as DescControl, which ResizeControlCriteria places to the right of the
        ' value.
        If asf.IsForeignPk AndAlso TypeOf ctr Is TextBox Then
            Dim txtCtr As TextBox = DirectCast(ctr, TextBox)
            txtCtr.ButtonStyle = Janus.Windows.GridEX.EditControls.EditButtonStyle.EllipsisButton
            Dim newAdvanceSearchEllipsisIcon As Icon = New Icon(Resources.AdvSearchIcon, 16, 16)
            txtCtr.ButtonImage = newAdvanceSearchEllipsisIcon.ToBitmap
            txtCtr.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Button
            txtCtr.ControlStyle.ControlColor = Settings.FormBackColor
            AddHandler txtCtr.ButtonClick, AddressOf CreateNewAdvSearch
            AddHandler txtCtr.Validated, AddressOf AdvControlValidated
            lblDesc = New UnderLineLabel
            lblDesc.Name = "lblU" & oDfoi.DynamicFilterItem.Field
            oDfoi.DescControl = lblDesc
        End If
        ' Tab order runs operator then value. For first-row index 3 the label gets tab 6, the
        ' operator 4 and the value 5.
        If Not txtPreviousControl Is Nothing Then
            ctrOperator.TabIndex = txtPreviousControl.TabIndex + 1
        Else
            ctrOperator.TabIndex = tabIndex + 1
        End If

        ctr.TabIndex = ctrOperator.TabIndex + 1
        AddHandler ctr.KeyUp, AddressOf KeyUpAction
        If txtPreviousControl Is Nothing Then
            y = tabIndex * VERSPACE + 7
        Else
            y = txtPreviousControl.Location.Y
        End If


        ' X is only a placeholder; ResizeControlCriteria sets the real horizontal position and
        ' width.
        ctr.Location = New Point(0, CInt(y))
        ctr.Text = ""
        If lblDesc Is Nothing Then
            If lbl Is Nothing Then
                pnlFilter.Controls.AddRange(New Control() {ctr, ctrOperator})
            Else
                pnlFilter.Controls.AddRange(New Control() {lbl, ctr, ctrOperator})
            End If
        Else
            If lbl Is Nothing Then
                pnlFilter.Controls.AddRange(New Control() {ctr, lblDesc, ctrOperator})
            Else
                pnlFilter.Controls.AddRange(New Control() {lbl, ctr, lblDesc, ctrOperator})
            End If
        End If
        ctr.Focus()
        ' Saved values are restored before the Validated handler is attached, so restoring them
        ' does not fire FilterValueChanged. A CalendarBox gets Value1 through CDate, and a
        ' DateRange gets Value3.
        If Not String.IsNullOrEmpty(oDfoi.Value1) Then
            If TypeOf ctr Is CalendarBox Then
                DirectCast(ctr, CalendarBox).BindableValue = CDate(oDfoi.Value1)
            Else
                ctr.Text = oDfoi.Value1
            End If
        ElseIf oDfoi.Value3 IsNot Nothing AndAlso TypeOf ctr Is DateRange Then
            DirectCast(ctr, DateRange).value = oDfoi.Value3
        End If
        AddHandler ctr.Validated, AddressOf FilterValueChanged
        If oDfoi.Operator = ASearchFilterOperator.Between Then
            ' The Between operator needs a second value control beside the first.
            CreateBetweenControl(oDfoi)
        End If
        ' Sends the label behind the other controls so that any control overlapping it is drawn on
        ' top.
        If Not lbl Is Nothing Then lbl.SendToBack()
        Return ctr
    End Function

    ''' <summary>
    ''' Removes one OR row found by its value control. When the item has other rows, that row's
    ''' controls are removed and disposed and the row is dropped. When it is the last row, the whole
    ''' item is removed only in FiltersSelected mode; otherwise the row stays.
    ''' </summary>
    Private Sub RemoveControlFromCriteria(ByRef ctrControl As Control)
        Dim oDfoi As DynamicFilterORItem = Me.GetDynamicFilterOrItemByTextBox(ctrControl)
        If oDfoi Is Nothing Then Exit Sub
        RemoveHandlers(oDfoi)
        If oDfoi.DynamicFilterItem.DynamicFilterORItems.Count > 1 Then
            If Not oDfoi.SecondControl Is Nothing Then
                pnlFilter.Controls.Remove(oDfoi.SecondControl)
                oDfoi.SecondControl.Dispose()
            End If
            If Not oDfoi.DescControl Is Nothing Then
                pnlFilter.Controls.Remove(oDfoi.DescControl)
                oDfoi.DescControl.Dispose()
            End If
            pnlFilter.Controls.Remove(oDfoi.CtrOperator)
            oDfoi.CtrOperator.Dispose()
            pnlFilter.Controls.Remove(ctrControl)
            ctrControl.Dispose()
            Dim ctr As Control
            ' Focus goes to the previous row, or to the next one when the first row is removed;
            ' index 1 is still valid because the row is removed from the list only afterwards.
            Dim i As Integer = oDfoi.DynamicFilterItem.DynamicFilterORItems.IndexOf(oDfoi)
            If i > 0 Then
                ctr = oDfoi.DynamicFilterItem.DynamicFilterORItems.Item(i - 1).FirstControl
            Else
                ctr = oDfoi.DynamicFilterItem.DynamicFilterORItems.Item(1).FirstControl
            End If
            ctr.Focus()
            oDfoi.DynamicFilterItem.DynamicFilterORItems.Remove(oDfoi)
            ' The remaining rows share the line width again.
            ResizeControlCriteria(oDfoi.DynamicFilterItem)
        Else
            If Me.BehaviourMode = AdvSearchBehaviourMode.FiltersSelected Then
                mCurrentDynamicFilter.DynamicFilterItems.Remove(oDfoi.DynamicFilterItem)
                Me.ShowFilterCriteria(mCurrentDynamicFilter)
            End If
        End If
    End Sub

    Private Sub ResizeCriteria()
        If AdvSearchInfo IsNot Nothing Then
            ' Suspending layout while every item is resized avoids a relayout for each moved
            ' control.
            fraFilter.BeginInit()
            fraFilter.SuspendLayout()
            If Not mCurrentDynamicFilter Is Nothing Then
                For Each dfi As DynamicFilterItem In mCurrentDynamicFilter.DynamicFilterItems
                    ResizeControlCriteria(dfi)
                Next
            End If
            fraFilter.EndInit()
            fraFilter.ResumeLayout(False)
        End If
    End Sub

    Private Sub ResizeControlCriteria(ByVal oDfi As DynamicFilterItem)
        ' Rows start at x 120, right of the labels, and share the frame width minus 144 equally.
        ' Width 744 with 2 rows gives 300 each: row 0 has its operator at 120 and its value at
        ' 162, 252 wide, and row 1 has its operator at 420 plus the 4 pixel gap.
        Dim p As Double = ((fraFilter.Width) - 144) / oDfi.DynamicFilterORItems.Count
        Dim ctr As Control
        For i As Integer = 0 To oDfi.DynamicFilterORItems.Count - 1
            Dim oOrItem As DynamicFilterORItem = oDfi.DynamicFilterORItems.Item(i)
            ctr = oOrItem.FirstControl
            oOrItem.CtrOperator.Location = New Point(CInt(120 + i * p), ctr.Location.Y)
            ctr.Location = New Point(oOrItem.CtrOperator.Location.X + oOrItem.CtrOperator.Width + 2, ctr.Location.Y)
            If oOrItem.DescControl Is Nothing Then
                If oOrItem.SecondControl Is Nothing Then
                    ctr.Size = New System.Drawing.Size(CInt(p - oOrItem.CtrOperator.Width - 8), 20)
                Else
                    ' With a second (Between) value, the space after the operator is split into
                    ' two equal controls.
                    ctr.Size = New System.Drawing.Size(CInt((p - oOrItem.CtrOperator.Width) / 2 - 8), 20)
                    With oOrItem.SecondControl
                        .Location = New Point(ctr.Location.X + ctr.Width + 2, ctr.Location.Y)
                        .Size = New System.Drawing.Size(CInt(ctr.Width), 20)
                    End With
                End If
            Else
                If oOrItem.SecondControl Is Nothing Then
                    ' With a description label, the value takes 40 percent and the description 60
                    ' percent; with 300 per row that is 96 and 148 pixels.
                    ctr.Size = New System.Drawing.Size(CInt(((p - oOrItem.CtrOperator.Width)) * 40 / 100 - 8), 20)
                    With oOrItem.DescControl
                        .Size = New System.Drawing.Size(CInt(((p - oOrItem.CtrOperator.Width)) * 60 / 100 - 8), 20)
                        .Location = New Point(ctr.Location.X + ctr.Width + 2, ctr.Location.Y)
                    End With
                Else
                    ' With both a description and a second value, the description is hidden to
                    ' make room; CreateBetweenControl shows it again when the second value is
                    ' removed.
                    oOrItem.DescControl.Visible = False
                    ctr.Size = New System.Drawing.Size(CInt(((p - oOrItem.CtrOperator.Width)) / 2 - 8), 20)
                    With oOrItem.SecondControl
                        .Location = New Point(ctr.Location.X + ctr.Width + 2, ctr.Location.Y)
                        .Size = New System.Drawing.Size(CInt(ctr.Width), 20)
                        .BringToFront()
                    End With
                End If
            End If
            If Not ctr Is Nothing And i > 0 Then
                ' Every row after the first has its operator and value moved 4 pixels right as a
                ' gap between rows.
                oOrItem.CtrOperator.Location = New Point(oOrItem.CtrOperator.Location.X + 4, oOrItem.CtrOperator.Location.Y)
                ctr.Location = New Point(ctr.Location.X + 4, ctr.Location.Y)
            End If
        Next
    End Sub

    ''' <summary>
    ''' With create True, a second control of matching kind is added: a TextBox copies the first
    ''' control's ellipsis button setup, and anything else becomes a CalendarBox. Value2 is
    ''' restored. With False, the second control is removed and disposed. Position and size are left
    ''' to ResizeControlCriteria.
    ''' </summary>
    Private Sub CreateBetweenControl(ByVal oDfoi As DynamicFilterORItem, Optional ByVal create As Boolean = True)
        Dim ctr1 As Control = oDfoi.FirstControl
        Dim ctr2 As Control
        If create Then
            If ctr1.GetType Is GetType(TextBox) Then
                Dim txtCtr As New TextBox
                txtCtr.ButtonStyle = DirectCast(ctr1, TextBox).ButtonStyle
                txtCtr.ButtonImage = DirectCast(ctr1, TextBox).ButtonImage
                txtCtr.ControlStyle.ButtonAppearance = DirectCast(ctr1, TextBox).ControlStyle.ButtonAppearance
                txtCtr.ControlStyle.ControlColor = Settings.FormBackColor
                AddHandler txtCtr.ButtonClick, AddressOf CreateNewAdvSearch
                ctr2 = txtCtr
            Else
                ctr2 = New CalendarBox
            End If
            If Not oDfoi.Value2 Is Nothing Then
                If TypeOf ctr2 Is CalendarBox Then
                    ' An empty Value2 leaves the calendar unset instead of failing in CDate.
                    If Not String.IsNullOrEmpty(oDfoi.Value2) Then DirectCast(ctr2, CalendarBox).BindableValue = CDate(oDfoi.Value2)
                Else
                    ctr2.Text = oDfoi.Value2
                End If
            End If
            AddHandler ctr2.Validated, AddressOf FilterValueChanged
            oDfoi.SecondControl = ctr2
            pnlFilter.Controls.Add(ctr2)
        Else
            ctr2 = oDfoi.SecondControl
            pnlFilter.Controls.Remove(ctr2)
            ctr2.Dispose()
            oDfoi.SecondControl = Nothing
            If Not oDfoi.DescControl Is Nothing Then oDfoi.DescControl.Visible = True
        End If
    End Sub

    Private Sub pnlFilter_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlFilter.Resize
        ResizeCriteria()
    End Sub

    Private Sub eleViewFields_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles eleViewFields.Click
        ' The check state is toggled by hand. When checked, the filter frame docks left at 80
        ' percent of the parent width and the field list fills the rest; this needs a parent.
        If eleViewFields.Checked = Janus.Windows.UI.InheritableBoolean.True Then
            eleViewFields.Checked = Janus.Windows.UI.InheritableBoolean.False
        Else
            eleViewFields.Checked = Janus.Windows.UI.InheritableBoolean.True
        End If
        If eleViewFields.Checked = Janus.Windows.UI.InheritableBoolean.True Then
            fraFilter.Dock = DockStyle.Left
            fraFilter.Width = CInt(Me.Parent.Width * 80 / 100)
            fraFields.Dock = DockStyle.Fill
            fraFields.Visible = True
        Else
            fraFields.Visible = False
            fraFields.Dock = DockStyle.None
            fraFilter.Dock = DockStyle.Fill
        End If

    End Sub

    Public Sub AddColumnToDynamicFilter(ByVal c As GridEXColumn)
        If AdvSearchInfo Is Nothing Then Return
        ' Only columns whose DataMember is described in AdvSearchInfo can become filters.
        If Not AdvSearchInfo.ContainsKey(c.DataMember) Then Return
        Dim asf As AdvancedSearchField = AdvSearchInfo(c.DataMember)
        asf.FieldCaption = c.Caption


        Dim cne As New ControlCreateEventArgs
        cne.Field = c.DataMember
        RaiseEvent CreatingNewControl(Me, cne)
        ' The code reads cne.Type.FullName, so a CreatingNewControl handler must set Type;
        ' AddControlToCriteria uses this name to choose the value control.
        asf.DataTypeName = cne.Type.FullName

        If mCurrentDynamicFilter Is Nothing Then
            mCurrentDynamicFilter = New DynamicFilter
        End If
        Dim dfi As New DynamicFilterItem(asf)
        ' The new item goes at the end, with a 1-based Order; with 3 items it gets Order 4 and is
        ' drawn as row 3.
        dfi.Order = mCurrentDynamicFilter.DynamicFilterItems.Count + 1
        mCurrentDynamicFilter.DynamicFilterItems.Add(dfi)
        AddControlToCriteria(dfi.DynamicFilterORItems(0), Nothing, dfi.Order - 1)
        ResizeControlCriteria(dfi)
    End Sub

    Private Sub GridAdvSearch_ColumnMoved(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridAdvSearch.ColumnMoved
        ReOrderResults()
    End Sub

    Public Sub ReOrderResults()
        ' Or evaluates both sides without short-circuiting; both checks are plain Nothing tests.
        If (GridAdvSearch.RootTable Is Nothing) Or (mAdvSearchInfo Is Nothing) Then Exit Sub

        For Each col As Janus.Windows.GridEX.GridEXColumn In GridAdvSearch.RootTable.Columns
            If col.Visible Then
                If mCurrentDynamicFilter.DynamicResultItems(col.Key) IsNot Nothing Then
                    ' Grid positions are 0-based and orders 1-based, so position 0 becomes order
                    ' 1. Only visible columns with a result item are updated, and the stored
                    ' ResultOrder changes only in ColumSelected mode.
                    mCurrentDynamicFilter.DynamicResultItems(col.Key).Order = col.Position + 1
                    If Me.BehaviourMode = AdvSearchBehaviourMode.ColumSelected Then
                        mAdvSearchInfo.Item(col.Key).ResultOrder = col.Position + 1
                    End If
                End If
            End If
        Next col
    End Sub

    Private Sub eleRemoveFilterField_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles eleRemoveFilterField.Click
        ' LabelMouseUp put the filter item in the command's Tag.
        Dim dfi As DynamicFilterItem = sender.tag
        For Each oFilterItem As DynamicFilterItem In mCurrentDynamicFilter.DynamicFilterItems
            ' Items after the removed one move up one place, so removing order 2 of 4 turns orders
            ' 3 and 4 into 2 and 3.
            If oFilterItem.Order > dfi.Order Then
                oFilterItem.Order -= 1
            End If
        Next
        If Me.BehaviourMode = AdvSearchBehaviourMode.ColumSelected Then
            ' In ColumSelected mode the removed item's own order is reset to 0.
            dfi.Order = 0
        End If
        ' Label and row handlers are detached before the item leaves the filter and the panel is
        ' rebuilt.
        RemoveHandlers(dfi)
        mCurrentDynamicFilter.DynamicFilterItems.Remove(dfi)
        ShowFilterCriteria(mCurrentDynamicFilter)
    End Sub
    Private Sub RemoveHandlers()
        ' Detaches handlers from every item of the current filter, if there is one.
        If Not mCurrentDynamicFilter Is Nothing AndAlso Not mCurrentDynamicFilter Is Nothing Then
            For Each oDfi As DynamicFilterItem In mCurrentDynamicFilter.DynamicFilterItems
                RemoveHandlers(oDfi)
            Next
        End If
    End Sub
    Private Sub RemoveHandlers(ByVal oDfi As DynamicFilterItem)
        ' These match the label handlers attached in AddControlToCriteria; then each OR row goes
        ' to the DynamicFilterORItem overload.
        If oDfi.Label IsNot Nothing Then
            RemoveHandler oDfi.Label.DragOver, AddressOf LabelDragOver
            RemoveHandler oDfi.Label.DragDrop, AddressOf LabelDragDrop
            RemoveHandler oDfi.Label.MouseUp, AddressOf LabelMouseUp
            RemoveHandler oDfi.Label.MouseMove, AddressOf LabelMouseMove
            RemoveHandler oDfi.Label.DragEnter, AddressOf LabelDragEnter
        End If
        For Each oDfoi As DynamicFilterORItem In oDfi.DynamicFilterORItems
            RemoveHandlers(oDfoi)
        Next
    End Sub
End Class
