' Opens the BDGDAARC form filtered to the NDAA value in the first row of the passed record, or
' shows an information message when that field is null.
Imports Cyrinex.Lornezo.Engine
Imports Cyrinex.Lornezo.Engine.UI
Imports Cyrinex.Lornezo.Engine.BE

Namespace Lornezo.Application.ERP.EMCS
    Public Class ActionAbrirDAA
        Implements Cyrinex.Lornezo.Engine.IAction
        Public Sub Execute(ByVal entityName As String, ByVal programID As System.Guid, ByVal record As System.Data.DataTable) Implements Cyrinex.Lornezo.Engine.IAction.Execute
            ' Only the first row is read, and an empty table does nothing.
            If record.Rows.Count > 0 Then
                If IsDBNull(record.Rows(0)("NDAA")) Then
                    LornezoApp.GenerateMessage("Este Albarán no tiene asociado ningún DAA", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                Else
                    ' The filter matches NDAA by equality against the raw field value, with no
                    ' conversion.
                    LornezoApp.OpenForm("BDGDAARC", New StringFilterItem("NDAA", FilterOperator.Equal, record.Rows(0)("NDAA")), Nothing, Nothing)
                End If
            End If
        End Sub
    End Class
End Namespace
