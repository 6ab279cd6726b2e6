' Drives two tree views and their context menus on an article maintenance form: one for structures
' and one for routes with their operations. Each tree node carries its identifiers in its Tag, as
' a NodoEstructura or a NodoRuta, and every handler reads from that object rather than from the
' node text. A right-click first selects the node under the cursor, because the menu click
' handlers act on SelectedNode. Each command runs a business task through ExpertisApp.ExecuteTask
' and then repaints the whole tree from the article in txtIDArticulo. The route tree is built
' top-down: PintarArbolRutas calls PintarTipoRuta and PintarRuta, and both of these call
' PintarNodoOperaciones once per operation row, ordered by Secuencia. Option Compare Text makes
' string comparisons such as the tab-key checks case-insensitive.
Option Compare Text

#Region "Imports"

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.UI

#End Region
Partial Public Class MntoCopiaRutaEstructura
    Inherits SimpleMnto


#Region "Eventhadler Buscadores"

#Region "Estructuras"

    ''' <summary>
    ''' A right-click builds and shows MenuEstructuras for the node under the cursor, or for the
    ''' empty area. Any other button clears the structure selection and the structure grid, then
    ''' repaints the route tree for the main article.
    ''' </summary>
    Private Sub tvwEstructuras_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvwEstructuras.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim stvw As TreeNode

            ' GetNodeAt returns Nothing when the click lands outside every node, which sends
            ' control to the empty-area branch below.
            stvw = tvwEstructuras.GetNodeAt(e.X, e.Y)

            If Not (stvw Is Nothing) Then

                ' Selecting the node here matters because the mnu*_Click handlers read
                ' tvwEstructuras.SelectedNode, not the clicked position.
                If Not (stvw.IsSelected) Then
                    tvwEstructuras.SelectedNode = stvw
                End If

                GridEstructuras.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
                Dim igGestEstruc As InheritableBoolean = InheritableBoolean.False

                ' CType throws InvalidCastException if a node's Tag is not a NodoEstructura, so
                ' every node in this tree must carry one.
                Dim blCom As Boolean = CType(stvw.Tag, NodoEstructura).EsComponente
                Dim strIDArticulo As String = CType(stvw.Tag, NodoEstructura).IDArticulo
                Dim strIDEstructura As String = CType(stvw.Tag, NodoEstructura).IDEstructura
                Dim strIDTipoEstructura As String = CType(stvw.Tag, NodoEstructura).IDTipoEstructura
                Dim TipoNodo As IconIndex = CType(stvw.Tag, NodoEstructura).TipoNodo
                Dim blPrinc As Boolean = CType(stvw.Tag, NodoEstructura).Principal


                ' On a structure-type node the whole structure command group is hidden, because
                ' the lines below copy this visibility to the group.
                If TipoNodo <> IconIndex.ArticuloTipoEstructura Then
                    mnuAbrirComponente.Visible = InheritableBoolean.True
                Else
                    mnuAbrirComponente.Visible = InheritableBoolean.False
                End If

                mnuSeparadorEstructura.Visible = mnuAbrirComponente.Visible
                mnuAddEstructura.Visible = mnuAbrirComponente.Visible
                mnuEstructuraPrincipal.Visible = mnuAbrirComponente.Visible
                mnuBorrarEstructura.Visible = mnuAbrirComponente.Visible

                ' igGestEstruc becomes True only for node types other than ArticuloEstructura and
                ' ArticuloTipoEstructura. It controls opening the article and the two send-to-tab
                ' commands.
                If TipoNodo <> IconIndex.ArticuloEstructura And TipoNodo <> IconIndex.ArticuloTipoEstructura Then
                    igGestEstruc = InheritableBoolean.True
                End If
                mnuAbrirComponente.Enabled = igGestEstruc

                ' The send command is enabled only while the matching tab is the active one, so
                ' the target tab's fields are on screen when it fills them.
                If Me.Tab1.SelectedTab.Key = "CopiaEstructuras" And igGestEstruc Then
                    mnuEnviarCopiarEstructuras.Enabled = InheritableBoolean.True
                Else
                    mnuEnviarCopiarEstructuras.Enabled = InheritableBoolean.False
                End If

                If Me.Tab1.SelectedTab.Key = "Implosion" And igGestEstruc Then
                    mnuEnviarImplosion.Enabled = InheritableBoolean.True
                Else
                    mnuEnviarImplosion.Enabled = InheritableBoolean.False
                End If

                ' Adding a structure is never offered on a clicked node; only the empty-area
                ' branch enables it.
                mnuAddEstructura.Enabled = InheritableBoolean.False

                ' A structure node can be made principal only when it is not principal already.
                If TipoNodo = IconIndex.ArticuloEstructura And Not blPrinc Then
                    mnuEstructuraPrincipal.Enabled = InheritableBoolean.True
                Else
                    mnuEstructuraPrincipal.Enabled = InheritableBoolean.False
                End If

                If blCom Then
                    MenuEstructuras.Commands("mnuBorrarEstructura").Text = ExpertisApp.Traslate("Eliminar Componente")
                Else
                    MenuEstructuras.Commands("mnuBorrarEstructura").Text = ExpertisApp.Traslate("Eliminar Estructura")
                End If

                ' igGestEstruc is reused here and only ever turns True. Delete is therefore
                ' disabled just for non-component ArticuloTipoEstructura nodes, and those have the
                ' menu hidden anyway.
                If TipoNodo = IconIndex.ArticuloEstructura Or blCom Then
                    igGestEstruc = InheritableBoolean.True
                End If
                mnuBorrarEstructura.Enabled = igGestEstruc


            Else
                ' With no node under the cursor, the menu offers only Add and the grid is unbound,
                ' so no row edits can target a stale node.
                tvwEstructuras.SelectedNode = Nothing
                GridEstructuras.DataSource = Nothing
                GridEstructuras.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
                mnuAbrirComponente.Enabled = InheritableBoolean.False
                mnuSeparadorEstructura.Enabled = InheritableBoolean.False
                mnuAddEstructura.Enabled = InheritableBoolean.True
                mnuEstructuraPrincipal.Enabled = InheritableBoolean.False
                mnuBorrarEstructura.Enabled = InheritableBoolean.False
                mnuEnviarCopiarEstructuras.Enabled = InheritableBoolean.False
                mnuEnviarImplosion.Enabled = InheritableBoolean.False


            End If

            ' The menu is shown in both branches; entries that are hidden or disabled stay in it.
            MenuEstructuras.Show()

        Else
            tvwEstructuras.SelectedNode = Nothing
            GridEstructuras.DataSource = Nothing
            GridEstructuras.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
            RutasArticuloPrincipal()

        End If

    End Sub


    ''' <summary>
    ''' Opens the MARTICULO form filtered to the selected node's article. A node with an empty
    ''' IDArticulo does nothing.
    ''' </summary>
    Private Sub mnuAbrirComponente_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuAbrirComponente1.Click

        Dim nodo As TreeNode

        nodo = tvwEstructuras.SelectedNode

        If Not (nodo Is Nothing) Then

            Dim strIDArticuloCom As String = CType(nodo.Tag, NodoEstructura).IDArticulo

            If Length(strIDArticuloCom) > 0 Then
                ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", strIDArticuloCom), Nothing, Nothing)
            End If

        End If
    End Sub

    ''' <summary>
    ''' The dialog receives the current article ID; the tree is repainted only when the dialog
    ''' returns OK, so a cancel leaves the tree untouched.
    ''' </summary>
    Private Sub mnuAddEstructura_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuAddEstructura.Click
        Dim AddEstructura As New frmAddEstructura()
        Dim result As DialogResult = AddEstructura.AbrirAddEstructura(txtIDArticulo.Text)

        If result = System.Windows.Forms.DialogResult.OK Then


            EstructurasArticuloPrincipal()

        End If
    End Sub


    ''' <summary>
    ''' The principal structure is set for the article in txtIDArticulo, not for the node's own
    ''' article, and takes only the node's IDEstructura from the Tag.
    ''' </summary>
    Private Sub mnuEstructuraPrincipal_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuEstructuraPrincipal.Click
        Dim nodo As TreeNode
        Dim datElim As Estructura.DatosElimComp

        nodo = tvwEstructuras.SelectedNode

        If Not (nodo Is Nothing) Then

            Dim strIDEstructura As String = CType(nodo.Tag, NodoEstructura).IDEstructura

            datElim = New Estructura.DatosElimComp

            datElim.IDArticulo = txtIDArticulo.Text
            datElim.IDEstructura = strIDEstructura
            ExpertisApp.ExecuteTask(Of Estructura.DatosElimComp)(AddressOf ArticuloEstructura.EstablecerEstructuraPpal, datElim)

            EstructurasArticuloPrincipal()


        End If
    End Sub

    ''' <summary>
    ''' Deletion works on the node's parent: a component is removed from the parent structure, while
    ''' a structure node removes the parent's structure. Each path asks for Yes first.
    ''' </summary>
    Private Sub mnuBorrarEstructura_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuBorrarEstructura.Click

        Dim nodo As TreeNode

        nodo = tvwEstructuras.SelectedNode

        If Not (nodo Is Nothing) Then

            Dim strIDArticuloPadre As String = CType(nodo.Tag, NodoEstructura).IDArticuloPadre
            Dim strIDEstructuraPadre As String = CType(nodo.Tag, NodoEstructura).IDEstructuraPadre
            Dim strIDArticuloCom As String = CType(nodo.Tag, NodoEstructura).IDArticulo
            Dim blCom As Boolean = CType(nodo.Tag, NodoEstructura).EsComponente

            ' Length(strIDEstructuraPadre) is used as a Boolean, so any non-zero length counts as
            ' True; for example, a length of 3 passes.
            If Length(strIDArticuloPadre) > 0 AndAlso Length(strIDEstructuraPadre) Then
                Dim datElim As New Estructura.DatosElimComp
                Dim elim As Boolean

                datElim.IDArticulo = strIDArticuloPadre
                datElim.IDEstructura = strIDEstructuraPadre

                If blCom Then
                    Dim msgRes As DialogResult = ExpertisApp.GenerateMessage("Se borrará el Componente seleccionado. ¿Desea continuar.?", _
                                                                               MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    elim = (msgRes = Windows.Forms.DialogResult.Yes)
                    If elim Then
                        datElim.IDComponente = strIDArticuloCom
                        ExpertisApp.ExecuteTask(Of Estructura.DatosElimComp)(AddressOf Estructura.EliminarComponente, datElim)
                    End If
                Else
                    Dim msgRes As DialogResult = ExpertisApp.GenerateMessage("Se borrará la Estructura seleccionada. ¿Desea continuar.?", _
                                                                             MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    elim = (msgRes = Windows.Forms.DialogResult.Yes)
                    If elim Then
                        ExpertisApp.ExecuteTask(Of Estructura.DatosElimComp)(AddressOf ArticuloEstructura.EliminarEstructura, datElim)
                    End If
                End If

            End If
            ' The grid is cleared and the tree repainted even after a No answer or when the parent
            ' IDs are empty, so the view is rebuilt on every call.
            GridEstructuras.DataSource = Nothing
            EstructurasArticuloPrincipal()

        End If
    End Sub


    ''' <summary>
    ''' Copies the node's article into the copy tab's origin field. If that article is not empty, it
    ''' paints the article's tree into tvwCopiarEstructura, restricted to the node's structure type.
    ''' </summary>
    Private Sub mnuEnviarCopiarEstructuras_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuEnviarCopiarEstructuras.Click
        Dim nodo As TreeNode

        nodo = tvwEstructuras.SelectedNode

        If Not (nodo Is Nothing) Then
            Me.AdvArticuloOrigenEstructura.Text = CType(nodo.Tag, NodoEstructura).IDArticulo
            Dim strTipoEstructura As String = CType(nodo.Tag, NodoEstructura).IDTipoEstructura

            If Length(Me.AdvArticuloOrigenEstructura.Text) > 0 Then
                PintarArbolEstructuras(Me.AdvArticuloOrigenEstructura.Text, Me.tvwCopiarEstructura, Nothing, strTipoEstructura, Nothing, False)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Only fills the implosion tab's origin article; nothing is queried or repainted here.
    ''' </summary>
    Private Sub mnuEnviarImplosion_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuEnviarImplosion.Click
        Dim nodo As TreeNode

        nodo = tvwEstructuras.SelectedNode

        If Not (nodo Is Nothing) Then
            Me.AdvArticuloOrigenImplosion.Text = CType(nodo.Tag, NodoEstructura).IDArticulo

        End If
    End Sub
