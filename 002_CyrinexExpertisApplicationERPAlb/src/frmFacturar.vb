' Dialog that collects a date: accepting returns OK only when the date field holds a valid date,
' otherwise it warns and stays open, while cancelling returns Cancel.
Imports Cyrinex.Expertis.Engine.UI

Public Class frmFacturar
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        ' IsDate rejects empty or unparsable values, so the dialog stays open until a real date is
        ' entered; setting DialogResult closes a form shown with ShowDialog.
        If IsDate(Me.fwiFechaFactura.Value) Then
            Me.DialogResult = DialogResult.OK
        Else
            ExpertisApp.GenerateMessage("La fecha es obligatoria", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
