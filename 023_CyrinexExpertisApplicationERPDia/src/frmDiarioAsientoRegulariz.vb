' A dialog that collects an entry number, a profit-and-loss account and an entry date, and exposes
' them through read-only properties for the caller. On load it asks the current fiscal year for
' the next entry number and the auxiliary-account digit count, which caps the account field's
' length. Both the account search and the account check use the shared current-year field. Accept
' keeps the form open until all three inputs are filled.
Option Explicit On

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Financiero

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class frmDiarioAsientoRegulariz

#Region "Herramientas generadas por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

    ReadOnly Property NAsiento() As Integer
        Get
            ' The text is converted implicitly to Integer, so this depends on the numeric check in
            ' Validating and the non-empty check in Accept.
            Return fwiNAsiento.Text
        End Get
    End Property

    ReadOnly Property CContable() As String
        Get
            Return FwIIDCContable.Value
        End Get
    End Property

    ReadOnly Property FechaAsiento() As Date
        Get
            Return fwiFechaAsiento.Value
        End Get
    End Property

    Private Sub FwIIDCContable_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Without a current fiscal year, the entry number is not prefilled and the digit count
        ' keeps its existing value.
        If Length(mstrEjercicioActual) > 0 Then
            fwiNAsiento.Text = ExpertisApp.ExecuteTask(Of String, Integer)(AddressOf EjercicioContable.IncNAsiento, mstrEjercicioActual)
            mintDigitosAuxiliar = ExpertisApp.ExecuteTask(Of String, Integer)(AddressOf EjercicioContable.GetNDigitosAuxiliar, mstrEjercicioActual)
        End If
        ' A zero digit count leaves the field's designer MaxLength unchanged.
        If mintDigitosAuxiliar <> 0 Then FwIIDCContable.MaxLength = mintDigitosAuxiliar
    End Sub

    Private Sub fwiNAsiento_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fwiNAsiento.Validating
        ' Empty text passes here because emptiness is checked only when Accept is pressed.
        ' Non-numeric text is cleared and focus is kept.
        If Len(fwiNAsiento.Text) > 0 AndAlso Not IsNumeric(fwiNAsiento.Text) Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("El valor introducido debe ser numérico.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            fwiNAsiento.Text = String.Empty
            fwiNAsiento.Focus()
        End If
    End Sub

    Private Sub FwIIDCContable_SetPredefinedFilter(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles FwIIDCContable.SetPredefinedFilter
        ' Restricts the lookup to auxiliary accounts of the current fiscal year.
        e.Filter.Add("IDEjercicio", FilterOperator.Equal, mstrEjercicioActual)
        e.Filter.Add("Auxiliar", FilterOperator.Equal, True)
    End Sub

    Private Sub FwIIDCContable_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles FwIIDCContable.Validating
        If Len(FwIIDCContable.Text) > 0 Then
            ' The typed code is normalized with PuntoPorCero, using the field's MaxLength and the
            ' fiscal year, before the primary-key lookup.
            FwIIDCContable.Text = PuntoPorCero(FwIIDCContable.Text, FwIIDCContable.MaxLength, mstrEjercicioActual)
            Dim objPlanCont As New PlanContable
            Dim dtPlanCont As DataTable
            dtPlanCont = objPlanCont.SelOnPrimaryKey(mstrEjercicioActual, FwIIDCContable.Text)
            ' An unknown account cancels validation, so focus stays in the field.
            If dtPlanCont.Rows.Count = 0 Then
                ExpertisApp.GenerateMessage("La Cuenta Contable, no existe en el Ejercicio actual.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        Me.Close()
    End Sub

    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        If Len(fwiNAsiento.Text) = 0 Then
            ExpertisApp.GenerateMessage("Introduzca el número de asiento.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Setting DialogResult to None stops the form from closing, so the user can fill the
            ' field.
            Me.DialogResult = DialogResult.None
            fwiNAsiento.Focus()
        ElseIf Len(FwIIDCContable.Text) = 0 Then
            ExpertisApp.GenerateMessage("Introduzca la cuenta de pérdidas y ganancias.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.DialogResult = DialogResult.None
            FwIIDCContable.Focus()
        ElseIf Len(fwiFechaAsiento.Value & String.Empty) = 0 Then
            ExpertisApp.GenerateMessage("Introduzca la fecha de asiento.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.DialogResult = DialogResult.None
            fwiFechaAsiento.Focus()
        Else
            ' Reaching here means all three fields are filled and the caller can read the
            ' properties.
            Me.Close()
        End If
    End Sub

End Class
End Namespace
