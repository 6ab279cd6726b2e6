''' <summary>Economic activities (tbMaestroCNAE: IDCNAE, DescCNAE) a company or customer is classed in, kept by 026's MntoCNAE.</summary>
Public Class CNAE
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroCNAE"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
