' Syncs the tasks of one project to Outlook after the user confirms. Execute takes the project ID
' from the first row of the record and passes it to SincronizarTareasProyecto. That method is
' shared, so it can also be called directly with an ID. It prompts Yes/No, hands a
' dataSincronizacion built from that ID to IntegracionOutlook.Sincronizar, and reports finished or
' cancelled.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Util
Imports Cyrinex.Expertis.IntegracionOffice

Public Class ActionSincronizarTarea
    Implements IAction

    Public Sub Execute(ByVal EntityName As String, ByVal ProgramID As System.Guid, ByVal Record As System.Data.DataTable) Implements Engine.IAction.Execute
        Dim idObra As Integer

        ' The IDObra value is converted implicitly to Integer, so a null or non-numeric value
        ' throws here, before any prompt is shown.
        idObra = Record.Rows(0)("IDObra")

        SincronizarTareasProyecto(idObra)

    End Sub

    Public Shared Sub SincronizarTareasProyecto(ByVal IDObra As Integer)
        Dim dataSicronizacion As dataSincronizacion
        Dim mensaje As String
        Dim msgResult As MsgBoxResult

        mensaje = "Se sincronizarán las Tareas del Proyecto seleccionado. ¿Desea continuar?"
        msgResult = ExpertisApp.GenerateMessage(mensaje, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If msgResult = Windows.Forms.DialogResult.Yes Then
            dataSicronizacion = New dataSincronizacion(IDObra)
            Call IntegracionOutlook.Sincronizar(dataSicronizacion)

            ExpertisApp.GenerateMessage("Sincronización finalizada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else

            ExpertisApp.GenerateMessage("Sincronización cancelada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
End Class
