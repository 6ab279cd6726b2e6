' Builds a per-user purchasing work list of articles for planning. AltaAlmacenTrabajoNew
' bulk-loads articles matching a filter from the purchase-data view. AltaAlmacenTrabajo adds or
' refreshes one article at a given level and returns its planning flags. Both mutate the list held
' in DataAltaAlmacenTrabajo in place, so callers keep one instance across calls. The two query
' methods read stored rows for the session user only.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Framework
Imports Cyrinex.Expertis.Business.Planificacion.Entidades


Public Class AlmacenTrabajoCompras
    Inherits BusinessHelper

    ''' <summary>
    ''' Entity name handed to the base helper, so Filter on a new instance of this class queries
    ''' this table.
    ''' </summary>
    Private Const cnEntidad As String = "tbPlanifAlmacenTrabajoCompras"

#Region "Clases Privadas"

    <Serializable()> _
    Public Class DataAltaAlmacenTrabajo
        Public AlmacenTrabajo As List(Of tbPlanifAlmacenTrabajoCompras)
        Public IDArticulo As String
        Public Nivel As Integer
        Public fArticulos As Filter

        Public Sub New()
        End Sub
        Public Sub New(ByVal AlmacenTrabajo As List(Of tbPlanifAlmacenTrabajoCompras), ByVal fArticulos As Filter)
            Me.AlmacenTrabajo = AlmacenTrabajo
            Me.fArticulos = fArticulos
        End Sub

        Public Sub New(ByVal AlmacenTrabajo As List(Of tbPlanifAlmacenTrabajoCompras), ByVal IDArticulo As String, ByVal Nivel As Integer)
            Me.AlmacenTrabajo = AlmacenTrabajo
            Me.IDArticulo = IDArticulo
            Me.Nivel = Nivel
        End Sub

    End Class

