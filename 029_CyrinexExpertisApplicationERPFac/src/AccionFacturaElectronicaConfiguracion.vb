' Opens the FrmParamFactElec form as a modal dialog when the action runs, and disposes it once the
' dialog is closed.
#Region "Imports"
Imports Cyrinex.Expertis.Engine
#End Region

Public Class AccionFacturaElectronicaConfiguracion
    Implements IAction

#Region "IAction Members"
    Public Sub Execute(ByVal entityName As String, ByVal programID As System.Guid, ByVal record As System.Data.DataTable) Implements IAction.Execute
        Using frmParamGF As New FrmParamFactElec

            frmParamGF.ShowDialog()

        End Using
    End Sub
#End Region

End Class
