''' <summary>
''' Carries the report, fiscal year and account range used by the missing-accounts check.
''' </summary>
<Serializable()> _
Public Class DataComprobarCuentasEnBalance
    Public IDInforme As String
    Public IDEjercicio As String
    Public IDCContableDesde As String
    Public IDCContableHasta As String
End Class