#End Region

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "Métodos de negocio"

    ''' <summary>
    ''' Loads every article returned for fArticulos and appends those not yet in the list with
    ''' NivelMaximo 0 and Tratar 1. Articles already present are left untouched, so their level and
    ''' data survive a reload. A Nothing list is replaced by a new one stored back on data, which
    ''' lets the caller read the result from data.AlmacenTrabajo.
    ''' </summary>
    <Task()> Public Shared Sub AltaAlmacenTrabajoNew(ByVal data As DataAltaAlmacenTrabajo, ByVal services As ServiceProvider)

        If data.AlmacenTrabajo Is Nothing Then data.AlmacenTrabajo = New List(Of tbPlanifAlmacenTrabajoCompras)

        Dim Strsql As String
        Strsql = "IDArticulo,IDProveedor,IDUDCompra,StockFisico,Lote,Plazo,PlazoFabricacion,PuntoPedido," _
        & "Compra,Fabrica,Venta,StockSeguridad,Factor," _
        & "FactorFabrica,AplicarLoteMRP,CapacidadDiaria,Fantasma,KitVenta"

        Dim dtArticulosAlmacen As DataTable

        ' obtenemos los articulos con sus datos de Compra
        dtArticulosAlmacen = AdminData.GetData("vPlanifCompraDatosArticulo", data.fArticulos, Strsql)

        Dim Art As tbPlanifAlmacenTrabajoCompras
        ' The lookup compares lowercased IDs, so "a1" and "A1" are one article. Because the list
        ' grows inside the loop, a duplicate row later in the result finds the earlier entry and
        ' is skipped.
        For Each dw As DataRow In dtArticulosAlmacen.Rows
            ' Buscamos si existe ya añadido o no
            Art = (From A As tbPlanifAlmacenTrabajoCompras In data.AlmacenTrabajo Where A.IDArticulo.ToLower = Convert.ToString(dw("IDArticulo")).ToLower()).FirstOrDefault
            If Art Is Nothing Then
                Art = New tbPlanifAlmacenTrabajoCompras
                Art.IDArticulo = dw("IDArticulo")
                Art.IDUsuario = AdminData.GetSessionInfo.UserID
                ' IDProveedor is assigned only when the column has content, otherwise it keeps the
                ' entity's default.
                If Length(dw("IDProveedor")) > 0 Then Art.IDProveedor = dw("IDProveedor")
                ' Appending String.Empty turns a DBNull unit into an empty string instead of
                ' failing the assignment.
                Art.IDUdCompra = dw("IDUdCompra") & String.Empty
                Art.Stock = Nz(dw("StockFisico"), 0)
                Art.Lote = Nz(dw("Lote"), 0)
                Art.Plazo = Nz(dw("Plazo"), 0)
                Art.PlazoFabrica = Nz(dw("PlazoFabricacion"), 0)
                Art.PuntoPedido = Nz(dw("PuntoPedido"), 0)
                Art.Compra = dw("Compra")
                ' Fabrica is reduced to a 1/0 flag, e.g. Fabrica 2 gives Produccion 1, Fabrica 0
                ' gives 0.
                Art.Produccion = IIf(dw("Fabrica") <> 0, 1, 0)
                Art.Comercial = dw("Venta")
                Art.NivelMaximo = 0
                Art.Tratar = 1
                Art.StockSeguridad = Nz(dw("StockSeguridad"), 0)
                Art.Factor = dw("Factor")
                Art.FactorFabrica = dw("FactorFabrica")
                Art.Fantasma = dw("Fantasma")
                Art.KitVenta = dw("KitVenta")
                data.AlmacenTrabajo.Add(Art)

            End If
        Next

    End Sub

    ''' <summary>
    ''' Adds or refreshes one article and returns its planning data. data.AlmacenTrabajo must
    ''' already exist, since the lookup runs over it directly. An existing entry keeps the highest
    ''' level seen: NivelMaximo 2 with Nivel 3 becomes 3, while NivelMaximo 3 with Nivel 1 stays 3.
    ''' Either way Tratar is set back to 1 so the article is picked up again.
    ''' </summary>
    <Task()> Public Shared Function AltaAlmacenTrabajo(ByVal data As DataAltaAlmacenTrabajo, ByVal services As ServiceProvider) As ArticuloPlanificacionInfo
        Dim Art As tbPlanifAlmacenTrabajoCompras
        Art = (From A As tbPlanifAlmacenTrabajoCompras In data.AlmacenTrabajo Where A.IDArticulo.ToLower = data.IDArticulo.ToLower()).FirstOrDefault

        Dim strsql As String
        Dim dtArticulosAlmacen As DataTable
        Dim f As Filter

        If Not Art Is Nothing Then
            ' Articulo padre ya existe, solo actualizamos NivelMaximo para tratarlo
            ' Actulizamos el Nivel si son distintos
            If Art.NivelMaximo < data.Nivel Then Art.NivelMaximo = data.Nivel

            ' YA TENGO SUS DATOS DE COMPRA
            Art.Tratar = 1

        Else
            ' No existe, lo añadimos
            ' obtenemos los articulos con sus datos de Compra
            strsql = "TOP 1 IDArticulo,IDProveedor,IDUDCompra,StockFisico,Lote,Plazo,PlazoFabricacion,PuntoPedido,"
            strsql &= "Compra,Fabrica,Venta,StockSeguridad,Factor,"
            strsql &= "FactorFabrica,AplicarLoteMRP,CapacidadDiaria,Fantasma,KitVenta"

            ' Exact filter on the requested ID. TOP 1 in the select limits the view to a single
            ' row.
            f = New Filter
            f.Add(New StringFilterItem("IDArticulo", data.IDArticulo))
            dtArticulosAlmacen = AdminData.GetData("vPlanifCompraDatosArticulo", f, strsql)

            If dtArticulosAlmacen.Rows.Count > 0 Then

                Art = New tbPlanifAlmacenTrabajoCompras
                Art.IDArticulo = data.IDArticulo
                Art.IDUsuario = AdminData.GetSessionInfo.UserID
                If Length(dtArticulosAlmacen.Rows(0)("IDProveedor")) > 0 Then Art.IDProveedor = dtArticulosAlmacen.Rows(0)("IDProveedor")
                Art.IDUdCompra = dtArticulosAlmacen.Rows(0)("IDUdCompra") & String.Empty
                Art.Stock = Nz(dtArticulosAlmacen.Rows(0)("StockFisico"), 0)
                Art.Lote = Nz(dtArticulosAlmacen.Rows(0)("Lote"), 0)
                Art.Plazo = Nz(dtArticulosAlmacen.Rows(0)("Plazo"), 0)
                Art.PlazoFabrica = Nz(dtArticulosAlmacen.Rows(0)("PlazoFabricacion"), 0)
                Art.PuntoPedido = Nz(dtArticulosAlmacen.Rows(0)("PuntoPedido"), 0)
                Art.Compra = dtArticulosAlmacen.Rows(0)("Compra")
                Art.Produccion = IIf(dtArticulosAlmacen.Rows(0)("Fabrica") <> 0, 1, 0)
                Art.Comercial = dtArticulosAlmacen.Rows(0)("Venta")
                ' A new entry starts at the requested level, unlike the bulk load, which uses 0.
                Art.NivelMaximo = data.Nivel
                Art.Tratar = 1
                Art.StockSeguridad = Nz(dtArticulosAlmacen.Rows(0)("StockSeguridad"), 0)
                Art.Factor = dtArticulosAlmacen.Rows(0)("Factor")
                Art.FactorFabrica = dtArticulosAlmacen.Rows(0)("FactorFabrica")
                Art.Fantasma = dtArticulosAlmacen.Rows(0)("Fantasma")
                Art.KitVenta = dtArticulosAlmacen.Rows(0)("KitVenta")

                data.AlmacenTrabajo.Add(Art)
            Else
                ' No purchase data exists for the ID, so the quoted article ID is reported through
                ' the application error service.
                ApplicationService.GenerateError("El Articulo | no existe.", Quoted(data.IDArticulo))
            End If
        End If
        ' The result is built from the list entry, whether it was found or newly added. Integer
        ' flags become booleans, with any nonzero value giving True. Nullable numbers fall back to
        ' 0 and the two boolean flags fall back to False.
        Dim oADI As New ArticuloPlanificacionInfo

        oADI.IDArticulo = Art.IDArticulo

        'Aqui el Art.Compra es de tipo integer
        oADI.Compra = (Art.Compra <> 0)
        oADI.Fabrica = (Art.Produccion <> 0)
        oADI.Plazo = Nz(Art.Plazo, 0)
        oADI.Lote = Nz(Art.Lote, 0)
        oADI.PlazoFabricacion = Nz(Art.PlazoFabrica, 0)
        oADI.Factor = Nz(Art.Factor, 0)
        oADI.FactorFabrica = Nz(Art.FactorFabrica, 0)
        oADI.Fantasma = Nz(Art.Fantasma, False)
        oADI.KitVenta = Nz(Art.KitVenta, False)
        Return oADI
    End Function


    ''' <summary>
    ''' Detail rows for one article, limited to the current session user's work list.
    ''' </summary>
    <Task()> Public Shared Function ObtenerArticuloAlmacen(ByVal StrIDArticulo As String, ByVal services As ServiceProvider) As DataTable
        Dim f As New Filter

        f.Add("IDArticulo", FilterOperator.Equal, StrIDArticulo, FilterType.String)
        f.Add(New GuidFilterItem("IDUsuario", AdminData.GetSessionInfo().UserID))

        Return New DataEngine().Filter("vNegPlanifCompraDetalle", f)
    End Function

    ''' <summary>
    ''' Returns the stored work-list rows of the current user still marked Tratar = 1, ordered by
    ''' NivelMaximo and then IDArticulo, so lower levels come first. The data argument is not read.
    ''' </summary>
    <Task()> Public Shared Function ObtenerAlmacenComprasNivel(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim f As New Filter
        f.Add(New GuidFilterItem("IDUsuario", AdminData.GetSessionInfo().UserID))
        f.Add(New NumberFilterItem("Tratar", 1))
        Dim strselect As String
        strselect = "IDUsuario,IDArticulo,IDProveedor,IDUdCompra,Stock,Neto,Bruto,EnCurso,Lote,Plazo,PlazoFabrica,PuntoPedido,Compra,Produccion,Comercial, " & _
        "NivelMaximo,Tratar,StockSeguridad,Factor,FactorFabrica,Fantasma"
        Return New AlmacenTrabajoCompras().Filter(f, "NivelMaximo, IDArticulo")
    End Function

#End Region


End Class

''' <summary>
''' Column-name constants for the work-list rows, matching the fields set on the entity above.
''' </summary>
Public Class ArticuloColumnNames

    Public Const IDUsuario As String = "IDUsuario"
    Public Const IDArticulo As String = "IDArticulo"
    Public Const IDProveedor As String = "IDProveedor"
    Public Const IDUdCompra As String = "IDUdCompra"
    Public Const Stock As String = "Stock"
    Public Const Neto As String = "Neto"
    Public Const Bruto As String = "Bruto"
    Public Const EnCurso As String = "EnCurso"
    Public Const Lote As String = "Lote"
    Public Const Plazo As String = "Plazo"
    Public Const PlazoFabrica As String = "PlazoFabrica"
    Public Const PuntoPedido As String = "PuntoPedido"
    Public Const Compra As String = "Compra"
    Public Const Produccion As String = "Produccion"
    Public Const Comercial As String = "Comercial"
    Public Const NivelMaximo As String = "NivelMaximo"
    Public Const Tratar As String = "Tratar"
    Public Const StockSeguridad As String = "StockSeguridad"
    Public Const Factor As String = "Factor"
    Public Const FactorFabrica As String = "FactorFabrica"
    Public Const Fantasma As String = "Fantasma"
    Public Const KitVenta As String = "KitVenta"

End Class
