Option Compare Text

' The supplier incident's lists: its kind (incident or rejection) and the demerits its quality and
' reactivity ratings take.
Partial Public Class MntoIncidenciaProveedor

    Private Sub MntoIncidenciaProveedor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.DesignMode Then Exit Sub
        CmbTipoIncidencia.DataSource = New EnumData("enumTipoIncidencia")
        Dim demeritos As DataTable = New Cyrinex.Expertis.Business.Calidad.Demerito().Filter()
        CmbDemerito.DataSource = demeritos
        CmbDemeritoReactividad.DataSource = demeritos.Copy()
    End Sub

End Class
