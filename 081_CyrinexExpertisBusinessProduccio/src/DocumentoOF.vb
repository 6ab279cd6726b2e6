' A document that holds one header table and four child tables (components, routes, tooling and
' origins), each keyed by the name of a business entity type. The constructor chosen sets the load
' mode. A new order gets one blank header row and empty child tables. A package load takes its
' data from an UpdatePackage merged on the header key. A key load reads the rows from the primary
' key values. The header is always loaded before the children, because the children are filtered
' by or merged on the header's IDOrden. OFCab and OFOrigen copy selected columns of a DataRow into
' typed fields, and OFCab collects its origins into an array that grows by one on each add.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Public Class DocumentoOF
    Inherits Cyrinex.Expertis.Business.General.Document

    Public Cabecera As OFCab

    Public Componentes As DataTable
    Public Rutas As DataTable
    Public Utillajes As DataTable
    Public Origenes As DataTable

#Region " Document "

    ''' <summary>
    ''' Entity names are the business types' class names, so renaming one of those types changes the
    ''' key under which its table is stored and found.
    ''' </summary>
    Function EntidadCabecera() As String
        Return GetType(OrdenFabricacion).Name
    End Function
    Function EntidadComponentes() As String
        Return GetType(OrdenEstructura).Name
    End Function
    Function EntidadRuta() As String
        Return GetType(OrdenRuta).Name
    End Function
    Function EntidadUtillajes() As String
        Return GetType(OrdenUtillaje).Name
    End Function
    Function EntidadOrigenes() As String
        Return GetType(OrdenFabricacionOrigen).Name
    End Function

    ''' <summary>
    ''' Returns whatever the base document holds under the entity name. LoadEntityChild stores each
    ''' table under the business object's type name, so these two names must match for the property
    ''' to find it.
    ''' </summary>
    Public ReadOnly Property dtComponentes() As DataTable
        Get
            Return Me(EntidadComponentes())
        End Get
    End Property
    Public ReadOnly Property dtRutas() As DataTable
        Get
            Return Me(EntidadRuta())
        End Get
    End Property
    Public ReadOnly Property dtUtillajes() As DataTable
        Get
            Return Me(EntidadUtillajes())
        End Get
    End Property
    Public ReadOnly Property dtOrigenes() As DataTable
        Get
            Return Me(EntidadOrigenes())
        End Get
    End Property

#End Region

#Region "PrimaryKey"

    ''' <summary>
    ''' Single-column key names. Only PrimaryKeyCab is used by the loading code below, both to merge
    ''' the header and to link every child table to it.
    ''' </summary>
    Function PrimaryKeyCab() As String()
        Return New String() {"IDOrden"}
    End Function
    Function PrimaryKeyComponentes() As String()
        Return New String() {"IDOrdenEstructura"}
    End Function
    Function PrimaryKeyRutas() As String()
        Return New String() {"IDOrdenRuta"}
    End Function
    Function PrimaryKeyUtillajes() As String()
        Return New String() {"IDOrdenUtillaje"}
    End Function
    Function PrimaryKeyOrigenes() As String()
        Return New String() {"IDOrdenOrigen"}
    End Function

#End Region

    ''' <summary>
    ''' New order: a blank header row, empty child tables, and the typed header kept in Cabecera.
    ''' </summary>
    Public Sub New(ByVal Cabecera As OFCab)
        MyBase.New()
        LoadEntityHeader(True, Cabecera)
        LoadEntitiesChilds(True)
    End Sub
    ''' <summary>
    ''' Rebuilds the document from the tables carried in an update package.
    ''' </summary>
    Public Sub New(ByVal UpdtCtx As Cyrinex.Expertis.Engine.BE.UpdatePackage)
        MyBase.New()
        LoadEntityHeader(False, UpdtCtx:=UpdtCtx)
        LoadEntitiesChilds(False, UpdtCtx)
    End Sub
    ''' <summary>
    ''' Loads an existing order whose header matches the given key values.
    ''' </summary>
    Public Sub New(ByVal ParamArray PrimaryKey() As Object)
        MyBase.New()
        LoadEntityHeader(False, PrimaryKey:=PrimaryKey)
        LoadEntitiesChilds(False)
    End Sub

    ''' <summary>
    ''' Cab is used only when AddNew is set; otherwise UpdtCtx is used when given, and PrimaryKey is
    ''' used when it is not.
    ''' </summary>
    Protected Overridable Sub LoadEntityHeader(ByVal AddNew As Boolean, Optional ByVal Cab As OFCab = Nothing, Optional ByVal UpdtCtx As UpdatePackage = Nothing, Optional ByVal PrimaryKey() As Object = Nothing)
        If AddNew Then
            Dim bh As BusinessHelper
            bh = BusinessHelper.CreateBusinessObject(EntidadCabecera)
            Dim oTb As DataTable
            ' One fresh row is appended to the empty table returned by AddNew, so the document has
            ' a header row to fill.
            oTb = bh.AddNew()
            oTb.Rows.Add(oTb.NewRow)
            AddHeader(EntidadCabecera, oTb)
            ' Cabecera is set only on this path; documents loaded by key or from a package leave
            ' it Nothing.
            Me.Cabecera = Cab
        Else
            If UpdtCtx Is Nothing Then
                Dim bh As BusinessHelper
                bh = BusinessHelper.CreateBusinessObject(EntidadCabecera)
                Dim oTb As DataTable
                oTb = bh.SelOnPrimaryKey(PrimaryKey)
                AddHeader(Me.GetType.Name, oTb)
            Else
                ' The first table for the header entity in the package becomes the header, and the
                ' package data is then merged on IDOrden.
                AddHeader(Me.GetType.Name, UpdtCtx(EntidadCabecera).First())
                MergeData(UpdtCtx, EntidadCabecera, PrimaryKeyCab, PrimaryKeyCab)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs after LoadEntityHeader in every constructor, because the filter and the merge below
    ''' read the header's key.
    ''' </summary>
    Protected Overridable Sub LoadEntitiesChilds(ByVal AddNew As Boolean, Optional ByVal UpdtCtx As UpdatePackage = Nothing)
        LoadEntityChild(AddNew, EntidadComponentes, UpdtCtx)
        LoadEntityChild(AddNew, EntidadRuta, UpdtCtx)
        LoadEntityChild(AddNew, EntidadUtillajes, UpdtCtx)
        LoadEntityChild(AddNew, EntidadOrigenes, UpdtCtx)
    End Sub

    Protected Overridable Sub LoadEntityChild(ByVal AddNew As Boolean, ByVal Entidad As String, Optional ByVal UpdtCtx As UpdatePackage = Nothing)

        Dim bh As BusinessHelper
        Dim oTbChild As DataTable

        bh = BusinessHelper.CreateBusinessObject(Entidad)
        If AddNew Then
            oTbChild = bh.AddNew()
        Else
            If UpdtCtx Is Nothing Then
                ' For an existing order, the children are the rows whose IDOrden equals the header
                ' row's IDOrden.
                oTbChild = bh.Filter(New FilterItem(PrimaryKeyCab()(0), Me.HeaderRow(PrimaryKeyCab()(0))))
            Else
                ' From a package, the child table is whatever MergeData returns for that entity,
                ' merged on IDOrden.
                oTbChild = MergeData(UpdtCtx, Entidad, PrimaryKeyCab, PrimaryKeyCab)
            End If

        End If
        MyBase.Add(bh.GetType.Name, oTbChild)

    End Sub

