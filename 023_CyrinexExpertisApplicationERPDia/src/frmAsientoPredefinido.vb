' A dialog that collects a predefined entry code, an entry type and a date, and exposes them
' through read-only properties once Aceptar succeeds. Leaving the entry combo looks the code up by
' primary key. Aceptar checks that the fields are filled and that the date falls within the fiscal
' year bounds held in DiarioContableGeneral. The mblnCancel flag is set by the button handlers and
' read by the Closing handler, which decides whether the close goes ahead.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.[Global]

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class frmAsientoPredefinido
    Inherits Cyrinex.Expertis.Engine.UI.FormBase


#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region


    ''' <summary>
    ''' True only after an Aceptar click whose checks failed; Closing reads it and then resets it.
    ''' </summary>
    Private mblnCancel As Boolean
    ''' <summary>
    ''' These three fields are filled only when every Aceptar check passes; otherwise callers see
    ''' their default values.
    ''' </summary>
    Private mstrAsientoPredeterminado As String
    Private mintTipoApunte As Int32
    Private mdatFechaPredefinido As Date

    Public ReadOnly Property AsientoPredeterminado() As String
        Get
            Return mstrAsientoPredeterminado
        End Get
    End Property

    Public ReadOnly Property TipoApunte() As Integer
        Get
            Return mintTipoApunte
        End Get
    End Property

    Public ReadOnly Property FechaPredefinido() As Date
        Get
            Return mdatFechaPredefinido
        End Get
    End Property

    Private Sub cboAsientoPredefinido_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboAsientoPredefinido.Validating
        ' A blank value skips the lookup so the user can leave the combo empty; Aceptar reports
        ' the blank case instead.
        If Length(cboAsientoPredefinido.Value) > 0 Then
            Dim oAP As New Business.Financiero.AsientoPredeter
            Dim dtAP As DataTable = oAP.SelOnPrimaryKey(cboAsientoPredefinido.Value)
            If dtAP.Rows.Count = 0 Then
                ExpertisApp.GenerateMessage("El tipo de asiento predeterminado, no existe.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Cancelling Validating keeps the user in the combo until they enter a code that
                ' SelOnPrimaryKey finds.
                e.Cancel = True
                cboAsientoPredefinido.Focus()
            End If
        End If
    End Sub

    Private Sub cboAsientoPredeterminado_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The entry type list is built when the form loads, before the user can choose a type.
        cboTipoApunte.DataSource = CommonClasses.CommonMembers.ConstruirEnumeradoTipoApunte(False)
    End Sub

    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        mblnCancel = False
        If Length(cboAsientoPredefinido.Value) = 0 OrElse Length(cboTipoApunte.Value) = 0 Then
            mblnCancel = True
            ExpertisApp.GenerateMessage("Los campos, tipo de asiento predeterminado y tipo de apunte, son obligatorios.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            If Length(cbxFecha.Value) = 0 Then
                mblnCancel = True
                ExpertisApp.GenerateMessage("Introduzca la Fecha.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' Both bounds are inclusive, so a date equal to the first or last day of the
                ' fiscal year is accepted, while one day outside either end is rejected.
                If cbxFecha.Value < DiarioContableGeneral.mdatFechaIniEjercicio Or _
                cbxFecha.Value > DiarioContableGeneral.mdatFechaFinEjercicio Then
                    mblnCancel = True
                    ExpertisApp.GenerateMessage("Fecha incorrecta para el ejercicio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    mstrAsientoPredeterminado = CStr(cboAsientoPredefinido.Value)
                    mintTipoApunte = CType(cboTipoApunte.Value, Int32)
                    mdatFechaPredefinido = CType(cbxFecha.Value, Date)
                    ' The flag is False at this point, so Closing lets the dialog close.
                    Me.Close()
                End If
            End If
        End If
    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        ' The properties keep whatever values they already held, so they still reflect the last
        ' successful Aceptar.
        mblnCancel = False
        Me.Close()
    End Sub

    Private Sub frmCambioDia_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Both buttons set a DialogResult, so a click closes the dialog on its own; this cancel
        ' keeps it open after an Aceptar whose check failed; the flag is then cleared so later
        ' closes proceed.
        e.Cancel = mblnCancel
        mblnCancel = False
    End Sub
End Class
End Namespace
