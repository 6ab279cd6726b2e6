' Shows a modal dialog with a grid of specifications for one request line, plus the article ID and
' description in text boxes. The caller invokes AbrirEspecificaciones, which sets everything up
' and then blocks on ShowDialog. Accepting saves only when the grid's DataTable has pending
' changes, and both buttons close the dialog.
Option Compare Text
Imports Cyrinex.Expertis.Engine

Public Class frmEspArticulo
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Public Overrides ReadOnly Property RequeryRecords() As RequeryMode
        Get
            Return RequeryMode.NoRequery
        End Get
    End Property

    Public Sub AbrirEspecificaciones(ByVal intIDLineaSolicitud As Integer, ByVal strIDArticulo As String, ByVal strDescArticulo As String, ByVal blnEnabled As Boolean)
        Me.txtIDArticulo.Text = strIDArticulo
        Me.txtDescArticulo.Text = strDescArticulo

        With Me.Grid
            Me.cmdAceptar.Enabled = blnEnabled
            ' When blnEnabled is False, both accepting and grid editing are turned off, so the
            ' dialog is view-only.
            If blnEnabled = False Then .AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False

            Dim And1 As New Filter

            And1.Add(New NumberFilterItem("IDLineaSolicitud", intIDLineaSolicitud))

            .Filter = And1
            ' ShowDialog blocks until the form closes, so all setup must come before this call.
            Me.ShowDialog()
        End With
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        Dim Dat As DataTable
        Dim i As Integer

        Dat = CType(Me.Grid.DataSource, DataTable).GetChanges

        ' GetChanges returns Nothing when no rows changed, which counts as zero here, so nothing
        ' is saved.
        i = If(Dat Is Nothing, 0, Dat.Rows.Count)
        If i > 0 Then
            Me.UpdateData(True)
        End If
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
