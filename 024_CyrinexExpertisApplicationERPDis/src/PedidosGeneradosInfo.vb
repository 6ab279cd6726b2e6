' Shows the result of a purchase-order generation run as a tree and lets the user open any
' generated order from it. DataSource must be set before the form loads, since the Load handler
' reads it once to fill the tree. Each purchase order becomes a top-level node whose Tag holds its
' numeric ID, with info and sales-order child nodes below it. Error nodes carry their error text
' in Tag instead. The AfterSelect and DoubleClick handlers use that difference to choose between
' showing a tooltip and opening the order.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class PedidosGeneradosInfo
    Inherits Engine.UI.FormBase

    ''' <summary>
    ''' Indices into the tree's image list, used for both ImageIndex and SelectedImageIndex so a
    ''' node keeps its icon when selected.
    ''' </summary>
    Private Const ICONO_PEDIDOCOMPRA As Integer = 0
    Private Const ICONO_PEDIDOVENTA As Integer = 1
    Private Const ICONO_INFO As Integer = 2
    Private Const ICONO_ERROR As Integer = 3

    Private mDataSource As DataResultadoMultiempresaPC

    Public Property DataSource() As DataResultadoMultiempresaPC
        Get
            Return mDataSource
        End Get
        Set(ByVal Value As DataResultadoMultiempresaPC)
            mDataSource = Value
        End Set
    End Property

    Private Sub PedidosGeneradosInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ok As Integer
        Dim strPedidoCompra As String
        Dim strProveedor As String
        Dim strPedidoVentaOrigen As String
        Dim strPedidoVenta As String
        Dim strEmpresa As String
        Dim strPedidoVentaEmpresaGrupo As String
        Dim strPedidoVentaError As String
        Dim strEntregaProveedor As String

        ' The tree is filled only when a result object exists and holds at least one item;
        ' otherwise the form opens with an empty tree.
        If Not mDataSource Is Nothing AndAlso mDataSource.Items.Count > 0 Then
            ok = 1
        Else
            ok = 0
        End If
        If ok Then
            Dim objNodeColl As System.Windows.Forms.TreeNodeCollection
            Dim node As System.Windows.Forms.TreeNode
            Dim nodeH As System.Windows.Forms.TreeNode
            Dim IDPedido As Integer
            Dim itemGenerador As GeneracionPedidosCompraInfo

            strPedidoCompra = "Pedido de compra Nº "
            strProveedor = " - Proveedor "
            strPedidoVentaOrigen = "Pedido de venta origen Nº "
            strPedidoVenta = "Pedido de venta Nº "
            strEmpresa = " - Empresa: "
            strPedidoVentaEmpresaGrupo = "Pedido a empresa del grupo: "
            strPedidoVentaError = "Error en la generación del pedido de venta en la base de datos "
            strEntregaProveedor = "Entrega proveedor: "

            objNodeColl = Me.tvw.Nodes
            ' One top-level node per entry in Items, in the order the keys are enumerated.
            For Each IDPedido In mDataSource.Items.Keys
                itemGenerador = mDataSource.Items(IDPedido)
                nodeH = objNodeColl.Add(strPedidoCompra & itemGenerador.NPedidoCompra & strProveedor & itemGenerador.Proveedor)
                nodeH.ImageIndex = ICONO_PEDIDOCOMPRA
                nodeH.SelectedImageIndex = ICONO_PEDIDOCOMPRA
                ' The numeric purchase-order ID in Tag is what marks this node as openable in
                ' tvw_DoubleClick; info child nodes get no Tag.
                nodeH.Tag = itemGenerador.IDPedidoCompra

                ' The origin sales order line appears only when NPedidoVenta1 is non-empty.
                If Len(itemGenerador.NPedidoVenta1) > 0 Then
                    node = nodeH.Nodes.Add(strPedidoVentaOrigen & itemGenerador.NPedidoVenta1)
                    node.ImageIndex = ICONO_INFO
                    node.SelectedImageIndex = ICONO_INFO
                End If
                ' The group-company details and the second sales order are shown only for items
                ' flagged EmpresaGrupo.
                If itemGenerador.EmpresaGrupo Then
                    node = nodeH.Nodes.Add(strPedidoVentaEmpresaGrupo & ExpertisApp.Traslate("Si"))
                    node.ImageIndex = ICONO_INFO
                    node.SelectedImageIndex = ICONO_INFO

                    node = nodeH.Nodes.Add(strEntregaProveedor & IIf(itemGenerador.EntregaProveedor, ExpertisApp.Traslate("Si"), ExpertisApp.Traslate("No")))
                    node.ImageIndex = ICONO_INFO
                    node.SelectedImageIndex = ICONO_INFO

                    ' An empty NPedidoVenta2 is treated as a failed generation in BaseDatos2, so
                    ' an error node is added instead of a sales-order node.
                    If Len(itemGenerador.NPedidoVenta2) > 0 Then
                        node = nodeH.Nodes.Add(strPedidoVenta & itemGenerador.NPedidoVenta2 & strEmpresa & itemGenerador.BaseDatos2)
                        node.ImageIndex = ICONO_PEDIDOVENTA
                        node.SelectedImageIndex = ICONO_PEDIDOVENTA
                    Else
                        node = nodeH.Nodes.Add(strPedidoVentaError & itemGenerador.BaseDatos2)
                        node.Tag = Nz(itemGenerador.StrError, String.Empty)
                        node.ImageIndex = ICONO_ERROR
                        node.SelectedImageIndex = ICONO_ERROR
                    End If
                End If
            Next
        End If

    End Sub

    Private Sub tvw_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvw.AfterSelect
        ' Only non-empty, non-numeric tags (the error texts) become the tooltip. Selecting a
        ' purchase-order node tagged 57 fails the IsNumeric test and clears the tooltip.
        If Length(e.Node.Tag) > 0 AndAlso Not IsNumeric(e.Node.Tag) Then
            Me.ToolTipForm.SetToolTip(Me.tvw, e.Node.Tag)
        Else
            Me.ToolTipForm.SetToolTip(Me.tvw, String.Empty)
        End If
    End Sub

    Private Sub tvw_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvw.DoubleClick
        Dim objNode As System.Windows.Forms.TreeNode

        objNode = tvw.SelectedNode
        If Not objNode Is Nothing Then
            ' Only nodes tagged with a numeric purchase-order ID open a form, filtered on IDPedido
            ' with that value.
            If IsNumeric(objNode.Tag) Then
                ' This summary closes before the order form opens, so it does not remain open
                ' behind it.
                Me.Close()
                ExpertisApp.OpenForm("MPEDC", New NumberFilterItem("IDPedido", CType(objNode.Tag, Integer)), Nothing, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closing is the only action.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Me.Close()
    End Sub
End Class
