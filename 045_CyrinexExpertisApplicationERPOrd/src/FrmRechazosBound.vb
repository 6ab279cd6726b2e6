' Shows a grid of OFControlRechazo rows scoped to one control row. ShowDialog filters the grid by
' that row's IDOFControl, gives new rows its FactorProduccion and IDOFControl as defaults, and
' makes the grid view-only when the row has a parent. OK saves the grid's changes through
' UpdateData before closing, while Cancel closes without saving.
Imports Cyrinex.Expertis.Engine

Public Class FrmRechazosBound

    ''' <summary>
    ''' Row passed to ShowDialog; if it is Nothing, the grid gets no filter, defaults or locking.
    ''' </summary>
    Private mOFControl As Janus.Windows.GridEX.GridEXRow

    Public Overloads Function ShowDialog(ByVal source As Janus.Windows.GridEX.GridEXRow) As System.Windows.Forms.DialogResult
        mOFControl = source
        If Not mOFControl Is Nothing Then
            Dim flt As New Filter
            flt.Add(New NumberFilterItem("IDOFControl", mOFControl.Cells("IDOFControl").Value))
            Me.grid.Filter = flt


            Me.grid.Columns("FactorProduccion").DefaultValue = mOFControl.Cells("FactorProduccion").Value
            Me.grid.Columns("IDOFControl").DefaultValue = mOFControl.Cells("IDOFControl").Value

            ' A non-empty IDOFControlPadre blocks adding, editing and deleting, and removes the
            ' IDCausaRechazo button.
            If Length(mOFControl.Cells("IDOFControlPadre").Value) > 0 Then
                Me.grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
                Me.grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
                Me.grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
                Me.grid.Columns("IDCausaRechazo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton

            End If
        End If
        Return MyBase.ShowDialog()
    End Function

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' Only the OK path saves grid edits.
        Me.UpdateData(True)
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
