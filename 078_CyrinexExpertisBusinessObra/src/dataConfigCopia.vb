' Serializable copy settings: the counter and destination number, plus one flag per part to copy,
' with only works and sub-works copied by default.
Imports Cyrinex.Expertis.Business.BusinessEnum

<Serializable()> _
Public Class dataConfigCopia
    Public IDContador As String
    Public NDestino As String
    Public CopiarTrabajos As Boolean = True
    Public CopiarSubTrabajos As Boolean = True
    Public CopiarMateriales As Boolean
    Public CopiarMod As Boolean
    Public CopiarCentros As Boolean
    Public CopiarGastos As Boolean
    Public CopiarVarios As Boolean
    Public CopiarMediciones As Boolean
    Public CopiarCaracteristicas As Boolean
    Public CopiarOficios As Boolean
End Class
