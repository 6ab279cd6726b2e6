' Sales tariffs: a tariff (tbMaestroTarifa: its currency and the period it is in force) and the
' prices of its articles (tbTarifaArticulo) with their quantity scales (tbTarifaArticuloLinea). A
' customer is sold at its tariffs (ClienteTarifa) through ProcesoComercial.TarifaComercial.

Public Class Tarifa
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroTarifa"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class TarifaArticulo
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbTarifaArticulo"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class TarifaArticuloLinea
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbTarifaArticuloLinea"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