End Class

Public Class OFCab
    Public IDArticulo As String
    Public IDAlmacen As String
    Public IDCentroGestion As String
    Public Nivel As Integer
    Public Enlace As Integer
    Public DrCab As DataRow
    Public Origenes(-1) As OFOrigen
    ''' <summary>
    ''' IDArticulo, IDAlmacen and Enlace are read without checks, so the row must have these
    ''' columns. A null IDCentroGestion becomes "", and a missing or empty Nivel leaves it at 0.
    ''' </summary>
    Sub New(ByVal oRow As DataRow)
        DrCab = oRow
        IDArticulo = oRow("IDArticulo")
        IDAlmacen = oRow("IDAlmacen")
        If oRow.Table.Columns.Contains("IDCentroGestion") Then IDCentroGestion = Nz(oRow("IDCentroGestion"), "")
        If oRow.Table.Columns.Contains("Nivel") AndAlso Length(oRow("Nivel")) > 0 Then
            Nivel = oRow("Nivel")
        End If
        Enlace = oRow("Enlace")
    End Sub
    Sub Add(ByVal Origen As OFOrigen)
        ' Origenes starts empty with upper bound -1. The first Add raises UBound to 0 and stores
        ' the origin at index 0; each later call copies the array one slot larger.
        ReDim Preserve Origenes(UBound(Origenes) + 1)
        Origenes(UBound(Origenes)) = Origen
    End Sub
End Class

Public Class OFOrigen
    Public Origen As Integer
    Public IDLineaOrigen As Integer
    Public IDOrigen As String
    Public NOrigen As String
    Public QAFabricar As Double
    Public Enlace As Integer
    Sub New(ByVal oRow As DataRow)
        Origen = oRow("Origen")
        ' The optional IDLineaOrigen and IDOrigen keep their defaults (0 and Nothing) when the
        ' column is absent or empty. Appending String.Empty turns a null NOrigen into "".
        If oRow.Table.Columns.Contains("IDLineaOrigen") AndAlso Length(oRow("IDLineaOrigen")) > 0 Then IDLineaOrigen = oRow("IDLineaOrigen")
        If oRow.Table.Columns.Contains("IDOrigen") AndAlso Length(oRow("IDOrigen")) > 0 Then IDOrigen = oRow("IDOrigen") & String.Empty
        NOrigen = oRow("NOrigen") & String.Empty
        ' QAFabricar and Enlace are converted with no null check, so a DBNull here fails the
        ' conversion.
        QAFabricar = oRow("QAFabricar")
        Enlace = oRow("Enlace")
    End Sub
End Class
