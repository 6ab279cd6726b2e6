''' <summary>
''' Lets the user pick one of twenty-one positions, numbered 0 to 20, by clicking a button, and
''' returns the choice through the public field mintPosicion. Load presets the field to -1, and each
''' click handler stores its fixed number and then hides the form. A caller that shows the form and
''' then reads the field sees -1 unless a button was clicked.
''' </summary>
Public Class frmPosicionEtiqueta20
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    ''' <summary>
    ''' Holds the chosen position: -1 after Load, otherwise the number of the last button clicked (0
    ''' to 20). It is public so the code that showed the form can read it once the form is hidden.
    ''' </summary>
    Public mintPosicion As Integer
    Private Sub Posicion0_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load fires only before the form is first shown, so if the same instance is shown again
        ' this reset does not repeat. The previous choice then stays until another button is
        ' clicked.
        mintPosicion = -1
    End Sub
    ''' <summary>
    ''' Every PosicionN handler follows one pattern: store N, then hide the form. For example,
    ''' clicking Posicion20 leaves mintPosicion at 20.
    ''' </summary>
    Private Sub Posicion20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion20.Click
        mintPosicion = 20
        ' The field is set before the form is hidden, so the value is already in place by the time
        ' the form stops being visible.
        Visible = False
    End Sub
    Private Sub Posicion19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion19.Click
        mintPosicion = 19
        Visible = False
    End Sub
    Private Sub Posicion18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion18.Click
        mintPosicion = 18
        Visible = False
    End Sub
    Private Sub Posicion17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion17.Click
        mintPosicion = 17
        Visible = False
    End Sub
    Private Sub Posicion16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion16.Click
        mintPosicion = 16
        Visible = False
    End Sub
    Private Sub Posicion15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion15.Click
        mintPosicion = 15
        Visible = False
    End Sub
    Private Sub Posicion14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion14.Click
        mintPosicion = 14
        Visible = False
    End Sub
    Private Sub Posicion13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion13.Click
        mintPosicion = 13
        Visible = False
    End Sub
    Private Sub Posicion12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion12.Click
        mintPosicion = 12
        Visible = False
    End Sub
    Private Sub Posicion11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion11.Click
        mintPosicion = 11
        Visible = False
    End Sub
    Private Sub Posicion10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion10.Click
        mintPosicion = 10
        Visible = False
    End Sub
    Private Sub Posicion9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion9.Click
        mintPosicion = 9
        Visible = False
    End Sub
    Private Sub Posicion8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion8.Click
        mintPosicion = 8
        Visible = False
    End Sub
    Private Sub Posicion7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion7.Click
        mintPosicion = 7
        Visible = False
    End Sub
    Private Sub Posicion6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion6.Click
        mintPosicion = 6
        Visible = False
    End Sub
    Private Sub Posicion5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion5.Click
        mintPosicion = 5
        Visible = False
    End Sub
    Private Sub Posicion4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion4.Click
        mintPosicion = 4
        Visible = False
    End Sub

    Private Sub Posicion3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion3.Click
        mintPosicion = 3
        Visible = False
    End Sub

    Private Sub Posicion2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion2.Click
        mintPosicion = 2
        Visible = False
    End Sub

    Private Sub Posicion1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion1.Click
        mintPosicion = 1
        Visible = False
    End Sub

    ''' <summary>
    ''' Zero is a real position, distinct from the -1 set at Load. Callers must test for -1, not
    ''' zero, to detect that nothing was chosen.
    ''' </summary>
    Private Sub Posicion0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion0.Click
        mintPosicion = 0
        Visible = False
    End Sub
End Class
