''' <summary>
''' The kinds of incident a company may have (tbMaestroCRMIncidencia: IDCRMIncidencia,
''' DescCRMIncidencia), each in a classification (IDClasificacion, CRMIncidenciaClasificacion).
''' </summary>
Public Class CRMIncidencia
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroCRMIncidencia"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
