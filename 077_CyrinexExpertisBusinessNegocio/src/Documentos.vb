Option Compare Text

' The documents of sales and purchases as the processes handle them: a header row and its lines (over
' General.Document, which keeps each table under its entity's name and saves them header first), the
' analytic splits of the lines and the other children each document has.

''' <summary>
''' A header and lines document. The header is the row of EntidadCabecera with the document's key;
''' the lines are the rows of EntidadLineas whose PrimaryKeyCab(0) is that key, each line keyed by
''' PrimaryKeyLin(0); the analytic splits (EntidadAnalitica) hang from the lines by that key.
''' Cabecera holds the header data a process grouped from the origin rows; it is Nothing for a
''' document loaded on its own (an invoice edited by hand, ...).
''' </summary>
<Serializable()> Public Class DocumentCabLin
    Inherits Document

    Public EntidadCabecera As String
    Public EntidadLineas As String
    Public EntidadAnalitica As String
    Public PrimaryKeyCab() As String
    Public PrimaryKeyLin() As String
    Public Cabecera As Cabecera

    Protected Sub New(ByVal EntidadCabecera As String, ByVal EntidadLineas As String, ByVal EntidadAnalitica As String, _
                      ByVal PrimaryKeyCab() As String, ByVal PrimaryKeyLin() As String, ByVal PrimaryKey() As Object)
        Me.EntidadCabecera = EntidadCabecera
        Me.EntidadLineas = EntidadLineas
        Me.EntidadAnalitica = EntidadAnalitica
        Me.PrimaryKeyCab = PrimaryKeyCab
        Me.PrimaryKeyLin = PrimaryKeyLin
        Dim dtCab As DataTable = BusinessHelper.CreateBusinessObject(EntidadCabecera).SelOnPrimaryKey(PrimaryKey)
        If dtCab.Rows.Count = 0 Then ApplicationService.GenerateError("No existe el documento | de |.", Quoted(PrimaryKey(0)), Quoted(EntidadCabecera))
        AddHeader(EntidadCabecera, Nombrada(dtCab, EntidadCabecera))
        Add(EntidadLineas, Nombrada(BusinessHelper.CreateBusinessObject(EntidadLineas).Filter(New FilterItem(PrimaryKeyCab(0), FilterOperator.Equal, PrimaryKey(0))), EntidadLineas))
        If Length(EntidadAnalitica) > 0 Then Add(EntidadAnalitica, DeLasLineas(EntidadAnalitica))
    End Sub

    Protected Shared Function Nombrada(ByVal dt As DataTable, ByVal entidad As String) As DataTable
        dt.TableName = entidad
        Return dt
    End Function

    ''' <summary>The rows of an entity that hang from the document's lines (its PrimaryKeyLin(0) among the lines' ones).</summary>
    Protected Function DeLasLineas(ByVal entidad As String) As DataTable
        Dim bo As BusinessHelper = BusinessHelper.CreateBusinessObject(entidad)
        Dim ids As New List(Of Object)
        For Each dr As DataRow In dtLineas.Rows
            ids.Add(dr(PrimaryKeyLin(0)))
        Next
        If ids.Count = 0 Then Return Nombrada(bo.AddNew(), entidad)
        Return Nombrada(bo.Filter(New InListFilterItem(PrimaryKeyLin(0), ids.ToArray(), FilterType.Numeric)), entidad)
    End Function

    ''' <summary>The rows of an entity that hang from the header (its PrimaryKeyCab(0) equal to the document's).</summary>
    Protected Function DeLaCabecera(ByVal entidad As String) As DataTable
        Dim bo As BusinessHelper = BusinessHelper.CreateBusinessObject(entidad)
        Return Nombrada(bo.Filter(New FilterItem(PrimaryKeyCab(0), FilterOperator.Equal, HeaderRow(PrimaryKeyCab(0)))), entidad)
    End Function

    Public ReadOnly Property dtLineas() As DataTable
        Get
            Return Me(EntidadLineas)
        End Get
    End Property

    Public ReadOnly Property dtAnalitica() As DataTable
        Get
            If Length(EntidadAnalitica) = 0 Then Return Nothing
            Return Me(EntidadAnalitica)
        End Get
    End Property

    Public ReadOnly Property IDMoneda() As String
        Get
            Return HeaderRow("IDMoneda") & String.Empty
        End Get
    End Property

    Public ReadOnly Property CambioA() As Double
        Get
            Return Nz(HeaderRow("CambioA"), 0)
        End Get
    End Property

    Public ReadOnly Property CambioB() As Double
        Get
            Return Nz(HeaderRow("CambioB"), 0)
        End Get
    End Property

    ''' <summary>The lines that still stand (not deleted).</summary>
    Public Function LineasVigentes() As List(Of DataRow)
        Dim lst As New List(Of DataRow)
        For Each dr As DataRow In dtLineas.Rows
            If dr.RowState <> DataRowState.Deleted Then lst.Add(dr)
        Next
        Return lst
    End Function
