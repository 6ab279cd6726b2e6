' Edits a list of StActions in a dialog: the Actions property supplies the array, and on load each
' element becomes a CtrlAction in the FlowActions panel, captioned by its 1-based position. Each
' control keeps its zero-based position in Tag, and BorrarControl uses that position to remove the
' control and renumber the rest. Accepting runs CheckData first and only then SaveData, which
' rebuilds the array from the controls in panel order and passes it to SaveActions. Actions should
' therefore be set before the form loads and read back after an OK result.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class FrmActions

#Region " Propiedades "
    ''' <summary>
    ''' Backing array for Actions. After an accepted dialog it holds each control's InfoAction in
    ''' panel order, or Nothing when the panel was empty.
    ''' </summary>
    Private MStActions() As StActions
    Public Property Actions() As StActions()
        Get
            Return MStActions
        End Get
        Set(ByVal Value As StActions())
            MStActions = Value
        End Set
    End Property

#End Region

#Region " Metodos Privados "

    ''' <summary>
    ''' Only rebuilds when the array has elements; with Nothing or an empty array the panel and
    ''' buttons keep their designer state. For example, three actions get Tags 0, 1 and 2 and
    ''' captions "Acción: 1" to "Acción: 3".
    ''' </summary>
    Private Sub LoadData()
        If Not MStActions Is Nothing AndAlso MStActions.Length > 0 Then
            Dim Frm As CtrlAction
            Dim Index As Integer

            Index = 0

            FlowActions.Controls.Clear()

            For Each Act As StActions In MStActions
                Frm = New CtrlAction
                Frm.InfoAction = Act
                Frm.Tag = Index
                Frm.FrmAct.Text = "Acción: " & CStr(Index + 1)

                ' BorrarControl treats the integer it receives as a position in
                ' FlowActions.Controls, so Tag must keep matching the control's place in the
                ' panel.
                AddHandler Frm.BorrarControl, AddressOf BorrarControl

                FlowActions.Controls.Add(Frm)
                Index = Index + 1
            Next

            Me.BtnAceptar.Enabled = True
            CmdEliminar.Enabled = Janus.Windows.UI.InheritableBoolean.True
        End If
    End Sub

    ''' <summary>
    ''' Stops at the first failing control, shows its message and returns False. Video needs only a
    ''' path, Agenda needs only a time, and types not listed always pass.
    ''' </summary>
    Private Function CheckData() As Boolean
        If FlowActions.Controls.Count > 0 Then
            Dim ctrTMP As CtrlAction
            For Each ctrTMP In FlowActions.Controls
                Select Case ctrTMP.InfoAction.Type

                    Case ActionType.Image
                        If Length(ctrTMP.TxtPath.Text) = 0 Then
                            ExpertisApp.GenerateMessage("Debe seleccionar un fichero de Imagen para acción de Imagen.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Return False
                        End If

                        ' A time counts as missing when its length is zero or its value is zero.
                        If Length(ctrTMP.NtbTiempo.Value) = 0 OrElse ctrTMP.NtbTiempo.Value = 0 Then
                            ExpertisApp.GenerateMessage("Debe introducir un tiempo para la acción de Imagen", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Return False
                        End If

                    Case ActionType.Video
                        If Length(ctrTMP.TxtPath.Text) = 0 Then
                            ExpertisApp.GenerateMessage("Debe seleccionar un fichero de Video para acción de Video.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Return False
                        End If

                    Case ActionType.FLash
                        If Length(ctrTMP.TxtPath.Text) = 0 Then
                            ExpertisApp.GenerateMessage("Debe seleccionar un fichero de Flash para acción de Flash.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Return False
                        End If

                        If Length(ctrTMP.NtbTiempo.Value) = 0 OrElse ctrTMP.NtbTiempo.Value = 0 Then
                            ExpertisApp.GenerateMessage("Debe introducir un tiempo para la acción de Flash", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Return False
                        End If

                    Case ActionType.Powerpoint
                        If Length(ctrTMP.TxtPath.Text) = 0 Then
                            ExpertisApp.GenerateMessage("Debe seleccionar un fichero de Powerpoint para acción de Powerpoint.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Return False
                        End If

                        If Length(ctrTMP.NtbTiempo.Value) = 0 OrElse ctrTMP.NtbTiempo.Value = 0 Then
                            ExpertisApp.GenerateMessage("Debe introducir un tiempo para la acción de PowerPoint", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Return False
                        End If

                    Case ActionType.Agenda
                        If Length(ctrTMP.NtbTiempo.Value) = 0 OrElse ctrTMP.NtbTiempo.Value = 0 Then
                            ExpertisApp.GenerateMessage("Debe introducir un tiempo para la acción de Citas", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Return False
                        End If
                End Select
            Next
        Else
            ' With no controls the check passes, and the configuration is deleted and created
            ' again before True is returned.
            DeleteXmlConfig()
            CreateXmlConfig()
        End If

        Return True
    End Function

    ''' <summary>
    ''' SaveActions is called only when controls exist; an empty panel just sets the array to
    ''' Nothing.
    ''' </summary>
    Private Sub SaveData()
        If FlowActions.Controls.Count > 0 Then
            MStActions = New StActions() {}
            ' Gives one slot per control; for example, 4 controls give indices 0 to 3, filled in
            ' panel order.
            ReDim MStActions(FlowActions.Controls.Count - 1)
            Dim Fc As CtrlAction
            Dim i As Integer

            i = 0
            For Each Fc In FlowActions.Controls
                MStActions(i) = Fc.InfoAction
                i = i + 1
            Next
            SaveActions(MStActions)
        Else
            MStActions = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Removes and disposes the control at Index, then renumbers the rest so Tags stay contiguous.
    ''' Removing index 1 of 3 leaves Tags 0 and 1 with captions 1 and 2. BtnAceptar stays enabled,
    ''' so an empty list can still be accepted.
    ''' </summary>
    Private Sub BorrarControl(ByVal Index As Integer)
        Dim Fc As CtrlAction
        Dim i As Integer

        Dim Removed As Control = FlowActions.Controls(Index)
        FlowActions.Controls.RemoveAt(Index)
        Removed.Dispose()

        If FlowActions.Controls.Count = 0 Then
            CmdEliminar.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Else
            i = 0
            For Each Fc In FlowActions.Controls
                Fc.Tag = i
                Fc.FrmAct.Text = "Acción: " & CStr(i + 1)
                i = i + 1
            Next
        End If

    End Sub

