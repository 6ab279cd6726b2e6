' Text comparison makes the change check in CheckCambios ignore letter case. The dialog edits one
' report-service URL. The caller sets URL and shows the form. After OK, the caller reads URL,
' reads UpdateForm to see whether the URL changed, and reads BorrarControl to see whether deletion
' was requested. Closing the form without using a button asks for confirmation first.
Option Compare Text

#Region "Imports"
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
#End Region

Public Class FrmConfigReportService
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region "Declaraciones"
    '
    Private MBlnClosing As Boolean = False
    ''' <summary>
    ''' This is set only by BtnBorrar, which also returns OK, so the caller must check BorrarControl
    ''' to tell a delete from a save.
    ''' </summary>
    Private MBlnBorrar As Boolean = False
    Private MUpdate As Boolean = False

    Private MURL As String
#End Region

#Region "Propiedades"
    Public ReadOnly Property BorrarControl() As Boolean
        Get
            Return Me.MBlnBorrar
        End Get
    End Property

    Public ReadOnly Property UpdateForm() As Boolean
        Get
            Return Me.MUpdate
        End Get
    End Property

    Public Property URL() As String
        Get
            Return Me.MURL
        End Get
        Set(ByVal value As String)
            MURL = value
        End Set
    End Property

#End Region

#Region "Métodos/Funciones"
    Private Sub LoadData()
        ' The delete button is enabled only when an existing URL is being edited.
        If Length(Me.MURL) > 0 Then
            Me.TxtURL.Text = Me.MURL
            Me.BtnBorrar.Enabled = True
        End If
        Me.TxtURL.Focus()

        ' Selecting the whole text lets typing replace the old URL.
        If Length(Me.TxtURL.Text) <> 0 Then Me.TxtURL.Select(0, Me.TxtURL.Text.Length)
    End Sub

    Private Function CheckData() As Boolean

        If Length(Me.TxtURL.Text) = 0 Then
            ExpertisApp.GenerateMessage("La URL es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        Return True
    End Function

    Private Sub CheckCambios()
        ' This must run before SaveData overwrites MURL. Because of Option Compare Text, changing
        ' only case (http to HTTP) does not set MUpdate.
        If Me.MURL <> Me.TxtURL.Text Then
            Me.MUpdate = True
        End If
    End Sub

    Private Sub SaveData()
        Me.MURL = Me.TxtURL.Text
    End Sub

#End Region

#Region "Propiedades"

#Region "Eventos"

#Region "Form"

    Private Sub FrmConfigGrids_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The buttons set MBlnClosing before setting DialogResult, which closes the dialog, so
        ' only a close through the title bar or Esc reaches the prompt.
        If Not MBlnClosing Then
            If ExpertisApp.GenerateMessage("¿Desea Cancelar la configuración actual?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Else
                e.Cancel = True
            End If
        End If

    End Sub

    Private Sub FrmConfigGrids_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadData()
    End Sub

#End Region

#Region "Botones"
    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If Me.CheckData Then
            CheckCambios()
            Me.SaveData()
            Me.MBlnClosing = True
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.MBlnClosing = True
        Me.MUpdate = False
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub BtnBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBorrar.Click
        If ExpertisApp.GenerateMessage("¿Desea Borrar el Control Actual?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            MBlnBorrar = True
            MBlnClosing = True
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub
#End Region

#End Region

#End Region

End Class
