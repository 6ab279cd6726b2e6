' Dialog that collects a closing date; accepting returns OK only when the date box has a value,
' otherwise it warns and stays open.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class frmFechaCierreRevision
    Inherits Cyrinex.Expertis.Engine.UI.FormBase
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub


#End Region

    Private Sub CmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        If Length(Me.cbxFechaCierre.Value) > 0 Then
            ' Setting DialogResult closes a form shown modally and hands OK to its caller.
            Me.DialogResult = DialogResult.OK
        Else
            ExpertisApp.GenerateMessage("Debe introducir una fecha de aprobación.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
End Class
