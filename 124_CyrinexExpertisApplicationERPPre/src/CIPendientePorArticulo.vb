' Builds one grid of pending sales demand per article by merging open sales order lines and
' unconfirmed sales programme lines into a single table. Each row carries the physical stock of
' its article in its warehouse. The default warehouse parameter is read into a field at
' construction and again on Load. On each query the form adds its filter fields, AplicarFiltros
' reads one or both sources through that filter, and the result is bound to the grid. Text
' comparison makes the article and warehouse matches below case-insensitive.
Option Compare Text
Option Explicit On 

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DA
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI

Public Class CIPendientePorArticulo
    ''' <summary>
    ''' Default warehouse code, read from the ALM_PREDET parameter. It stands in for lines that have
    ''' no warehouse, and while it is empty AplicarFiltros builds nothing.
    ''' </summary>
    Dim StrAlmPred As String


    Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()
        ' The form queries as it opens, before Load, and the query needs the default warehouse.
        Me.LoadAlmPred()

    End Sub
    ''' <summary>
    ''' Reads the Valor of the ALM_PREDET parameter row. When no row comes back, the field keeps
    ''' whatever value it already had.
    ''' </summary>
    Private Sub LoadAlmPred()
        Dim DTParam As DataTable
        Dim Parametro As New Parametro
        DTParam = Parametro.SelOnPrimaryKey("ALM_PREDET")
        If Not DTParam Is Nothing AndAlso DTParam.Rows.Count > 0 Then
            ' Concatenating String.Empty turns a DBNull Valor into an empty string, which
            ' AplicarFiltros then treats as a missing parameter.
            StrAlmPred = DTParam.Rows(0)("Valor") & String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Returns one table that holds order rows first and then programme rows, each group taken from
    ''' a view sorted by IDArticulo. It reads physical stock once per consecutive run of rows that
    ''' share an article and a warehouse, not once per row.
    ''' </summary>
    Private Function AplicarFiltros(ByVal FilDatos As Filter) As DataTable
        ' Without a default warehouse the method shows the message and returns Nothing, so no
        ' table is built.
        If Length(StrAlmPred) = 0 Then
            ExpertisApp.GenerateMessage("No existe el Parámetro Almacén Predeterminado.", _
                                          MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End If

        Dim i As Integer, DblStkFis As Double, Name As String, StrAlm As String
        Dim DTPedidos As DataTable, DTArticulo As DataTable, DRLinea As DataRow
        Dim DTProgramas As DataTable, j As Integer, DblStkFis1 As Double, Name1 As String, StrAlm1 As String
        Dim DTArticulo1 As DataTable, DRLinea1 As DataRow, StrAlmArt1 As String
        'creamos el datatable donde vamos a ir guarndando las columnas
        Dim DT As New DataTable
        ' Both sources share this column set. Columns that have no meaning for a source are filled
        ' with 0, or left null as Pedido is on programme rows.
        With DT
            .Columns.Add("Articulo", GetType(String))
            .Columns.Add("DescArticulo", GetType(String))
            .Columns.Add("Cliente", GetType(String))
            .Columns.Add("DescCliente", GetType(String))
            .Columns.Add("Pedido", GetType(String))
            .Columns.Add("Programa", GetType(String))
            .Columns.Add("Stock", GetType(Double))
            .Columns.Add("Pedida", GetType(Double))
            .Columns.Add("Servida", GetType(Double))
            .Columns.Add("Pendiente", GetType(Double))
            .Columns.Add("Prevista", GetType(Double))
            .Columns.Add("FechaEntrega", GetType(Date))
            .Columns.Add("Tipo", GetType(String))
            .Columns.Add("DescTipo", GetType(String))
            .Columns.Add("Familia", GetType(String))
            .Columns.Add("DescFamilia", GetType(String))
            .Columns.Add("ProgramaPedido", GetType(String))
            .Columns.Add("Precio", GetType(Double))
            .Columns.Add("Importe", GetType(Double))
            .Columns.Add("ImportePendiente", GetType(Double))
            .Columns.Add("ImportePrevisto", GetType(Double))
        End With

        ' Order lines are included only while this box is checked. FilterCleared checks it again.
        If WLCPedidos.Checked Then
            'Cargamos FrmPedidosVenta
            DTPedidos = New BE.DataEngine().Filter("vFrmPedidosVentaPendientes", FilDatos, , "IDArticulo")

            If Not DTPedidos Is Nothing AndAlso DTPedidos.Rows.Count > 0 Then
                'Seleccionamos todos los articulos de el datatable DTPedidos
                i = 0
                ' Each pass of this outer loop starts a run at row i. The inner loop then consumes
                ' rows while article and raw IDAlmacen stay the same. For example, rows A/W1,
                ' A/W1, A/W2 give two stock lookups, and the same stock value appears on both A/W1
                ' rows.
                Do While i < DTPedidos.Rows.Count
                    name = CStr(DTPedidos.Rows(i)("IdArticulo"))

                    StrAlm = CStr(DTPedidos.Rows(i)("IDAlmacen") & String.Empty)
                    ' An empty line warehouse is looked up under the default warehouse. The run
                    ' comparison still uses the raw empty value, so blank-warehouse rows group
                    ' together.
                    StrAlmArt1 = CStr(IIf(Length(StrAlm) > 0, StrAlm, StrAlmPred))

                    DTArticulo = New ArticuloAlmacen().SelOnPrimaryKey(name, StrAlmArt1)

                    ' When the article has no record in that warehouse, its stock is shown as 0.
                    If Not DTArticulo Is Nothing AndAlso DTArticulo.Rows.Count > 0 Then
                        DblStkFis = CDbl(DTArticulo.Rows(0)("StockFisico"))
                    Else
                        DblStkFis = 0.0#
                    End If

                    'Para cada articulo completamos todos sus datos
                    Do While DTPedidos.Rows(i)("IDArticulo") = name AndAlso (DTPedidos.Rows(i)("IDAlmacen") & String.Empty) = StrAlm AndAlso i <= DTPedidos.Rows.Count - 1 'Si es el mismo articulo no hay que cargar el stock físico

                        '##############################################################
                        ' Introduciomos los valores de la consulta  del pedido
                        '##############################################################

                        DRLinea = DT.NewRow

                        DRLinea("Articulo") = DTPedidos.Rows(i)("IDArticulo")
                        DRLinea("Cliente") = DTPedidos.Rows(i)("IDCliente")
                        DRLinea("Servida") = DTPedidos.Rows(i)("QServida")
                        DRLinea("Pedida") = DTPedidos.Rows(i)("Qpedida")
                        DRLinea("Stock") = DblStkFis
                        DRLinea("Pendiente") = DTPedidos.Rows(i)("QPendiente")
                        DRLinea("Prevista") = 0
                        DRLinea("Tipo") = DTPedidos.Rows(i)("IDTipo")
                        DRLinea("DescTipo") = DTPedidos.Rows(i)("DescTipo")
                        DRLinea("DescFamilia") = DTPedidos.Rows(i)("DescFamilia")
                        DRLinea("Familia") = DTPedidos.Rows(i)("IDFamilia")
                        DRLinea("FechaEntrega") = DTPedidos.Rows(i)("FechaEntrega")
                        DRLinea("DescArticulo") = DTPedidos.Rows(i)("DescArticulo")
                        DRLinea("Pedido") = DTPedidos.Rows(i)("NPedido")
                        ' Programa is a string column, so order rows hold "0" here.
                        DRLinea("Programa") = 0
                        DRLinea("DescCliente") = DTPedidos.Rows(i)("DescCliente")
                        ' ProgramaPedido is the only column that tells an order row from a
                        ' programme row.
                        DRLinea("ProgramaPedido") = "Pedido"
                        DRLinea("Precio") = DTPedidos.Rows(i)("PrecioA")
                        DRLinea("Importe") = DTPedidos.Rows(i)("ImporteA")
                        DRLinea("ImportePendiente") = DTPedidos.Rows(i)("ImportePendiente")
                        DRLinea("ImportePrevisto") = 0
                        'Añadimos todos los datos a la tabla
                        DT.Rows.Add(DRLinea)
                        i += 1
                        ' Leaving here once i passes the last row keeps the inner condition from
                        ' reading past the end. The check after the loop then ends the outer loop
                        ' too.
                        If i > DTPedidos.Rows.Count - 1 Then Exit Do
                    Loop
                    If i > DTPedidos.Rows.Count - 1 Then Exit Do
                Loop
            End If
        End If

        ' Same run-and-lookup scheme as for orders, applied to unconfirmed programme lines under
        ' the same filter.
        If WLCProgramas.Checked Then
            'Cargamos FrmProgramasVenta
            DTProgramas = New BE.DataEngine().Filter("VfrmProgramasVentaSinConfirmar", FilDatos, , "IDArticulo")

            If Not DTProgramas Is Nothing AndAlso DTProgramas.Rows.Count > 0 Then
                'Seleccionamos todos los articulos de el datatable DTProgramas
                j = 0
                Do While j < DTProgramas.Rows.Count
                    name1 = CStr(DTProgramas.Rows(j)("IdArticulo"))

                    StrAlm1 = CStr(DTProgramas.Rows(j)("IDAlmacen") & String.Empty)
                    ' Same fallback as for orders: a line without a warehouse takes its stock from
                    ' the default warehouse.
                    StrAlmArt1 = CStr(IIf(Len(StrAlm1) > 0, StrAlm1, StrAlmPred))

                    DTArticulo1 = New ArticuloAlmacen().SelOnPrimaryKey(name1, StrAlmArt1)

                    If Not DTArticulo1 Is Nothing AndAlso DTArticulo1.Rows.Count > 0 Then
                        DblStkFis1 = CDbl(DTArticulo1.Rows(0)("StockFisico"))
                    Else
                        DblStkFis1 = 0.0#
                    End If

                    'Para cada articulo completamos todos sus datos
                    Do While DTProgramas.Rows(j)("IDArticulo") = name1 AndAlso (DTProgramas.Rows(j)("IDAlmacen") & String.Empty) = StrAlm1 AndAlso j <= DTProgramas.Rows.Count - 1 'Si es el mismo articulo no hay que cargar el stock físico

                        '##############################################################
                        ' Introduciomos los valores de la consulta  del programa
                        '##############################################################

                        DRLinea1 = DT.NewRow

                        DRLinea1("Articulo") = DTProgramas.Rows(j)("IdArticulo")
                        DRLinea1("Cliente") = DTProgramas.Rows(j)("IDCliente")
                        ' Programme rows carry no ordered, served or pending quantity. Their
                        ' demand goes into Prevista and ImportePrevisto instead.
                        DRLinea1("Servida") = 0
                        DRLinea1("pedida") = 0
                        DRLinea1("Stock") = DblStkFis1
                        DRLinea1("Pendiente") = 0

                        DRLinea1("Prevista") = DTProgramas.Rows(j)("QPrevista")

                        DRLinea1("Tipo") = DTProgramas.Rows(j)("IDTipo")
                        DRLinea1("Familia") = DTProgramas.Rows(j)("IDFamilia")
                        DRLinea1("FechaEntrega") = DTProgramas.Rows(j)("FechaEntrega")
                        DRLinea1("DescArticulo") = DTProgramas.Rows(j)("DescArticulo")
                        DRLinea1("Programa") = DTProgramas.Rows(j)("IDPrograma")
                        DRLinea1("DescTipo") = DTProgramas.Rows(j)("DescTipo")
                        DRLinea1("DescFamilia") = DTProgramas.Rows(j)("DescFamilia")
                        DRLinea1("ProgramaPedido") = "Programa"
                        DRLinea1("DescCliente") = DTProgramas.Rows(j)("DescCliente")
                        DRLinea1("Precio") = DTProgramas.Rows(j)("PrecioA")
                        DRLinea1("Importe") = 0
                        DRLinea1("ImportePendiente") = 0

                        ' The programme's ImporteA goes into ImportePrevisto, not Importe, so
                        ' order and forecast amounts stay in separate columns.
                        DRLinea1("ImportePrevisto") = DTProgramas.Rows(j)("ImporteA")

                        'Añadimos todos los datos a la tabla
                        DT.Rows.Add(DRLinea1)
                        j += 1
                        If j > DTProgramas.Rows.Count - 1 Then Exit Do
                    Loop
                    If j > DTProgramas.Rows.Count - 1 Then Exit Do
                Loop
            End If
        End If

        Return DT
    End Function

    ''' <summary>
    ''' Reloads the default warehouse, so a parameter created since construction is picked up.
    ''' </summary>
    Private Sub CIPendientePorArticulo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadAlmPred()
    End Sub


    ''' <summary>
    ''' Adds the form's filter fields to the query filter, then builds the grid's data directly from
    ''' that filter instead of a single view.
    ''' </summary>
    Private Sub CIPendientePorArticulo_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("IDCliente", FilterOperator.Equal, Me.FwiIDCliente.Text, FilterType.String)
        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.FwiIDArticulo.Text, FilterType.String)

        e.Filter.Add("FechaEntrega", FilterOperator.GreaterThanOrEqual, Me.FwiFechaDesde.Value, FilterType.DateTime)
        e.Filter.Add("FechaEntrega", FilterOperator.LessThanOrEqual, Me.FwiFechaHasta.Value, FilterType.DateTime)

        e.Filter.Add("IDTipo", FilterOperator.Equal, Me.FwITipo.Text, FilterType.String)
        e.Filter.Add("IDFamilia", FilterOperator.Equal, Me.FwIFamilia.Text, FilterType.String)


        ' The same inner filter is passed to both views, so each view must expose IDCliente,
        ' IDArticulo, FechaEntrega, IDTipo and IDFamilia.
        Dim DataTbl As DataTable = AplicarFiltros(e.Filter.InnerFilter)

        BindEditEvents(DataTbl)
        ' The grid is bound to the merged table only after BindEditEvents has been attached to it.
        Me.Grid.DataSource = DataTbl
    End Sub


    ''' <summary>
    ''' Clears the description labels next to the filter codes and re-selects both sources, so the
    ''' next query again merges orders and programmes.
    ''' </summary>
    Private Sub CIPendientePorArticulo_FilterCleared(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.FilterCleared
        lblcFwIFamilia.Text = String.Empty
        lblcFwiIDArticulo.Text = String.Empty
        lblcFwITipo.Text = String.Empty
        lblcFwiIDCliente.Text = String.Empty
        WLCPedidos.Checked = True
        WLCProgramas.Checked = True
    End Sub

End Class
