Option Compare Text

' Rules of the masters that the documents call: units and their factors, the article's supplier and
' warehouse, payment conditions and days, counters of the entities, the user's management centre.

Partial Public Class ArticuloUnidadAB

    ''' <summary>Factor from unit IDUdMedidaA to IDUdMedidaB of an article (a quantity in A times the factor gives it in B).</summary>
    <Serializable()> Public Class DatosFactorConversion
        Public IDArticulo As String
        Public IDUdMedidaA As String
        Public IDUdMedidaB As String
        ''' <summary>When no factor is defined, 1 (True) or 0 (False).</summary>
        Public UnoSiNoExiste As Boolean

        Public Sub New()
        End Sub

        Public Sub New(ByVal IDArticulo As String, ByVal IDUdMedidaA As String, ByVal IDUdMedidaB As String, ByVal UnoSiNoExiste As Boolean)
            Me.IDArticulo = IDArticulo
            Me.IDUdMedidaA = IDUdMedidaA
            Me.IDUdMedidaB = IDUdMedidaB
            Me.UnoSiNoExiste = UnoSiNoExiste
        End Sub
    End Class

    ''' <summary>
    ''' 1 for the same unit; else the article's own factor (tbArticuloUnidadAB), else the generic
    ''' one between the two units (tbUnidadAB); else 1 or 0 as UnoSiNoExiste says.
    ''' </summary>
    <Task()> Public Shared Function FactorDeConversion(ByVal data As DatosFactorConversion, ByVal services As ServiceProvider) As Double
        If Length(data.IDUdMedidaA) > 0 AndAlso data.IDUdMedidaA = data.IDUdMedidaB Then Return 1
        Dim factor As Double
        If Length(data.IDArticulo) > 0 Then
            factor = ProcessServer.ExecuteTask(Of Articulo.DataFactorDobleUnidad, Double)(AddressOf Articulo.FactorDobleUnidad, _
                        New Articulo.DataFactorDobleUnidad(data.IDArticulo, data.IDUdMedidaA, data.IDUdMedidaB), services)
        End If
        If factor = 0 Then
            Dim u As New UnidadAB.UnidadMedidaInfo
            u.IDUdMedidaA = data.IDUdMedidaA
            u.IDUdMedidaB = data.IDUdMedidaB
            factor = ProcessServer.ExecuteTask(Of UnidadAB.UnidadMedidaInfo, Double)(AddressOf UnidadAB.FactorDeConversion, u, services)
        End If
        If factor = 0 AndAlso data.UnoSiNoExiste Then factor = 1
        Return factor
    End Function

End Class

''' <summary>Generic factors between two units, for every article (tbUnidadAB).</summary>
Public Class UnidadAB
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbUnidadAB"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    <Serializable()> Public Class UnidadMedidaInfo
        Public IDUdMedidaA As String
        Public IDUdMedidaB As String
    End Class

    ''' <summary>The factor from A to B (the inverse of B to A when only that one is kept); 1 for the same unit, 0 when none.</summary>
    <Task()> Public Shared Function FactorDeConversion(ByVal data As UnidadMedidaInfo, ByVal services As ServiceProvider) As Double
        If Length(data.IDUdMedidaA) = 0 OrElse Length(data.IDUdMedidaB) = 0 Then Return 0
        If data.IDUdMedidaA = data.IDUdMedidaB Then Return 1
        Dim dt As DataTable = New UnidadAB().SelOnPrimaryKey(data.IDUdMedidaA, data.IDUdMedidaB)
        If dt.Rows.Count > 0 Then Return Nz(dt.Rows(0)("Factor"), 0)
        dt = New UnidadAB().SelOnPrimaryKey(data.IDUdMedidaB, data.IDUdMedidaA)
        If dt.Rows.Count > 0 AndAlso Nz(dt.Rows(0)("Factor"), 0) <> 0 Then Return 1 / CDbl(dt.Rows(0)("Factor"))
        Return 0
    End Function
End Class

