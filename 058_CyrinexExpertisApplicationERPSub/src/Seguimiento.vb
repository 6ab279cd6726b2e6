' Builds a tree view that traces a manufacturing order's subcontracted operations through purchase
' orders, delivery notes and invoices, all read from the vFrmSeguimientoSubcontratacion view. Load
' and navigation call CargarDatos, which fills the shared DtTv table, and CargarTreeView then
' walks copies of that table to build the nodes. Every node's Tag holds "Key=Value". The
' context-menu handler reads the key to choose menu items, and the Cargar* handlers read the value
' to open the matching document form. Option Compare Text makes the ID string comparisons here
' case-insensitive.
Option Compare Text
Public Class Seguimiento
    Inherits Engine.UI.SimpleMnto
    ''' <summary>
    ''' Filled by CargarDatos and read by CargarTreeView. It is replaced, not merged, on every
    ''' reload.
    ''' </summary>
    Dim DtTv As New DataTable
    Private Sub CargarDatos()
        ' The tree is cleared before any early exit, so an empty or missing record leaves an empty
        ' tree instead of the previous order's nodes.
        TvSeg.Nodes.Clear()
        If Me.CurrentData Is Nothing OrElse Me.CurrentData.Rows.Count = 0 Then Exit Sub
        If Not CurrentRow("IDOrden") Is Nothing Then
            Dim DE As New Engine.BE.DataEngine
            Dim Objetos As Collections.Hashtable
            Dim Fil As New Engine.Filter
            Fil.Add("IDOrden", Engine.FilterOperator.Equal, CurrentRow("IDOrden"))
            ' Params, when present, is read as a Hashtable whose IDOrdenRuta entry narrows the
            ' rows to a single route step of the order.
            If Not Me.Params Is Nothing Then
                Objetos = Me.Params
                Fil.Add("IDOrdenRuta", Engine.FilterOperator.Equal, Objetos("IDOrdenRuta"))
            End If
            DtTv = DE.Filter("vFrmSeguimientoSubcontratacion", Fil, Nothing, Nothing, False, False)
            CargarTreeView()
        End If
    End Sub
    Private Sub CargarTreeView()
        Dim NewNod As TreeNode
        Dim strPED As String = String.Empty
        Dim DtCop As DataTable
        Dim DtCop2 As DataTable
        ' True only when the view returned at least one row, so no node is built for an empty
        ' result.
        Dim Cabeceras As Boolean = Not (DtTv Is Nothing OrElse DtTv.Rows.Count <= 0)
        Dim DescOperacion, DescAlbaran, _
        DescPedido, DescFactura, QServida, _
        QPedida, QPendiente, SuFac, SuFec As String
        If Cabeceras Then
            DtCop = DtTv.Copy
            DtCop2 = DtTv.Copy

            DescOperacion = "Operacion: "
            DescPedido = "Pedido: "
            DescAlbaran = "Albarán: "
            DescFactura = "Factura: "
            SuFac = "SuFactura: "
            SuFec = "SuFechaFactura: "
            QPedida = "Cant. Pedida : "
            QServida = "Cant. Servida : "
            QPendiente = "Pendiente : "

            ' Operations are de-duplicated only against the previous row (strPED), so rows of the
            ' same operation must arrive adjacent. Otherwise that operation gets a second root
            ' node.
            For Each DrOpe As DataRow In DtCop2.Select()
                If strPED <> DrOpe("IDOperacion") Then
                    NewNod = New TreeNode
                    NewNod.Tag = "IDOperacion=" & DrOpe("IDOperacion")
                    NewNod.Text = DescOperacion & DrOpe("DescOperacion")
                    ' Image indexes used in the tree: 0 operation, 3 order, 2 delivery note, 4
                    ' invoice, 1 quantity line.
                    NewNod.ImageIndex = 0
                    NewNod.SelectedImageIndex = 0
                    TvSeg.Nodes.Add(NewNod)
                    ' Takes every row of this operation from the whole table, not only the
                    ' adjacent ones.
                    Dim DrPedi() As DataRow = DtCop2.Select("IDOperacion = '" & DrOpe("IDOperacion") & "'")
                    If Not DrPedi Is Nothing AndAlso DrPedi.Length > 0 Then
                        ' From here strPED tracks the last order ID, so consecutive rows of one
                        ' order produce a single order node.
                        strPED = System.DBNull.Value.ToString
                        For Each DrPedido As DataRow In DrPedi
                            ' Rows for which Engine.Length reports zero for IDPedido are skipped,
                            ' so an operation without orders keeps no children.
                            If Engine.Length(DrPedido("IDPedido")) > 0 Then
                                If strPED <> CStr(DrPedido("IDPedido")) Then
                                    strPED = DrPedido("IDPedido")
                                    Dim NewNodHijo As New TreeNode
                                    NewNodHijo.Tag = "IDPedido=" & DrPedido("IDPedido")
                                    NewNodHijo.Text = DescPedido & CStr(DrPedido("NPedido")) & Space(3) & _
                                                        CStr(DrPedido("FechaPedido")) & Space(3) & _
                                                        CStr(DrPedido("DescProveedorPedido"))
                                    NewNodHijo.ImageIndex = 3
                                    NewNodHijo.SelectedImageIndex = 3
                                    TvSeg.Nodes(NewNod.Index).Nodes.Add(NewNodHijo)


                                    ' Tracks the last delivery-note ID, de-duplicating consecutive
                                    ' rows in the same way as orders.
                                    Dim str As String = System.DBNull.Value.ToString
                                    ' Delivery-note rows are selected by order ID within the
                                    ' current operation.
                                    Dim Alb() As DataRow = DtCop2.Select("IDOperacion='" & DrOpe("IDOperacion") & "' AND IDPedido=" & strPED)
                                    For Each DrAlbaran As DataRow In Alb
                                        If Engine.Length(DrAlbaran("IDAlbaran")) > 0 Then
                                            If str <> CStr(DrAlbaran("IDAlbaran")) Then
                                                str = DrAlbaran("IDAlbaran")
                                                Dim NodHijoHijo As New TreeNode
                                                NodHijoHijo.Tag = "IDAlbaran=" & DrAlbaran("IDAlbaran")
                                                NodHijoHijo.Text = DescAlbaran & DrAlbaran("NAlbaran") & Space(3) & _
                                                                    DrAlbaran("FechaAlbaran") & Space(3) & _
                                                                    DrAlbaran("DescProveedorAlbaran")
                                                NodHijoHijo.ImageIndex = 2
                                                NodHijoHijo.SelectedImageIndex = 2
                                                ' The node is reached by walking indexes from the
                                                ' root. This works because each parent was just
                                                ' added and its Index is still current.
                                                TvSeg.Nodes(NewNod.Index).Nodes(NewNodHijo.Index).Nodes.Add(NodHijoHijo)

                                                Dim Str2 As String = System.DBNull.Value.ToString
                                                ' Invoices are selected by delivery-note ID alone,
                                                ' across every operation and order in the table.
                                                Dim Fac() As DataRow = DtCop2.Select("IDAlbaran=" & str)
                                                For Each DrFactura As DataRow In Fac
                                                    If Engine.Length(DrFactura("IDFactura")) > 0 Then
                                                        If Str2 <> CStr(DrFactura("IDFactura")) Then
                                                            Str2 = DrFactura("IDFactura")
                                                            Dim NodHijoHijo2 As New TreeNode
                                                            NodHijoHijo2.Tag = "IDFactura=" & DrFactura("IDFactura")
                                                            NodHijoHijo2.Text = DescFactura & DrFactura("NFactura") & Space(3) & _
                                                            DrFactura("FechaFactura") & Space(3) & _
                                                            DrFactura("DescProveedorFactura") & Space(3) & _
                                                            SuFac & DrFactura("SuFactura") & Space(3) & _
                                                            SuFec & DrFactura("SuFechaFactura")
                                                            NodHijoHijo2.ImageIndex = 4
                                                            NodHijoHijo2.SelectedImageIndex = 4
                                                            TvSeg.Nodes(NewNod.Index).Nodes(NewNodHijo.Index).Nodes(NodHijoHijo.Index).Nodes.Add(NodHijoHijo2)

                                                            Dim DtCop3 As DataTable = DtTv.Copy
                                                            ' Picks the row matching all four IDs and uses only
                                                            ' the first match for the served quantity.
                                                            Dim obj() As DataRow = DtCop3.Select("IDOperacion='" & DrOpe("IDOperacion") & "' AND IDPedido= " & DrPedido("IDPedido") & _
                                                            " AND IDAlbaran = " & DrAlbaran("IDAlbaran") & " AND IDFactura = " & DrFactura("IDFactura"))

                                                            Dim nod As New TreeNode
                                                            nod.Tag = "IDLineaFactura=" & obj(0)("IDLineaFactura")
                                                            nod.ImageIndex = 1
                                                            nod.SelectedImageIndex = 1
                                                            ' The format "#,0.0###" keeps at least one and at
                                                            ' most four decimals. For example, 1234.5 shows as
                                                            ' 1,234.5 and 2 shows as 2.0, with separators
                                                            ' following the current culture.
                                                            nod.Text = QServida & Format(obj(0)("QServidaAlbaran"), "#,0.0###")
                                                            ' This quantity node is added under the
                                                            ' delivery-note node, as a sibling of the invoice,
                                                            ' not beneath the invoice.
                                                            TvSeg.Nodes(NewNod.Index).Nodes(NewNodHijo.Index).Nodes(NodHijoHijo.Index).Nodes.Add(nod)
                                                        End If
                                                    End If
                                                Next


                                                Dim DtCop5 As DataTable = DtTv.Copy
                                                ' Takes the first row for this operation, order and
                                                ' delivery note, to show the note's served quantity.
                                                Dim objAl() As DataRow = DtCop5.Select("IDOperacion='" & DrOpe("IDOperacion") & "' AND IDPedido=" & DrPedido("IDPedido") & _
                                                                " AND IDAlbaran= " & DrAlbaran("IDAlbaran"))
                                                Dim NodHijoHijo3 As New TreeNode
                                                NodHijoHijo3.Tag = "IDLineaAlbaran=" & objAl(0)("IDLineaAlbaran")
                                                NodHijoHijo3.ImageIndex = 1
                                                NodHijoHijo3.SelectedImageIndex = 1
                                                NodHijoHijo3.Text = QServida & Format(objAl(0)("QServidaAlbaran"), "#,0.0###")
                                                ' Added under the order node, beside the delivery
                                                ' notes it summarises.
                                                TvSeg.Nodes(NewNod.Index).Nodes(NewNodHijo.Index).Nodes.Add(NodHijoHijo3)
                                            End If
                                        End If
                                    Next

                                    Dim DtCop4 As DataTable = DtTv.Copy
                                    ' Takes the first row for this operation and order, which
                                    ' supplies the ordered, served and pending quantities.
                                    Dim obj2() As DataRow = DtCop4.Select("IDOperacion='" & DrOpe("IDOperacion") & "' AND IDPedido=" & DrPedido("IDPedido"))

                                    Dim nodHijo As New TreeNode
                                    nodHijo.Tag = "IDLineaPedido=" & obj2(0)("IDLineaPedido")
                                    nodHijo.ImageIndex = 1
                                    nodHijo.SelectedImageIndex = 1
                                    nodHijo.Text = QPedida & Format(obj2(0)("QPedida"), "#,0.0###") & Space(3) & _
                                                    QServida & Format(obj2(0)("QServidaPedido"), "#,0.0###") & Space(3) & _
                                                    QPendiente & Format(obj2(0)("QPendiente"), "#,0.0###")

                                    ' The order-line quantity node sits under the operation node,
                                    ' next to its order node.
                                    TvSeg.Nodes(NewNod.Index).Nodes.Add(nodHijo)
                                End If
                            End If
                        Next

                    End If

                    strPED = DrOpe("IDOperacion")

                End If
            Next
            ' Expands only the node currently at the top of the visible area. Deeper levels stay
            ' collapsed until the user expands them or picks Expandir.
            TvSeg.TopNode.Expand()
        End If
    End Sub
    Private Sub CTxtSeg_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CTxtSeg.Popup

        ' With no node selected, the top node is selected, so the menu always has a Tag to
        ' inspect.
        If TvSeg.GetNodeCount(True) > 0 Then
            If TvSeg.SelectedNode Is Nothing Then
                TvSeg.SelectedNode = TvSeg.TopNode
            End If
            If Not TvSeg.SelectedNode.Tag Is Nothing Then
                Dim Str As String = TvSeg.SelectedNode.Tag
                CTxtSeg.MenuItems.Clear()
                ' Every Tag must contain "=". The key before it decides the extra item: orders,
                ' delivery notes and invoices get an "open" entry plus a separator, while
                ' operations and quantity lines get only the three common items.
                Select Case Str.Substring(0, Str.IndexOf("="))
                    Case "IDPedido"
                        CTxtSeg.MenuItems.Add("Pedido", AddressOf CargarPedido)
                        CTxtSeg.MenuItems.Add("-")

                    Case "IDAlbaran"

                        CTxtSeg.MenuItems.Add("Albarán", AddressOf CargarAlbaran)
                        CTxtSeg.MenuItems.Add("-")
                    Case "IDFactura"
                        CTxtSeg.MenuItems.Add("Factura", AddressOf CargarFactura)
                        CTxtSeg.MenuItems.Add("-")
                End Select
                ' These three items are added for every node, after any type-specific entry.
                CTxtSeg.MenuItems.Add("Contraer", AddressOf CollapseAll)
                CTxtSeg.MenuItems.Add("Expandir", AddressOf ExpandAll)
                CTxtSeg.MenuItems.Add("Actualizar", AddressOf Actualizar)
            End If
        End If
    End Sub
    Private Sub CollapseAll(ByVal sender As Object, ByVal e As EventArgs)
        TvSeg.CollapseAll()
        ' Resets the selection to the top node, since the previously selected node may now be
        ' hidden.
        TvSeg.SelectedNode = TvSeg.TopNode
    End Sub
    Private Sub ExpandAll(ByVal sender As Object, ByVal e As EventArgs)
        TvSeg.ExpandAll()
    End Sub
    Private Sub Actualizar(ByVal sender As Object, ByVal e As EventArgs)
        ' Reloads from the data source instead of reusing DtTv, then expands the whole tree
        ' instead of only the top node.
        CargarDatos()
        TvSeg.ExpandAll()
    End Sub

    Private Sub CargarPedido(ByVal sender As Object, ByVal e As EventArgs)
        ' Any open MPEDC form is closed first, so reopening it shows the newly selected order and
        ' not the old filter.
        If Engine.UI.ExpertisApp.IsFormOpen("MPEDC") Then
            Engine.UI.ExpertisApp.CloseForm("MPEDC")
        End If
        Dim Fil As New Engine.Filter
        Dim Str As String = TvSeg.SelectedNode.Tag
        ' The ID is the text after "=" in the Tag, for example "IDPedido=57" gives "57".
        Fil.Add("IDPedido", Engine.FilterOperator.Equal, Str.Substring(Str.IndexOf("=") + 1))
        Engine.UI.ExpertisApp.OpenForm("MPEDC", Fil, Nothing, Nothing)
    End Sub
    Private Sub CargarFactura(ByVal sender As Object, ByVal e As EventArgs)
        ' Closes and reopens MFACC so the form is filtered on the selected invoice.
        If Engine.UI.ExpertisApp.IsFormOpen("MFACC") Then
            Engine.UI.ExpertisApp.CloseForm("MFACC")
        End If
        Dim Fil As New Engine.Filter
        Dim Str As String = TvSeg.SelectedNode.Tag
        Fil.Add("IDFactura", Engine.FilterOperator.Equal, Str.Substring(Str.IndexOf("=") + 1))
        Engine.UI.ExpertisApp.OpenForm("MFACC", Fil, Nothing, Nothing)
    End Sub
    Private Sub CargarAlbaran(ByVal sender As Object, ByVal e As EventArgs)
        ' Closes and reopens MALBC so the form is filtered on the selected delivery note.
        If Engine.UI.ExpertisApp.IsFormOpen("MALBC") Then
            Engine.UI.ExpertisApp.CloseForm("MALBC")
        End If
        Dim Fil As New Engine.Filter
        Dim Str As String = TvSeg.SelectedNode.Tag
        Fil.Add("IDAlbaran", Engine.FilterOperator.Equal, Str.Substring(Str.IndexOf("=") + 1))
        Engine.UI.ExpertisApp.OpenForm("MALBC", Fil, Nothing, Nothing)
    End Sub

    Private Sub Seguimiento_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The first load builds the tree for the record shown when the form opens.
        CargarDatos()
    End Sub

#Region " ROCgen - Eventos de referencia - EventsMapping "

    Private Sub Seguimiento_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles MyBase.Navigated
        ' When CurrentData is Nothing, CargarDatos clears the tree and exits. When it has rows,
        ' the tree is rebuilt. A table with zero rows is cleared here directly.
        If Me.CurrentData Is Nothing OrElse Me.CurrentData.Rows.Count > 0 Then
            CargarDatos()
        Else
            TvSeg.Nodes.Clear()
        End If
    End Sub

#End Region

End Class
