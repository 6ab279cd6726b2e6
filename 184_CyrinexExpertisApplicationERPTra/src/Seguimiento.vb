' Lists purchase or sales invoices and draws, for the rows found, a tree that traces each invoice
' down to its delivery notes, order lines and the related project, offer or request. The program
' alias "TFC" selects purchase mode; any other alias selects sales mode. Load runs LoadDatos to
' pick the entity, view and visible filters, and it runs the query at once when Params is given.
' Each query then goes through AplicarFiltros before it executes and CargarTreeView after it. The
' context menu reads the selected node's Tag, of the form "Prefix=value", to open the matching
' maintenance form. Option Compare Text makes every string comparison here case-insensitive, which
' the Tag prefixes rely on.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DataTypes


Public Class seguimiento

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#Region " Declaraciones Propias "

    ''' <summary>
    ''' Set to "compra" only in purchase mode. In sales mode it stays Nothing, which VB compares as
    ''' an empty string, so every "compra" test in the tree builder is false there.
    ''' </summary>
    Private cv As String
    ''' <summary>
    ''' Receives the same view name that LoadDatos assigns to ViewName.
    ''' </summary>
    Private strView As String
    ''' <summary>
    ''' Entity and view names for the two modes. AdvContador's predefined filter reuses the entity
    ''' names.
    ''' </summary>
    Const EntidadCompra As String = "FacturaCompraCabecera"
    Const EntidadVenta As String = "FacturaVentaCabecera"
    Const VistaCompra As String = "VFrmTrazabilidadCompra"
    Const VistaVenta As String = "VFrmTrazabilidadVenta"

#End Region

#Region " Propiedades "

#End Region

#Region " Funciones Privadas "

    ''' <summary>
    ''' Switches the form between purchase and sales mode: it sets entity, view and key on both the
    ''' form and its grid, shows only the party filters that fit the mode, and points the
    ''' invoice-number search boxes at the matching entity.
    ''' </summary>
    Private Sub LoadDatos()
        If Me.ProgramInfo.Alias = "TFC" Then
            Me.cv = "compra"
            Me.EntityName = EntidadCompra
            Me.ViewName = VistaCompra
            Me.KeyField = "IDFactura"
            Me.Grid.EntityName = EntidadCompra
            Me.Grid.ViewName = VistaCompra

            Me.Grid.KeyField = "IDFactura"
            Me.AdvComercial.Visible = False
            Me.LblComercial.Visible = False
            Me.AdvCliente.Visible = False
            Me.AdvSolicitante.Visible = True
            Me.LblSolicitante.Visible = True
            Me.AdvProveedor.Visible = True
            Me.LblProveedor.Visible = True
            Me.strView = VistaCompra
            Me.AdvNumFacturaDesde.EntityName = EntidadCompra
            Me.AdvNumFacturaHasta.EntityName = EntidadCompra
        Else
            Me.EntityName = EntidadVenta
            Me.ViewName = VistaVenta
            Me.KeyField = "IDFactura"
            Me.Grid.EntityName = EntidadVenta
            Me.Grid.ViewName = VistaVenta

            Me.Grid.KeyField = "IDFactura"
            Me.AdvSolicitante.Visible = False
            Me.LblSolicitante.Visible = False
            Me.AdvProveedor.Visible = False
            Me.AdvComercial.Visible = True
            Me.LblComercial.Visible = True
            Me.AdvCliente.Visible = True
            Me.LblCliente.Visible = True
            Me.strView = VistaVenta
            Me.AdvNumFacturaDesde.EntityName = EntidadVenta
            Me.AdvNumFacturaHasta.EntityName = EntidadVenta
        End If
        Me.NtbImpFacturaDesde.Value = Nothing
        Me.NtbImpFacturaHasta.Value = Nothing

        ' A non-empty Params becomes both bounds of the invoice-number range, so the query returns
        ' just that number. For example, Params "F100" gives NFactura >= "F100" and NFactura <=
        ' "F100". Execute then fires QueryExecuting and QueryExecuted, which apply the filters and
        ' build the tree.
        If Length(Me.Params) > 0 Then
            Me.AdvNumFacturaDesde.Value = Me.Params
            Me.AdvNumFacturaDesde.Text = Me.Params
            Me.AdvNumFacturaHasta.Value = Me.Params
            Me.AdvNumFacturaHasta.Text = Me.Params
            Me.Execute()
        End If
    End Sub

    ''' <summary>
    ''' Adds one condition per filter control. Supplier and client both filter IDClienteProveedor,
    ''' and only the one that fits the current mode is shown to the user. Ranges use paired &gt;=
    ''' and &lt;= conditions on the same field.
    ''' </summary>
    Private Sub AplicarFiltros(ByRef e As QueryExecutingEventArgs)

        e.Filter.Add("IDClienteProveedor", FilterOperator.Equal, Me.AdvProveedor.Value, FilterType.String)
        e.Filter.Add("IDClienteProveedor", FilterOperator.Equal, Me.AdvCliente.Value, FilterType.String)
        e.Filter.Add("Usuario", FilterOperator.Equal, Me.AdvComercial.Value, FilterType.String)
        e.Filter.Add("ImporteFactura", FilterOperator.GreaterThanOrEqual, Me.NtbImpFacturaDesde.Value, FilterType.Numeric)
        e.Filter.Add("ImporteFactura", FilterOperator.LessThanOrEqual, Me.NtbImpFacturaHasta.Value, FilterType.Numeric)
        e.Filter.Add("NFactura", FilterOperator.GreaterThanOrEqual, Me.AdvNumFacturaDesde.Value, FilterType.String)
        e.Filter.Add("NFactura", FilterOperator.LessThanOrEqual, Me.AdvNumFacturaHasta.Value, FilterType.String)
        e.Filter.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, Me.ClbFechaFacturaDesde.Value, FilterType.Date)
        e.Filter.Add("FechaFactura", FilterOperator.LessThanOrEqual, Me.ClbFechaFacturaHasta.Value, FilterType.Date)
        e.Filter.Add("Obra", FilterOperator.Equal, Me.AdvObra.Value, FilterType.Numeric)
        e.Filter.Add("Solicitante", FilterOperator.Equal, Me.AdvSolicitante.Value, FilterType.String)
        e.Filter.Add("IDContador", FilterOperator.Equal, Me.AdvContador.Value, FilterType.String)

    End Sub

    ''' <summary>
    ''' Resets every filter control that AplicarFiltros reads. The date boxes are emptied through
    ''' their inner TextBox rather than through Value.
    ''' </summary>
    Private Sub LimpiarFiltros()

        Me.ClbFechaFacturaDesde.TextBox.Clear()
        Me.ClbFechaFacturaHasta.TextBox.Clear()
        Me.AdvNumFacturaDesde.Value = Nothing
        Me.AdvNumFacturaHasta.Value = Nothing
        Me.AdvCliente.Value = Nothing
        Me.AdvProveedor.Value = Nothing
        Me.AdvComercial.Value = Nothing
        Me.AdvSolicitante.Value = Nothing
        Me.AdvObra.Value = Nothing
        Me.AdvContador.Value = Nothing
        Me.NtbImpFacturaDesde.Value = Nothing
        Me.NtbImpFacturaHasta.Value = Nothing
    End Sub

    ''' <summary>
    ''' Rebuilds TvSeg from the grid's current DataTable as invoice, then delivery note, then order
    ''' line, then project, offer or request. It detects group changes by comparing each row's IDs
    ''' with the last IDs seen, so it depends on the sort order below.
    ''' </summary>
    Private Sub CargarTreeView()
        Dim Tabla As DataTable
        Dim isNewNodeAlb As Boolean
        Dim isNewNodePed As Boolean
        Dim rowsCount As Integer
        Dim nDocAlbaran As Integer
        Dim nDocFactura As Integer
        Dim nDocLineaPedido As Integer
        Dim NodeFac As TreeNode
        Dim NodeAlb As TreeNode
        Dim NodePed As TreeNode
        Dim NodeObra As TreeNode
        Dim NodeOferta As TreeNode
        Dim NodeSolicitud As TreeNode

        ' CType gives Nothing when there is no data source, and the check below handles that case.
        Tabla = CType(Grid.DataSource, DataTable)
        isNewNodeAlb = False
        isNewNodePed = False
        rowsCount = 0
        TvSeg.Nodes.Clear()

        If Not Tabla Is Nothing AndAlso Tabla.Rows.Count > 0 Then
            Dim tmpOrden As String
            ' This sort keeps each invoice's rows together and orders them by delivery note and
            ' then order line, so a change in ID marks the start of a new group.
            tmpOrden = "NFactura, IDFactura, IDAlbaran, IDLineaPedido"
            For Each drE As DataRow In Tabla.Select("", tmpOrden)
                rowsCount += 1
                ' Stops after 28433 rows, and any later rows are left out of the tree.
                If rowsCount > 28433 Then
                    Exit For
                End If
                ' Appending String.Empty turns DBNull into "", so rows without an invoice number
                ' are skipped.
                If Length(drE("NFactura") & String.Empty) > 0 Then
                    ' nDocFactura starts at 0, so the first row always opens an invoice node
                    ' unless its IDFactura is 0.
                    If nDocFactura <> drE("IDFactura") Then
                        NodeFac = Nothing
                        NodeFac = New TreeNode
                        ' Forces a new delivery-note node under the new invoice even when
                        ' IDAlbaran equals the last one seen. This keeps a note that appears under
                        ' two invoices from being attached to the old invoice.
                        isNewNodeAlb = True
                        nDocFactura = drE("IDFactura")
                        If Me.cv = "compra" Then
                            NodeFac.Text = "Factura: " & drE("NFactura") & Space(3) & "Fecha: " & _
                                drE("FechaFactura") & Space(3) & "Proveedor: " & drE("DescClienteProveedor")
                        Else
                            NodeFac.Text = "Factura: " & drE("NFactura") & Space(3) & "Fecha: " & _
                             drE("FechaFactura") & Space(3) & "Cliente: " & drE("DescClienteProveedor")
                        End If
                        NodeFac.ImageIndex = 2
                        NodeFac.SelectedImageIndex = 2
                        NodeFac.Tag = "IDFactura=" & drE("IdFactura")
                        TvSeg.Nodes.Add(NodeFac)
                    End If
                    ' Cleared on every row. It is true only when this row created a delivery-note
                    ' or order-line node.
                    isNewNodePed = False
                    If IsDBNull(drE("IDAlbaran")) = False Then
                        If (drE("IDAlbaran") <> nDocAlbaran) OrElse (isNewNodeAlb = True) Then
                            NodeAlb = Nothing
                            NodeAlb = New TreeNode
                            ' A new delivery note forces a new order-line node, even if
                            ' IDLineaPedido repeats the previous row's.
                            isNewNodePed = True
                            isNewNodeAlb = False
                            nDocAlbaran = drE("IDAlbaran")
                            If Me.cv = "compra" Then
                                NodeAlb.Text = "Albarán: " & drE("NAlbaran") & Space(3) & _
                                "Fecha Entrega: " & drE("FechaAlbaran") & Space(3) & _
                                "Almacén: " & drE("DescAlmacen") & Space(3) & _
                                "Su Nº: " & drE("SuAlbaran") & Space(3) & _
                                "Su Fecha: " & drE("SuFecha")

                            Else
                                NodeAlb.Text = "Albarán: " & drE("NAlbaran") & Space(3) & _
                              "Fecha Entrega: " & drE("FechaAlbaran") & Space(3) & _
                              "F.Envío: " & drE("DescFormaEnvio") & Space(3) & _
                              "C.Envio: " & drE("DescCondicionEnvio")

                            End If
                            NodeAlb.ImageIndex = 1
                            NodeAlb.SelectedImageIndex = 1
                            NodeAlb.Tag = "IDAlbaran=" & drE("IDAlbaran")
                            ' The invoice node is reached by its root index. This works because
                            ' NodeFac is always the latest root node added.
                            TvSeg.Nodes(NodeFac.Index).Nodes.Add(NodeAlb)
                        End If
                        If IsDBNull(drE("IDLineaPedido")) = False Then
                            If (drE("IDLineaPedido") <> nDocLineaPedido) OrElse (isNewNodePed = True) Then
                                NodePed = Nothing
                                NodePed = New TreeNode
                                isNewNodePed = True
                                nDocLineaPedido = drE("IDLineaPedido")
                                NodePed.Text = "Pedido: " & drE("NPedido") & Space(3) & _
                                "Fecha: " & drE("FechaPedido") & Space(3) & _
                                "Articulo: " & drE("Idarticulo") & "  " & drE("Descarticulo") & Space(3) & _
                                "Q.Pedida: " & drE("QPedida") & Space(3) & _
                                "Q.Servida: " & drE("Qservida") & Space(3) & _
                                "Q.Pendiente: " & drE("Qpendiente")
                                NodePed.ImageIndex = 0
                                NodePed.SelectedImageIndex = 0
                                ' The prefix here is "IdPedido". The popup matches it with Case
                                ' "IDPedido" only because Option Compare Text makes the comparison
                                ' case-insensitive.
                                NodePed.Tag = "IdPedido=" & drE("IdPedido")
                                TvSeg.Nodes(NodeFac.Index).Nodes(NodeAlb.Index).Nodes.Add(NodePed)
                            End If
                            ' Project, offer and request nodes are created only when a new
                            ' order-line node was created for this row.
                            If isNewNodePed = True Then
                            ' A node is allocated on every pass, but it joins the tree only when
                            ' the row has a project.
                            NodeObra = New TreeNode
                            If IsDBNull(drE("Obra")) = False Then
                                NodeObra.Text = "Obra: " & drE("Obra") & Space(3) & _
                                "Desc: " & drE("DescripcionObra") & Space(3) & _
                                "Alta: " & drE("FechaObra") & Space(3) & _
                                "Inicio: " & drE("FechainicioObra")
                                NodeObra.ImageIndex = 3
                                NodeObra.SelectedImageIndex = 3
                                NodeObra.Tag = "IdObra=" & drE("Obra")
                                ' When the delivery note already has children, the project goes
                                ' under the current order line (NodePed). Otherwise it goes
                                ' directly under the delivery note.
                                If TvSeg.Nodes(NodeFac.Index).Nodes(NodeAlb.Index).GetNodeCount(False) > 0 Then
                                    TvSeg.Nodes(NodeFac.Index).Nodes(NodeAlb.Index).Nodes(NodePed.Index).Nodes.Add(NodeObra)
                                Else
                                    TvSeg.Nodes(NodeFac.Index).Nodes(NodeAlb.Index).Nodes.Add(NodeObra)
                                End If
                            End If

                            NodeOferta = New TreeNode
                            ' Offers are shown only in sales mode. And evaluates both operands, so
                            ' drE("Oferta") is read in purchase mode too, and the purchase view
                            ' must also have an Oferta column.
                            If Me.cv <> "compra" And IsDBNull(drE("Oferta")) = False Then
                                NodeOferta.Text = "Oferta: " & drE("Oferta") & Space(3) & _
                                "Fecha: " & drE("FechaOferta") & Space(3) & _
                                "Fecha Adjudicación: " & drE("FechaAceptada")
                                NodeOferta.ImageIndex = 5
                                NodeOferta.SelectedImageIndex = 5
                                ' The Tag carries IdOfertaComercial while the text shows Oferta.
                                ' CargarOferta filters on the Tag value.
                                NodeOferta.Tag = "IDOfertaComercial=" & drE("IdOfertaComercial")
                                If TvSeg.Nodes(NodeFac.Index).Nodes(NodeAlb.Index).GetNodeCount(False) > 0 Then
                                    TvSeg.Nodes(NodeFac.Index).Nodes(NodeAlb.Index).Nodes(NodePed.Index).Nodes.Add(NodeOferta)
                                Else
                                    TvSeg.Nodes(NodeFac.Index).Nodes(NodeAlb.Index).Nodes.Add(NodeOferta)
                                End If
                            End If

                            NodeSolicitud = New TreeNode
                            ' AndAlso keeps Solicitud from being read in sales mode. Requests are
                            ' shown only for purchases.
                            If Me.cv = "compra" AndAlso IsDBNull(drE("Solicitud")) = False Then
                                NodeSolicitud.Text = "Solicitud: " & drE("Solicitud") & Space(3) & _
                                 "Fecha: " & drE("FechaSolicitud") & Space(3) & _
                                 "Solicitante: " & drE("DescSolicitante") & Space(3)
                                NodeSolicitud.ImageIndex = 4
                                NodeSolicitud.SelectedImageIndex = 4
                                NodeSolicitud.Tag = "IdSolicitud=" & drE("Solicitud")
                                If TvSeg.Nodes(NodeFac.Index).Nodes(NodeAlb.Index).GetNodeCount(False) > 0 Then
                                    TvSeg.Nodes(NodeFac.Index).Nodes(NodeAlb.Index).Nodes(NodePed.Index).Nodes.Add(NodeSolicitud)
                                Else
                                    TvSeg.Nodes(NodeFac.Index).Nodes(NodeAlb.Index).Nodes.Add(NodeSolicitud)
                                End If
                            End If
                            End If
                        End If 'fin de Not Isdbnull(drE("IDLineaPedido"))
                    End If 'fin de not isdbnull drE("IdAlbaran")
                End If 'fin de si no hay numerofactura
            Next drE

        End If 'fin de isnot nothing
    End Sub

    ''' <summary>
    ''' Opens the purchase or sales order form filtered to the number after "=" in the selected
    ''' node's Tag. For example, "IdPedido=1534" gives IdPedido = 1534. CInt throws if that text is
    ''' not an integer. An instance of the form that is already open is closed before it is reopened
    ''' with the filter.
    ''' </summary>
    Private Sub CargarPedido(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ArgsRam As String
        ArgsRam = CStr(Me.TvSeg.SelectedNode.Tag)
        If Me.ProgramInfo.Alias = "TFC" Then
            If ExpertisApp.IsFormOpen("MPEDC") Then
                Call ExpertisApp.CloseForm("MPEDC")
            End If
            Call ExpertisApp.OpenForm("MPEDC", New FilterItem("IdPedido", FilterOperator.Equal, CInt(ArgsRam.Substring(ArgsRam.IndexOf("=") + 1)), FilterType.Numeric), Nothing, Nothing)
        Else
            If ExpertisApp.IsFormOpen("MPED") Then
                Call ExpertisApp.CloseForm("MPED")
            End If
            Call ExpertisApp.OpenForm("MPED", New FilterItem("IdPedido", FilterOperator.Equal, CInt(ArgsRam.Substring(ArgsRam.IndexOf("=") + 1)), FilterType.Numeric), Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as CargarPedido, for the invoice form of the current mode, with IdFactura taken
    ''' from the Tag.
    ''' </summary>
    Private Sub CargarFactura(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ArgsRam As String
        ArgsRam = CStr(Me.TvSeg.SelectedNode.Tag)
        If Me.ProgramInfo.Alias = "TFC" Then
            If ExpertisApp.IsFormOpen("MFACC") Then
                Call ExpertisApp.CloseForm("MFACC")
            End If
            Call ExpertisApp.OpenForm("MFACC", New FilterItem("IdFactura", FilterOperator.Equal, CInt(ArgsRam.Substring(ArgsRam.IndexOf("=") + 1)), FilterType.Numeric), Nothing, Nothing)
        Else
            If ExpertisApp.IsFormOpen("MFACTV") Then
                Call ExpertisApp.CloseForm("MFACTV")
            End If
            Call ExpertisApp.OpenForm("MFACTV", New FilterItem("IdFactura", FilterOperator.Equal, CInt(ArgsRam.Substring(ArgsRam.IndexOf("=") + 1)), FilterType.Numeric), Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, for the delivery-note form of the current mode, filtered by IdAlbaran.
    ''' </summary>
    Private Sub CargarAlbaran(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ArgsRam As String
        ArgsRam = CStr(Me.TvSeg.SelectedNode.Tag)
        If Me.ProgramInfo.Alias = "TFC" Then
            If ExpertisApp.IsFormOpen("MALBC") Then
                Call ExpertisApp.CloseForm("MALBC")
            End If
            Call ExpertisApp.OpenForm("MALBC", New FilterItem("IdAlbaran", FilterOperator.Equal, CInt(ArgsRam.Substring(ArgsRam.IndexOf("=") + 1)), FilterType.Numeric), Nothing, Nothing)
        Else
            If ExpertisApp.IsFormOpen("MALB") Then
                Call ExpertisApp.CloseForm("MALB")
            End If
            Call ExpertisApp.OpenForm("MALB", New FilterItem("IdAlbaran", FilterOperator.Equal, CInt(ArgsRam.Substring(ArgsRam.IndexOf("=") + 1)), FilterType.Numeric), Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Projects open the same form in both modes, so there is no alias check here.
    ''' </summary>
    Private Sub CargarObra(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ArgsRam As String
        ArgsRam = CStr(Me.TvSeg.SelectedNode.Tag)
        If ExpertisApp.IsFormOpen("MGEO") Then
            Call ExpertisApp.CloseForm("MGEO")
        End If
        Call ExpertisApp.OpenForm("MGEO", New FilterItem("IdObra", FilterOperator.Equal, CInt(ArgsRam.Substring(ArgsRam.IndexOf("=") + 1)), FilterType.Numeric), Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Unlike the numeric handlers, this one passes the Tag value as a string filter. Offer nodes
    ''' are built only in sales mode, so menu entries for them lead to the OFERCON branch.
    ''' </summary>
    Private Sub CargarOferta(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ArgsRam As String
        ArgsRam = CStr(Me.TvSeg.SelectedNode.Tag)
        If Me.ProgramInfo.Alias = "TFC" Then
            If ExpertisApp.IsFormOpen("MNTOOFCOMP") Then
                Call ExpertisApp.CloseForm("MNTOOFCOMP")
            End If
            Call ExpertisApp.OpenForm("MNTOOFCOMP", New Cyrinex.Expertis.Engine.FilterItem("IdOferta", FilterOperator.Equal, ArgsRam.Substring(ArgsRam.IndexOf("=") + 1), FilterType.String), Nothing, Nothing)
        Else
            If ExpertisApp.IsFormOpen("OFERCON") Then
                Call ExpertisApp.CloseForm("OFERCON")
            End If
            Call ExpertisApp.OpenForm("OFERCON", New Cyrinex.Expertis.Engine.FilterItem("IdOfertaComercial", FilterOperator.Equal, ArgsRam.Substring(ArgsRam.IndexOf("=") + 1), FilterType.String), Nothing, Nothing)

        End If
    End Sub

    ''' <summary>
    ''' Only purchase mode has a form to open. In sales mode the handler does nothing, and no
    ''' request nodes exist there anyway.
    ''' </summary>
    Private Sub CargarSolicitud(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ArgsRam As String
        ArgsRam = CStr(Me.TvSeg.SelectedNode.Tag)
        If Me.ProgramInfo.Alias = "TFC" Then
            If ExpertisApp.IsFormOpen("MntoSolici") Then
                Call ExpertisApp.CloseForm("MntoSolici")
            End If
            Call ExpertisApp.OpenForm("MntoSolici", New Cyrinex.Expertis.Engine.FilterItem("IdSolicitud", FilterOperator.Equal, ArgsRam.Substring(ArgsRam.IndexOf("=") + 1), FilterType.String), Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' After collapsing, the first visible node becomes the selection, so the next popup has a node
    ''' to act on.
    ''' </summary>
    Private Sub CollapseAll(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.TvSeg.CollapseAll()
        Me.TvSeg.SelectedNode = Me.TvSeg.TopNode

    End Sub

    Private Sub ExpandAll(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.TvSeg.ExpandAll()
    End Sub

    ''' <summary>
    ''' Rebuilds the tree from the grid's current data without running the query again, then expands
    ''' from the top node.
    ''' </summary>
    Private Sub Actualizar(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.CargarTreeView()
        Me.TvSeg.SelectedNode = Me.TvSeg.TopNode
        Me.TvSeg.SelectedNode.ExpandAll()

    End Sub

#End Region

#Region " Eventos de la Forma "

    ''' <summary>
    ''' Mode setup must happen on Load, before any query can run.
    ''' </summary>
    Private Sub seguimiento_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadDatos()
    End Sub

    ''' <summary>
    ''' Every query passes through AplicarFiltros, which adds the filter conditions to e before it
    ''' executes.
    ''' </summary>
    Private Sub seguimiento_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        Me.AplicarFiltros(e)
    End Sub

    ''' <summary>
    ''' The tree is rebuilt after every query, so it always reflects the latest grid result.
    ''' </summary>
    Private Sub seguimiento_QueryExecuted(ByVal sender As Object, ByRef e As QueryExecutedEventArgs) Handles MyBase.QueryExecuted
        Me.CargarTreeView()
    End Sub

    ''' <summary>
    ''' Clearing the form's filters also empties the custom controls.
    ''' </summary>
    Private Sub seguimiento_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        Me.LimpiarFiltros()
    End Sub

    ''' <summary>
    ''' Rebuilds the context menu each time it opens. It offers an "open" entry for the selected
    ''' node's kind, then the commands Contraer, Expandir and Actualizar.
    ''' </summary>
    Private Sub CTxtSeg_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CTxtSeg.Popup
        Dim ArgsRam As String
        Dim TypeArgsRam As String

        ' With no selection, the top node is selected so the menu has something to act on. An
        ' empty tree gets no menu items.
        If Me.TvSeg.SelectedNode Is Nothing AndAlso Me.TvSeg.GetNodeCount(False) > 0 Then
            Me.TvSeg.SelectedNode = Me.TvSeg.TopNode
        End If
        If Not Me.TvSeg.SelectedNode Is Nothing AndAlso Me.TvSeg.GetNodeCount(False) > 0 Then
            ArgsRam = CStr(Me.TvSeg.SelectedNode.Tag)
            Me.CTxtSeg.MenuItems.Clear()
            ' Everything before "=" names the node kind. Every node built by CargarTreeView has a
            ' Tag containing "=", so IndexOf never returns -1 here.
            TypeArgsRam = ArgsRam.Substring(0, ArgsRam.IndexOf("="))

            ' Matching is case-insensitive, so the Tags "IdPedido", "IdObra" and "IdSolicitud"
            ' reach the cases "IDPedido", "IDObra" and "IDSolicitud".
            Select Case TypeArgsRam
                Case "IDFactura"
                    Me.CTxtSeg.MenuItems.Add("Factura", New EventHandler(AddressOf Me.CargarFactura))
                    Me.CTxtSeg.MenuItems.Add("-")
                Case "IDAlbaran"
                    Me.CTxtSeg.MenuItems.Add("Albarán", New EventHandler(AddressOf Me.CargarAlbaran))
                    Me.CTxtSeg.MenuItems.Add("-")

                Case "IDPedido"
                    Me.CTxtSeg.MenuItems.Add("Pedido", New EventHandler(AddressOf Me.CargarPedido))
                    Me.CTxtSeg.MenuItems.Add("-")
                Case "IDObra"
                    Me.CTxtSeg.MenuItems.Add("Obra", New EventHandler(AddressOf Me.CargarObra))
                    Me.CTxtSeg.MenuItems.Add("-")
                Case "IDOfertaComercial"
                    Me.CTxtSeg.MenuItems.Add("Oferta", New EventHandler(AddressOf Me.CargarOferta))
                    Me.CTxtSeg.MenuItems.Add("-")
                Case "IDSolicitud"
                    Me.CTxtSeg.MenuItems.Add("Solicitud", New EventHandler(AddressOf Me.CargarSolicitud))
                    Me.CTxtSeg.MenuItems.Add("-")
            End Select
            ' These three entries are appended for every node kind, after the optional "open"
            ' entry and its separator.
            Me.CTxtSeg.MenuItems.Add("Contraer", AddressOf CollapseAll)
            Me.CTxtSeg.MenuItems.Add("Expandir", AddressOf ExpandAll)
            Me.CTxtSeg.MenuItems.Add("Actualizar", AddressOf Actualizar)
        End If
    End Sub

    ''' <summary>
    ''' A right click does not move the TreeView selection by itself. Selecting the clicked node
    ''' here makes the popup and the open handlers act on that node rather than on the previous
    ''' selection.
    ''' </summary>
    Private Sub TvSeg_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TvSeg.NodeMouseClick
        If e.Button = MouseButtons.Right Then
            If Not (e.Node Is Nothing) Then
                Me.TvSeg.SelectedNode = e.Node
            End If
        End If
    End Sub

    ''' <summary>
    ''' Limits the counter search to counters of the current mode's invoice entity, using the same
    ''' alias test as LoadDatos.
    ''' </summary>
    Private Sub AdvContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvContador.SetPredefinedFilter
        e.Filter.Add("Entidad", FilterOperator.Equal, IIf(Me.ProgramInfo.Alias = "TFC", EntidadCompra, EntidadVenta))
    End Sub
#End Region

End Class
