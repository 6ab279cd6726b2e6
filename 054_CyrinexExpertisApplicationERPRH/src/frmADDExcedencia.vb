Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Global

#End Region

Partial Public Class frmADDExcedencia

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Private Sub CmbAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click

        ' Reset so the dialog stays open unless both checks pass.
        Me.DialogResult = DialogResult.None

        ' Both the start date and the leave reason must hold a value before OK closes the dialog.
        If Length(Me.cbxFechaInicio.Value) > 0 And Length(Me.cmbIdExcedencia.Value) > 0 Then

            Me.DialogResult = DialogResult.OK

        Else

            ExpertisApp.GenerateMessage("Los dos campos son datos obligatorios.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End If

    End Sub
End Class
