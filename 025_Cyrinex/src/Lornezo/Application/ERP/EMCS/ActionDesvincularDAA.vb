' Removes the DAA link from a record. It loads the record by the first row's IDAlbaran through
' AlbaranCompraCabecera, nulls IDDAA, NDAA and AadReferenceCode, saves it and refreshes the
' calling form.
Imports Cyrinex.Lornezo.Engine
Imports Cyrinex.Lornezo.Engine.UI
Imports Cyrinex.Lornezo.Engine.BE
Imports Cyrinex.Lornezo.Application.ERP.CommonClasses

Namespace Lornezo.Application.ERP.EMCS
    Public Class ActionDesvincularDAA
        Implements Cyrinex.Lornezo.Engine.IAction
        Public Sub Execute(ByVal entityName As String, ByVal programID As System.Guid, ByVal record As System.Data.DataTable) Implements Cyrinex.Lornezo.Engine.IAction.Execute
            If record.Rows.Count > 0 Then
                Dim be As Cyrinex.Lornezo.Business.Negocio.AlbaranCompraCabecera
                Dim dt As DataTable
                be = New Cyrinex.Lornezo.Business.Negocio.AlbaranCompraCabecera
                ' The fields are cleared on a freshly loaded table, so the saved values come from
                ' the business object's own data rather than the caller's copy.
                dt = be.SelOnPrimaryKey(record.Rows(0)("IDAlbaran"))
                If dt.Rows.Count > 0 Then
                    dt.Rows(0)("IDDAA") = DBNull.Value
                    dt.Rows(0)("NDAA") = DBNull.Value
                    dt.Rows(0)("AadReferenceCode") = DBNull.Value
                End If
                ' Update and the refresh still run when the lookup returns no rows, and then no
                ' row is altered.
                be.Update(dt)
                ActionRefreshSimpleForm(programID)
            End If
        End Sub
    End Class
End Namespace
