Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' The state of an invoice offered to filter the invoice statistics when the company keeps no
    ''' accounting (215 EstFacCom, 142 EstFacVen): not posted, posted, or any (no filter).
    ''' </summary>
    Public Enum enumEstadoFacturaSinConta
        Todas = -1
        NoContabilizada = 0
        Contabilizada = 1
        All = Todas
    End Enum

End Namespace
