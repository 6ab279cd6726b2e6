' Dialog where the user picks two different groupings from the shared report-type table, stores
' them in the module fields and closes with OK. Text compare mode makes the equality check ignore
' case.
Option Compare Text
Option Strict On
Option Explicit On
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.Negocio
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine.UI
Public Class frmSelAgrupacion
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmSelAgrupacion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cboAgrupacion1.DataSource = dtTiposInformes
        ' Both boxes bind the same table, so a separate binding context keeps the second selection
        ' independent; with a shared context, choosing in one box would move the other.
        cboAgrupacion2.BindingContext = New BindingContext()
        cboAgrupacion2.DataSource = dtTiposInformes
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        If cboAgrupacion1.TextLength = 0 Or cboAgrupacion2.TextLength = 0 Then

            ExpertisApp.GenerateMessage("Mensaje 8034 - Es obligatorio rellenar todos los campos de datos.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            If cboAgrupacion1.TextLength = 0 Then
                cboAgrupacion1.Focus()
            Else
                cboAgrupacion2.Focus()
            End If
        Else
            mAgrupacion1 = cboAgrupacion1.Text
            mAgrupacion2 = cboAgrupacion2.Text

            ' The module fields are written before this check, so a rejected pair still leaves
            ' them set.
            If mAgrupacion1 = mAgrupacion2 Then
                ExpertisApp.GenerateMessage("Las agrupaciones deben ser diferentes", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If
            ' This is reached only when both boxes are filled and differ; otherwise the dialog
            ' stays open.
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

End Class
