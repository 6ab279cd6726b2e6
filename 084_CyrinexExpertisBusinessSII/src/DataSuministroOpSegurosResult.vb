' Holds data passed between the steps that build an insurance-operations message. The first class
' pairs the SII message with a Hashtable linking each sent record back to its Expertis row. The
' second class carries the gathered array of SII records together with that same kind of
' Hashtable.
#Region "Imports"

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria

#End Region

<Serializable()> Public Class DataSuministroOpSegurosResult
    Public OpTrascenTributaria As SuministroLROperacionesSeguros
    ''' <summary>
    ''' Starts as an empty Hashtable, but the constructor replaces it with the caller's instance.
    ''' </summary>
    Public OpTrascenTributariaExpertis As New Hashtable
    Public UrlServicio As String
    Public Log As LogProcess

    Public Sub New(ByVal OpTrascenTributaria As SuministroLROperacionesSeguros, ByVal OpTrascenTributariaExpertis As Hashtable)
        Me.OpTrascenTributaria = OpTrascenTributaria
        Me.OpTrascenTributariaExpertis = OpTrascenTributariaExpertis
    End Sub
End Class


<Serializable()> Public Class DataGetRegistrosOpSegurosResult
    Public OpTrascenTributariaSII As LROperacionesSegurosType()
    Public OpTrascenTributariaExpertis As Hashtable

    Public Sub New(ByVal OpTrascenTributariaSII As LROperacionesSegurosType(), ByVal OpTrascenTributariaExpertis As Hashtable)
        Me.OpTrascenTributariaSII = OpTrascenTributariaSII
        Me.OpTrascenTributariaExpertis = OpTrascenTributariaExpertis
    End Sub
End Class
