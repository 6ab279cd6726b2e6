' Wraps the first row's IDAlbaran in a one-item list and passes it to frmVincularDAAAlbaran. The
' calling form is refreshed only when the dialog returns OK.
Imports Cyrinex.Lornezo.Engine
Imports Cyrinex.Lornezo.Engine.UI
Imports Cyrinex.Lornezo.Application.ERP.CommonClasses

Namespace Lornezo.Application.ERP.EMCS
    Public Class ActionVincularDAA
        Implements Cyrinex.Lornezo.Engine.IAction
        Public Sub Execute(ByVal entityName As String, ByVal programID As System.Guid, ByVal record As System.Data.DataTable) Implements Cyrinex.Lornezo.Engine.IAction.Execute
            Dim f As frmVincularDAAAlbaran
            Dim lstAlbaranes As List(Of Integer)
            If record.Rows.Count > 0 Then
                lstAlbaranes = New List(Of Integer)
                ' The field is converted to Integer on Add, so a null IDAlbaran throws.
                lstAlbaranes.Add(record.Rows(0)("IDAlbaran"))
                f = New frmVincularDAAAlbaran
                ' This overload takes a list of IDs with False and -1, whereas
                ' ActionVincularAlbaran passes IDDAA to another overload.
                If f.AbrirFormulario(lstAlbaranes, False, -1) = Windows.Forms.DialogResult.OK Then
                    ActionRefreshSimpleForm(programID)
                End If
            End If
        End Sub
    End Class
End Namespace
