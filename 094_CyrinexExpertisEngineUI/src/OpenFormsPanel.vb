''' <summary>
''' Keeps a row of buttons for the MDI children of the parent Form, and shows them only while at
''' least two children are tracked. Turning Enabled on hooks the parent's MdiChildActivate event and
''' records the existing children. Each activation adds any new child to _listOfForms, hooks its
''' FormClosed and creates buttons; the first two buttons are created together once the count
''' reaches two. Closing a child removes its button and list entry, and when one child remains its
''' button goes too. The active child's button is highlighted, and clicking a button asks
''' ExpertisApp to activate that form by name.
''' </summary>
Friend Class OpenFormsPanel

	Inherits FlowLayoutPanel

       Private _owner As Form
       ''' <summary>
       ''' Highlight colour for the button whose Tag is the parent's active MDI child.
       ''' </summary>
       Private _selectedColor As Color = Color.FromArgb(255, 208, 133)
       ''' <summary>
       ''' Every form here has its FormClosed handler hooked, and duplicates are kept out by
       ''' reference checks before adding.
       ''' </summary>
       Private ReadOnly _listOfForms As New List(Of Form)
       Private _enabled As Boolean = False

       Protected Overrides Sub OnParentChanged(ByVal e As System.EventArgs)
           MyBase.OnParentChanged(e)

           ' Rebinds only when enabled. BindToParent unhooks the old owner first, so repeated
           ' parent changes never leave a double subscription.
           If Enabled Then
               BindToParent()
           End If
       End Sub
       Private Sub UnbindFromParent()
           If _owner IsNot Nothing Then
               RemoveHandler _owner.MdiChildActivate, AddressOf OnParentMdiChildActivate
               _owner = Nothing
           End If
       End Sub
       Private Sub BindToParent()
           UnbindFromParent()
           If Parent IsNot Nothing Then
               ' A parent that is not a Form leaves _owner Nothing, so no activations are
               ' observed.
               _owner = TryCast(Parent, Form)
               If _owner IsNot Nothing Then
                   AddHandler _owner.MdiChildActivate, AddressOf OnParentMdiChildActivate
               End If
           End If
       End Sub
       Private Sub OnParentMdiChildActivate(ByVal sender As Object, ByVal e As EventArgs)
           ' ActiveMdiChild can be Nothing, and then nothing changes.
           Dim activeFormInParent As Form = _owner.ActiveMdiChild

           If activeFormInParent IsNot Nothing Then

               If Not _listOfForms.Any(Function(f) f Is activeFormInParent) Then
                   AddToFormsList(activeFormInParent)

                   ' At count 1 no button is made for a lone form. At count 2 the earlier form has
                   ' no button yet, so both are created. For example, open A (count 1, no button),
                   ' then B (count 2, buttons A and B), then C (count 3, only C added).
                   If _listOfForms.Count <> 1 Then
                       If _listOfForms.Count = 2 Then
                           AddAllOpenedForms()
                       Else
                           AddToFormButtonsBar(activeFormInParent)
                       End If
                   End If
               End If
               ' Runs for already tracked forms too, so switching between children moves the
               ' highlight.
               SetActiveFormButtonStyle()
           End If
       End Sub

       Private Sub AddToFormsList(ByVal openedForm As Form)
           _listOfForms.Add(openedForm)
           AddHandler openedForm.FormClosed, AddressOf OnChildFormClosed
       End Sub

       Private Sub RemoveFromFormsList(ByVal closedForm As Form)
           RemoveHandler closedForm.FormClosed, AddressOf OnChildFormClosed
           _listOfForms.Remove(closedForm)
       End Sub

       Private Sub SetActiveFormButtonStyle()
           ' Default Color value, used to reset the style of every non-active button.
           Dim blackColor As New Color
           ' Casts each control to Button; within this class only AddToFormButtonsBar adds
           ' controls.
           For Each currentChildButton As Button In Controls
               If currentChildButton.Tag Is _owner.ActiveMdiChild Then

                   currentChildButton.StateStyles.FormatStyle.FontBold = Janus.Windows.UI.TriState.True
                   currentChildButton.StateStyles.FormatStyle.BackColor = _selectedColor
                   currentChildButton.StateStyles.FormatStyle.BackColorGradient = _selectedColor
                   currentChildButton.StateStyles.SelectedFormatStyle.FontBold = Janus.Windows.UI.TriState.True
                   currentChildButton.StateStyles.SelectedFormatStyle.BackColor = _selectedColor
                   currentChildButton.StateStyles.SelectedFormatStyle.BackColorGradient = _selectedColor
               Else
                   currentChildButton.StateStyles.FormatStyle.FontBold = Janus.Windows.UI.TriState.False
                   currentChildButton.StateStyles.FormatStyle.BackColor = blackColor
                   currentChildButton.StateStyles.FormatStyle.BackColorGradient = blackColor
                   currentChildButton.StateStyles.SelectedFormatStyle.FontBold = Janus.Windows.UI.TriState.False
                   currentChildButton.StateStyles.SelectedFormatStyle.BackColor = blackColor
                   currentChildButton.StateStyles.SelectedFormatStyle.BackColorGradient = blackColor
               End If
           Next
       End Sub
       Private Sub AddToFormButtonsBar(ByVal openedForm As Form)
           ' For FormBase forms the caption and icon come from ProgramInfo instead of Text. The
           ' Tag links the button to its form for styling, clicks and removal.
           Dim currentFormbase As FormBase = TryCast(openedForm, FormBase)
           Dim newButtonForOpenedForm As Button = New Button With {.Text = openedForm.Text, .Tag = openedForm, .AutoSize = True, .TabStop = False, .ShowFocusRectangle = False}
           If currentFormbase IsNot Nothing Then
               newButtonForOpenedForm.Text = currentFormbase.ProgramInfo.Caption
               If Not String.IsNullOrEmpty(currentFormbase.ProgramInfo.Icon) Then
                   newButtonForOpenedForm.Icon = ExpertisApp.GetIcon(currentFormbase.ProgramInfo.Icon, Nothing)
               End If
           End If
           Me.Controls.Add(newButtonForOpenedForm)
           AddHandler newButtonForOpenedForm.Click, AddressOf OnFormButtonClick
       End Sub
	
       Private Sub RemoveFromFormButtonsBar(ByVal closedForm As Form)
           ' Matches by Tag reference, so each button for the form is unhooked, detached and
           ' disposed.
           For Each child As Control In Controls.OfType(Of Control)().Where(Function(ctrl) ctrl.Tag Is closedForm)
               RemoveHandler child.Click, AddressOf OnFormButtonClick
               child.Tag = Nothing
               Me.Controls.Remove(child)
               child.Dispose()
           Next
       End Sub
	
       Private Sub OnFormButtonClick(ByVal sender As Object, ByVal e As EventArgs)
           Dim formButton As Control = DirectCast(sender, Control)

           ' Activation goes through ExpertisApp by the form's Name, not the Form instance.
           ExpertisApp.ActivateForm(DirectCast(formButton.Tag, Form).Name)
       End Sub
       Private Sub OnChildFormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs)
           Dim closedChild As Form = DirectCast(sender, Form)
           RemoveFromFormButtonsBar(closedChild)
           RemoveFromFormsList(closedChild)
           ' Dropping to one form removes its last button, so the bar is empty until a second form
           ' activates again.
           If _listOfForms.Count = 1 Then
               RemoveFromFormButtonsBar(_listOfForms.Item(0))
           End If
       End Sub
	
       Public Property Enabled As Boolean
           Get
               Return _enabled
           End Get
           Set(ByVal value As Boolean)
               ' Ignores repeated values, so enabling twice never duplicates handlers or buttons.
               If _enabled = value Then Return
               _enabled = value
               If _enabled Then
                   Innitalize()
               Else
                   Clear()
               End If
           End Set
       End Property

       Private Sub Clear()
           If _owner IsNot Nothing Then
               For Each childButton As Form In _owner.MdiChildren
                   RemoveFromFormButtonsBar(childButton)
               Next
           End If
           ' ToArray is needed because RemoveFromFormsList edits _listOfForms during the loop.
           For Each childForm As Form In _listOfForms.ToArray()
               RemoveFromFormsList(childForm)
           Next
           UnbindFromParent()
       End Sub

       Private Sub Innitalize()
           BindToParent()
           ' Without a Form parent nothing is filled; a later parent change only rebinds the
           ' activation handler and does not list the existing children.
           If _owner Is Nothing Then Return

           FillListOfForms()
           AddAllOpenedForms()
           SetActiveFormButtonStyle()
       End Sub

       Private Sub FillListOfForms()
           For Each childButton As Form In _owner.MdiChildren
               AddToFormsList(childButton)
           Next
       End Sub

       Private Sub AddAllOpenedForms()
           ' Fewer than two forms means no buttons, matching the activation rule.
           If _listOfForms.Count < 2 Then
               Return
           End If
           For Each childForm As Form In _listOfForms
               AddToFormButtonsBar(childForm)
           Next
       End Sub

   End Class
