''' <summary>
''' The harvests' processing costs charged to many wines at once (005 BdgCICosteElaboracion and
''' BdgCICosteElaboracionHist): each checked row's wine (IDVino) gets, loses or has changed its harvest
''' cost line of the item.
''' </summary>
Partial Public Class BdgVinoMaterial

    <Serializable()> Public Class StCrearCosteVendimiaVinoAgrup
        Public Fecha As Date
        Public IDArticulo As String
        Public CosteUnitario As Double
        Public Vendimia As Long
        Public Vinos As DataTable
        Public Sub New(ByVal Fecha As Date, ByVal IDArticulo As String, ByVal CosteUnitario As Double, ByVal Vendimia As Long, ByVal Vinos As DataTable)
            Me.Fecha = Fecha
            Me.IDArticulo = IDArticulo
            Me.CosteUnitario = CosteUnitario
            Me.Vendimia = Vendimia
            Me.Vinos = Vinos
        End Sub
    End Class

    <Serializable()> Public Class StBorrarCosteVendimiaVinoAgrup
        Public Vendimia As Long
        Public IDArticulo As String
        Public Vinos As DataTable
        Public Sub New(ByVal Vendimia As Long, ByVal IDArticulo As String, ByVal Vinos As DataTable)
            Me.Vendimia = Vendimia
            Me.IDArticulo = IDArticulo
            Me.Vinos = Vinos
        End Sub
    End Class

    <Serializable()> Public Class StActualizarCosteVendVinoAgrup
        Public Fecha As Date
        Public CosteLitro As Double
        Public Lineas As DataTable
        Public Sub New(ByVal Fecha As Date, ByVal CosteLitro As Double, ByVal Lineas As DataTable)
            Me.Fecha = Fecha
            Me.CosteLitro = CosteLitro
            Me.Lineas = Lineas
        End Sub
    End Class

    <Serializable()> Public Class StListaArticulosCosteElaboracion
        Public Vendimia As Long
        Public Sub New(ByVal Vendimia As Long)
            Me.Vendimia = Vendimia
        End Sub
    End Class

    ''' <summary>Each checked row's wine (rows without one, empty deposits, are passed over) gets the harvest's processing cost.</summary>
    <Task()> Public Shared Function CrearCosteVendimiaVinoAgrup(ByVal data As StCrearCosteVendimiaVinoAgrup, ByVal services As ServiceProvider) As Object
        For Each IDVino As Guid In BdgVino.VinosMarcados(data.Vinos)
            CrearCosteVendimiaVino(New StCrearCosteVendimiaVino(data.Fecha, data.IDArticulo, data.CosteUnitario, CStr(data.Vendimia), IDVino), services)
        Next
        Return Nothing
    End Function

    ''' <summary>The harvest cost lines of the item and harvest of the checked rows' wines are deleted.</summary>
    <Task()> Public Shared Sub BorrarCosteVendimiaVinoAgrup(ByVal data As StBorrarCosteVendimiaVinoAgrup, ByVal services As ServiceProvider)
        Dim vinos As List(Of Guid) = BdgVino.VinosMarcados(data.Vinos)
        If vinos.Count = 0 Then Exit Sub
        Dim f As New Filter
        f.Add(New InListFilterItem("IDVino", vinos.Cast(Of Object).ToArray, FilterType.Guid))
        f.Add(New StringFilterItem("Vendimia", CStr(data.Vendimia)))
        f.Add(New StringFilterItem("IDArticulo", data.IDArticulo))
        Dim bm As New BdgVinoMaterial
        Dim dt As DataTable = bm.Filter(f)
        If dt.Rows.Count = 0 Then Exit Sub
        bm.Delete(dt)
    End Sub

    ''' <summary>
    ''' The checked harvest cost lines (IDVinoMaterial) take the cost per litre and date given, and, as a line
    ''' is created, the quantity their wine's deposits hold now.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarCosteVendimiaVinoAgrup(ByVal data As StActualizarCosteVendVinoAgrup, ByVal services As ServiceProvider)
        Dim ids() As Object = (From r As DataRow In data.Lineas.Rows Where Length(r("IDVinoMaterial")) > 0 Select r("IDVinoMaterial")).Distinct.ToArray
        If ids.Length = 0 Then Exit Sub
        Dim bm As New BdgVinoMaterial
        Dim dt As DataTable = bm.Filter(New InListFilterItem("IDVinoMaterial", ids, FilterType.Guid))
        For Each r As DataRow In dt.Rows
            r("Precio") = data.CosteLitro
            r("Fecha") = data.Fecha
            r("Cantidad") = BdgExplosionVino.CantidadVino(CType(r("IDVino"), Guid))
        Next
        bm.Update(dt)
    End Sub

    ''' <summary>The items charged as the harvest's processing cost (one row an item).</summary>
    <Task()> Public Shared Function ListaArticulosCosteElaboracion(ByVal data As StListaArticulosCosteElaboracion, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = AdminData.GetData("tbBdgVinoMaterial", New StringFilterItem("Vendimia", CStr(data.Vendimia)), "IDArticulo")
        Return dt.DefaultView.ToTable(True, "IDArticulo")
    End Function

End Class
