''' <summary>
''' The legend of the split dialog (frmDesglose's "Leyenda"): what each new due needs and how the
''' dialog balances the amount still unassigned.
''' </summary>
Public Class frmLeyenda

    Private Sub BtnCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCerrar.Click
        Me.Close()
    End Sub

End Class