#End Region

    Private Sub FrmActions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
    End Sub

    Private Sub CmdAdd_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CmdAdd.Click
        Dim Frm As New CtrlAction

        Frm.InfoAction = New StActions
        ' A new control is appended, so the current Count is its final zero-based position and
        ' Count + 1 is its caption number.
        Frm.Tag = FlowActions.Controls.Count
        Frm.FrmAct.Text = "Acción: " & CStr(FlowActions.Controls.Count + 1)

        AddHandler Frm.BorrarControl, AddressOf BorrarControl
        FlowActions.Controls.Add(Frm)

        Me.CmdEliminar.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.BtnAceptar.Enabled = True
    End Sub

    Private Sub CmdEliminar_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CmdEliminar.Click
        If ExpertisApp.GenerateMessage("Se borrará todo el listado de acciones actual.|¿Desea Continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbCrLf) = DialogResult.Yes Then
            ' The controls are copied out before Clear so they can still be disposed, because
            ' removing a control from a collection does not dispose it. An empty panel yields an
            ' empty array.
            Dim Ctrls(FlowActions.Controls.Count - 1) As Control
            FlowActions.Controls.CopyTo(Ctrls, 0)
            FlowActions.Controls.Clear()
            For Each Ctrl As Control In Ctrls
                Ctrl.Dispose()
            Next
            CmdEliminar.Enabled = Janus.Windows.UI.InheritableBoolean.False
        End If
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        ' DialogResult is set only after validation succeeds, so a failing check keeps the form
        ' open for corrections.
        If CheckData() = True Then

            SaveData()
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        ' Cancel skips SaveData, so Actions keeps the array it held before the dialog opened.
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
