''' <summary>
''' Asks how the vineyards' diagram is printed (its "Imprimir Diagrama" action): straight to the
''' printer (IntOpcion 0) or through a preview (IntOpcion 1).
''' </summary>
Public Class FrmPrintPreview
    Inherits System.Windows.Forms.Form

    Friend WithEvents rbImpresora As New System.Windows.Forms.RadioButton
    Friend WithEvents rbPreview As New System.Windows.Forms.RadioButton
    Friend WithEvents btnAceptar As New System.Windows.Forms.Button
    Friend WithEvents btnCancelar As New System.Windows.Forms.Button

    Public Sub New()
        Text = Engine.UI.ExpertisApp.Traslate("Imprimir Diagrama")
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(260, 110)
        rbImpresora.Text = Engine.UI.ExpertisApp.Traslate("Imprimir")
        rbImpresora.SetBounds(16, 12, 220, 22)
        rbImpresora.Checked = True
        rbPreview.Text = Engine.UI.ExpertisApp.Traslate("Vista previa")
        rbPreview.SetBounds(16, 38, 220, 22)
        btnAceptar.Text = Engine.UI.ExpertisApp.Traslate("Aceptar")
        btnAceptar.DialogResult = DialogResult.OK
        btnAceptar.SetBounds(88, 74, 80, 26)
        btnCancelar.Text = Engine.UI.ExpertisApp.Traslate("Cancelar")
        btnCancelar.DialogResult = DialogResult.Cancel
        btnCancelar.SetBounds(172, 74, 80, 26)
        Controls.AddRange(New System.Windows.Forms.Control() {rbImpresora, rbPreview, btnAceptar, btnCancelar})
        AcceptButton = btnAceptar
        CancelButton = btnCancelar
    End Sub

    ''' <summary>0: print to the printer; 1: show the preview.</summary>
    Public ReadOnly Property IntOpcion() As Integer
        Get
            If rbPreview.Checked Then Return 1
            Return 0
        End Get
    End Property
End Class
