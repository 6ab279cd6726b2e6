' Pairs an array of LRBajaRegistroLROperacionesSegurosType entries with a Hashtable of matching
' local records, storing both references exactly as passed.
Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria

<Serializable()> _
Public Class DataGetRegistrosBajaOpSegurosResult

    Public RegsSII As LRBajaRegistroLROperacionesSegurosType()
    Public RegsExpertis As Hashtable

    Public Sub New(ByVal RegsSII As LRBajaRegistroLROperacionesSegurosType(), ByVal RegsExpertis As Hashtable)
        Me.RegsSII = RegsSII
        Me.RegsExpertis = RegsExpertis
    End Sub

End Class