Partial Public Class UdMedida
    ''' <summary>The unit's row; an error when the unit does not exist.</summary>
    <Task()> Public Shared Function ValidaUDMedida(ByVal data As String, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = New UdMedida().SelOnPrimaryKey(data)
        If dt.Rows.Count = 0 Then ApplicationService.GenerateError("La unidad de medida | no existe.", Quoted(data))
        Return dt
    End Function
End Class

Partial Public Class CondicionPago
    ''' <summary>The payment condition's row; an error when it does not exist.</summary>
    <Task()> Public Shared Function ValidaCondicionPago(ByVal data As String, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = New CondicionPago().SelOnPrimaryKey(data)
        If dt.Rows.Count = 0 Then ApplicationService.GenerateError("La condición de pago | no existe.", Quoted(data))
        Return dt
    End Function
End Class

''' <summary>Payment days (tbMaestroDiaPago).</summary>
Public Class DiaPago
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroDiaPago"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Partial Public Class ArticuloProveedor
    ''' <summary>The article's default supplier (its tbArticuloProveedor row marked Predeterminado); Nothing when none.</summary>
    <Task()> Public Shared Function ProveedorPredeterminadoArticulo(ByVal data As String, ByVal services As ServiceProvider) As String
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", data))
        f.Add(New BooleanFilterItem("Predeterminado", True))
        Dim dt As DataTable = New ArticuloProveedor().Filter(f)
        If dt.Rows.Count > 0 Then Return dt.Rows(0)("IDProveedor") & String.Empty
        Return Nothing
    End Function
End Class

''' <summary>The quantity scales of an article's supplier price (tbArticuloProveedorLinea): from QDesde on, its price and discounts.</summary>
Public Class ArticuloProveedorLinea
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbArticuloProveedorLinea"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

''' <summary>An article as bought from a supplier (tbArticuloProveedor row); keyed by supplier and article.</summary>
<Serializable()> Public Class ArticuloProveedorInfo
    Inherits ClassEntityInfo

    Public IDProveedor As String
    Public IDArticulo As String
    Public RefProveedor As String
    Public IDUDCompra As String
    Public UdValoracion As Double
    Public Precio As Double
    Public Dto1 As Double
    Public Dto2 As Double
    Public Dto3 As Double
    Public PlazoEntrega As Double
    Public LoteMinimo As Double
    Public Predeterminado As Boolean

    Public Sub New()
    End Sub

    ''' <summary>PrimaryKey: IDProveedor, IDArticulo. With no row for the pair the fields stay empty.</summary>
    Public Overrides Sub Fill(ByVal ParamArray PrimaryKey() As Object)
        Dim f As New Filter
        f.Add(New StringFilterItem("IDProveedor", PrimaryKey(0) & String.Empty))
        f.Add(New StringFilterItem("IDArticulo", PrimaryKey(1) & String.Empty))
        Dim dt As DataTable = New ArticuloProveedor().Filter(f)
        If dt.Rows.Count > 0 Then Me.Fill(dt.Rows(0))
    End Sub
End Class

''' <summary>An article whose warehouse is sought, optionally within a management centre.</summary>
<Serializable()> Public Class DataArtAlm
    Public IDArticulo As String
    Public IDCentroGestion As String

    ''' <summary>An empty criterion, its article and management centre set by the caller.</summary>
    Public Sub New()
    End Sub

    Public Sub New(ByVal IDArticulo As String)
        Me.IDArticulo = IDArticulo
    End Sub
End Class

Partial Public Class ArticuloAlmacen
    ''' <summary>
    ''' The article's default warehouse (its tbArticuloAlmacen row marked Predeterminado); with a
    ''' management centre, among the article's warehouses of that centre, the default one first.
    ''' Without any, the company's default warehouse (parameter).
    ''' </summary>
    <Task()> Public Shared Function AlmacenPredeterminadoArticulo(ByVal data As DataArtAlm, ByVal services As ServiceProvider) As String
        Dim dt As DataTable = New ArticuloAlmacen().Filter(New StringFilterItem("IDArticulo", data.IDArticulo), "Predeterminado DESC")
        For Each dr As DataRow In dt.Rows
            If Length(data.IDCentroGestion) = 0 Then
                If Nz(dr("Predeterminado"), False) Then Return dr("IDAlmacen") & String.Empty
            Else
                Dim alm As DataTable = New Almacen().SelOnPrimaryKey(dr("IDAlmacen"))
                If alm.Rows.Count > 0 AndAlso alm.Rows(0)("IDCentroGestion") & String.Empty = data.IDCentroGestion Then Return dr("IDAlmacen") & String.Empty
            End If
        Next
        Return New Parametro().AlmacenPredeterminado()
    End Function
End Class

''' <summary>Which counters each entity may use (tbEntidadContador), and its default one (Predeterminado).</summary>
Public Class EntidadContador
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbEntidadContador"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>The entities that have counters (column Entidad), in order.</summary>
    <Task()> Public Shared Function ObtenerEntidades(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = New EntidadContador().Filter(New Filter, "Entidad")
        Dim res As New DataTable
        res.Columns.Add("Entidad", GetType(String))
        Dim vistas As New List(Of String)
        For Each dr As DataRow In dt.Rows
            Dim e As String = dr("Entidad") & String.Empty
            If Length(e) > 0 AndAlso Not vistas.Contains(e) Then
                vistas.Add(e)
                res.Rows.Add(e)
            End If
        Next
        Return res
    End Function
End Class

''' <summary>The management centres of each user (tbUsuarioCentroGestion), the default one first.</summary>
Public Class UsuarioCentroGestion
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbUsuarioCentroGestion"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    <Serializable()> Public Class UsuarioCentroGestionInfo
        Public gIDUsuario As Guid
        Public IDOperario As String
        Public IDCentroGestion As String
        ''' <summary>True: no centre is taken from the company's default when the user has none.</summary>
        Public NoAsignarPredeterminado As Boolean
    End Class

    ''' <summary>
    ''' Fills the centre of a user: the operator's user when an operator is given, else the user
    ''' given, else the session's; the operator too when none was given. The user's default centre
    ''' (Predeterminado), else the first of theirs, else the company's default centre.
    ''' </summary>
    <Task()> Public Shared Function ObtenerUsuarioCentroGestion(ByVal data As UsuarioCentroGestionInfo, ByVal services As ServiceProvider) As UsuarioCentroGestionInfo
        Dim IDUsuario As Guid = data.gIDUsuario
        If Length(data.IDOperario) > 0 Then
            Dim op As DataTable = New Operario().SelOnPrimaryKey(data.IDOperario)
            If op.Rows.Count > 0 AndAlso Length(op.Rows(0)("IDUsuario")) > 0 Then IDUsuario = op.Rows(0)("IDUsuario")
        End If
        If IDUsuario = Guid.Empty Then IDUsuario = AdminData.GetSessionInfo.UserID
        If Length(data.IDOperario) = 0 Then
            Dim op As DataTable = New Operario().Filter(New GuidFilterItem("IDUsuario", IDUsuario))
            If op.Rows.Count > 0 Then data.IDOperario = op.Rows(0)("IDOperario") & String.Empty
        End If
        data.IDCentroGestion = Nothing
        Dim dt As DataTable = New UsuarioCentroGestion().Filter(New GuidFilterItem("IDUsuario", IDUsuario), "Predeterminado DESC")
        If dt.Rows.Count > 0 Then data.IDCentroGestion = dt.Rows(0)("IDCentroGestion") & String.Empty
        If Length(data.IDCentroGestion) = 0 AndAlso Not data.NoAsignarPredeterminado Then
            data.IDCentroGestion = New Parametro().CGestionPredet()
        End If
        Return data
    End Function
End Class

''' <summary>Tasks shared by the documents of sales and purchases.</summary>
Partial Public Class ProcesoComunes

    <Serializable()> Public Class DataValidarContadorEntidad
        Public IDContador As String
        Public Entidad As String

        Public Sub New(ByVal IDContador As String, ByVal Entidad As String)
            Me.IDContador = IDContador
            Me.Entidad = Entidad
        End Sub
    End Class

    ''' <summary>A counter given to a document must be one of its entity's counters.</summary>
    <Task()> Public Shared Sub ValidarContadorEntidad(ByVal data As DataValidarContadorEntidad, ByVal services As ServiceProvider)
        If Length(data.IDContador) = 0 Then Exit Sub
        Dim f As New Filter
        f.Add(New StringFilterItem("Entidad", data.Entidad))
        f.Add(New StringFilterItem("IDContador", data.IDContador))
        If New EntidadContador().Filter(f).Rows.Count = 0 Then
            ApplicationService.GenerateError("El contador | no está asignado a la entidad |.", Quoted(data.IDContador), Quoted(data.Entidad))
        End If
    End Sub

    ''' <summary>The process's log (its LogProcess service), as its result.</summary>
    <Task()> Public Shared Function ResultadoLogProcess(ByVal data As Object, ByVal services As ServiceProvider) As LogProcess
        Return services.GetService(Of LogProcess)()
    End Function

    ''' <summary>Whether quantities of the article go in a second unit too: double units are managed and the article has its second unit.</summary>
    <Task()> Public Shared Function AplicarSegundaUnidad(ByVal data As String, ByVal services As ServiceProvider) As Boolean
        If Length(data) = 0 OrElse Not New Parametro().GestionDobleUnidad() Then Return False
        Dim art As ArticuloInfo = services.GetService(Of EntityInfoCache(Of ArticuloInfo))().GetEntity(data)
        Return Length(art.IDUDInterna2) > 0
    End Function

End Class
