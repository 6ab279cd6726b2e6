Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' A yes/no flag passed in a business call's context (the purchase line rules read Propuesta as
    ''' SINO.Si when the line is a proposal from sales orders). No is 0 and Si is 1.
    ''' </summary>
    Public Enum SINO
        No
        Si
    End Enum
End Namespace
