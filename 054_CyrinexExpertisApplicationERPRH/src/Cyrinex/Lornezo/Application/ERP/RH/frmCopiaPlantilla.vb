' Collects the code and description for a new template and decides whether the dialog may return
' OK. Both fields must be non-blank after trimming. The code is then looked up by primary key
' through the template-header business object, and the result becomes OK only when no row comes
' back. Text compare mode makes string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.RH
#Region "Imports Lornezo"

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.RH

#End Region

Namespace Global.Cyrinex.Expertis.Application.ERP.RH
Partial Public Class frmCopiaPlantilla
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Property IdPlantilla() As String
        Get
            Return txtIdPlantilla.Text
        End Get
        Set(ByVal Value As String)
            txtIdPlantilla.Text = Value
        End Set
    End Property

    Public Property DescPlantilla() As String
        Get
            Return txtDescPlantilla.Text
        End Get
        Set(ByVal Value As String)
            txtDescPlantilla.Text = Value
        End Set
    End Property



    Private Sub CmbAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        Dim dt As DataTable
        Dim bPlantillaCabecera As RHPlantillaCabecera
        ' Each failed check resets the result to None, which keeps the modal dialog from closing,
        ' and moves focus to the field at fault.
        If txtIdPlantilla.Text.Trim = String.Empty Then
            ExpertisApp.GenerateMessage("Debe introducir un código para la nueva plantilla", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.DialogResult = DialogResult.None
            txtIdPlantilla.Focus()
            Exit Sub
        End If
        If txtDescPlantilla.Text.Trim = String.Empty Then
            ExpertisApp.GenerateMessage("Debe introducir la descripción para la nueva plantilla", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.DialogResult = DialogResult.None
            txtDescPlantilla.Focus()
            Exit Sub
        End If
        bPlantillaCabecera = New RHPlantillaCabecera
        ' Both a Nothing table and an empty one count as a free code.
        dt = bPlantillaCabecera.SelOnPrimaryKey(txtIdPlantilla.Text)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            ExpertisApp.GenerateMessage("Ya existe este Código en la base de datos", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.DialogResult = DialogResult.None
            ' On a duplicate only the code is cleared, so the description survives for the next
            ' attempt.
            txtIdPlantilla.Text = String.Empty
        Else
            ' No explicit Close is needed here, since setting a non-None result on a modal form
            ' ends its display.
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

End Class
End Namespace
