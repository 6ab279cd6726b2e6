' Menu actions for the accounting journal maintenance screen: they generate regularization, group
' 8 and 9 regularization, closing, opening and period-closing entries, import a chart of accounts,
' and copy a fiscal year's setup. Every action except the copy first asks the business layer,
' through ExpertisApp.ExecuteTask, whether the current fiscal year held in mstrEjercicioActual is
' closed, and shows a message instead of proceeding if it is. Most actions then open a modal
' dialog and, when it is accepted, call Execute so the screen reloads and shows the new entries.
' Option Compare Text makes string comparisons with = in this file ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DatabaseCreation
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Financiero.DiarioContable
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.ELF
Imports Cyrinex.Expertis.Application.CommonClasses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Resources
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Application.ERP.GlobalActions
Imports Cyrinex.Expertis.Engine.DAConfig
Imports Janus.Data
Imports Cyrinex.Expertis.ELF.Entity

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable

    Partial Public Class CIDiarioContBase
        Inherits CIMnto

#Region " Otras Acciones "

        ''' <summary>
        ''' Acción para generar el asiento de regularización
        ''' </summary>
        Protected Overridable Sub AccionAsientoRegularizacion()
            Dim frmAsientoReg As frmDiarioAsientoRegulariz
            ' Here bOK holds the raw EjercicioCerrado result, so True means the year is closed;
            ' the other actions apply Not and use the opposite sense.
            Dim bOK As Boolean = ExpertisApp.ExecuteTask(Of String, Boolean) _
             (AddressOf EjercicioContable.EjercicioCerrado, mstrEjercicioActual)

            'El ejercicio no debe estar CERRADO
            If bOK = False Then

                ' The dialog supplies the entry number, entry date and account that are later
                ' passed to DataAsientoRegularizacion.
                frmAsientoReg = New frmDiarioAsientoRegulariz
                'Mostramos el formulario para seleccionar el ejercicio a generar
                bOK = (frmAsientoReg.ShowDialog() = DialogResult.OK)

                If bOK Then

                    Dim ejercicio As New EjercicioContable
                    Dim dTblEjerc As DataTable

                    ' The fiscal year row is read again by primary key so its FechaDesde and
                    ' FechaHasta bounds can be checked against the chosen date.
                    dTblEjerc = ejercicio.SelOnPrimaryKey(mstrEjercicioActual)

                    ' An empty result means the current year code has no row, which leads to the
                    ' "does not exist" message instead of the generation.
                    bOK = dTblEjerc.Rows.Count > 0
                    ' Both bounds are inclusive, so a date equal to FechaDesde or FechaHasta
                    ' passes. Because And is used rather than AndAlso, both comparisons are always
                    ' evaluated.
                    If bOK Then
                        'Comprobamos que la fecha del asiento esté dentro del ejercicio
                        bOK = frmAsientoReg.FechaAsiento >= dTblEjerc.Rows(0)("FechaDesde") _
                            And frmAsientoReg.FechaAsiento <= dTblEjerc.Rows(0)("FechaHasta")

                        If bOK Then
                            Dim dalRget As New DataAsientoRegularizacion(mstrEjercicioActual, frmAsientoReg.NAsiento, frmAsientoReg.FechaAsiento, frmAsientoReg.CContable)

                            ' The business routine returns the number of entry lines it created. A
                            ' result of zero is treated as failure, and the user sees "No se ha
                            ' generado el asiento."
                            Dim nApuntes As Integer = ExpertisApp.ExecuteTask(Of DataAsientoRegularizacion, Integer) _
                           (AddressOf Global.Cyrinex.Expertis.Business.Financiero.DiarioContable.AsientoRegularizacion, dalRget)

                            bOK = nApuntes > 0

                            If bOK Then
                                ExpertisApp.GenerateMessage("Se han generado {0} apuntes", MessageBoxButtons.OK, MessageBoxIcon.Information, nApuntes)
                                ' Execute reloads the journal so that the newly generated lines
                                ' become visible.
                                Me.Execute()
                            Else
                                ExpertisApp.GenerateMessage("No se ha generado el asiento.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End If
                        Else
                            ExpertisApp.GenerateMessage("La fecha {0} está fuera del intervalo del ejercicio (desde: {1} hasta: {2})." _
                                , MessageBoxButtons.OK, MessageBoxIcon.Exclamation, frmAsientoReg.FechaAsiento _
                                , dTblEjerc.Rows(0)("FechaDesde"), dTblEjerc.Rows(0)("FechaHasta"))
                        End If
                    Else
                        ExpertisApp.GenerateMessage("El Ejercicio Contable {0} no existe.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, mstrEjercicioActual)
                    End If
                End If
                ' The dialog is disposed on every path after it was shown. This matters because a
                ' form shown with ShowDialog is not disposed automatically when it closes.
                frmAsientoReg.Dispose()

            Else
                ExpertisApp.GenerateMessage("El Ejercicio {0} está cerrado.", MessageBoxButtons.OK, MessageBoxIcon.Information, Quoted(mstrEjercicioActual))
            End If

        End Sub

        ''' <summary>
        ''' Acción para generar el asiento de regularización para grupos 8 y 9 superiores.
        ''' </summary>
        Protected Overridable Sub AccionAsientoRegularizacionGrupos8y9()
            Dim bOK As Boolean = ExpertisApp.ExecuteTask(Of String, Boolean) _
             (AddressOf EjercicioContable.EjercicioCerrado, mstrEjercicioActual)

            'El ejercicio no debe estar CERRADO
            If bOK = False Then

                ' The year code is handed to the REG89 form through this argument table, not
                ' through a dialog property.
                Dim htArguments As New Hashtable
                htArguments.Add("IDEjercicio", mstrEjercicioActual)

                ' If REG89 is already open it is closed first, so the form that opens next
                ' receives the current year as its argument.
                bOK = ExpertisApp.IsFormOpen("REG89")
                If bOK Then
                    ExpertisApp.CloseForm("REG89")
                End If

                ' This action does not call Execute, so the journal is not refreshed from here.
                ExpertisApp.OpenForm("REG89", Nothing, htArguments, Me)

            Else
                ExpertisApp.GenerateMessage("El Ejercicio {0} está cerrado.", MessageBoxButtons.OK, MessageBoxIcon.Information, Quoted(mstrEjercicioActual))
            End If

        End Sub


        ''' <summary>
        ''' Acción para generar el asiento de cierre
        ''' </summary>
        Protected Overridable Sub AccionAsientoCierre()
            Dim frmAsientoCierre As frmDiarioAsientoCierre
            ' The Not makes bOK mean "year still open", the opposite sense from the first two
            ' actions.
            Dim bOK As Boolean = Not ExpertisApp.ExecuteTask(Of String, Boolean) _
             (AddressOf EjercicioContable.EjercicioCerrado, mstrEjercicioActual)

            'El ejercicio no debe estar CERRADO
            If bOK Then
                'Comprobamos que no quede descuadre en el asiento
                bOK = TotalDescuadre = 0

                ' The preceding check demands that TotalDescuadre be exactly zero; any imbalance,
                ' however small, blocks the closing entry.
                If bOK Then
                    frmAsientoCierre = New frmDiarioAsientoCierre
                    'Mostramos el formulario para seleccionar el ejercicio a generar
                    frmAsientoCierre.ShowDialog()

                    ' Any result other than Cancel counts as acceptance. Closing the modal window
                    ' with its close box yields Cancel, so it does not trigger a refresh.
                    bOK = frmAsientoCierre.DialogResult <> DialogResult.Cancel

                    If bOK Then
                        Me.Execute()
                    End If
                    frmAsientoCierre.Dispose()
                    ' The disposed dialog reference is cleared as well. The opening and period
                    ' actions leave their variable set after disposal.
                    frmAsientoCierre = Nothing
                Else
                    ' This message is shown when the journal is unbalanced and no dialog was
                    ' opened.
                    ExpertisApp.GenerateMessage("Queda algún asiento sin cuadrar.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                ExpertisApp.GenerateMessage("El Ejercicio {0} está cerrado.", MessageBoxButtons.OK, MessageBoxIcon.Information, Quoted(mstrEjercicioActual))
            End If

        End Sub

        ''' <summary>
        ''' Acción para generar el asiento de apertura
        ''' </summary>
        Protected Overridable Sub AccionAsientoApertura()
            Dim fra As frmDiarioAsientoApertura
            Dim bOK As Boolean = Not ExpertisApp.ExecuteTask(Of String, Boolean) _
             (AddressOf EjercicioContable.EjercicioCerrado, mstrEjercicioActual)

            'El ejercicio no debe estar CERRADO
            If bOK Then

                fra = New frmDiarioAsientoApertura
                'Mostramos el formulario para seleccionar el ejercicio a generar
                fra.ShowDialog()

                ' The dialog result is captured before Dispose, and the refresh runs only after
                ' the form is released.
                bOK = fra.DialogResult <> DialogResult.Cancel
                fra.Dispose()
                If bOK Then

                    Me.Execute()
                End If
            Else
                ExpertisApp.GenerateMessage("El Ejercicio {0} está cerrado.", MessageBoxButtons.OK, MessageBoxIcon.Information, Quoted(mstrEjercicioActual))
            End If

        End Sub

        ''' <summary>
        ''' Acción para generar el asiento de cierre de mes
        ''' </summary>
        Protected Overridable Sub AccionCierrePeriodo()
            Dim fra As frmDiarioCierrePeriodo
            Dim bOK As Boolean = Not ExpertisApp.ExecuteTask(Of String, Boolean) _
             (AddressOf EjercicioContable.EjercicioCerrado, mstrEjercicioActual)

            'El ejercicio no debe estar CERRADO
            If bOK Then

                fra = New frmDiarioCierrePeriodo
                'Mostramos el formulario para seleccionar el ejercicio a generar
                fra.ShowDialog()

                ' As with the opening entry, any result other than Cancel counts as acceptance,
                ' and the refresh runs after disposal.
                bOK = fra.DialogResult <> DialogResult.Cancel
                fra.Dispose()
                If bOK Then

                    Me.Execute()
                End If
            Else
                ExpertisApp.GenerateMessage("El Ejercicio {0} está cerrado.", MessageBoxButtons.OK, MessageBoxIcon.Information, Quoted(mstrEjercicioActual))
            End If
        End Sub

        ''' <summary>
        ''' Imports a chart of accounts only while the current year is open. The dialog's result is
        ''' ignored and the journal is not reloaded afterward.
        ''' </summary>
        Protected Overridable Sub AccionImportacionPlanContable()
            Dim fraImp As frmImportarPlanContable
            Dim bOK As Boolean = Not ExpertisApp.ExecuteTask(Of String, Boolean) _
             (AddressOf EjercicioContable.EjercicioCerrado, mstrEjercicioActual)

            'El ejercicio no debe estar CERRADO
            If bOK Then

                ' The import dialog is created, shown modally and disposed in sequence, with no
                ' result read from it.
                fraImp = New frmImportarPlanContable
                fraImp.ShowDialog()
                fraImp.Dispose()
            Else
                ExpertisApp.GenerateMessage("El Ejercicio {0} está cerrado.", MessageBoxButtons.OK, MessageBoxIcon.Information, Quoted(mstrEjercicioActual))
            End If
        End Sub

        ''' <summary>
        ''' Acción para copiar el diseño del ejercicio contable
        ''' </summary>
        Protected Overridable Sub AccionCopiaEjercicioPlanDiario()

            ' Unlike the other actions, copying does not check whether the year is closed. It
            ' refreshes only on an explicit OK, rather than on any result other than Cancel.
            Dim frmCopiaEj As New frmCopiaEjercPlanDiario
            If (frmCopiaEj.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                Me.Execute()
            End If
            ' Disposal happens whether or not the copy was confirmed.
            frmCopiaEj.Dispose()

        End Sub

#End Region

    End Class


End Namespace
