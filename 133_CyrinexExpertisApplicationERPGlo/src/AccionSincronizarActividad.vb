' Runs a manual Outlook sync of one activity, taken from the first row of the record, after the
' user confirms. A general parameter is checked first. When that check returns True, the manual
' path is refused with a message saying automatic activity sync is on. Otherwise a Yes/No prompt
' decides whether a dataSincronizacion built from the activity ID goes to
' IntegracionOutlook.Sincronizar, and a closing message reports finished or cancelled.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Util
Imports Cyrinex.Expertis.IntegracionOffice

Public Class AccionSincronizarActividad
    Implements IAction

    Public Sub Execute(ByVal EntityName As String, ByVal ProgramID As System.Guid, ByVal Record As System.Data.DataTable) Implements Engine.IAction.Execute
        Dim dtSincronizacion As dataSincronizacion
        Dim mensaje As String
        Dim msgResult As MsgBoxResult

        If Not New Business.General.Parametro().AltaCitaActividadCRMOutlook() Then

            mensaje = "Se sincronizará la Actividad selecciona. ¿Desea continuar?"
            msgResult = ExpertisApp.GenerateMessage(mensaje, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If msgResult = Windows.Forms.DialogResult.Yes Then

                ' Only the first row is read, so a multi-row selection syncs just one activity;
                ' Record must hold at least one row with an IDActividad column.
                dtSincronizacion = New dataSincronizacion(CInt(Record.Rows(0)("IDActividad")), dataSincronizacion.enumTipoSincroPersonasContacto.Ninguna)
                Call IntegracionOutlook.Sincronizar(dtSincronizacion)

                ExpertisApp.GenerateMessage("Sincronización finalizada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else

                ExpertisApp.GenerateMessage("Sincronización cancelada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ExpertisApp.GenerateMessage("La sincronización de actividades automática está activada, no se puede llevar a cabo la manual.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

End Class
