' Lets the user link entries from a general help catalogue to one program item and set their
' order, working on an in-memory table that is saved only on Accept. The caller must set
' IDProgramHelp, Caption and Imagen before the form loads, because Load reads them to build the
' root node of the right tree (ArbolHelpProgram) and to fetch its linked helps. The left tree
' (ArbolHelp) lists the whole catalogue, which can be narrowed by description. Dragging a
' catalogue entry onto the right tree adds a row to mdtProgramItemHelps, and every change to that
' table goes through the drop, delete and up/down handlers. Accept sends only the changed rows to
' xProgramItemHelp.ActualizarDatos.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Help

Public Class frmAsociarHelp

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Image index used for the root node when no icon name is given or the icon cannot be loaded.
    ''' </summary>
    Private Const ICON_NULL As Integer = 0
    ''' <summary>
    ''' Key of the program item. It is written to IDProgramItem in new rows, used in every row
    ''' lookup, and stored as the first field of each right-tree node tag.
    ''' </summary>
    Private mIDProgramHelp As Guid
    Public WriteOnly Property IDProgramHelp() As Guid
        Set(ByVal Value As Guid)
            mIDProgramHelp = Value
        End Set
    End Property
    ''' <summary>
    ''' Copied into the Type column of each row added by a drop.
    ''' </summary>
    Private mNodeType As Integer
    Public WriteOnly Property NodeType() As Integer
        Set(ByVal Value As Integer)
            mNodeType = Value
        End Set
    End Property

    ''' <summary>
    ''' Text of the root node of the right tree.
    ''' </summary>
    Private mCaption As String
    Public WriteOnly Property Caption() As String
        Set(ByVal Value As String)
            mCaption = Value
        End Set
    End Property

    ''' <summary>
    ''' Icon name passed to AsignarIcono for the root node.
    ''' </summary>
    Private mImagen As String
    Public WriteOnly Property Imagen() As String
        Set(ByVal Value As String)
            mImagen = Value
        End Set
    End Property


    ''' <summary>
    ''' The right tree is built before the left one. Only PintarHelpPrograms with its default
    ''' argument loads mdtProgramItemHelps, which DragEnter and DragDrop later rely on.
    ''' </summary>
    Private Sub frmAsociarHelp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadResize()
        PintarHelpPrograms()
        PintarNodoHelps()
    End Sub

    Private Sub LoadResize()
        ' The left tree takes half the form's width. This runs on load and on every resize so the
        ' split follows the form.
        ArbolHelp.Width = Me.Width / 2
    End Sub

    ''' <summary>
    ''' Rebuilds the right tree from scratch, hiding it while nodes are added. With ObtenerDatos
    ''' True it reloads the table from xProgramItemHelp. With False it redraws from the current
    ''' in-memory table, so unsaved adds and deletes survive the redraw.
    ''' </summary>
    Private Sub PintarHelpPrograms(Optional ByVal ObtenerDatos As Boolean = True)
        ArbolHelpProgram.Nodes.Clear()
        ArbolHelpProgram.Visible = False
        Dim oNode As System.Windows.Forms.TreeNode
        Dim oPadre As System.Windows.Forms.TreeNode
        oPadre = ArbolHelpProgram.Nodes.Add(mCaption)
        ' The root tag's IDHelp is Nothing, which becomes Guid.Empty, and its Order is -1. The
        ' right-click handler tells the root apart from linked helps by that empty IDHelp.
        oPadre.Tag = New TagProgramHelp(mIDProgramHelp, Nothing, -1)
        oPadre.Expand()
        AsignarIcono(oPadre, mImagen)

        If ObtenerDatos Then
            Dim oProgramItemHelps As New xProgramItemHelp
            mdtProgramItemHelps = oProgramItemHelps.GetProgramItemHelp(mIDProgramHelp)
        End If

        If Not mdtProgramItemHelps Is Nothing Then
            For Each oDR As DataRow In mdtProgramItemHelps.Rows
                ' Rows removed by DeleteRow stay in the table as Deleted until saved. They are
                ' skipped here so they do not reappear, and reading a deleted row's fields would
                ' throw.
                If oDR.RowState = DataRowState.Deleted Then Continue For
                oNode = oPadre.Nodes.Add(oDR("DescHelp") & String.Empty)
                oNode.Expand()
                ' The tag keeps the row's Orden so that drops and up/down moves can compute new
                ' orders from the tree without querying the table.
                oNode.Tag = New TagProgramHelp(mIDProgramHelp, oDR("IDHelp"), oDR("Orden"))

                oNode.ImageIndex = 0

                oNode.SelectedImageIndex = 1
            Next
        End If
        ArbolHelpProgram.ExpandAll()
        ArbolHelpProgram.Visible = True
    End Sub

    Private Sub PintarNodoHelps()
        ' Loads the full catalogue once and keeps it in mdtHelps, so cmbFiltro can search it
        ' without another call.
        mdtHelps = New xHelp().GetHelps("")

        If Not mdtHelps Is Nothing Then
            Dim oNode As System.Windows.Forms.TreeNode
            For Each oDR As DataRow In mdtHelps.Rows
                oNode = ArbolHelp.Nodes.Add(oDR("DescHelp") & String.Empty)
                oNode.Tag = New TagGeneralHelp(oDR("IDHelp"), oDR("DescHelp") & String.Empty, Nz(oDR("OrdenHelp"), 0))
                oNode.ImageIndex = 2
                oNode.SelectedImageIndex = 2
            Next
        End If
    End Sub

    ''' <summary>
    ''' Each call with a non-empty name appends the icon to ImageList1 and points the node at the
    ''' last index. For example, with three images already in the list, the new one gets index 3.
    ''' Any exception, including a failed icon lookup, falls back to ICON_NULL.
    ''' </summary>
    Private Sub AsignarIcono(ByVal oNode As System.Windows.Forms.TreeNode, ByVal Imagen As String)
        Try
            If Length(Imagen) > 0 Then
                ImageList1.Images.Add(Imagen, UI.ExpertisApp.GetIcon(Imagen, Nothing).ToBitmap)
                oNode.ImageIndex = ImageList1.Images.Count - 1
            Else
                oNode.ImageIndex = ICON_NULL
            End If
            oNode.SelectedImageIndex = oNode.ImageIndex
        Catch ex As System.Exception
            oNode.ImageIndex = ICON_NULL
            oNode.SelectedImageIndex = ICON_NULL
        End Try
    End Sub

    Private Sub frmAsociarHelp_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        LoadResize()
    End Sub

    ''' <summary>
    ''' A left click on a catalogue entry selects it and starts the drag. The drop handlers read the
    ''' help from ArbolHelp.SelectedNode rather than from the payload, so the selection set here is
    ''' what gets linked. The payload matters only for its type, which the right tree checks.
    ''' </summary>
    Private Sub ArbolHelp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ArbolHelp.MouseDown
        If e.Button = MouseButtons.Left Then
            Dim node As System.Windows.Forms.TreeNode
            node = CType(ArbolHelp.GetNodeAt(New System.Drawing.Point(e.X, e.Y)), TreeNode)
            If Not IsNothing(node) Then
                ArbolHelp.SelectedNode = node
                ArbolHelp.AllowDrop = True
                Dim oTagHelp As TagGeneralHelp
                oTagHelp = CType(node.Tag, TagGeneralHelp)
                ' ArbolHelpProgram.Nodes.Count counts only top-level nodes, so with the single
                ' root the payload order is 0.
                ArbolHelp.DoDragDrop(New TagProgramHelp(mIDProgramHelp, oTagHelp.IDHelp, ArbolHelpProgram.Nodes.Count - 1), DragDropEffects.All)
            End If
        End If
    End Sub

    Private Sub ArbolHelp_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ArbolHelp.DragOver
        e.Effect = DragDropEffects.Move
    End Sub

    ''' <summary>
    ''' While dragging over the right tree, the node under the cursor becomes SelectedNode. DragDrop
    ''' computes the new order from that node's children. e.X and e.Y are screen coordinates, hence
    ''' PointToClient.
    ''' </summary>
    Private Sub ArbolHelpProgram_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ArbolHelpProgram.DragOver
        If e.Data.GetDataPresent(GetType(TagProgramHelp)) Then
            Dim oNode As TreeNode
            Dim pos As System.Drawing.Point
            pos = ArbolHelpProgram.PointToClient(New System.Drawing.Point(e.X, e.Y))
            oNode = ArbolHelpProgram.GetNodeAt(pos)
            If Not oNode Is Nothing Then
                If Not CType(oNode.Tag, TagProgramHelp).IDProgramHelp.Equals(System.Guid.Empty) Then ArbolHelpProgram.SelectedNode = oNode
            End If
        End If
    End Sub

    ''' <summary>
    ''' Decides once, on entry, whether a drop is allowed. It is allowed when nothing is linked yet,
    ''' or when no current row has the dragged help's IDHelp. A DataView shows only current rows by
    ''' default, so a help deleted earlier in the session can be dropped again. A help already
    ''' linked gets None, and no drop happens.
    ''' </summary>
    Private Sub ArbolHelpProgram_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ArbolHelpProgram.DragEnter
        If e.Data.GetDataPresent(GetType(TagProgramHelp)) Then
            Dim bPermitido As Boolean = False
            If mdtProgramItemHelps Is Nothing OrElse mdtProgramItemHelps.Rows.Count = 0 Then
                bPermitido = True
            Else
                Dim oNode As System.Windows.Forms.TreeNode = ArbolHelp.SelectedNode
                Dim dvHelp As New DataView(mdtProgramItemHelps)
                dvHelp.RowFilter = New GuidFilterItem("IDHelp", CType(oNode.Tag, TagGeneralHelp).IDHelp).Compose(New AdoFilterComposer)
                If dvHelp.Count = 0 Then bPermitido = True
            End If
            If bPermitido Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the new row from the catalogue entry selected in the left tree. The row is in Added
    ''' state, so GetChanges will include it on Accept.
    ''' </summary>
    Private Sub ArbolHelpProgram_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ArbolHelpProgram.DragDrop
        If e.Data.GetDataPresent(GetType(TagProgramHelp)) Then
            Dim node As System.Windows.Forms.TreeNode
            node = CType(ArbolHelp.SelectedNode, TreeNode)
            Dim oDR As DataRow = mdtProgramItemHelps.NewRow
            oDR("IDProgramItem") = mIDProgramHelp
            Dim oTagHelp As TagGeneralHelp
            oTagHelp = CType(node.Tag, TagGeneralHelp)
            oDR("IDHelp") = oTagHelp.IDHelp
            oDR("DescHelp") = oTagHelp.DescHelp
            ' The new help gets the order after the highest one under the target. For example,
            ' children with Orden 0 to 2 give Orden 3.
            Dim iOrden As Integer = 0
            For Each oChild As TreeNode In ArbolHelpProgram.SelectedNode.Nodes
                iOrden = Math.Max(iOrden, CType(oChild.Tag, TagProgramHelp).Order + 1)
            Next
            oDR("Orden") = iOrden
            oDR("Type") = mNodeType
            mdtProgramItemHelps.Rows.Add(oDR)

            ' Redraws from memory, so the new row appears without reloading from the service.
            PintarHelpPrograms(False)
        End If
    End Sub

    ''' <summary>
    ''' Up and Down are enabled only when the selected node has a sibling in that direction. This
    ''' guarantees the precondition SetOrder needs.
    ''' </summary>
    Private Sub ArbolHelpProgram_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles ArbolHelpProgram.AfterSelect
        cmbDown.Enabled = HaveDown()
        cmbUp.Enabled = HaveUp()
    End Sub

    ''' <summary>
    ''' A right click selects the node but shows the menu only for linked helps. The root's tag has
    ''' an empty IDHelp, so it cannot be deleted.
    ''' </summary>
    Private Sub ArbolHelpProgram_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ArbolHelpProgram.MouseDown
        If e.Button = MouseButtons.Right Then
            Dim oNode As TreeNode = ArbolHelpProgram.GetNodeAt(e.X, e.Y)
            If Not IsNothing(oNode) Then
                ArbolHelpProgram.SelectedNode = oNode
                If Not CType(oNode.Tag, TagProgramHelp).IDHelp.Equals(System.Guid.Empty) Then
                    MenuProgramHelp.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The row is deleted before the node is removed, because DeleteRow reads the help IDs from the
    ''' selected node's tag.
    ''' </summary>
    Private Sub mnuDelete_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuDelete.Click
        DeleteRow()
        ArbolHelpProgram.SelectedNode.Remove()
    End Sub

    ''' <summary>
    ''' Finds the link by program item and help and deletes only the first match. Delete drops an
    ''' Added row outright and marks an unchanged row as Deleted, so a help added and removed before
    ''' saving sends nothing.
    ''' </summary>
    Private Sub DeleteRow()
        Dim oTag As TagProgramHelp = CType(ArbolHelpProgram.SelectedNode.Tag, TagProgramHelp)
        Dim Flt As New Filter
        Flt.Add(New GuidFilterItem("IDProgramItem", oTag.IDProgramHelp))
        Flt.Add(New GuidFilterItem("IDHelp", oTag.IDHelp))
        Dim filterString As String = Flt.Compose(New AdoFilterComposer)

        Dim rows() As DataRow = mdtProgramItemHelps.Select(filterString)
        If rows.Length > 0 Then
            rows(0).Delete()
        End If
    End Sub

    Private Sub cmbUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUp.Click
        SetOrder(OrderAction.Up)
    End Sub

    Private Sub cmbDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDown.Click
        SetOrder(OrderAction.Down)
    End Sub

    Private Enum OrderAction
        Up
        Down
    End Enum

    ''' <summary>
    ''' Tag of every right-tree node and the type of the drag payload. Order mirrors the row's Orden
    ''' column and is kept in step by UpdateOrder.
    ''' </summary>
    Private Class TagProgramHelp
        Public IDProgramHelp As Guid
        Public IDHelp As Guid
        Public Order As Integer
        Public Sub New(ByVal IDProgramHelp As Guid, ByVal IDHelp As Guid, ByVal Order As Integer)
            Me.IDProgramHelp = IDProgramHelp
            Me.IDHelp = IDHelp
            Me.Order = Order
        End Sub
    End Class


    ''' <summary>
    ''' Tag of every left-tree node. DescHelp is copied into new rows so the right tree can show
    ''' them before saving.
    ''' </summary>
    Private Class TagGeneralHelp
        Public IDHelp As Guid
        Public DescHelp As String
        Public Order As Integer
        Public Sub New(ByVal IDHelp As Guid, ByVal DescHelp As String, ByVal Order As Integer)
            Me.IDHelp = IDHelp
            Me.DescHelp = DescHelp
            Me.Order = Order
        End Sub
    End Class

    ''' <summary>
    ''' Walks forward through visible nodes until it finds one with the same parent as the selected
    ''' node, or runs out. All nodes are expanded, so the walk passes through any children. For the
    ''' last child, or for the root, whose later nodes are all its children, the walk ends at
    ''' Nothing and the result is False.
    ''' </summary>
    Private Function HaveDown() As Boolean
        Dim Encontrado As Boolean = False
        Dim objSearchNode As TreeNode = ArbolHelpProgram.SelectedNode.NextVisibleNode
        While Not Encontrado
            If objSearchNode Is Nothing OrElse objSearchNode.Parent Is ArbolHelpProgram.SelectedNode.Parent Then
                Encontrado = True
            Else
                objSearchNode = objSearchNode.NextVisibleNode
            End If
        End While

        If objSearchNode Is Nothing Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Mirror of HaveDown, walking backwards to find an earlier sibling.
    ''' </summary>
    Private Function HaveUp() As Boolean
        Dim Encontrado As Boolean = False
        Dim objSearchNode As TreeNode = ArbolHelpProgram.SelectedNode.PrevVisibleNode
        While Not Encontrado
            If objSearchNode Is Nothing OrElse objSearchNode.Parent Is ArbolHelpProgram.SelectedNode.Parent Then
                Encontrado = True
            Else
                objSearchNode = objSearchNode.PrevVisibleNode
            End If
        End While

        If objSearchNode Is Nothing Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Moves the selected node one place by moving its neighbouring sibling to the other side, then
    ''' swaps the two Order values. The loops assume such a sibling exists, which the button
    ''' enabling guarantees. Down inserts the next sibling at the selected node's index, before it.
    ''' Up inserts the previous sibling after it.
    ''' </summary>
    Private Sub SetOrder(ByVal intOrder As OrderAction)
        Dim Encontrado As Boolean
        Select Case intOrder
            Case OrderAction.Down
                Dim objSearchNode As TreeNode = ArbolHelpProgram.SelectedNode.NextVisibleNode
                While Not Encontrado
                    If objSearchNode.Parent Is ArbolHelpProgram.SelectedNode.Parent Then
                        Encontrado = True
                    Else
                        objSearchNode = objSearchNode.NextVisibleNode
                    End If
                End While
                If objSearchNode.Parent Is Nothing Then
                    ArbolHelpProgram.Nodes.Remove(objSearchNode)
                    ArbolHelpProgram.Nodes.Insert(ArbolHelpProgram.SelectedNode.Index, objSearchNode)
                Else
                    Dim objParent As System.Windows.Forms.TreeNode = objSearchNode.Parent
                    ArbolHelpProgram.Nodes.Remove(objSearchNode)
                    objParent.Nodes.Insert(ArbolHelpProgram.SelectedNode.Index, objSearchNode)
                End If
                ' Trace with the selected node at Orden 1 and the next sibling at 2. bIntOrden
                ' becomes 2, and the neighbour briefly gets 1. The selected node gets 2 and the
                ' neighbour ends with the selected node's old 1.
                Dim bIntOrden As Integer = CType(objSearchNode.Tag, TagProgramHelp).Order
                UpdateOrder(objSearchNode, CType(objSearchNode.Tag, TagProgramHelp).Order - 1)
                Dim aIntOrden As Integer = CType(ArbolHelpProgram.SelectedNode.Tag, TagProgramHelp).Order
                UpdateOrder(ArbolHelpProgram.SelectedNode, bIntOrden)
                UpdateOrder(objSearchNode, aIntOrden)
                ' After moving down, the selected node has an earlier sibling, so Up can be
                ' enabled without checking. Only Down needs a recheck.
                cmbDown.Enabled = HaveDown()
                cmbUp.Enabled = True
            Case OrderAction.Up
                Dim objSearchNode As TreeNode = ArbolHelpProgram.SelectedNode.PrevVisibleNode
                While Not Encontrado
                    If objSearchNode.Parent Is ArbolHelpProgram.SelectedNode.Parent Then
                        Encontrado = True
                    Else
                        objSearchNode = objSearchNode.PrevVisibleNode
                    End If
                End While
                If objSearchNode.Parent Is Nothing Then
                    ArbolHelpProgram.Nodes.Remove(objSearchNode)
                    ArbolHelpProgram.Nodes.Insert(ArbolHelpProgram.SelectedNode.Index + 1, objSearchNode)
                Else
                    Dim objParent As System.Windows.Forms.TreeNode = objSearchNode.Parent
                    ArbolHelpProgram.Nodes.Remove(objSearchNode)
                    objParent.Nodes.Insert(ArbolHelpProgram.SelectedNode.Index + 1, objSearchNode)
                End If
                Dim bIntOrden As Integer = CType(objSearchNode.Tag, TagProgramHelp).Order
                UpdateOrder(objSearchNode, CType(objSearchNode.Tag, TagProgramHelp).Order + 1)
                Dim aIntOrden As Integer = CType(ArbolHelpProgram.SelectedNode.Tag, TagProgramHelp).Order
                UpdateOrder(ArbolHelpProgram.SelectedNode, bIntOrden)
                UpdateOrder(objSearchNode, aIntOrden)
                cmbUp.Enabled = HaveUp()
                cmbDown.Enabled = True
        End Select
        ArbolHelpProgram.Focus()
    End Sub

    ''' <summary>
    ''' Updates the row first and then the tag, so the table and the tree agree on the order. Later
    ''' moves and drops read the tag.
    ''' </summary>
    Private Sub UpdateOrder(ByVal node As TreeNode, ByVal intNewOrder As Integer)
        UpdateOrder(CType(node.Tag, TagProgramHelp).IDHelp, intNewOrder)
        CType(node.Tag, TagProgramHelp).Order = intNewOrder
    End Sub

    ''' <summary>
    ''' Sets Orden on the first row matching this program item and help. If there is no match,
    ''' nothing changes. Editing an unchanged row marks it Modified, so Accept will send it.
    ''' </summary>
    Private Sub UpdateOrder(ByVal IDHelp As Guid, ByVal intOrder As Integer)
        Dim Flt As New Filter
        Flt.Add(New GuidFilterItem("IDProgramItem", mIDProgramHelp))
        Flt.Add(New GuidFilterItem("IDHelp", IDHelp))
        Dim filterString As String = Flt.Compose(New AdoFilterComposer)

        Dim rows() As DataRow = mdtProgramItemHelps.Select(filterString)
        If rows.Length > 0 Then
            Dim oDr As DataRow = rows(0)
            oDr("Orden") = intOrder
        End If
    End Sub


    ''' <summary>
    ''' Working copy of this program item's links, shared by every handler and saved only on Accept.
    ''' mdtHelps holds the catalogue loaded at start.
    ''' </summary>
    Private mdtProgramItemHelps As DataTable
    Private mdtHelps As DataTable

    ''' <summary>
    ''' Rebuilds the left tree with entries whose description contains the typed text, for example
    ''' any description containing the text typed in txtDescHelp. Empty text does nothing, so the
    ''' current list stays as it is.
    ''' </summary>
    Private Sub cmbFiltro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFiltro.Click
        If Length(txtDescHelp.Text) > 0 AndAlso Not mdtHelps Is Nothing Then
            ArbolHelp.Nodes.Clear()
            ArbolHelp.Visible = False

            Dim oNode As System.Windows.Forms.TreeNode
            Dim filterString As String = New LikeFilterItem("DescHelp", "%" + Me.txtDescHelp.Text + "%", True).Compose(New AdoFilterComposer)

            Dim rows() As DataRow = mdtHelps.Select(filterString)
            For Each oDR As DataRow In rows
                oNode = ArbolHelp.Nodes.Add(oDR("DescHelp") & String.Empty)
                oNode.Tag = New TagGeneralHelp(oDR("IDHelp"), oDR("DescHelp") & String.Empty, Nz(oDR("OrdenHelp"), 0))
                oNode.ImageIndex = 2
                oNode.SelectedImageIndex = 2
            Next
            ArbolHelp.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' GetChanges returns only the added, modified and deleted rows, or Nothing when there are
    ''' none, so the service is called only when something changed.
    ''' </summary>
    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        Dim oDtChanges As DataTable = mdtProgramItemHelps.GetChanges
        If Not oDtChanges Is Nothing AndAlso oDtChanges.Rows.Count > 0 Then
            Dim oProgram As New xProgramItemHelp
            oProgram.ActualizarDatos(oDtChanges)
        End If
    End Sub
End Class
