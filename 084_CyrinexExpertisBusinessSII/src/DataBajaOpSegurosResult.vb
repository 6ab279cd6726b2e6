''' <summary>
''' Bundles a BajaLROperacionesSeguros request with the RegsExpertis Hashtable of local records; the
''' constructor sets only these two, so callers must fill UrlServicio and Log.
''' </summary>
<Serializable()> _
Public Class DataBajaOpSegurosResult
    Public RegsBajas As Business.SII.OpTrascendenciaTributaria.BajaLROperacionesSeguros
    Public RegsExpertis As New Hashtable
    Public UrlServicio As String
    Public Log As Business.General.LogProcess
    Public Sub New(ByVal RegsBajas As Business.SII.OpTrascendenciaTributaria.BajaLROperacionesSeguros, ByVal RegsExpertis As Hashtable)
        Me.RegsBajas = RegsBajas
        Me.RegsExpertis = RegsExpertis
    End Sub
End Class
