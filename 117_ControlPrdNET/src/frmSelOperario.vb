' Asks for the operator of the current production record, chosen from a grid or entered through
' NumPad.GetCode or the keyboard. On each activation, the grid is loaded with operators whose
' BonosProduccion is True. GetDescOperario searches that same table, so an ID counts as known only
' if it appears there. Validation keeps btnOk enabled only for an empty or known ID. OK stores the
' ID in row 0 of the main form's dtOFControl, passes its description to SetOperario and advances
' the action list.
Option Compare Text
Public Class frmSelOperario
    Inherits ControlPrdNET.frmActionBase

#Region "Windows Form Designer generated code "


#End Region

#Region "Declaraciones"
#End Region

#Region "Propiedades"

#End Region

#Region "Rutinas privadas"
    Private Sub frmSelOperario_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txtIdOperario.Text = String.Empty
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub frmSelOperario_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Reloaded on every activation. The table becomes the grid's DataSource, which
        ' GetDescOperario reads back for lookups.
        Dim dtOperarios As DataTable = New Cyrinex.Expertis.Business.General.Operario().Filter(New Cyrinex.Expertis.Engine.FilterItem("BonosProduccion", Cyrinex.Expertis.Engine.FilterOperator.Equal, True), "IdOperario", "IdOperario, DescOperario")
        Me.Icon = My.Resources.iOperario
        Me.gridOperario.DataSource = dtOperarios
        Me.lblTitle.Text = "Identificación de Operario"
    End Sub

    Private Sub btnOK_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' An empty ID does nothing, and the form stays open.
        If Len(Me.txtIdOperario.Text) <> 0 Then
            CType(Me.ParentForm, frmMain).dtOFControl.Rows(0)("IDOperario") = Me.txtIdOperario.Text
            CType(Me.ParentForm, frmMain).SetOperario(Me.GetDescOperario(Me.txtIdOperario.Text))
            Me.Visible = False
            Me.ActionList.NextAction()
        End If
    End Sub

#End Region

#Region "Eventos"
    Private Sub gridOperario_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gridOperario.MouseDown
        Dim lngPos As Integer = Me.gridOperario.RowPositionFromPoint(e.X, e.Y)
        ' Only a non-negative row position copies an ID.
        If lngPos >= 0 Then
            Me.txtIdOperario.Text = Me.gridOperario.GetRow(lngPos).Cells("IdOperario").Value
            ' Validation runs first, then the button is enabled regardless, because the ID came
            ' from the loaded table.
            Me.txtIDOperario_Validating(txtIdOperario, New System.ComponentModel.CancelEventArgs)
            Me.btnOk.Enabled = True
        End If
    End Sub

    Private Sub txtIDOperario_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIdOperario.Click
        CType(Me.ParentForm, frmMain).HideMenu()
        ' The text is replaced by the returned code and validated, so btnOk follows the new value.
        Me.txtIdOperario.Text = NumPad.GetCode()
        txtIDOperario_Validating(txtIdOperario, New System.ComponentModel.CancelEventArgs)
    End Sub

    Private Sub txtIDOperario_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtIdOperario.Validating
        Dim blnCancel As Boolean = False

        If Len(Me.txtIdOperario.Text) <> 0 Then
            ' A non-empty ID cancels when no description is found. For example, an ID missing from
            ' the grid's table gives String.Empty, which cancels and disables OK.
            blnCancel = IIf(Len(Me.GetDescOperario(Me.txtIdOperario.Text)) = 0, True, False)
        End If
        btnOk.Enabled = Not blnCancel
        e.Cancel = blnCancel
    End Sub

    Private Sub txtIDOperario_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIdOperario.KeyUp
        Dim objCancelEventArgs As New System.ComponentModel.CancelEventArgs
        ' Validates on every key release, so btnOk tracks the text while typing. Enter submits
        ' only when the check passes.
        Me.txtIDOperario_Validating(txtIdOperario, objCancelEventArgs)
        If e.KeyCode = Keys.Enter AndAlso Not objCancelEventArgs.Cancel Then
            btnOK_Click(btnOk, Nothing)
        End If
    End Sub

    Private Function GetDescOperario(ByVal strIDOperario As String) As String
        Dim tdbOperarios As DataTable
        Dim trsOperarios As DataRow()
        Dim objFilter As Cyrinex.Expertis.Engine.Filter

        ' Len returns an Integer used as a Boolean, so any non-zero length counts as True.
        If Len(strIDOperario) Then
            tdbOperarios = CType(Me.gridOperario.DataSource, DataTable)
            If Not tdbOperarios Is Nothing Then
                objFilter = New Cyrinex.Expertis.Engine.Filter
                objFilter.Add(New Cyrinex.Expertis.Engine.FilterItem("IdOperario", strIDOperario))
                ' Composes the filter IdOperario = strIDOperario into an ADO expression for
                ' DataTable.Select. The first matching row supplies the description, and no match
                ' returns String.Empty.
                trsOperarios = tdbOperarios.Select(objFilter.Compose(New Cyrinex.Expertis.Engine.AdoFilterComposer))
                If trsOperarios.Length > 0 Then
                    Return trsOperarios(0)("DescOperario")
                Else
                    Return String.Empty
                End If
            Else
                Return String.Empty
            End If
        End If
        Return String.Empty
    End Function

#End Region
End Class
