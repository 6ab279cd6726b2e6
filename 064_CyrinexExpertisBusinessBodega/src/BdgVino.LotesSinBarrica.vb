Partial Public Class BdgVino

    ' The lots without a barrel (005 CILotesSinBarrica) read the wines of barrel deposits (vBdgLotesSinBarrica).
    Private Const cnVistaLotesSinBarrica As String = "vBdgLotesSinBarrica"

    Private Shared Function VinosDeBarricas(ByVal Actuales As Boolean, ByVal ConBarrica As Boolean) As DataTable
        Dim f As New Filter
        If Actuales Then
            f.Add(New NumberFilterItem("Cantidad", FilterOperator.GreaterThan, 0))
        Else
            f.Add(New NumberFilterItem("Cantidad", FilterOperator.LessThanOrEqual, 0))
        End If
        f.Add(New IsNullFilterItem("IDBarrica", Not ConBarrica))
        If ConBarrica Then f.Add(New BooleanFilterItem("LoteActualizado", False))
        Return AdminData.GetData(cnVistaLotesSinBarrica, f, , "IDDeposito, IDArticulo, Lote")
    End Function

    ''' <summary>The wines no deposit holds any longer (historic) that stood in a barrel deposit without their barrel.</summary>
    <Task()> Public Shared Function GetVinosHistoricos(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Return VinosDeBarricas(False, False)
    End Function

    ''' <summary>The wines a barrel deposit holds now without their barrel; the user names it in the grid.</summary>
    <Task()> Public Shared Function GetVinosActualesSinBarrica(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Return VinosDeBarricas(True, False)
    End Function

    ''' <summary>The wines a barrel deposit holds now with their barrel, whose lot is not yet the barrel's code.</summary>
    <Task()> Public Shared Function GetVinosActualesConBarrica(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Return VinosDeBarricas(True, True)
    End Function

    ''' <summary>The three lists at once: 0 historic, 1 current without barrel, 2 current with barrel and an old lot.</summary>
    <Task()> Public Shared Function GetVinosSinLoteActualizado(ByVal data As Object, ByVal services As ServiceProvider) As DataSet
        Dim ds As New DataSet
        ds.Tables.Add(GetVinosHistoricos(data, services))
        ds.Tables.Add(GetVinosActualesSinBarrica(data, services))
        ds.Tables.Add(GetVinosActualesConBarrica(data, services))
        Return ds
    End Function

    ''' <summary>
    ''' The historic wines without barrel whose lot is a barrel's code (the barrel was used as the lot) take
    ''' that barrel; returns the wines so updated.
    ''' </summary>
    <Task()> Public Shared Function UpdateVinosHistoricosSinBarrica(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = GetVinosHistoricos(data, services)
        Dim bb As New BdgBarrica
        For Each dr As DataRow In dt.Select()
            If Length(dr("Lote")) = 0 OrElse bb.SelOnPrimaryKey(dr("Lote")).Rows.Count = 0 Then
                dt.Rows.Remove(dr)
            Else
                dr("IDBarrica") = dr("Lote")
                AsignarVino(CType(dr("IDVino"), Guid), "IDBarrica", dr("Lote"))
            End If
        Next
        Return dt
    End Function

    ''' <summary>The barrels named in the grid's edited rows are saved on their wines.</summary>
    <Task()> Public Shared Sub UpdateVinosActualesSinBarrica(ByVal data As DataTable, ByVal services As ServiceProvider)
        If data Is Nothing Then Exit Sub
        For Each dr As DataRow In data.Rows
            If Length(dr("IDBarrica")) > 0 Then AsignarVino(CType(dr("IDVino"), Guid), "IDBarrica", dr("IDBarrica"))
        Next
    End Sub

    ''' <summary>The checked wines' lot becomes their barrel's code.</summary>
    <Task()> Public Shared Sub UpdateVinosActualesConBarrica(ByVal data As DataTable, ByVal services As ServiceProvider)
        If data Is Nothing Then Exit Sub
        For Each dr As DataRow In data.Rows
            AsignarVino(CType(dr("IDVino"), Guid), "Lote", dr("IDBarrica"))
        Next
    End Sub

    Private Shared Sub AsignarVino(ByVal IDVino As Guid, ByVal Campo As String, ByVal Valor As Object)
        Dim bv As New BdgVino
        Dim dt As DataTable = bv.SelOnPrimaryKey(IDVino)
        If dt.Rows.Count = 0 Then Exit Sub
        dt.Rows(0)(Campo) = Valor
        bv.Update(dt)
    End Sub

End Class
