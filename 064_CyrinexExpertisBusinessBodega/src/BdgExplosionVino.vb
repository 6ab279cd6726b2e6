''' <summary>The wine whose origins are asked for (005 BdgOrigenVino's origin tabs).</summary>
<Serializable()> Public Class DataExplosionVino
    Public IDVino As Guid
    Public Sub New(ByVal IDVino As Guid)
        Me.IDVino = IDVino
    End Sub
End Class

''' <summary>A share of a wine's origin: the code of a variety, vintage, vineyard, grape intake or wine purchase,
''' and the part of the wine (Porcentaje) and its quantity (Cantidad) that come from it.</summary>
<Serializable()> Public Class VinoOrigen
    Public Property Codigo As String
    Public Property Porcentaje As Double
    Public Property Cantidad As Double
End Class

''' <summary>A wine's origins, each list by its share of the wine.</summary>
<Serializable()> Public Class DataExplosionVinoResult
    Public Variedades As New List(Of VinoOrigen)
    Public Añadas As New List(Of VinoOrigen)
    Public Fincas As New List(Of VinoOrigen)
    Public EntradasUVA As New List(Of VinoOrigen)
    Public Compras As New List(Of VinoOrigen)
End Class

''' <summary>
''' The origins of a wine: a wine made from others (tbBdgVinoEstructura: each wine that went into it and
''' how much) is followed down to the wines made from nothing else, whose variety, vintage, vineyard, grape
''' intake or wine purchase (tbBdgVino) it keeps in the share that reached the wine.
''' </summary>
Public Class BdgExplosionVino

    <Task()> Public Shared Function OrigenesVino(ByVal data As DataExplosionVino, ByVal services As ServiceProvider) As DataExplosionVinoResult
        Dim hojas As New Dictionary(Of Guid, Double)
        AcumularHojas(data.IDVino, 1.0, hojas, New List(Of Guid))
        Dim result As New DataExplosionVinoResult
        If hojas.Count = 0 Then Return result
        Dim f As New Filter
        f.Add(New InListFilterItem("IDVino", hojas.Keys.Cast(Of Object).ToArray, FilterType.Guid))
        Dim vinos As DataTable = AdminData.GetData("tbBdgVino", f)
        For Each v As DataRow In vinos.Rows
            Dim parte As Double = hojas(CType(v("IDVino"), Guid))
            Sumar(result.Variedades, v("IDVariedad"), parte)
            Sumar(result.Añadas, v("IDAnada"), parte)
            Sumar(result.Fincas, v("CFinca"), parte)
            Sumar(result.EntradasUVA, v("IDEntrada"), parte)
            Sumar(result.Compras, v("NEntrada"), parte)
        Next
        Dim total As Double = CantidadVino(data.IDVino)
        For Each l As List(Of VinoOrigen) In New List(Of VinoOrigen)() {result.Variedades, result.Añadas, result.Fincas, result.EntradasUVA, result.Compras}
            For Each o As VinoOrigen In l
                o.Cantidad = o.Porcentaje * total
                o.Porcentaje = o.Porcentaje * 100
            Next
        Next
        Return result
    End Function

    ''' <summary>The share of each wine made from nothing else in the wine, through the wines it was made from.</summary>
    Private Shared Sub AcumularHojas(ByVal IDVino As Guid, ByVal parte As Double, ByVal hojas As Dictionary(Of Guid, Double), ByVal camino As List(Of Guid))
        Dim comp As DataTable = AdminData.GetData("tbBdgVinoEstructura", New GuidFilterItem("IDVino", IDVino))
        Dim total As Double = 0
        For Each r As DataRow In comp.Rows
            total += CDbl(Nz(r("Cantidad"), 0))
        Next
        If comp.Rows.Count = 0 OrElse total = 0 OrElse camino.Contains(IDVino) Then
            If hojas.ContainsKey(IDVino) Then hojas(IDVino) += parte Else hojas(IDVino) = parte
            Return
        End If
        camino.Add(IDVino)
        For Each r As DataRow In comp.Rows
            AcumularHojas(CType(r("IDVinoComponente"), Guid), parte * CDbl(Nz(r("Cantidad"), 0)) / total, hojas, camino)
        Next
        camino.Remove(IDVino)
    End Sub

    Private Shared Sub Sumar(ByVal lista As List(Of VinoOrigen), ByVal codigo As Object, ByVal parte As Double)
        If Length(codigo) = 0 Then Return
        Dim o As VinoOrigen = lista.Find(Function(x) x.Codigo = CStr(codigo))
        If o Is Nothing Then
            o = New VinoOrigen With {.Codigo = CStr(codigo)}
            lista.Add(o)
        End If
        o.Porcentaje += parte
    End Sub

    ''' <summary>How much of the wine the deposits hold.</summary>
    Friend Shared Function CantidadVino(ByVal IDVino As Guid) As Double
        Dim total As Double = 0
        For Each r As DataRow In AdminData.GetData("tbBdgDepositoVino", New GuidFilterItem("IDVino", IDVino)).Rows
            total += CDbl(Nz(r("Cantidad"), 0))
        Next
        Return total
    End Function

End Class
