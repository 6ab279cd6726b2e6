' Renumbers the journal entries of the current fiscal year, read from
' DiarioContableGeneral.mstrEjercicioActual, from a chosen starting entry onward so they begin at
' a new number. On load the start list is filled with that year's entry numbers. Leaving the start
' field copies its value into the new-number field. On accept the code checks that the year is
' open, then runs three business tasks in order: a conflict check over the number range, an
' availability check, and the renumbering itself. The renumbering ordering comes from two mutually
' exclusive check boxes, and Option Compare Text makes string comparisons here case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Financiero.DiarioContable


Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class frmRenumerarAsientos
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

#Region "Eventos del formulario"
    ''' <summary>
    ''' Checking one ordering option clears the other, but unchecking one never checks the other.
    ''' Both can end up unchecked, and cmbAceptar_Click then treats that as date ordering.
    ''' </summary>
    Private Sub fwiPorFecha_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiPorFecha.CheckedChanged
        If fwiPorFecha.Checked Then
            fwiPorAsiento.Checked = False
        End If
    End Sub
    Private Sub fwiPorAsiento_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiPorAsiento.CheckedChanged
        If fwiPorAsiento.Checked Then
            fwiPorFecha.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' An empty field passes, so the required-field check in cmbAceptar_Click is what catches it.
    ''' Non-numeric text cancels the focus change, clears the field and returns focus to it.
    ''' </summary>
    Private Sub fwiNAsientoDesde_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fwiNAsientoDesde.Validating
        If 0 < Len(fwiNAsientoDesde.Text) AndAlso Not IsNumeric(fwiNAsientoDesde.Text) Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("El valor introducido debe ser numérico.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            fwiNAsientoDesde.Text = String.Empty
            fwiNAsientoDesde.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Runs only after Validating succeeds, so the new number defaults to the start number each
    ''' time the start field is left. Any value typed into the new-number field before that is
    ''' overwritten.
    ''' </summary>
    Private Sub fwiNAsientoDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiNAsientoDesde.Validated
        fwiNAsientoNuevo.Text = fwiNAsientoDesde.Text
    End Sub
    Private Sub fwiNAsientoNuevo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fwiNAsientoNuevo.Validating
        If 0 < Len(fwiNAsientoNuevo.Text) AndAlso Not IsNumeric(fwiNAsientoNuevo.Text) Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("El valor introducido debe ser numérico.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            fwiNAsientoNuevo.Text = String.Empty
            fwiNAsientoNuevo.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Despite its name, this handles the form's own Load event, so the start list is filled once
    ''' when the form opens.
    ''' </summary>
    Private Sub fwiNAsientoDesde_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CargarCombo()
    End Sub
    Private Sub CargarCombo()
        ' With no current year set, or with no matching rows, the start list keeps whatever
        ' DataSource it already had.
        If [Global].Length(DiarioContableGeneral.mstrEjercicioActual) <> 0 Then
            Dim ofiEjercicioActual As Filter = New Filter
            Dim dtFiltro As DataTable
            ofiEjercicioActual.Add("IDEjercicio", _
                                    FilterOperator.Equal, _
                                    DiarioContableGeneral.mstrEjercicioActual, _
                                    FilterType.Boolean)
            Dim o As New DataEngine
            dtFiltro = o.Filter("VFrmRenumerarAsientosDiarioContable", _
                                ofiEjercicioActual, "NAsiento", "NAsiento", False, False)
            If dtFiltro.Rows.Count <> 0 Then
                fwiNAsientoDesde.DataSource = dtFiltro
            End If
        End If
    End Sub
    Private Sub cmbCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        Me.Close()
    End Sub
    Private Sub cmbAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        ' Concatenating String.Empty turns a Nothing year into an empty string, so the length test
        ' skips the whole process instead of failing.
        If [Global].Length(DiarioContableGeneral.mstrEjercicioActual & String.Empty) <> 0 Then
            Dim dtEstadoEjercicio As DataTable
            Dim ofiEjerciciosCerrados As New Filter
            ofiEjerciciosCerrados.Add(New StringFilterItem("IDEjercicio", DiarioContableGeneral.mstrEjercicioActual))
            dtEstadoEjercicio = New Cyrinex.Expertis.Business.Financiero.EjercicioContable().Filter(ofiEjerciciosCerrados, Nothing, Nothing)

            ' When the year has no row, the click does nothing and shows no message.
            If dtEstadoEjercicio.Rows.Count > 0 Then
                If dtEstadoEjercicio.Rows(0)("EjercicioCerrado") = False Then
                    Dim strOrden As String

                    ' Reads the start number from the list's Value but the new number from plain
                    ' Text, since only the start field is bound to data.
                    If [Global].Length(fwiNAsientoDesde.Value) > 0 AndAlso [Global].Length(fwiNAsientoNuevo.Text) > 0 Then
                        Dim ofiComprobarNumeroAsiento As New Filter
                        ofiComprobarNumeroAsiento.Add("IDEjercicio", FilterOperator.Equal, DiarioContableGeneral.mstrEjercicioActual, FilterType.Boolean)
                        ' Builds an inclusive range from the start number to the new number. For
                        ' example, start 100 and new 150 covers entries 100 through 150 of the
                        ' current year. A True result from the task blocks the process with the
                        ' "already exist" message.
                        ofiComprobarNumeroAsiento.Add("NAsiento", FilterOperator.GreaterThanOrEqual, fwiNAsientoDesde.Value)
                        ofiComprobarNumeroAsiento.Add("NAsiento", FilterOperator.LessThanOrEqual, fwiNAsientoNuevo.Text)

                        Dim oTask As Task(Of DataComprobarNumeroAsiento, Boolean) = AddressOf Cyrinex.Expertis.Business.Financiero.DiarioContable.ComprobarNumeroAsiento
                        Dim oData As New DataComprobarNumeroAsiento(ofiComprobarNumeroAsiento)
                        Dim blnNAsientoExiste As Boolean

                        blnNAsientoExiste = ExpertisApp.ExecuteTask(oTask, oData)

                        If Not blnNAsientoExiste Then

                            Dim ofiComprobarAsiento As New Filter
                            ofiComprobarAsiento.Add("IDEjercicio", FilterOperator.Equal, DiarioContableGeneral.mstrEjercicioActual, FilterType.Boolean)
                            ' The availability check gets only entries numbered up to the start
                            ' value, plus the chosen ordering. A True result is required before
                            ' any renumbering happens.
                            ofiComprobarAsiento.Add("NAsiento", FilterOperator.LessThanOrEqual, fwiNAsientoDesde.Value)
                            ' Any state other than "by entry" checked, including both boxes
                            ' unchecked, orders by posting date and then entry number.
                            If fwiPorAsiento.Checked Then
                                strOrden = "NAsiento"
                            Else
                                strOrden = "FechaApunte,NAsiento"
                            End If

                            Dim oTask2 As Task(Of DataComprobarAsientosDisponibles, Boolean) = AddressOf Cyrinex.Expertis.Business.Financiero.DiarioContable.ComprobarAsientosDisponibles
                            Dim oData2 As New DataComprobarAsientosDisponibles(ofiComprobarAsiento, strOrden)
                            Dim blnPoderRenumerar As Boolean

                            blnPoderRenumerar = ExpertisApp.ExecuteTask(oTask2, oData2)

                            If blnPoderRenumerar Then
                                Dim oTask3 As Task(Of DataRenumerarAsientos, Integer) = AddressOf Cyrinex.Expertis.Business.Financiero.DiarioContable.RenumerarAsientos
                                ' The same ordering string is passed to the renumbering, so
                                ' entries are numbered in the order the availability check used.
                                ' Both numbers are converted to Integer here.
                                Dim oData3 As New DataRenumerarAsientos(DiarioContableGeneral.mstrEjercicioActual, CType(fwiNAsientoDesde.Value, Integer), CType(fwiNAsientoNuevo.Text, Integer), strOrden)
                                Dim numAsientosRenumerados As Integer

                                numAsientosRenumerados = ExpertisApp.ExecuteTask(oTask3, oData3)

                                ' The form closes before the result is reported, so the message
                                ' appears on its own. A zero count gets a "nothing renumbered"
                                ' notice, and a negative count gets no message at all.
                                Me.Close()

                                If numAsientosRenumerados = 0 Then
                                    ExpertisApp.GenerateMessage("El proceso no ha renumerado ningún Asiento.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                ElseIf numAsientosRenumerados > 0 Then
                                    ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If
                            Else
                                ExpertisApp.GenerateMessage("No hay Asientos para renumerar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        Else
                            ExpertisApp.GenerateMessage("El Asiento Nuevo o los sucesivos ya existen en los asientos que no se van a renumerar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    Else
                        ExpertisApp.GenerateMessage("Los campos Asiento Desde y Asiento Nuevo son obligatorios.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    ' A closed year stops the process and also closes the form. The other refusal
                    ' messages leave the form open so the input can be corrected.
                    ExpertisApp.GenerateMessage("No se puede renumerar los asientos. El ejercicio está cerrado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                End If
            End If
        End If
    End Sub
#End Region

End Class
End Namespace
