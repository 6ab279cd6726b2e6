' Asks the business layer to copy the current accounting year into a new year code with a new
' description. The launch button checks that both text boxes are filled and that the code is not
' already a key in EjercicioContable, then asks the user to confirm.
' CopiarEjercicioPlanDiarioContables runs through FrmProgresoProceso with a progress message, and
' it passes DiarioContableGeneral.mstrEjercicioActual, the new code and the description to
' GenerarCopiaEjercPlanDiario via ExecuteTask. The dialog closes with OK only when LanzarCopia
' returns True.
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAConstants


Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class frmCopiaEjercPlanDiario
    Inherits Engine.UI.FormBase

#Region "Declaraciones"
    ''' <summary>
    ''' Parameterless delegate, so the copy routine can be handed to FrmProgresoProceso.Start.
    ''' </summary>
    Private Delegate Sub GenerarCopiaEjercPlanDiario()
#End Region

#Region "Métodos"
    ''' <summary>
    ''' Returns False on any failed check or a No answer, which keeps the form open; returns True
    ''' after the copy run and the success message.
    ''' </summary>
    Private Function LanzarCopia() As Boolean

        If Engine.Global.Length(TxtNuevoEjercicio.Text) > 0 AndAlso Engine.Global.Length(TxtNuevaDescripcion.Text) > 0 Then
            ' The new code is looked up as a primary key, and any row found means the year already
            ' exists.
            Dim dtEjercicio As DataTable = New EjercicioContable().SelOnPrimaryKey(New Object() {TxtNuevoEjercicio.Text})
            If dtEjercicio.Rows.Count > 0 Then
                ExpertisApp.GenerateMessage("El Código Ejercicio ya existe en la Base de Datos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        Else
            ' Reached when either box is empty; the code is checked first, so with both empty only
            ' the code message is shown.
            If Engine.Global.Length(TxtNuevoEjercicio.Text) = 0 Then
                ExpertisApp.GenerateMessage("El Código Ejercicio es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
            If Engine.Global.Length(TxtNuevaDescripcion.Text) = 0 Then
                ExpertisApp.GenerateMessage("La Descripción es obligatoria.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        End If

        Dim msg As String = "¿Desea lanzar el proceso de Copiado?.|El proceso tardará unos minutos en completarse."

        If ExpertisApp.GenerateMessage(msg, MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbCrLf, vbCrLf) = DialogResult.Yes Then
            Cursor = Cursors.WaitCursor
            '
            Dim message As String = "El Proceso de Copiado se está ejecutando, la tarea tardará unos minutos."
            Dim title As String = "Proceso de Copia en Curso"

            '
            Dim del As New GenerarCopiaEjercPlanDiario(AddressOf CopiarEjercicioPlanDiarioContables)
            Dim dialog As New FrmProgresoProceso
            '
            dialog.Start(del, Nothing, message, title)
            '
            ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub CopiarEjercicioPlanDiarioContables()
        ' Reads the text boxes when it runs; the source year is the shared current-year value, not
        ' anything entered on this form.
        Dim CopiaEjercicio As New DataCopiarEjercicio(DiarioContableGeneral.mstrEjercicioActual, TxtNuevoEjercicio.Text, TxtNuevaDescripcion.Text)
        ExpertisApp.ExecuteTask(Of DataCopiarEjercicio)(AddressOf EjercicioContable.GenerarCopiaEjercPlanDiario, CopiaEjercicio)
    End Sub
#End Region

#Region "Constructor"
    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

#Region "Eventos"

    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdLanzar.Click
        ' A False result leaves the dialog open so the user can correct the input or cancel.
        If LanzarCopia() Then
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancelar.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
#End Region

End Class
End Namespace
