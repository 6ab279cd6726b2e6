''' <summary>
''' The winery's wines (tbBdgVino, keyed by IDVino): a lot (Lote) of a wine item (IDArticulo) in a
''' warehouse (IDAlmacen); the deposits hold them (BdgDepositoVino).
''' </summary>
Partial Public Class BdgVino
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgVino"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>Of the wines given, those that some deposit still holds (a quantity above 0).</summary>
    <Task()> Public Shared Function GetVinosEnExistencias(ByVal data As Guid(), ByVal services As ServiceProvider) As Guid()
        Dim result As New List(Of Guid)
        If data Is Nothing Then Return result.ToArray
        For Each IDVino As Guid In data
            If BdgExplosionVino.CantidadVino(IDVino) > 0 Then result.Add(IDVino)
        Next
        Return result.ToArray
    End Function

    ''' <summary>The date, the filter on the deposits' wines (IDDeposito, IDArticulo, Lote, ...) and whether
    ''' the wines are valued (the screen's Valorado).</summary>
    <Serializable()> Public Class StDepositosEnFecha
        Public Fecha As Date
        Public Filtro As Filter
        Public Valorado As Boolean
        Public Sub New(ByVal Fecha As Date, ByVal Filtro As Filter, ByVal Valorado As Boolean)
            Me.Fecha = Fecha
            Me.Filtro = Filtro
            Me.Valorado = Valorado
        End Sub
    End Class

    ''' <summary>
    ''' The wines the deposits hold on the date (vBdgDepositoVinoFecha: a wine filled by then): IDVino, IDDeposito,
    ''' the deposit's building and kind, the wine's item and lot, the quantity (QFecha) in the deposit's unit, its
    ''' litres (QLitros) and, if valued, its value at the date (Importe).
    ''' </summary>
    <Task()> Public Shared Function DepositosEnFecha(ByVal data As StDepositosEnFecha, ByVal services As ServiceProvider) As DataTable
        Dim f As New Filter
        If Not data.Filtro Is Nothing AndAlso data.Filtro.Count > 0 Then f.Add(data.Filtro)
        Dim fFecha As New Filter(FilterUnionOperator.Or)
        fFecha.Add(New IsNullFilterItem("Fecha", True))
        fFecha.Add(New DateFilterItem("Fecha", FilterOperator.LessThanOrEqual, data.Fecha))
        f.Add(fFecha)
        f.Add(New NumberFilterItem("Cantidad", FilterOperator.GreaterThan, 0))
        Dim dt As DataTable = AdminData.GetData("vBdgDepositoVinoFecha", f, cnCamposDepositosEnFecha, "IDDeposito")
        ValorarDepositosEnFecha(dt, data.Fecha, data.Valorado)
        Return dt
    End Function

    ''' <summary>Takes the wine out of the inventory (FueraInventario): the inventories leave it out.</summary>
    <Task()> Public Shared Sub VinoFueraInventario(ByVal data As Guid, ByVal services As ServiceProvider)
        MarcarInventario(data, True)
    End Sub

    ''' <summary>Puts the wine back into the inventory.</summary>
    <Task()> Public Shared Sub VinoDentroInventario(ByVal data As Guid, ByVal services As ServiceProvider)
        MarcarInventario(data, False)
    End Sub

    Private Shared Sub MarcarInventario(ByVal IDVino As Guid, ByVal fuera As Boolean)
        Dim bv As New BdgVino
        Dim dt As DataTable = bv.SelOnPrimaryKey(IDVino)
        If dt.Rows.Count = 0 Then Return
        dt.Rows(0)("FueraInventario") = fuera
        bv.Update(dt)
    End Sub

    ''' <summary>The wine to trace and the trace's options; the task fills the tree and its movements.</summary>
    <Serializable()> Public Class DataExplosionDetalladaArbol
        Public IDVino As Guid
        Public Opciones As DataOpcionesTraza
        Public ExplosionArbol As List(Of VinoExplosionArbol)
        Public ExplosionArbolDetalle As List(Of VinoExplosionArbolDetalle)
        Public Sub New(ByVal IDVino As Guid, ByVal Opciones As DataOpcionesTraza)
            Me.IDVino = IDVino
            Me.Opciones = Opciones
        End Sub
    End Class

    ''' <summary>
    ''' The wine's origin tree: the wine first (IDPdr 0), then each wine it was made from
    ''' (tbBdgVinoEstructura) under the wine it went into, with its share of the traced wine (Prctj), down to the
    ''' options' NivelMaximo levels (0: all). The rows are the origin tree's view (frmBdgOrigenVinoDetalle).
    ''' </summary>
    <Task()> Public Shared Function ExplosionDetalladaArbol(ByVal data As DataExplosionDetalladaArbol, ByVal services As ServiceProvider) As DataExplosionDetalladaArbol
        data.ExplosionArbol = New List(Of VinoExplosionArbol)
        data.ExplosionArbolDetalle = New List(Of VinoExplosionArbolDetalle)
        Dim nivelMaximo As Integer = 0
        If Not data.Opciones Is Nothing Then nivelMaximo = data.Opciones.NivelMaximo
        AñadirNodo(data, data.IDVino, 0, 100D, 1, nivelMaximo, New List(Of Guid))
        Return data
    End Function

    Private Shared Sub AñadirNodo(ByVal data As DataExplosionDetalladaArbol, ByVal IDVino As Guid, ByVal IDPdr As Integer, ByVal Prctj As Decimal, ByVal nivel As Integer, ByVal nivelMaximo As Integer, ByVal camino As List(Of Guid))
        Dim dt As DataTable = AdminData.GetData("frmBdgOrigenVinoDetalle", New GuidFilterItem("IDVino", IDVino))
        If dt.Rows.Count = 0 Then Return
        Dim row As DataRow = dt.Rows(0)
        Dim n As New VinoExplosionArbol
        n.ID = data.ExplosionArbol.Count + 1
        n.IDPdr = IDPdr
        n.IDVino = IDVino
        n.IDArticulo = row("IDArticulo") & String.Empty
        n.DescArticulo = row("DescArticulo") & String.Empty
        n.Lote = row("Lote") & String.Empty
        n.Fecha = CDate(Nz(row("Fecha"), Date.MinValue))
        n.NOperacion = row("NOperacion") & String.Empty
        n.Prctj = Prctj
        n.IDAlmacen = row("IDAlmacen") & String.Empty
        n.Origen = CInt(Nz(row("Origen"), 0))
        n.IDDeposito = row("IDDeposito") & String.Empty
        n.TipoDeposito = CInt(Nz(row("TipoDeposito"), 0))
        n.TieneCosteEstanciaNave = CBool(Nz(row("TieneCosteEstanciaNave"), False))
        n.TieneCosteElaboracion = CBool(Nz(row("TieneCosteElaboracion"), False))
        n.TieneCosteInicial = CBool(Nz(row("TieneCosteInicial"), False))
        n.IDUDLitros = row("IDUDLitros") & String.Empty
        n.QUdLitros = CDec(Nz(row("QUdLitros"), 0))
        n.IDUdDeposito = row("IDUdDeposito") & String.Empty
        n.QUdDeposito = CDec(Nz(row("QUdDeposito"), 0))
        n.IDUDArticulo = row("IDUDVino") & String.Empty
        n.QUdArticulo = CDec(Nz(row("QUdVino"), 0))
        data.ExplosionArbol.Add(n)
        If (nivelMaximo > 0 AndAlso nivel >= nivelMaximo) OrElse camino.Contains(IDVino) Then Return

        Dim comp As DataTable = AdminData.GetData("tbBdgVinoEstructura", New GuidFilterItem("IDVino", IDVino))
        Dim total As Decimal = 0
        For Each r As DataRow In comp.Rows
            total += CDec(Nz(r("Cantidad"), 0))
        Next
        If total = 0 Then Return
        camino.Add(IDVino)
        For Each r As DataRow In comp.Rows
            AñadirNodo(data, CType(r("IDVinoComponente"), Guid), n.ID, Prctj * CDec(Nz(r("Cantidad"), 0)) / total, nivel + 1, nivelMaximo, camino)
        Next
        camino.Remove(IDVino)
    End Sub

End Class
