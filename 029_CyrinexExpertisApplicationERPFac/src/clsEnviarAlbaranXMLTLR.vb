' Takes the IDAlbaran of the first row of the passed record table as an integer when the table
' exists and has rows; otherwise nothing happens.
#Region "Imports"

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DA
Imports Cyrinex.Expertis.Engine.UI.Forms
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper

#End Region

Public Class clsEnviarAlbaranXMLTLR
	Implements IAction

    Public Sub Execute(ByVal entityName As String, ByVal programID As System.Guid, ByVal record As System.Data.DataTable) Implements Engine.IAction.Execute
        ' AndAlso short-circuits, so Rows is read only on a non-null table.
        If Not (record Is Nothing) AndAlso (record.Rows.Count > 0) Then
            'Se coge el primero para la validación de un albarán
            Dim intIDAlbaran As Integer = CInt(record.Rows(0)("IDAlbaran"))

        End If
    End Sub

   
End Class
