''' <summary>
''' Sales representatives (tbMaestroRepresentante: IDRepresentante, DescRepresentante, their address,
''' tax data, the supplier that invoices their commissions and their account), kept by 102's
''' MntoRepresentante with the customers, zones and article types or families they earn a commission
''' on (ClienteRepresentante, ZonaRepresentante, ComisionRepresentante).
''' </summary>
Public Class Representante
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroRepresentante"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
