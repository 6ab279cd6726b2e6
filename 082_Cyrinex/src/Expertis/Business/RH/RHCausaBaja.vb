Namespace Expertis.Business.RH
    ''' <summary>
    ''' Causes of the end of a contract (tbRHCausaBaja, keyed by IDCausaBaja), each with its type of
    ''' leave (IDTipoBaja) and the situation and detailed situation the employee takes with it
    ''' (IDSituacion, IDSituacionDetalle).
    ''' </summary>
    Public Class RHCausaBaja
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHCausaBaja"

        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class
End Namespace
