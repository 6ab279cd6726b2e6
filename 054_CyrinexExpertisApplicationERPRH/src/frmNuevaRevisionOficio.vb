Option Compare Text

Imports Cyrinex.Expertis.Engine.UI.ExpertisApp

Public Class frmNuevaRevisionOficio

#Region "Inicialización"

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()



        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

    Private Sub CmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        ' With no date, DialogResult stays unset, so the dialog remains open after the warning.
        If Cyrinex.Expertis.Engine.Global.Length(cbxFechaRevision.Value) > 0 Then
            ' Setting DialogResult closes the modal dialog with OK.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            GenerateMessage("Debe introducir una fecha de revisión.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
        End If
    End Sub
End Class
