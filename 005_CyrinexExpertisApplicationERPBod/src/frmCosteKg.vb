''' <summary>
''' The cost per kg of grape that BdgCICosteEntradaUva's automatic change gives all the checked intakes
''' (Entradas: how many are checked).
''' </summary>
Public Class frmCosteKg

    Public WriteOnly Property Entradas() As Integer
        Set(ByVal value As Integer)
            lblNumEntradas.Text = CStr(value)
        End Set
    End Property

    Public ReadOnly Property Coste() As Double
        Get
            Return CDbl(Nz(nbxCoste.Value, 0))
        End Get
    End Property

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

End Class
