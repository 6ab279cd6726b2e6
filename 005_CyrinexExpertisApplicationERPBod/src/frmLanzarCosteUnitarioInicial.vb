' Dialog that asks for a date and an initial cost. The caller reads blnCancel after it closes. A
' missing date blocks acceptance, and a zero cost needs the user's confirmation.
Option Compare Text

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.UI

Public Class frmLanzarCosteUnitarioInicial
    ''' <summary>
    ''' This starts True, so closing through Cancel or the window frame counts as cancelled; only
    ''' the accepting paths clear it.
    ''' </summary>
    Public blnCancel As Boolean = True
    Private mdtmFecha As Date = Date.Today
    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click

        If IsDBNull(Me.Fecha.Value) Then
            ExpertisApp.GenerateMessage("El campo Fecha es obligatorio")
        Else
            If Me.FwiCoste.Value = 0 Then
                ' Answering No leaves the dialog open with blnCancel still True.
                If ExpertisApp.GenerateMessage("No ha indicado un Coste inicial ¿Desea continuar?", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Me.blnCancel = False
                    Me.Close()
                End If
            Else
                Me.blnCancel = False
                Me.Close()
            End If

        End If
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub

    Private Sub frmLanzarCosteUnitarioInicial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The date field opens preset to today.
        Me.Fecha.Value = mdtmFecha
    End Sub

End Class
