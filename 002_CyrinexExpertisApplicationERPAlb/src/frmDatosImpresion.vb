''' <summary>
''' The dates a distributors' letter (CIGastosDistribucion, report CARTADIS) is printed for: from and
''' to, each only when checked (an unchecked date is the empty Date, and the letter leaves it out).
''' </summary>
Public Class frmDatosImpresion

    Public ReadOnly Property FechaDesde() As Date
        Get
            Return If(dtpFechaDesde.Checked, dtpFechaDesde.Value.Date, Nothing)
        End Get
    End Property

    Public ReadOnly Property FechaHasta() As Date
        Get
            Return If(dtpFechaHasta.Checked, dtpFechaHasta.Value.Date, Nothing)
        End Get
    End Property

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAceptar.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancelar.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
