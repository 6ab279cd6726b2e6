' Action that detaches the linked DUA invoice from a purchase invoice header. It checks that the
' first record row has a DUA and is still pending, then runs the unlink task with the invoice ID,
' reports success and refreshes the calling form. Option Compare Text makes the entity name
' comparison case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Comon
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business


Public Class DesasociarFacturaDUA
    Implements Cyrinex.Expertis.Engine.IAction

    Public Sub Execute(ByVal entityName As String, ByVal programID As Guid, ByVal record As System.Data.DataTable) Implements Cyrinex.Expertis.Engine.IAction.Execute

        ' Only the first row is read. A null or empty table, or any other entity name, ends the
        ' action silently.
        If Not record Is Nothing AndAlso record.Rows.Count > 0 AndAlso entityName = GetType(Cyrinex.Expertis.Business.Negocio.FacturaCompraCabecera).Name Then

            If Length(record.Rows(0).Item("IDFacturaDUA")) = 0 Then
                ExpertisApp.GenerateMessage("La factura no tiene asociado un DUA.")
                Return
            End If

            ' Any state other than Pendiente, such as an already posted invoice, is refused before
            ' anything is changed.
            If record.Rows(0).Item("Estado") <> Business.BusinessEnum.enumfccEstado.Pendiente Then
                ExpertisApp.GenerateMessage("Sólo se puede desasociar un DUA en una factura sin contabilizar.")
                Return
            End If

            ' A null IDFactura becomes 0 through Nz before it is passed to the task data.
            Dim IDFra As Integer = Nz(record.Rows(0).Item("IDFactura"), 0)
            Dim odata As New Cyrinex.Expertis.Business.ActualizacionesDirectas.ProcesoAsociarFacturaDUA.DataAsociarFacturaDUA(IDFra)
            ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.ActualizacionesDirectas.ProcesoAsociarFacturaDUA.DataAsociarFacturaDUA) _
                (AddressOf Business.ActualizacionesDirectas.ProcesoAsociarFacturaDUA.DesAsociarFacturaDUA, odata)

            ExpertisApp.GenerateMessage("Se ha desvinculado la Factura DUA.")

            ' The program's form is refreshed so that it reloads the invoice after the unlink.
            General.ActionRefreshSimpleForm(programID)

        End If

    End Sub
End Class
