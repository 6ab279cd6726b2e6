''' <summary>
''' Causes of rejection of pieces (tbMaestroCausaRechazo: IDCausaRechazo, DescCausaRechazo), which the
''' production controls and the quality incidents name.
''' </summary>
Public Class CausaRechazo
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroCausaRechazo"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
