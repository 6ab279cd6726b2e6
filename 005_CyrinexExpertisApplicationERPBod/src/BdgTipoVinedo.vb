' Form partial whose Load handler is empty, adding no behaviour.
Option Compare Text

Public Class BdgTipoVinedo

    Private Sub BdgTipoVinedo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
