Imports Cyrinex.Lornezo.Engine
Imports Cyrinex.Lornezo.Engine.UI
Imports Cyrinex.Lornezo.Application.ERP.CommonClasses

Namespace Lornezo.Application.ERP.EMCS
    Public Class ActionVincularAlbaran
        Implements Cyrinex.Lornezo.Engine.IAction
        Public Sub Execute(ByVal entityName As String, ByVal programID As System.Guid, ByVal record As System.Data.DataTable) Implements Cyrinex.Lornezo.Engine.IAction.Execute
            Dim f As frmVincularDAAAlbaran
            Dim gID As System.Guid
            ' A null flag counts as False, so the form opens only when it is set. Does nothing
            ' when there are no rows.
            If record.Rows.Count > 0 AndAlso Nz(record.Rows(0).Item("DaaRecepcion"), False) Then
                f = New frmVincularDAAAlbaran
                ' The screen refreshes only when the form returns OK.
                If f.AbrirFormulario(record.Rows(0).Item("IDDAA")) = Windows.Forms.DialogResult.OK Then
                    ActionRefreshSimpleForm(programID)
                End If
            End If
        End Sub
    End Class
End Namespace