End Class

''' <summary>A sales delivery note (tbAlbaranVentaCabecera) with its lines, splits, representatives and lots.</summary>
<Serializable()> Public Class DocumentoAlbaranVenta
    Inherits DocumentCabLin

    Public Sub New(ByVal ParamArray PrimaryKey() As Object)
        MyBase.New(GetType(AlbaranVentaCabecera).Name, GetType(AlbaranVentaLinea).Name, GetType(AlbaranVentaAnalitica).Name, _
                   New String() {"IDAlbaran"}, New String() {"IDLineaAlbaran"}, PrimaryKey)
        Add(GetType(AlbaranVentaRepresentante).Name, DeLasLineas(GetType(AlbaranVentaRepresentante).Name))
        Add(GetType(AlbaranVentaLote).Name, DeLasLineas(GetType(AlbaranVentaLote).Name))
    End Sub

    Public ReadOnly Property dtVentaRepresentante() As DataTable
        Get
            Return Me(GetType(AlbaranVentaRepresentante).Name)
        End Get
    End Property

    Public ReadOnly Property dtLote() As DataTable
        Get
            Return Me(GetType(AlbaranVentaLote).Name)
        End Get
    End Property
End Class

''' <summary>A sales order (tbPedidoVentaCabecera) with its lines, splits and representatives.</summary>
<Serializable()> Public Class DocumentoPedidoVenta
    Inherits DocumentCabLin

    Public Sub New(ByVal ParamArray PrimaryKey() As Object)
        MyBase.New(GetType(PedidoVentaCabecera).Name, GetType(PedidoVentaLinea).Name, GetType(PedidoVentaAnalitica).Name, _
                   New String() {"IDPedido"}, New String() {"IDLineaPedido"}, PrimaryKey)
        Add(GetType(PedidoVentaRepresentante).Name, DeLasLineas(GetType(PedidoVentaRepresentante).Name))
    End Sub

    Public ReadOnly Property dtVentaRepresentante() As DataTable
        Get
            Return Me(GetType(PedidoVentaRepresentante).Name)
        End Get
    End Property
End Class

''' <summary>A purchase order (tbPedidoCompraCabecera) with its lines and splits.</summary>
<Serializable()> Public Class DocumentoPedidoCompra
    Inherits DocumentCabLin

    Public Sub New(ByVal ParamArray PrimaryKey() As Object)
        MyBase.New(GetType(PedidoCompraCabecera).Name, GetType(PedidoCompraLinea).Name, GetType(PedidoCompraAnalitica).Name, _
                   New String() {"IDPedido"}, New String() {"IDLineaPedido"}, PrimaryKey)
    End Sub
End Class

''' <summary>A sales invoice (tbFacturaVentaCabecera) with its lines, splits, representatives and taxes.</summary>
<Serializable()> Public Class DocumentoFacturaVenta
    Inherits DocumentCabLin

    Public Sub New(ByVal ParamArray PrimaryKey() As Object)
        MyBase.New(GetType(FacturaVentaCabecera).Name, GetType(FacturaVentaLinea).Name, GetType(FacturaVentaAnalitica).Name, _
                   New String() {"IDFactura"}, New String() {"IDLineaFactura"}, PrimaryKey)
        Add(GetType(FacturaVentaRepresentante).Name, DeLasLineas(GetType(FacturaVentaRepresentante).Name))
        Add(GetType(FacturaVentaImpuesto).Name, DeLaCabecera(GetType(FacturaVentaImpuesto).Name))
    End Sub

    Public ReadOnly Property dtVentaRepresentante() As DataTable
        Get
            Return Me(GetType(FacturaVentaRepresentante).Name)
        End Get
    End Property

    Public ReadOnly Property dtImpuestos() As DataTable
        Get
            Return Me(GetType(FacturaVentaImpuesto).Name)
        End Get
    End Property
End Class

''' <summary>A purchase invoice (tbFacturaCompraCabecera) with its lines, splits and taxes.</summary>
<Serializable()> Public Class DocumentoFacturaCompra
    Inherits DocumentCabLin

    Public Sub New(ByVal ParamArray PrimaryKey() As Object)
        MyBase.New(GetType(FacturaCompraCabecera).Name, GetType(FacturaCompraLinea).Name, GetType(FacturaCompraAnalitica).Name, _
                   New String() {"IDFactura"}, New String() {"IDLineaFactura"}, PrimaryKey)
        Add(GetType(FacturaCompraImpuesto).Name, DeLaCabecera(GetType(FacturaCompraImpuesto).Name))
    End Sub

    Public ReadOnly Property dtImpuestos() As DataTable
        Get
            Return Me(GetType(FacturaCompraImpuesto).Name)
        End Get
    End Property
End Class

Public Class AlbaranVentaAnalitica
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbAlbaranVentaAnalitica"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class AlbaranVentaRepresentante
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbAlbaranVentaRepresentante"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
