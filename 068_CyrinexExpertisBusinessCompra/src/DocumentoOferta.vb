' Assembles a purchase offer as a document made of one header table and two child tables, lines
' and specifications, each obtained from the business object created for its entity type name.
' Each constructor loads the header first and only then the children, because the children are
' filtered or merged by the header's IdOferta key. A new offer copies its starting values from an
' OferCabCompra. An existing offer is read either by primary key values or from an UpdatePackage,
' whose header and child tables are merged on IdOferta.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class DocumentoOferta
    Inherits Business.General.Document
    ''' <summary>
    ''' Holds the source values passed to the constructor for a new offer; the other constructors
    ''' leave it Nothing.
    ''' </summary>
    Public cabecera As OferCabCompra

#Region "Constructores"
    Public Function EntidadCabecera() As String
        Return GetType(OfertaCabecera).Name
    End Function

    Public Function EntidadLinea() As String
        Return GetType(OfertaLinea).Name
    End Function

    Public Function EntidadEspecificacion() As String
        Return GetType(OfertaEspecificacion).Name
    End Function

    Public ReadOnly Property dtLinea() As DataTable
        Get
            Return MyBase.Item(EntidadLinea())
        End Get
    End Property

    Public ReadOnly Property dtEspecificacion() As DataTable
        Get
            Return MyBase.Item(EntidadEspecificacion())
        End Get
    End Property

    Public Function PrimaryKeyCab() As String()
        Return New String() {"IdOferta"}
    End Function

    Public Function PrimaryKeyLinea() As String()
        Return New String() {"IdLineaOferta"}
    End Function

    Public Function PrimaryKeyEspecificacion() As String()
        Return New String() {"IdOferta"}
    End Function

    ''' <summary>
    ''' Creates a new offer with one blank header row prefilled from Cab, plus line and
    ''' specification tables taken from AddNew.
    ''' </summary>
    Public Sub New(ByVal Cab As OferCabCompra, ByVal services As ServiceProvider)
        MyBase.New()
        LoadEntityHeader(True, Cab)
        LoadEntitiesChilds(True)
    End Sub

    Public Sub New(ByVal UpdtCtx As UpdatePackage)
        MyBase.New()
        LoadEntityHeader(False, Nothing, UpdtCtx)
        LoadEntitiesChilds(False, UpdtCtx)

    End Sub

    ''' <summary>
    ''' Loads an existing offer from the header primary key values, then loads its children filtered
    ''' by the loaded header's IdOferta.
    ''' </summary>
    Public Sub New(ByVal ParamArray PrimaryKey() As Object)
        MyBase.New()
        LoadEntityHeader(False, Nothing, Nothing, PrimaryKey)
        LoadEntitiesChilds(False)
    End Sub

    Protected Overridable Sub LoadEntityHeader(ByVal AddNew As Boolean, Optional ByVal Cab As OferCabCompra = Nothing, Optional ByVal UpdtCtx As UpdatePackage = Nothing, Optional ByVal PrimaryKey() As Object = Nothing)
        If AddNew Then
            ' For a new header, a single row is added to the table returned by AddNew, and that
            ' row is the HeaderRow filled in below.
            Dim obj As BusinessHelper = BusinessHelper.CreateBusinessObject(Me.EntidadCabecera)
            Dim dt As DataTable = obj.AddNew()
            dt.Rows.Add(dt.NewRow())
            MyBase.AddHeader(Me.EntidadCabecera, dt)

            cabecera = Cab
            If Not cabecera Is Nothing Then
                If Length(cabecera.IDArticulo) > 0 Then
                    HeaderRow.Item("IDArticulo") = cabecera.IDArticulo
                End If
                ' The description falls back to the article description only when the new row has
                ' none, so a value already present after AddNew is kept.
                If Length(HeaderRow("DescOferta")) = 0 Then
                    HeaderRow.Item("Descoferta") = cabecera.DescArticulo
                End If

                If Length(cabecera.IDUDCompra) > 0 Then
                    HeaderRow.Item("IDUDCompra") = cabecera.IDUDCompra
                End If

                If Length(cabecera.Observaciones) > 0 Then
                    HeaderRow.Item("ObservacionInterna") = cabecera.Observaciones
                End If
                ' A zero quantity counts as not given and leaves QOferta unchanged.
                If cabecera.Cantidad <> 0 Then
                    HeaderRow.Item("QOferta") = cabecera.Cantidad
                End If

                ' These numeric references count as absent when Nothing or zero; for example,
                ' IDObra = 0 leaves the IDObra column untouched.
                If Not IsNothing(cabecera.IDLineaSolicitud) AndAlso cabecera.IDLineaSolicitud <> 0 Then
                    HeaderRow.Item("IDLineaSolicitud") = cabecera.IDLineaSolicitud
                End If
                If Not IsNothing(cabecera.IDObra) AndAlso cabecera.IDObra <> 0 Then
                    HeaderRow.Item("IDObra") = cabecera.IDObra
                End If
                If Not IsNothing(cabecera.IDTrabajo) AndAlso cabecera.IDTrabajo <> 0 Then
                    HeaderRow.Item("IDTrabajo") = cabecera.IDTrabajo
                End If
                If Not IsNothing(cabecera.IDLineaMaterial) AndAlso cabecera.IDLineaMaterial <> 0 Then
                    HeaderRow.Item("IDLineaMaterial") = cabecera.IDLineaMaterial
                End If

                If Length(cabecera.IDOperario) > 0 Then
                    HeaderRow.Item("IDOperario") = cabecera.IDOperario
                End If
                If Length(cabecera.IDCentroGestion) > 0 Then
                    HeaderRow.Item("IDCentroGestion") = cabecera.IDCentroGestion
                End If
                If Length(cabecera.FechaEntrega) > 0 Then
                    HeaderRow.Item("FechaEntrega") = cabecera.FechaEntrega
                End If
                If Length(cabecera.FechaTopeResp) > 0 Then
                    HeaderRow.Item("FechaTopeResp") = cabecera.FechaTopeResp
                End If
                If Length(cabecera.IDMntoOTPrev) > 0 Then
                    HeaderRow.Item("IDMntoOTPrev") = cabecera.IDMntoOTPrev
                End If

                ' The origin is copied even when it is empty, unlike the fields above.
                HeaderRow.Item("IdOrigenOferta") = cabecera.Origen
            End If
        Else
            ' Without an update package, the header is read by the given PrimaryKey values.
            If UpdtCtx Is Nothing Then
                Dim bhCab As BusinessHelper = BusinessHelper.CreateBusinessObject(Me.EntidadCabecera)

                Dim dt As DataTable = bhCab.SelOnPrimaryKey(PrimaryKey)
                MyBase.AddHeader(Me.GetType.Name, dt)
            Else
                ' From an update package, the first header table is registered and then merged
                ' using IdOferta as both the source and the target key.
                MyBase.AddHeader(Me.GetType.Name, UpdtCtx(Me.EntidadCabecera).First)
                Dim pk() As String = Me.PrimaryKeyCab()
                MergeData(UpdtCtx, Me.EntidadCabecera, pk, pk, True)
            End If
        End If
    End Sub

    Protected Overridable Sub LoadEntitiesChilds(ByVal AddNew As Boolean, Optional ByVal UpdtCtx As UpdatePackage = Nothing)
        LoadEntityChild(AddNew, Me.EntidadLinea, UpdtCtx)
        LoadEntityChild(AddNew, Me.EntidadEspecificacion, UpdtCtx)
    End Sub

    Protected Overridable Sub LoadEntityChild(ByVal AddNew As Boolean, ByVal Entidad As String, Optional ByVal UpdtCtx As UpdatePackage = Nothing)
        Dim obj As BusinessHelper = BusinessHelper.CreateBusinessObject(Entidad)
        Dim dt As DataTable
        If AddNew Then
            ' For a new offer, each child table is used exactly as AddNew returns it, with no rows
            ' added.
            dt = obj.AddNew()
        Else
            If UpdtCtx Is Nothing Then
                Dim pk() As String = PrimaryKeyCab()
                ' This read needs HeaderRow to be loaded already, and only the first header key
                ' column, IdOferta, is used as the filter value.
                dt = obj.Filter(New FilterItem(pk(0), HeaderRow.Item(pk(0))), Nothing, Nothing)
            Else
                Dim pkCab() As String = Me.PrimaryKeyCab
                dt = MergeData(UpdtCtx, Entidad, pkCab, pkCab, True)
            End If
        End If
        ' The child table is registered under the business object's type name.
        MyBase.Add(obj.GetType.Name, dt)
    End Sub
#End Region
End Class
