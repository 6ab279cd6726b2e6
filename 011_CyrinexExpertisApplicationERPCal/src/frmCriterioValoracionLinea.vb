' Shows a modal dialog that lists one quality criterion's lines in a grid, loaded by filtering on
' the criterion ID. Adding and editing rows is allowed only when the caller passes permission.
' Accepting saves the grid and closes with OK, and any row without an IDDemerito value is rejected
' with a warning.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Calidad
Public Class frmCriterioValoracionLinea
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    ''' <summary>
    ''' Fills the controls and binds the grid before calling ShowDialog, so the caller gets the
    ''' dialog result only after the user closes the form.
    ''' </summary>
    Public Function AbrirCriterioValLinea( _
           ByVal StrIDCriterio As String, _
           ByVal StrDescCriterio As String, _
           ByVal IntTipoCriterio As Integer, _
    ByVal BlnPermitir As Boolean) As System.Windows.Forms.DialogResult

        TxtCriterio.Text = StrIDCriterio
        ULblDescCriterio.Text = StrDescCriterio

        Dim Dt As DataTable
        Dim objCriLinea As New Business.Calidad.CriterioValoracionLinea

        Dim Fil As New Filter
        Fil.Add(New FilterItem("IDCriterio", FilterOperator.Equal, StrIDCriterio))

        ' The enumeration list is bound first so that setting Value can select the matching item.
        CmbTipo.DataSource = EnumData.EnumView("enumCriteriosCalidad")
        CmbTipo.Value = IntTipoCriterio

        Dt = objCriLinea.Filter(Fil)
        GridLineas.DataSource = Dt

        ' A False flag maps to InheritableBoolean.False, which blocks both new rows and edits.
        GridLineas.AllowAddNew = IIf(BlnPermitir, Janus.Windows.GridEX.InheritableBoolean.True, Janus.Windows.GridEX.InheritableBoolean.False)
        GridLineas.AllowEdit = IIf(BlnPermitir, Janus.Windows.GridEX.InheritableBoolean.True, Janus.Windows.GridEX.InheritableBoolean.False)

        ' New rows default to the criterion shown, so added lines belong to it.
        GridLineas.Columns("IDCriterio").DefaultValue = TxtCriterio.Text

        Return MyBase.ShowDialog
    End Function

    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click
        ' Pending grid changes are saved before the OK result closes the modal form.
        UpdateData(True)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub GridLineas_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridLineas.AddingRecord
        ' The same check runs on update below, so a row can't be committed without a score.
        If Length(GridLineas.GetValue("IDDemerito")) = 0 Then
            ExpertisApp.GenerateMessage("Debe de insertar una puntuación. Por favor, revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If
    End Sub

    Private Sub GridLineas_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridLineas.UpdatingRecord
        If Length(GridLineas.GetValue("IDDemerito")) = 0 Then
            ExpertisApp.GenerateMessage("Debe de insertar una puntuación. Por favor, revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If
    End Sub

End Class
