' Builds the opening journal entry for the current fiscal year from an entry number and date the
' user enters. On load the number box is filled with the next entry number for that year.
' Accepting checks the inputs, reads the year's date range, and passes a DataAsiento to
' AsientoApertura. The mblnCerrar flag is shared by the buttons and the Closing handler, so the
' form closes only when a button has set it to True. Option Compare Text makes string comparisons
' in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Financiero

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class frmDiarioAsientoApertura
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub


#End Region

#Region "Declaraciones"
    ''' <summary>
    ''' True only when a button handler has decided the form may close; the Closing handler cancels
    ''' every close while it is False, including the initial default.
    ''' </summary>
    Private mblnCerrar As Boolean
#End Region

#Region "Métodos Generados por el Asistente para Windows Forms"

    Private Sub frmDiarioAsientoApertura_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The number is proposed only when a current fiscal year is set; otherwise the box is left
        ' for the user to fill.
        If Engine.Length(DiarioContableGeneral.mstrEjercicioActual) > 0 Then
            Me.fwiNAsiento.Text = ExpertisApp.ExecuteTask(Of String, Integer)(AddressOf EjercicioContable.IncNAsiento, DiarioContableGeneral.mstrEjercicioActual)
        End If
    End Sub

    Private Sub fwiNAsiento_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fwiNAsiento.Validating
        ' Empty text passes here so the user can leave the box; cmbAceptar_Click rejects it later
        ' with its own message.
        If Len(Me.fwiNAsiento.Text) > 0 AndAlso Not IsNumeric(Me.fwiNAsiento.Text) Then
            e.Cancel = True
            Call ExpertisApp.GenerateMessage("El valor introducido debe ser numérico.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.fwiNAsiento.Text = String.Empty
            Me.fwiNAsiento.Focus()
        End If
    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        mblnCerrar = True
        Me.Close()
    End Sub

    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        Dim dtEjercicio As DataTable
        Dim objEjercicio As EjercicioContable
        Dim lDataAsiento As Cyrinex.Expertis.Business.Financiero.DiarioContable.DataAsiento
        Dim intRdo As Integer

        ' Starts True so the success path can close; each failure branch resets it to False,
        ' keeping the dialog open.
        mblnCerrar = True
        If Len(Me.fwiNAsiento.Text) = 0 Then
            mblnCerrar = False
            Call ExpertisApp.GenerateMessage("Introduzca el número de asiento.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.fwiNAsiento.Focus()
        ElseIf Len(Me.fwiFechaAsiento.Value & String.Empty) = 0 Then
            mblnCerrar = False
            Call ExpertisApp.GenerateMessage("Introduzca la fecha de asiento.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.fwiFechaAsiento.Focus()
        ElseIf Not IsNumeric(Me.fwiNAsiento.Text) OrElse (IsNumeric(Me.fwiNAsiento.Text) AndAlso CInt(Me.fwiNAsiento.Text) <= 0) Then
            mblnCerrar = False
            Call ExpertisApp.GenerateMessage("El número de Asiento no es válido.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.fwiNAsiento.Focus()
        Else
            objEjercicio = New EjercicioContable
            dtEjercicio = objEjercicio.SelOnPrimaryKey(DiarioContableGeneral.mstrEjercicioActual)
            If dtEjercicio.Rows.Count > 0 Then
                ' Both bounds are inclusive: with FechaDesde 01/01 and FechaHasta 31/12, dates
                ' 01/01 and 31/12 are accepted and 01/01 of the next year is rejected. Only the
                ' first row returned for the year is used.
                If Me.fwiFechaAsiento.Value >= dtEjercicio.Rows(0).Item("FechaDesde") _
                    And Me.fwiFechaAsiento.Value <= dtEjercicio.Rows(0).Item("FechaHasta") Then

                    lDataAsiento = New Cyrinex.Expertis.Business.Financiero.DiarioContable.DataAsiento(DiarioContableGeneral.mstrEjercicioActual, CInt(Me.fwiNAsiento.Text), CDate(Me.fwiFechaAsiento.Value))
                    intRdo = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Financiero.DiarioContable.DataAsiento, Integer)(AddressOf Cyrinex.Expertis.Business.Financiero.DiarioContable.AsientoApertura, lDataAsiento)

                    ' A positive result is the number of entry lines generated, shown in the
                    ' message; zero or less keeps the form open with no message from this form.
                    If intRdo > 0 Then
                        Call ExpertisApp.GenerateMessage("Se han generado {0} apuntes.", MessageBoxButtons.OK, MessageBoxIcon.Information, intRdo)
                        Me.Close()
                    Else
                        mblnCerrar = False
                    End If
                Else
                    mblnCerrar = False
                    Call ExpertisApp.GenerateMessage("La fecha {0} está fuera del intervalo del ejercicio (desde: {1} hasta: {2}).", _
                                                     MessageBoxButtons.OK, _
                                                     MessageBoxIcon.Warning, _
                                                     Me.fwiFechaAsiento.Value, _
                                                     dtEjercicio.Rows(0).Item("FechaDesde"), _
                                                     dtEjercicio.Rows(0).Item("FechaHasta"))
                End If
            Else
                mblnCerrar = False
                Call ExpertisApp.GenerateMessage("El Ejercicio Contable {0} no existe.", MessageBoxButtons.OK, MessageBoxIcon.Warning, DiarioContableGeneral.mstrEjercicioActual)
            End If
        End If
    End Sub

    Private Sub frmDiarioAsientoApertura_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Blocks every close, including the window's own close button, unless mblnCerrar was set
        ' to True.
        e.Cancel = Not mblnCerrar
    End Sub

#End Region

End Class
End Namespace
