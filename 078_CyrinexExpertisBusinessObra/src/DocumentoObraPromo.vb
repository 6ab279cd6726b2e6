' Builds the editing document for one obra header, keyed by IDObra, and attaches four child tables
' and one grandchild table to it. Each table is stored under the type name of the business object
' that loaded it, and the read-only properties fetch the tables back by that name. Both
' constructors let the base class load the header first and then call LoadEntitiesChilds. Child
' rows are either filtered by the header's IDObra, merged from an update package, or created empty
' when AddNew is set. The grandchild table of client buyers is filtered by the IDLocal values of
' the already loaded local-sale table, so the children must be loaded before it.
Imports System.ComponentModel
Imports System.Data
Imports System.Linq
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine

Public Class DocumentoObraPromo
    Inherits DocumentoCabeceraObra

    Public Function EntidadObraPromoTipoLocal() As String
        Return GetType(ObraPromoTipoLocal).Name
    End Function

    Public Function EntidadObraPromoTipoVencimiento() As String
        Return GetType(ObraPromoTipoVencimiento).Name
    End Function

    Public Function EntidadObraPromoLocal() As String
        Return GetType(ObraPromoLocal).Name
    End Function

    Public Function EntidadObraPromoVencimiento() As String
        Return GetType(ObraPromoVencimiento).Name
    End Function

    Public Function EntidadObraPromoLocalClienteComprador() As String
        Return GetType(ObraPromoLocalClienteComprador).Name
    End Function

#Region " Datatables "
    ''' <summary>
    ''' The lookup only finds a table if GetType(...).Name matches the key LoadEntityChild stored it
    ''' under, which is bp.GetType.Name.
    ''' </summary>
    Public ReadOnly Property dtModeloLocal() As DataTable
        Get
            Return Me(EntidadObraPromoTipoLocal)
        End Get
    End Property

    Public ReadOnly Property dtModeloTiposVto() As DataTable
        Get
            Return Me(EntidadObraPromoTipoVencimiento)
        End Get
    End Property

    Public ReadOnly Property dtVentaLocal() As DataTable
        Get
            Return Me(EntidadObraPromoLocal)
        End Get
    End Property

    Public ReadOnly Property dtVentaTiposVto() As DataTable
        Get
            Return Me(EntidadObraPromoVencimiento)
        End Get
    End Property

    Public ReadOnly Property dtVentaClienteComprador() As DataTable
        Get
            Return Me(EntidadObraPromoLocalClienteComprador)
        End Get
    End Property
#End Region

    Public Overrides Function EntidadCabecera() As String
        Return GetType(ObraCabecera).Name
    End Function

    ''' <summary>
    ''' LoadEntityChild filters on the first element only, while MergeData receives the whole array.
    ''' </summary>
    Public Overrides Function PrimaryKeyCab() As String()
        Return New String() {"IDObra"}
    End Function

    Public Sub New(ByVal UpdtPkg As UpdatePackage)
        MyBase.New(UpdtPkg)
        LoadEntitiesChilds(False, UpdtPkg)
    End Sub

    Public Sub New(ByVal ParamArray PrimaryKey() As Object)
        MyBase.New(PrimaryKey)
        LoadEntitiesChilds(False)
    End Sub

    ''' <summary>
    ''' The grandchild load runs last because it reads IDLocal values from dtVentaLocal, which the
    ''' third call fills. The client-buyer entity is loaded only as a grandchild, never as a direct
    ''' child.
    ''' </summary>
    Protected Overridable Sub LoadEntitiesChilds(ByVal AddNew As Boolean, Optional ByVal UpdtPkg As UpdatePackage = Nothing)
        LoadEntityChild(AddNew, EntidadObraPromoTipoLocal, UpdtPkg)

        LoadEntityChild(AddNew, EntidadObraPromoTipoVencimiento, UpdtPkg)

        LoadEntityChild(AddNew, EntidadObraPromoLocal, UpdtPkg)

        LoadEntityChild(AddNew, EntidadObraPromoVencimiento, UpdtPkg)

        LoadEntitiesGrandChilds(AddNew)

    End Sub

    ''' <summary>
    ''' Three cases: AddNew gives the business object's empty new table; with no update package the
    ''' rows come from the database; otherwise they are merged from the package.
    ''' </summary>
    Protected Overridable Sub LoadEntityChild(ByVal AddNew As Boolean, ByVal Entidad As String, Optional ByVal UpdtCtx As UpdatePackage = Nothing)
        Dim dt As DataTable
        Dim bp As BusinessHelper = BusinessHelper.CreateBusinessObject(Entidad)
        If AddNew Then
            dt = bp.AddNew()
        ElseIf UpdtCtx Is Nothing Then
            Dim PKCab() As String = Me.PrimaryKeyCab
            ' Selects every child row whose IDObra equals the header's IDObra, so the header row
            ' must already be loaded by the base constructor.
            dt = bp.Filter(New FilterItem(PKCab(0), Me.HeaderRow.Item(PKCab(0))))
        Else
            Dim pkCab As String() = Me.PrimaryKeyCab()
            ' The same key array is passed as both header key and child key because both tables
            ' are linked by IDObra.
            dt = Me.MergeData(UpdtCtx, Entidad, pkCab, pkCab)
        End If
        Me.Add(bp.GetType.Name, dt)
    End Sub

    Protected Overridable Sub LoadEntitiesGrandChilds(ByVal AddNew As Boolean)
        Dim pkLinea() As String = {"IDLocal"}
        ' With no rows the array is declared with upper bound -1 and so is empty. Example: locals
        ' with IDLocal 7 and 9 give Ids {7, 9}; no locals give {0} after the next check.
        Dim Ids(Me.dtVentaLocal.Rows.Count - 1) As Object
        For i As Integer = 0 To Me.dtVentaLocal.Rows.Count - 1
            Ids(i) = Me.dtVentaLocal.Rows(i)(pkLinea(0))
        Next
        If Ids.Length = 0 Then Ids = New Object() {0} ' Para que en tablas vacias no devuelva error por sintaxis 'IDEntidad in ()' 
        LoadEntityGrandChild(pkLinea, Ids, AddNew, EntidadObraPromoLocalClienteComprador)
    End Sub

    ''' <summary>
    ''' When AddNew is set the filter is built but the table comes from AddNew, so Ids has no effect
    ''' on the result.
    ''' </summary>
    Protected Overridable Sub LoadEntityGrandChild(ByVal PKLineas() As String, ByVal Ids() As Object, ByVal AddNew As Boolean, ByVal Entidad As String)
        Dim dt As DataTable
        Dim pFy As New Filter
        pFy.Add(New InListFilterItem(PKLineas(0), Ids))
        Dim bp As BusinessHelper = BusinessHelper.CreateBusinessObject(Entidad)
        If AddNew Then
            dt = bp.AddNew
        Else
            dt = bp.Filter(pFy)
        End If
        Me.Add(bp.GetType.Name, dt)
    End Sub
End Class
