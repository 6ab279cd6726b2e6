' The green-dot (Punto Verde) fee of the items (224 PuntoVerde): the fee per unit an item pays for
' its packaging (tbMaestroArticulo.PuntoVerde), set on a list of items at once; the yearly
' declaration of the packages sold (CIDeclaracionAnual) and the glass packages sold (CIEcoVidrio).
Partial Public Class Articulo

    ''' <summary>The items to update (an OR of their IDArticulo) and the fee they get.</summary>
    Public Class datPuntoVerde
        Public Filtro As Filter
        Public PuntoVerde As Double
        Public Sub New(ByVal filtro As Filter, ByVal puntoVerde As Double)
            Me.Filtro = filtro
            Me.PuntoVerde = puntoVerde
        End Sub
    End Class

    ''' <summary>Sets the green-dot fee of every item the filter names (0 clears it).</summary>
    <Task()> Public Shared Sub ActualizacionDePuntoVerde(ByVal data As datPuntoVerde, ByVal services As ServiceProvider)
        If data.Filtro Is Nothing OrElse data.Filtro.Count = 0 Then Exit Sub
        Dim art As New Articulo
        Dim dt As DataTable = art.Filter(data.Filtro)
        For Each dr As DataRow In dt.Rows
            dr("PuntoVerde") = data.PuntoVerde
        Next
        art.Update(dt)
    End Sub

    ''' <summary>The invoice dates of the yearly declaration (as the screen's date boxes give them).</summary>
    Public Class datCalcularDeclaAnualPV
        Public FechaDesde As Date
        Public FechaHasta As Date
        Public Sub New(ByVal fechaDesde As String, ByVal fechaHasta As String)
            Me.FechaDesde = CDate(fechaDesde)
            Me.FechaHasta = CDate(fechaHasta)
        End Sub
    End Class

    ''' <summary>
    ''' The yearly green-dot declaration: the items with a fee invoiced between the dates (sales
    ''' invoice lines), grouped by product type, material, submaterial, package type and
    ''' commercial/industrial class: the packages sold (CantidadAnualEnvases, the quantity
    ''' invoiced), their weight (CantidadAnualKgs, the quantity by the item's package weight) and the
    ''' fee owed (ContribucionAnual, the quantity by the item's fee).
    ''' </summary>
    <Task()> Public Shared Function CalcularDeclaracionAnualPuntoVerde(ByVal data As datCalcularDeclaAnualPV, ByVal services As ServiceProvider) As DataTable
        Dim f As New Filter
        f.Add(New DateFilterItem("FechaFactura", FilterOperator.GreaterThanOrEqual, data.FechaDesde))
        f.Add(New DateFilterItem("FechaFactura", FilterOperator.LessThanOrEqual, data.FechaHasta))
        Dim lineas As DataTable = AdminData.GetData("vEcoPuntoVerdeFacturado", f)

        Dim dt As New DataTable
        For Each c As String In New String() {"IDTipoProducto", "DescTipoProducto", "IDTipoMaterial", "DescTipoMaterial", "IDTipoSubMaterial", "DescTipoSubMaterial", "IDTipoEnvase", "DescTipoEnvase", "IDComerIndus", "DescComerIndus"}
            dt.Columns.Add(c, GetType(String))
        Next
        dt.Columns.Add("CantidadAnualEnvases", GetType(Double))
        dt.Columns.Add("CantidadAnualKgs", GetType(Double))
        dt.Columns.Add("ContribucionAnual", GetType(Double))

        Dim grupos = From r As DataRow In lineas.Rows
                     Group r By Producto = CStr(Nz(r("IDTipoProducto"), "")), Material = CStr(Nz(r("IDTipoMaterial"), "")),
                                SubMaterial = CStr(Nz(r("IDTipoSubMaterial"), "")), Envase = CStr(Nz(r("IDTipoEnvase"), "")),
                                ComerIndus = CStr(Nz(r("IDComerIndus"), "")) Into Filas = Group
                     Order By Producto, Material, SubMaterial, Envase, ComerIndus
        For Each g In grupos
            Dim primera As DataRow = g.Filas.First()
            Dim nueva As DataRow = dt.NewRow()
            For Each c As String In New String() {"IDTipoProducto", "DescTipoProducto", "IDTipoMaterial", "DescTipoMaterial", "IDTipoSubMaterial", "DescTipoSubMaterial", "IDTipoEnvase", "DescTipoEnvase", "IDComerIndus", "DescComerIndus"}
                nueva(c) = primera(c)
            Next
            nueva("CantidadAnualEnvases") = g.Filas.Sum(Function(r) CDbl(Nz(r("Cantidad"), 0)))
            nueva("CantidadAnualKgs") = g.Filas.Sum(Function(r) CDbl(Nz(r("Cantidad"), 0)) * CDbl(Nz(r("PesoEnvase"), 0)))
            nueva("ContribucionAnual") = g.Filas.Sum(Function(r) CDbl(Nz(r("Cantidad"), 0)) * CDbl(Nz(r("PuntoVerde"), 0)))
            dt.Rows.Add(nueva)
        Next
        Return dt
    End Function

    ''' <summary>
    ''' The glass packages delivered (CIEcoVidrio): the delivery note lines of items whose material
    ''' is glass (vEcoVidrioAlbaran), filtered by the screen (note dates, the customer's zone, market
    ''' and type), by item: the units delivered (Cantidad), their weight (Kgs, units by package
    ''' weight) and the green-dot fee (Importe, units by the item's fee). The item, type, family and
    ''' subfamily columns let the screen narrow the result after.
    ''' </summary>
    <Task()> Public Shared Function TratarEcoPuntoVerde(ByVal filtro As Filter, ByVal services As ServiceProvider) As DataTable
        Dim lineas As DataTable = AdminData.GetData("vEcoVidrioAlbaran", filtro)
        Dim dt As New DataTable
        For Each c As String In New String() {"IDArticulo", "DescArticulo", "IDTipo", "IDFamilia", "IDSubfamilia", "IDTipoMaterial", "IDTipoSubMaterial", "IDTipoEnvase"}
            dt.Columns.Add(c, GetType(String))
        Next
        dt.Columns.Add("Cantidad", GetType(Double))
        dt.Columns.Add("Kgs", GetType(Double))
        dt.Columns.Add("Importe", GetType(Double))
        Dim grupos = From r As DataRow In lineas.Rows Group r By IDArticulo = CStr(r("IDArticulo")) Into Filas = Group Order By IDArticulo
        For Each g In grupos
            Dim primera As DataRow = g.Filas.First()
            Dim nueva As DataRow = dt.NewRow()
            For Each c As String In New String() {"IDArticulo", "DescArticulo", "IDTipo", "IDFamilia", "IDSubfamilia", "IDTipoMaterial", "IDTipoSubMaterial", "IDTipoEnvase"}
                nueva(c) = primera(c)
            Next
            nueva("Cantidad") = g.Filas.Sum(Function(r) CDbl(Nz(r("QServida"), 0)))
            nueva("Kgs") = g.Filas.Sum(Function(r) CDbl(Nz(r("QServida"), 0)) * CDbl(Nz(r("PesoEnvase"), 0)))
            nueva("Importe") = g.Filas.Sum(Function(r) CDbl(Nz(r("QServida"), 0)) * CDbl(Nz(r("PuntoVerde"), 0)))
            dt.Rows.Add(nueva)
        Next
        Return dt
    End Function

End Class
