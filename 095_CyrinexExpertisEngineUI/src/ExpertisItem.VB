Imports Cyrinex.Expertis.Engine.Global
Imports System.Windows.Forms

Public Class ExpertisItem
    Property EntityID As String
    Property DatabaseID As Guid
    Property ProgramID As Guid

    Shared Function FromFile(ByVal fileName As String) As ExpertisItem
        Return DeserializeFromXmlFile(Of ExpertisItem)(fileName)
    End Function

    Shared Function FromFile() As ExpertisItem
        Dim openDialog As New System.Windows.Forms.OpenFileDialog
        openDialog.Filter = "Expertis files (*.expertis)|*.expertis|All files (*.*)|*.*"
        openDialog.Multiselect = False
        openDialog.RestoreDirectory = True
        If openDialog.ShowDialog() = DialogResult.OK Then
            Return FromFile(openDialog.FileName)
        End If
    End Function

End Class
