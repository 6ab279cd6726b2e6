' Dialog that generates a closing journal entry for the current fiscal year held in
' DiarioContableGeneral.mstrEjercicioActual. On load it pre-fills the next entry number for that
' year. On Accept it checks that both entry number and date are present, reads the year's date
' range, and requires the date to fall within it. It then runs AsientoCierre and closes with OK
' once postings were created.
Option Compare Text

Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class frmDiarioAsientoCierre
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Código generado por el Diseñador de Windows Forms "

    Private Sub frmDiarioAsientoCierre_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The number is suggested only when a current year is set; otherwise the field starts
        ' empty.
        If Engine.Global.Length(DiarioContableGeneral.mstrEjercicioActual) > 0 Then
            Me.fwiNAsiento.Text = UI.ExpertisApp.ExecuteTask(Of String, Integer)(AddressOf EjercicioContable.IncNAsiento, DiarioContableGeneral.mstrEjercicioActual)
        End If

    End Sub

#End Region

    Private Sub fwiNAsiento_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fwiNAsiento.Validating
        ' Empty text passes here and is rejected later by Accept, so focus can leave a blank field
        ' but not a non-numeric one.
        If Len(Me.fwiNAsiento.Text) > 0 AndAlso Not IsNumeric(Me.fwiNAsiento.Text) Then
            e.Cancel = True
            UI.ExpertisApp.GenerateMessage("El valor introducido debe ser numérico.", _
            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.fwiNAsiento.Text = String.Empty
            Me.fwiNAsiento.Focus()
        End If
    End Sub

    Private Sub cmbAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click

        If Len(fwiNAsiento.Text) = 0 Then
            UI.ExpertisApp.GenerateMessage( _
                "Introduzca el número de asiento.", _
                MessageBoxButtons.OK, _
                MessageBoxIcon.Information)
            fwiNAsiento.Focus()
        ElseIf Len(fwiFechaAsiento.Value & String.Empty) = 0 Then
            UI.ExpertisApp.GenerateMessage( _
                "Introduzca la fecha de asiento.", _
                MessageBoxButtons.OK, _
                MessageBoxIcon.Information)
            fwiFechaAsiento.Focus()
        Else
            Dim objEjerDataset As New EjercicioContable()
            ' The year's row supplies FechaDesde and FechaHasta; no row means the year does not
            ' exist.
            Dim dt As DataTable = objEjerDataset.SelOnPrimaryKey(DiarioContableGeneral.mstrEjercicioActual)
            If dt.Rows.Count > 0 Then
                ' Both bounds are inclusive, so a date equal to FechaDesde or FechaHasta is
                ' accepted.
                If (fwiFechaAsiento.Value >= dt.Rows(0)("FechaDesde")) _
                    And (fwiFechaAsiento.Value <= dt.Rows(0)("FechaHasta")) Then

                    Dim oParamData As New Cyrinex.Expertis.Business.Financiero.DiarioContable.DataAsiento( _
                            DiarioContableGeneral.mstrEjercicioActual, CInt(fwiNAsiento.Text), CDate(fwiFechaAsiento.Value))

                    Dim intNApuntes As Integer
                    ' The task returns the number of postings it generated.
                    intNApuntes = UI.ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Financiero.DiarioContable.DataAsiento, Integer)( _
                        AddressOf Cyrinex.Expertis.Business.Financiero.DiarioContable.AsientoCierre, oParamData)

                    ' With a count of zero, no message is shown and the dialog stays open.
                    If intNApuntes > 0 Then
                        UI.ExpertisApp.GenerateMessage( _
                            "Se han generado {0} apuntes.", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Information, _
                            intNApuntes)

                        Me.DialogResult = DialogResult.OK
                        Me.Close()
                    End If
                Else
                    UI.ExpertisApp.GenerateMessage( _
                        "La fecha {0} está fuera del intervalo del ejercicio (desde: {1} hasta: {2}).", _
                        MessageBoxButtons.OK, _
                        MessageBoxIcon.Warning, _
                        fwiFechaAsiento.Value, dt.Rows(0)("FechaDesde"), dt.Rows(0)("FechaHasta"))
                End If
            Else
                UI.ExpertisApp.GenerateMessage( _
                    "El Ejercicio Contable {0} no existe.", _
                    MessageBoxButtons.OK, _
                    MessageBoxIcon.Warning, _
                    DiarioContableGeneral.mstrEjercicioActual)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closes without setting DialogResult here.
    ''' </summary>
    Private Sub cmbCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        Me.Close()
    End Sub
End Class
End Namespace
