' Maintains accounting fiscal-year records on a SimpleMnto base form, using the year identifier in
' txtIDEjercicio as the key for everything it opens. On load it adds toolbar actions that open the
' chart-of-accounts, periods and elimination/consolidation forms for that year. It asks for
' confirmation before a delete, and offers a chart import after a newly added record is saved.
' mblnNavigating is set between the Navigating and Navigated events so the checkbox handlers can
' tell a user edit from a record being loaded. mblnRecordAdded carries the "just added" state from
' RecordAdded to the next RecordUpdated.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.Global
Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.UI

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class MntoEjercicioCont
    Inherits SimpleMnto


#Region " Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Form keys passed to ExpertisApp to test for, close and open the related chart-of-accounts
    ''' and periods forms.
    ''' </summary>
    Private Const cnMNTO_PLAN_CONTABLE As String = "MPLAN"
    Private Const cnMNTO_PERIODOS_CONTABLES As String = "MCIERRE"

    ''' <summary>
    ''' True only between the Navigating and Navigated events, while controls are filled from a
    ''' record rather than edited by the user.
    ''' </summary>
    Private mblnNavigating As Boolean
    ''' <summary>
    ''' Set by RecordAdded and cleared in RecordUpdated, so the import prompt follows only the first
    ''' save of a new record.
    ''' </summary>
    Private mblnRecordAdded As Boolean

    Private Sub MntoEjercicioCont_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        mblnNavigating = False
    End Sub

    Private Sub MntoEjercicioCont_Navigating(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatingEventArgs) Handles Me.Navigating
        mblnNavigating = True
    End Sub

    Private Sub MntoEjercicioCont_RecordDeleting(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordDeleting
        ' Answering No sets Cancel, which stops the delete.
        If ExpertisApp.GenerateMessage("En este proceso también se eliminan los datos del Plan Contable y del Diario Contable del ejercicio actual. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            e.Cancel = True
        End If
    End Sub

    Private Sub MntoEjercicioCont_RecordAdded(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.RecordAdded
        Me.mblnRecordAdded = True
    End Sub

    Private Sub MntoEjercicioCont_RecordUpdated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated
        ' The flag is cleared only inside this block, so if the year identifier is still empty the
        ' prompt waits for a later update.
        If Me.mblnRecordAdded AndAlso (Length(Me.txtIDEjercicio.Text) > 0) Then
            If ExpertisApp.GenerateMessage("¿Desea importar el Plan Contable desde otro Ejercicio Contable?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' Using disposes the import dialog once it closes; the new year is passed as the
                ' import destination.
                Using f As New frmMntoEjerContImpPlan

                    f.EjercicioDestino = Me.txtIDEjercicio.Text
                    f.ShowDialog()
                End Using
            End If
            Me.mblnRecordAdded = False
        End If
    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped in design mode, so the designer never reads application parameters or registers
        ' actions.
        If Not Me.DesignMode Then
            LoadToolbarActions()
            SettingForm()
        End If
    End Sub
    Private Sub LoadToolbarActions()
        Me.FormActions.Add("Crear Nuevo Ejercicio", AddressOf Me.AccionCrearNuevoEjercicio)
        Me.AddSeparator()
        Me.FormActions.Add("Plan Contable", AddressOf Me.AccionAbrirPlanContable)
        Me.FormActions.Add("Periodos", AddressOf Me.AccionAbrirCierre)
        Me.AddSeparator()
        Me.FormActions.Add("Eliminación/Consolidación", AddressOf Me.AccionAbrirConsolidacion)
    End Sub
    Private Sub SettingForm()
        ' The auxiliary-digits field is editable only when the general SAAS parameter is false.
        Me.txtDigitosAuxiliar.Enabled = Not (New ParametroGeneral).SAAS
        ' The tax-year lookup, its label and its checkbox are shown only when the
        ' ContabilidadMultiple parameter is on.
        Me.AdvTributario.Visible = (New Parametro).ContabilidadMultiple
        Me.lblTributario.Visible = AdvTributario.Visible
        Me.chkTributario.Visible = AdvTributario.Visible
    End Sub

    Private Sub AccionCrearNuevoEjercicio()
        Using f As New frmCrearNuevoEjercicio

            ' The current row is passed as the source year for the new one.
            f.EjercicioOrigen = Me.CurrentRow
            If f.ShowDialog = DialogResult.OK Then
                ' Navigation is offered only when the dialog returned OK and reported a non-empty
                ' created identifier.
                If Length(f.IDEjercicioCreado) > 0 Then
                    If ExpertisApp.GenerateMessage("¿Desea visualizar el nuevo Ejercicio creado?.", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                        Me.GotoRecord(f.IDEjercicioCreado)
                    End If
                End If
            End If
        End Using
    End Sub

    Private Sub AccionAbrirPlanContable()
        Dim ht As New Hashtable
        Dim strIdEjercicio As String

        strIdEjercicio = Me.txtIDEjercicio.Text
        ht.Add("IdEjercicio", strIdEjercicio)
        ' Any open instance is closed first, so the form reopens filtered and parameterised by the
        ' current year.
        If ExpertisApp.IsFormOpen(cnMNTO_PLAN_CONTABLE) Then
            ExpertisApp.CloseForm(cnMNTO_PLAN_CONTABLE)
        End If
        ExpertisApp.OpenForm(cnMNTO_PLAN_CONTABLE, New StringFilterItem("IdEjercicio", Me.txtIDEjercicio.Text), ht, Me)
    End Sub

    ''' <summary>
    ''' Uses the same close-then-reopen pattern as AccionAbrirPlanContable, for the periods form.
    ''' </summary>
    Private Sub AccionAbrirCierre()
        Dim ht As New Hashtable
        Dim strIdEjercicio As String

        strIdEjercicio = Me.txtIDEjercicio.Text
        ht.Add("IdEjercicio", strIdEjercicio)
        If ExpertisApp.IsFormOpen(cnMNTO_PERIODOS_CONTABLES) Then
            ExpertisApp.CloseForm(cnMNTO_PERIODOS_CONTABLES)
        End If
        ExpertisApp.OpenForm(cnMNTO_PERIODOS_CONTABLES, New StringFilterItem("IdEjercicio", Me.txtIDEjercicio.Text), ht, Me)

    End Sub

    Private Sub AccionAbrirConsolidacion()
        ' Opens only for a current record with a year identifier that is marked for consolidation
        ' or elimination.
        If (Me.RecordsState = Engine.UI.RecordsState.CurrentRecord) AndAlso (Length(Me.txtIDEjercicio.Text) > 0) AndAlso (Me.chkConsolidacion.Checked OrElse Me.chkEliminacion.Checked) Then
            Dim f As New frmEliminacionConsolidacion

            f.AbrirFormulario(Me.txtIDEjercicio.Text & String.Empty)
        Else
            ' If the record state is not CurrentRecord but both other conditions hold, neither
            ' message matches and nothing is shown.
            If Length(Me.txtIDEjercicio.Text) = 0 Then
                ExpertisApp.GenerateMessage("Debe introducir el Ejercicio Contable.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf (Not Me.chkConsolidacion.Checked) AndAlso (Not Me.chkEliminacion.Checked) Then
                ExpertisApp.GenerateMessage("Para realizar la Eliminación/Consolidación, el Ejercicio debe ser de Consolidación o Eliminación.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    Private Sub AdvEjEliminacion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvEjEliminacion.SetPredefinedFilter
        ' Restricts the lookup to years flagged Eliminacion.
        e.Filter.Add(New Cyrinex.Expertis.Engine.BooleanFilterItem("Eliminacion", True))
    End Sub

    Private Sub chkEliminacion_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEliminacion.CheckedChanged
        ' On a user edit, checking elimination unchecks consolidation and clears and locks the
        ' lookup. While navigating, only the enabled state is synced, so a loaded lookup value is
        ' kept.
        If Not mblnNavigating Then
            If Me.chkEliminacion.Checked Then
                Me.chkConsolidacion.Checked = False
                Me.AdvEjEliminacion.Value = Nothing
                Me.AdvEjEliminacion.Enabled = False
            Else
                Me.AdvEjEliminacion.Enabled = True
            End If
        Else
            If Me.chkEliminacion.Checked Then
                Me.AdvEjEliminacion.Enabled = False
            Else
                Me.AdvEjEliminacion.Enabled = True
            End If
        End If
    End Sub

    Private Sub AdvTributario_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvTributario.SetPredefinedFilter
        e.Filter.Add(New Cyrinex.Expertis.Engine.BooleanFilterItem("EjercicioTributario", True))
    End Sub

    Private Sub chkTributario_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTributario.CheckedChanged
        ' There is no navigation check here, so loading a record with this box checked also clears
        ' the lookup value.
        If Me.chkTributario.Checked Then
            Me.AdvTributario.Value = Nothing
            Me.AdvTributario.Enabled = False
        Else
            Me.AdvTributario.Enabled = True
        End If
    End Sub

    Private Sub chkConsolidacion_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkConsolidacion.CheckedChanged
        ' Keeps the two flags exclusive only for user edits, so a record loaded with both checked
        ' shows both unchanged.
        If Not Me.mblnNavigating Then
            If Me.chkConsolidacion.Checked Then Me.chkEliminacion.Checked = False
        End If
    End Sub

End Class
End Namespace
