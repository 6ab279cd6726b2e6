' Edits the EMCSCodigos rows whose TipoCodigo is 400 in a grid and saves them on Accept. New rows
' are given that type and today's start date. Rows lacking IDCodigo or DescCodigo are refused.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Namespace Expertis.Application.ERP.EMCS
Public Class frmCAEs

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Dim dtVista As DataTable = Me.Grid.DataSource
        Try
            Dim oCodigos As New Business.EMCS.EMCSCodigos
            ' The whole bound table goes to a single Update; if it throws, the error is shown and
            ' the form stays open with the edits intact.
            oCodigos.Update(dtVista)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            Windows.Forms.MessageBox.Show(ex.Message, Me.Text, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmCAEs_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fil As New Expertis.Engine.Filter()
        fil.Add(New Expertis.Engine.FilterItem("TipoCodigo", 400))

        Dim dt As DataTable = (New Business.EMCS.EMCSCodigos).Filter(fil)
        Me.Grid.DataSource = dt
        ' Defaulting TipoCodigo to 400 keeps added rows inside the filter this form loads.
        Me.Grid.Columns("TipoCodigo").DefaultValue = 400
        Me.Grid.Columns("FechaInicio").DefaultValue = Today

    End Sub

    Private Sub Grid_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.AddingRecord
        ' Adding a row is cancelled when either the code or its description is empty.
        If Length(Me.Grid.GetValue("IDCodigo")) = 0 OrElse Length(Me.Grid.GetValue("DescCodigo")) = 0 Then e.Cancel = True
    End Sub

End Class
End Namespace
