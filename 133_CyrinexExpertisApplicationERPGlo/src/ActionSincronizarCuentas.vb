' Builds a dataSincronizacion from the user's choices and the current record, then passes it to
' IntegracionOutlook.Sincronizar. Execute reads two choices from a configuration dialog, an
' activity scope and a contact-person scope, and picks one of several dataSincronizacion
' constructors from them. SincronizarCuentasOperario is a shared entry point: it asks for
' confirmation, looks up the current user's operator, and syncs only when that operator has
' activities dated today. Option Compare Text makes string comparisons in these files
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Util
Imports Cyrinex.Expertis.IntegracionOffice

Public Class ActionSincronizarCuentas
    Implements IAction

    Public Sub Execute(ByVal EntityName As String, ByVal ProgramID As System.Guid, ByVal Record As System.Data.DataTable) Implements Engine.IAction.Execute
        Dim dtSincronizacion As dataSincronizacion
        Dim frm As frmConfigSincronizacionCuenta

        ' The form is disposed in the Finally block, so it is released even when the sync throws.
        frm = New frmConfigSincronizacionCuenta
        Try
        If frm.ShowDialog() = DialogResult.OK Then

            ' When both choices are Ninguna, the accepted dialog leads to no sync and no message.
            If frm.TipoSincronizacionActividades <> frmConfigSincronizacionCuenta.enumTipoSincroActividades.Ninguna OrElse frm.TipoSincronizacionPersonasContacto <> dataSincronizacion.enumTipoSincroPersonasContacto.Ninguna Then
                If frm.TipoSincronizacionActividades <> frmConfigSincronizacionCuenta.enumTipoSincroActividades.Ninguna Then
                    If frm.TipoSincronizacionActividades = frmConfigSincronizacionCuenta.enumTipoSincroActividades.ActividadesCuenta Then
                        ' Account scope passes the first row's company ID as a string, so a row
                        ' with IDEmpresa 42 passes "42".
                        dtSincronizacion = New dataSincronizacion(CStr(Record.Rows(0)("IDEmpresa")), frm.TipoSincronizacionPersonasContacto)
                    ElseIf frm.TipoSincronizacionActividades = frmConfigSincronizacionCuenta.enumTipoSincroActividades.ActividadesOperario Then
                        ' Operator scope reads nothing from the record; the True flag matches the
                        ' one SincronizarCuentasOperario uses.
                        dtSincronizacion = New dataSincronizacion(frm.TipoSincronizacionPersonasContacto, True)
                    Else
                        ' Any other activity scope falls back to the single activity in the first
                        ' row's IDActividad.
                        dtSincronizacion = New dataSincronizacion(CInt(Record.Rows(0)("IDActividad")), frm.TipoSincronizacionPersonasContacto)
                    End If
                Else
                    ' Contacts-only case: the False flag sets it apart from the operator case, and
                    ' the company ID is attached afterwards only when contacts are scoped to the
                    ' account.
                    dtSincronizacion = New dataSincronizacion(frm.TipoSincronizacionPersonasContacto, False)
                    If frm.TipoSincronizacionPersonasContacto = dataSincronizacion.enumTipoSincroPersonasContacto.Cuenta Then
                        dtSincronizacion.IDEmpresa = Record.Rows(0)("IDEmpresa")
                    End If
                End If


                Call IntegracionOutlook.Sincronizar(dtSincronizacion)

                ExpertisApp.GenerateMessage("Sincronización finalizada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Else

            ExpertisApp.GenerateMessage("Sincronización cancelada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Finally
            frm.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Shared, so it can be called without a record or an instance.
    ''' </summary>
    Public Shared Sub SincronizarCuentasOperario()
        Dim dtCuentas As DataTable
        Dim dtSincronizacion As dataSincronizacion
        Dim msgResult As MsgBoxResult
        Dim f As Filter
        Dim idOperario As String

        msgResult = ExpertisApp.GenerateMessage("Se sincronizarán todas las Actividades asociadas a su Usuario. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If msgResult = Windows.Forms.DialogResult.Yes Then
            'Verificamos si el usuario tiene actividades para hacer
            'Cuidado: Escogemos la fecha del día para determinar las empresas
            'que tienen actividades asignadas.
            idOperario = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf Business.General.Operario.ObtenerIDOperarioUsuario, Nothing)
            ' The operator ID comes from the current user through a business task, and the filter
            ' limits the view's rows to that operator and to today's date.
            f = New Filter
            f.Add(New StringFilterItem("IDOperario", idOperario))
            f.Add(New DateFilterItem("Fecha", FilterOperator.Equal, Date.Today))
            dtCuentas = New DataEngine().Filter("vIntegracionOutlookActividades", f, "IDEmpresa", "IDEmpresa", False, False)

            ' The rows serve only as a yes/no test; the sync object does not receive the company
            ' list. With no rows, the method ends with no sync and no message.
            If Not dtCuentas Is Nothing AndAlso dtCuentas.Rows.Count > 0 Then
                dtSincronizacion = New dataSincronizacion(dataSincronizacion.enumTipoSincroPersonasContacto.Ninguna, True)
                Call IntegracionOutlook.Sincronizar(dtSincronizacion)

                ExpertisApp.GenerateMessage("Sincronización finalizada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ExpertisApp.GenerateMessage("Sincronización cancelada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
End Class