#End Region

#End Region

#Region "Rutas"

    ''' <summary>
    ''' Concatenating String.Empty turns a DBNull from CurrentRow into "". An empty route type then
    ''' makes PintarArbolRutas skip the type node.
    ''' </summary>
    Private Sub RutasArticuloPrincipal()

        PintarArbolRutas(txtIDArticulo.Text, tvwRutas, Nothing, CurrentRow.Item("IDTipoRuta") & String.Empty, CurrentRow.Item("DescTipoRuta") & String.Empty)
    End Sub
    ''' <summary>
    ''' With no parent node, the tree is cleared and every route of the article is listed. With a
    ''' parent node, the filter keeps only routes flagged Principal. The type node is painted before
    ''' the article's routes, so it appears first.
    ''' </summary>
    Private Sub PintarArbolRutas(ByVal strIDArticuloPadre As String, ByRef TreeRuta As TreeView, _
                                Optional ByVal oNode As TreeNode = Nothing, Optional ByVal strIDTipoRuta As String = Nothing, Optional ByVal strDescTipoRuta As String = Nothing)

        Dim ofilterRuta As New Filter

        If oNode Is Nothing Then
            TreeRuta.Nodes.Clear()
        Else
            ofilterRuta.Add(New BooleanFilterItem("Principal", True))
        End If

        If Length(strIDArticuloPadre) > 0 Then
            If Length(strIDTipoRuta) > 0 Then
                PintarTipoRuta(TreeRuta, oNode, strIDTipoRuta, strDescTipoRuta)
            End If
            PintarRuta(strIDArticuloPadre, TreeRuta, ofilterRuta, oNode)
        End If

    End Sub

    ''' <summary>
    ''' The oNode argument is replaced by a new root node, so the route-type node is added at the
    ''' top level whatever node was passed in. Its operations are then hung beneath it.
    ''' </summary>
    Private Sub PintarTipoRuta(ByVal TreeRuta As TreeView, _
                                Optional ByVal oNode As TreeNode = Nothing, Optional ByVal strIDTipoRuta As String = Nothing, Optional ByVal strDescTipoRuta As String = Nothing)
        Dim strText As String = strIDTipoRuta & " -> " & strDescTipoRuta
        oNode = TreeRuta.Nodes.Add(strText)
        ' A NodoRuta built with no row and only IDTipoRuta lets tvwRutas_AfterSelect tell this
        ' node apart from article routes.
        oNode.Tag = New NodoRuta(Nothing, strIDTipoRuta)
        oNode.ImageIndex = 7
        oNode.SelectedImageIndex = 0
        oNode.Expand()

        ' obtiene los datos de las Operaciones de las Rutas.
        Dim ofilterTipoRuta As New Filter
        ofilterTipoRuta.Add(New StringFilterItem("IDTipoRuta", strIDTipoRuta))
        Dim AppOTipoRuta As New Ruta()

        ' The operations of the route type come back ordered by Secuencia, so child nodes appear
        ' in sequence order.
        Dim dtOperacionesTipoRuta As DataTable = AppOTipoRuta.Filter(ofilterTipoRuta, "Secuencia", Nothing)


        If Not dtOperacionesTipoRuta Is Nothing AndAlso dtOperacionesTipoRuta.Rows.Count > 0 Then

            For Each row As DataRow In dtOperacionesTipoRuta.Rows

                PintarNodoOperaciones(row, TreeRuta, oNode, strIDTipoRuta)
            Next
        End If

    End Sub
    ''' <summary>
    ''' The filter f belongs to the caller and is changed here: IDArticulo is added for the route
    ''' query, then f is cleared and refilled for each route's operation query. This reuse works
    ''' because the route rows are already loaded into dtRuta.
    ''' </summary>
    Private Sub PintarRuta(ByVal strIDArticuloPadre As String, ByVal TreeRuta As TreeView, ByVal f As Filter, _
                                Optional ByVal oNode As TreeNode = Nothing)
        Dim DtEngine As New DataEngine
        f.Add(New StringFilterItem("IDArticulo", strIDArticuloPadre))
        Dim AppARuta As New ArticuloRuta()
        Dim dtRuta As DataTable = AppARuta.Filter(f, Nothing, Nothing)

        If Not dtRuta Is Nothing AndAlso dtRuta.Rows.Count > 0 Then
            Dim appRuta As New Ruta()

            For Each rowRuta As DataRow In dtRuta.Rows
                ' Rows with an empty IDRuta produce no node and no operation lookup.
                If Length(rowRuta("IDRuta")) > 0 Then
                    Dim strText As String = rowRuta("IDRuta") & " -> " & rowRuta("DescRuta") & String.Empty
                    ' Each route is added at the top level of the tree, and oNode is reassigned so
                    ' the operations that follow attach to this route.
                    oNode = TreeRuta.Nodes.Add(strText)
                    oNode.Tag = New NodoRuta(rowRuta, Nothing)
                    oNode.ImageIndex = 6
                    oNode.SelectedImageIndex = 0
                    ' The principal route is drawn in blue to set it apart from the other routes.
                    If CType(rowRuta("Principal"), Boolean) Then
                        oNode.ForeColor = Color.Blue
                    End If

                    oNode.Expand()

                    ' obtiene los datos de las Operaciones de las Rutas.
                    f.Clear()
                    f.Add(New StringFilterItem("IDArticulo", strIDArticuloPadre))
                    f.Add(New StringFilterItem("IDRuta", rowRuta("IDRuta")))
                    ' Operations are looked up per article and route, ordered by Secuencia. For
                    ' example, rows with Secuencia 10 and 20 become children in that order.
                    Dim dtOperacionesRuta As DataTable = appRuta.Filter(f, "Secuencia", Nothing)

                    If Not dtOperacionesRuta Is Nothing AndAlso dtOperacionesRuta.Rows.Count > 0 Then

                        For Each row As DataRow In dtOperacionesRuta.Rows

                            PintarNodoOperaciones(row, TreeRuta, oNode, Nothing)
                        Next
                    End If
                End If
            Next

        End If


    End Sub
    ''' <summary>
    ''' Adds one operation node, under oNode or at the root when oNode is Nothing. The text is
    ''' Secuencia, IDOperacion and DescOperacion; for example, 10, "CORTE" and "Corte" give "10
    ''' CORTE -&gt; Corte". The node keeps strIDTipoRuta so selection can tell type operations from
    ''' article operations.
    ''' </summary>
    Private Sub PintarNodoOperaciones(ByVal drRuta As DataRow, ByVal TreeRuta As TreeView, _
                                ByVal oNode As TreeNode, Optional ByVal strIDTipoRuta As String = Nothing)
        Dim strText As String

        If Not drRuta Is Nothing Then
            strText = drRuta("Secuencia") & " " & drRuta("IDOperacion") & " -> " & drRuta("DescOperacion")

            If oNode Is Nothing Then
                oNode = TreeRuta.Nodes.Add(strText)
            Else
                oNode = oNode.Nodes.Add(strText)
            End If
            oNode.Tag = New NodoRuta(drRuta, strIDTipoRuta)
            oNode.ImageIndex = 8
            oNode.SelectedImageIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Requeries GridRutas from the selected node's NodoRuta. Nodes whose Tag has any other type
    ''' are ignored.
    ''' </summary>
    Private Sub tvwRutas_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvwRutas.AfterSelect
        e.Node.EnsureVisible()
        If TypeOf e.Node.Tag Is NodoRuta Then

            Dim strIDArticulo As String = CType(e.Node.Tag, NodoRuta).IDArticulo
            Dim strIDRuta As String = CType(e.Node.Tag, NodoRuta).IDRuta
            Dim strIDTipoRuta As String = CType(e.Node.Tag, NodoRuta).IDTipoRuta
            Dim strIDOperacion As String = CType(e.Node.Tag, NodoRuta).IDOperacion

            Dim ofilter As New Filter

            ' A route-type node uses the general view filtered by type; any other node uses the
            ' article route view, filtered by article and route.
            If Length(strIDTipoRuta) > 0 Then
                ofilter.Add(New StringFilterItem("IDTipoRuta", strIDTipoRuta))
                GridRutas.ViewName = "vFrmArticuloRutaGeneral"
            Else
                ofilter.Add(New StringFilterItem("IDArticulo", strIDArticulo))
                ofilter.Add(New StringFilterItem("IDRuta", strIDRuta))
                GridRutas.ViewName = "vFrmArticuloRuta"
            End If

            ' On an operation node the grid is narrowed to that operation and adding rows is
            ' blocked. AllowEdit and AllowDelete keep whatever the previous selection set.
            If Length(strIDOperacion) > 0 Then
                ofilter.Add(New StringFilterItem("IDOperacion", strIDOperacion))
                GridRutas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
            Else
                ' A route-type node without an operation is read-only, while an article route node
                ' allows add, edit and delete.
                If Length(strIDTipoRuta) > 0 Then
                    GridRutas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
                    GridRutas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
                    GridRutas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
                Else
                    GridRutas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
                    GridRutas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
                    GridRutas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
                End If
            End If

            ' The defaults are set after ReQuery, so rows added in the grid take the selected
            ' article, route and type.
            GridRutas.ReQuery(ofilter)
            GridRutas.Columns("IDArticulo").DefaultValue = strIDArticulo
            If Length(strIDRuta) > 0 Then
                GridRutas.Columns("IDRuta").DefaultValue = strIDRuta
            End If

            If Length(strIDTipoRuta) > 0 Then
                GridRutas.Columns("IDTipoRuta").DefaultValue = strIDTipoRuta
            End If



        End If
    End Sub

    ''' <summary>
    ''' A right-click shows MenuRutas for the node under the cursor, or for the empty area; any
    ''' other button clears the selection and unbinds GridRutas.
    ''' </summary>
    Private Sub tvwRutas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvwRutas.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim stvw As TreeNode

            stvw = tvwRutas.GetNodeAt(e.X, e.Y)

            If Not (stvw Is Nothing) Then


                If Not (stvw.IsSelected) Then
                    tvwRutas.SelectedNode = stvw
                End If

                GridRutas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
                Dim igMntoRutas As InheritableBoolean = InheritableBoolean.False
                Dim blRut As InheritableBoolean = InheritableBoolean.False


                ' CType requires every node in this tree to carry a NodoRuta in its Tag.
                Dim strIDArticulo As String = CType(stvw.Tag, NodoRuta).IDArticulo
                Dim strIDRuta As String = CType(stvw.Tag, NodoRuta).IDRuta
                Dim strIDTipoRuta As String = CType(stvw.Tag, NodoRuta).IDTipoRuta
                Dim strIDOperacion As String = CType(stvw.Tag, NodoRuta).IDOperacion
                Dim blPrinc As Boolean = CType(stvw.Tag, NodoRuta).Principal


                ' Route commands are visible only on nodes without an operation, meaning
                ' route-type and route nodes. On operation nodes the menu opens with these entries
                ' hidden.
                If Length(strIDOperacion) = 0 Then
                    igMntoRutas = InheritableBoolean.True
                End If
                mnuAddRuta.Visible = igMntoRutas
                mnuRutaPrincipal.Visible = igMntoRutas
                mnuBorrarRuta.Visible = igMntoRutas

                If igMntoRutas = InheritableBoolean.True Then

                    mnuAddRuta.Enabled = InheritableBoolean.False

                    ' Only an article route that is not yet principal can be made principal; a
                    ' route-type node never can.
                    If Length(strIDTipoRuta) = 0 And Not blPrinc Then
                        mnuRutaPrincipal.Enabled = InheritableBoolean.True
                    Else
                        mnuRutaPrincipal.Enabled = InheritableBoolean.False
                    End If

                    mnuBorrarRuta.Enabled = InheritableBoolean.True
                End If



            Else
                ' On the empty area only Add is enabled, and the grid is unbound so nothing edits
                ' a stale route.
                tvwRutas.SelectedNode = Nothing
                GridRutas.DataSource = Nothing
                GridRutas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
                mnuAddRuta.Enabled = InheritableBoolean.True
                mnuRutaPrincipal.Enabled = InheritableBoolean.False
                mnuBorrarRuta.Enabled = InheritableBoolean.False

            End If




            MenuRutas.Show()
        Else
            tvwRutas.SelectedNode = Nothing
            GridRutas.DataSource = Nothing
            GridRutas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        End If
    End Sub

    ''' <summary>
    ''' Opens the add-route dialog for the current article and repaints the route tree only when it
    ''' returns OK.
    ''' </summary>
    Private Sub mnuAddRuta_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuAddRuta.Click

        Dim AddRuta As New frmAddRuta()
        Dim result As DialogResult = AddRuta.AbrirAddRuta(txtIDArticulo.Text)


        If result = System.Windows.Forms.DialogResult.OK Then
            RutasArticuloPrincipal()

        End If
    End Sub

    ''' <summary>
    ''' Marks the selected node's route as principal for the article in txtIDArticulo, then repaints
    ''' so the blue highlight moves to that route.
    ''' </summary>
    Private Sub mnuRutaPrincipal_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuRutaPrincipal.Click
        Dim nodo As TreeNode
        Dim datElim As ArticuloRuta.DatosEstRutaPrin

        nodo = tvwRutas.SelectedNode

        If Not (nodo Is Nothing) Then
            Dim strIDRuta As String = CType(nodo.Tag, NodoRuta).IDRuta

            datElim = New ArticuloRuta.DatosEstRutaPrin
            datElim.IDArticulo = txtIDArticulo.Text
            datElim.IDRuta = strIDRuta
            ExpertisApp.ExecuteTask(Of ArticuloRuta.DatosEstRutaPrin)(AddressOf ArticuloRuta.EstablecerRutaPrincipal, datElim)
            RutasArticuloPrincipal()


        End If
    End Sub

    ''' <summary>
    ''' Deletes the node's route for the node's own article, only after a Yes answer. The grid is
    ''' cleared and the tree repainted only on that path.
    ''' </summary>
    Private Sub mnuBorrarRuta_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuBorrarRuta.Click
        Dim nodo As TreeNode

        nodo = tvwRutas.SelectedNode

        If Not (nodo Is Nothing) Then

            Dim strIDArticulo As String = CType(nodo.Tag, NodoRuta).IDArticulo
            Dim strIDRuta As String = CType(nodo.Tag, NodoRuta).IDRuta


            Dim msgRes As DialogResult = ExpertisApp.GenerateMessage("Se borrará la Ruta seleccionada. ¿Desea continuar?", _
                                                                     MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If msgRes = Windows.Forms.DialogResult.Yes Then
                Dim datElim As New ArticuloRuta.DatosEstRutaPrin
                datElim.IDArticulo = strIDArticulo
                datElim.IDRuta = strIDRuta
                ExpertisApp.ExecuteTask(Of ArticuloRuta.DatosEstRutaPrin)(AddressOf ArticuloRuta.EliminarRuta, datElim)
                GridRutas.DataSource = Nothing
                RutasArticuloPrincipal()
            End If

        End If
    End Sub

#End Region

End Class
