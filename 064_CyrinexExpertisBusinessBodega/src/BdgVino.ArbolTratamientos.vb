Partial Public Class BdgVino

    ' The treatments' tree (005 BdgArblTratamientos): the wines held now (frmBdgArblTratamientosInfo) and the
    ' materials the operations charged to each wine (frmBdgCITratamientos).
    Private Const cnVistaArbolVinos As String = "frmBdgArblTratamientosInfo"
    Private Const cnVistaTratamientos As String = "frmBdgCITratamientos"

    ''' <summary>What the wines of the treatments' tree are chosen by: the deposit's building, the deposit and its
    ''' kind (-1: any), the wine's item, type, family, subfamily and lot, a material and its lot charged to the wine
    ''' or to a wine it was made from, and the grape intake (0: any) it was made from.</summary>
    <Serializable()> Public Class SetGetArbolTratamientosImpl
        Public IDNave, IDDeposito, IDArticuloVino, IDTipoVino, IDFamiliaVino, IDSubFamiliaVino, LoteVino, IDMaterial, LoteMaterial As String
        Public IDEntrada, IDTipoDeposito As Integer
        Public Sub New(ByVal IDNave As String, ByVal IDDeposito As String, ByVal IDArticuloVino As String, ByVal IDTipoVino As String, ByVal IDFamiliaVino As String, ByVal IDSubFamiliaVino As String, ByVal LoteVino As String, ByVal IDMaterial As String, ByVal LoteMaterial As String, ByVal IDEntrada As Integer, ByVal IDTipoDeposito As Integer)
            Me.IDNave = IDNave : Me.IDDeposito = IDDeposito : Me.IDArticuloVino = IDArticuloVino
            Me.IDTipoVino = IDTipoVino : Me.IDFamiliaVino = IDFamiliaVino : Me.IDSubFamiliaVino = IDSubFamiliaVino
            Me.LoteVino = LoteVino : Me.IDMaterial = IDMaterial : Me.LoteMaterial = LoteMaterial
            Me.IDEntrada = IDEntrada : Me.IDTipoDeposito = IDTipoDeposito
        End Sub
    End Class

    ''' <summary>The wine whose tree is drawn; the wines that went into it below a share (PrctjInf %) or below a
    ''' number of its litres (LitrosHst), or filled before a date (Fecha), are left out with the ones below them
    ''' (0 and Date.MinValue: none is left out).</summary>
    <Serializable()> Public Class StGetArbolTratamientoExpl
        Public IDVino As Guid
        Public PrctjInf, LitrosHst As Integer
        Public Fecha As Date
        Public Sub New(ByVal IDVino As Guid, ByVal PrctjInf As Integer, ByVal LitrosHst As Integer, ByVal Fecha As Date)
            Me.IDVino = IDVino : Me.PrctjInf = PrctjInf : Me.LitrosHst = LitrosHst : Me.Fecha = Fecha
        End Sub
    End Class

    ''' <summary>The wines held now that the choice names, by deposit.</summary>
    <Task()> Public Shared Function GetArbolTratamientosImpl(ByVal data As SetGetArbolTratamientosImpl, ByVal services As ServiceProvider) As Guid()
        Dim f As New Filter
        f.Add(New NumberFilterItem("Cantidad", FilterOperator.GreaterThan, 0))
        For Each c As String() In New String()() {New String() {"IDNave", data.IDNave}, New String() {"IDDeposito", data.IDDeposito}, _
                New String() {"IDArticulo", data.IDArticuloVino}, New String() {"IDTipo", data.IDTipoVino}, New String() {"IDFamilia", data.IDFamiliaVino}, _
                New String() {"IDSubfamilia", data.IDSubFamiliaVino}, New String() {"Lote", data.LoteVino}}
            If Length(c(1)) > 0 Then f.Add(New StringFilterItem(c(0), c(1)))
        Next
        If data.IDTipoDeposito >= 0 Then f.Add(New NumberFilterItem("TipoDeposito", data.IDTipoDeposito))
        Dim vinos As List(Of Guid) = AdminData.GetData(cnVistaArbolVinos, f, "IDVino", "IDDeposito").AsEnumerable.Select(Function(r) CType(r("IDVino"), Guid)).ToList
        If Length(data.IDMaterial) > 0 OrElse Length(data.LoteMaterial) > 0 Then
            Dim fm As New Filter
            If Length(data.IDMaterial) > 0 Then fm.Add(New StringFilterItem("IDArticulo", data.IDMaterial))
            If Length(data.LoteMaterial) > 0 Then fm.Add(New StringFilterItem("Lote", data.LoteMaterial))
            Dim hechos As HashSet(Of Guid) = VinosHechosDe(AdminData.GetData("tbBdgVinoMaterial", fm, "IDVino"))
            vinos = vinos.FindAll(Function(v) hechos.Contains(v))
        End If
        If data.IDEntrada <> 0 Then
            Dim hechos As HashSet(Of Guid) = VinosHechosDe(AdminData.GetData("tbBdgVino", New NumberFilterItem("IDEntrada", data.IDEntrada), "IDVino"))
            vinos = vinos.FindAll(Function(v) hechos.Contains(v))
        End If
        Return vinos.ToArray
    End Function

    ''' <summary>The wines given and every wine made from them (tbBdgVinoEstructura), however many steps up.</summary>
    Private Shared Function VinosHechosDe(ByVal origen As DataTable) As HashSet(Of Guid)
        Return VinosHechosDe(origen.AsEnumerable.Select(Function(r) CType(r("IDVino"), Guid)))
    End Function

    Private Shared Function VinosHechosDe(ByVal origen As IEnumerable(Of Guid)) As HashSet(Of Guid)
        Dim hechos As New HashSet(Of Guid)(origen)
        Dim nuevos As List(Of Guid) = hechos.ToList
        While nuevos.Count > 0
            Dim f As New InListFilterItem("IDVinoComponente", nuevos.Cast(Of Object).ToArray, FilterType.Guid)
            nuevos = AdminData.GetData("tbBdgVinoEstructura", f, "IDVino").AsEnumerable.Select(Function(r) CType(r("IDVino"), Guid)).Where(Function(v) hechos.Add(v)).ToList
        End While
        Return hechos
    End Function

    ''' <summary>The wine's origin tree (table 0: ID, IDPdr, the wine, its deposit and kind, origin, share, date,
    ''' item, lot and operation; parents before their wines) and the materials charged to its wines (table 1).</summary>
    <Task()> Public Shared Function GetArbolTratamientosExpl(ByVal data As StGetArbolTratamientoExpl, ByVal services As ServiceProvider) As DataSet
        Dim arbol As DataExplosionDetalladaArbol = ExplosionDetalladaArbol(New DataExplosionDetalladaArbol(data.IDVino, Nothing), services)
        Dim litros As Double = BdgExplosionVino.CantidadVino(data.IDVino)
        Dim dt As New DataTable("Vinos")
        For Each c As String In New String() {"ID", "IDPdr", "Origen", "TipoDeposito"}
            dt.Columns.Add(c, GetType(Integer))
        Next
        dt.Columns.Add("IDVino", GetType(Guid))
        dt.Columns.Add("Prctj", GetType(Decimal))
        dt.Columns.Add("Fecha", GetType(Date))
        For Each c As String In New String() {"IDDeposito", "IDArticulo", "Lote", "NOperacion"}
            dt.Columns.Add(c, GetType(String))
        Next
        Dim dejados As New HashSet(Of Integer)
        For Each n As VinoExplosionArbol In arbol.ExplosionArbol
            If (n.IDPdr <> 0 AndAlso Not dejados.Contains(n.IDPdr)) OrElse (data.PrctjInf > 0 AndAlso n.Prctj < data.PrctjInf) _
               OrElse (data.LitrosHst > 0 AndAlso litros * n.Prctj / 100 < data.LitrosHst) OrElse n.Fecha < data.Fecha Then Continue For
            dejados.Add(n.ID)
            dt.Rows.Add(n.ID, n.IDPdr, n.Origen, n.TipoDeposito, n.IDVino, n.Prctj, n.Fecha, n.IDDeposito, n.IDArticulo, n.Lote, _
                        If(Length(n.NOperacion) > 0, CObj(n.NOperacion), DBNull.Value))
        Next
        Dim ds As New DataSet
        ds.Tables.Add(dt)
        Dim f As New Filter
        If dt.Rows.Count > 0 Then
            f.Add(New InListFilterItem("IDVino", dt.AsEnumerable.Select(Function(r) r("IDVino")).Distinct.ToArray, FilterType.Guid))
        Else
            f.Add(New GuidFilterItem("IDVino", data.IDVino))
        End If
        Dim mat As DataTable = AdminData.GetData(cnVistaTratamientos, f, "IDVino, Componente AS IDArticulo, DescComponente AS DescArticulo, Cantidad, IDUdInterna, Lote, Fecha, NOperacion", "Fecha")
        mat.TableName = "Materiales"
        ds.Tables.Add(mat)
        Return ds
    End Function

End Class
