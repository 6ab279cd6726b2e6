' Caches each article's structure-explosion rows so that repeated requests for the same article
' run ObtenerListaEstructuraExplosion only once per instance.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses


Public Class ExplosionArticuloInfo
    ''' <summary>
    ''' Keys ignore case, so IDs differing only in letter case share one entry.
    ''' </summary>
    Private mList _
        As New Dictionary(Of String, List(Of DataPlanifEstructuraExplosion)) _
            (System.StringComparer.CurrentCultureIgnoreCase)

    Public Function GetListExplosionArticulo(ByVal data As General.DataObtenerEstExp) As List(Of DataPlanifEstructuraExplosion)
        If Length(data.IDArticulo) > 0 Then
            If Not mList.ContainsKey(data.IDArticulo) Then
                Dim lista As List(Of DataPlanifEstructuraExplosion) = ProcessServer.ExecuteTask(Of General.DataObtenerEstExp, List(Of DataPlanifEstructuraExplosion))(AddressOf General.ObtenerListaEstructuraExplosion, data, New ServiceProvider)
                mList.Add(data.IDArticulo, lista)
            End If

            Return mList.Item(data.IDArticulo)
        Else
            Return Nothing
        End If
    End Function
End Class
