' Draws and drives the structure views of an evaluator maintenance form, and colours its
' evaluation, condition and action grids by row type. LoadEstructura adds a root node for the
' configurable article. PintarEstructuraConfig then takes the rows of mdtEstructura that match the
' article, the structure and the next level. PintarNodoComponenteConfig adds each of those rows as
' a tagged child node. Nodes that have their own structure get a placeholder child, and
' BeforeExpand replaces it with the next level when the user expands the node. Selecting a node
' filters the route and characteristic grids, and the context menu opens the article picked by
' ObtenerArticuloSeleccionado.
Option Compare Text
Option Strict Off
Option Explicit On 

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Configurador
Imports Cyrinex.Expertis.Engine.DatosGenericos
Imports System.Windows.Forms
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine.EventosDN
Imports Cyrinex.Expertis.Engine.Entidades

Partial Public Class MntoEvaluador
    Inherits SimpleMnto

#Region " Código generado por el Diseñador de Windows Forms "

#End Region

    ''' <summary>
    ''' Every record row first gets the base style, and then only its Color cell is restyled
    ''' according to Tipo. Any exception, such as a Tipo value that cannot be cast, is caught and
    ''' ignored, so the row keeps the styles it already has.
    ''' </summary>
    Private Sub GridEvaluacion_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridEvaluacion.FormattingRow

        Try

            With GridEvaluacion
                If e.Row.RowType = RowType.Record Then

                    e.Row.RowStyle = .FormatStyles("fmsBase")

                    ' A Tipo value outside these five cases leaves the Color cell with the base
                    ' row style.
                    Select Case CType(e.Row.Cells("Tipo").Value, enumTipoEvaluacion)
                        Case enumTipoEvaluacion.eCaracteristica
                            e.Row.Cells("Color").FormatStyle = .FormatStyles("fmsCaracteristica")
                        Case enumTipoEvaluacion.eCondicionEstructura
                            e.Row.Cells("Color").FormatStyle = .FormatStyles("fmsCondEstruct")
                        Case enumTipoEvaluacion.eCondicionRuta
                            e.Row.Cells("Color").FormatStyle = .FormatStyles("fmsCondRuta")
                        Case enumTipoEvaluacion.eAccionEstructura
                            e.Row.Cells("Color").FormatStyle = .FormatStyles("fmsAccionEstruct")
                        Case enumTipoEvaluacion.eAccionRuta
                            e.Row.Cells("Color").FormatStyle = .FormatStyles("fmsAccionRuta")
                    End Select
                End If
            End With
        Catch ex As System.Exception

        End Try


    End Sub

    ''' <summary>
    ''' One handler serves both grids; casting sender makes the styles come from the grid that
    ''' raised the event.
    ''' </summary>
    Private Sub Grids_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridAcciones.FormattingRow, GridCondiciones.FormattingRow
        AplicarFormatStyles(CType(sender, Engine.UI.Grid), e)
    End Sub

    ''' <summary>
    ''' The whole row is styled by its Tipo column, but only the two condition types have a style
    ''' here. Any other value, including the action types, leaves the row's style unchanged.
    ''' </summary>
    Private Sub AplicarFormatStyles(ByVal g As Engine.UI.Grid, ByRef e As Janus.Windows.GridEX.RowLoadEventArgs)
        With g
            If .RowCount > 0 Then
                If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
                    Select Case CInt(e.Row.DataRow("Tipo"))
                        Case enumTipoCondicionAccion.eCondicionEstructura
                            e.Row.RowStyle = .FormatStyles("StyleEstructura")
                        Case enumTipoCondicionAccion.eCondicionRuta
                            e.Row.RowStyle = .FormatStyles("StyleRuta")
                    End Select

                End If
            End If

        End With
    End Sub

    ''' <summary>
    ''' The root node only appears when both the configurable article and the structure are filled
    ''' in. Because the root gets no NodoEstructura tag, the first PintarEstructuraConfig call
    ''' filters by article and structure only, with no level.
    ''' </summary>
    Private Sub LoadEstructura(ByVal dtEstructura As DataTable)
        Dim strEstruct As String
        treeEstructura.Nodes.Clear()
        treeEstructura.ImageList = ImageList1
        If Length(advIDArticuloConfigurable.Text) > 0 AndAlso Length(AdvIDEstructura.Text) > 0 Then
            Dim treeNodo As TreeNode
            ' For article A1 with base price 12.5, the label reads "Artículo -> A1 --> PRECIO:
            ' 12.5".
            strEstruct = "Artículo -> " & advIDArticuloConfigurable.Text & " --> PRECIO: " & mdblPrecioBase
            treeNodo = treeEstructura.Nodes.Add(strEstruct)
            treeNodo.ImageIndex = 1
            treeNodo.SelectedImageIndex = 0
            PintarEstructuraConfig(advIDArticuloConfigurable.Text, treeEstructura, treeNodo, AdvIDEstructura.Text, mdtEstructura)
        End If
    End Sub

    Public Sub PintarNodoComponenteConfig(ByVal drEstructura As DataRow, ByVal TreeEstructura As TreeView, ByVal oNode As TreeNode)
        ' A missing row or an empty IDComponente adds nothing to the tree.
        If Not drEstructura Is Nothing AndAlso Length(drEstructura("IDComponente")) > 0 Then
            Dim strEstruct As String
            Dim Desc As String
            ' DescComponente is preferred over DescArticulo. If neither column exists, Desc stays
            ' Nothing and adds nothing to the label.
            If drEstructura.Table.Columns.Contains("DescComponente") Then
                Desc = drEstructura("DescComponente") & String.Empty
            ElseIf drEstructura.Table.Columns.Contains("DescArticulo") Then
                Desc = drEstructura("DescArticulo") & String.Empty
            End If

            ' A parent without a NodoEstructura tag, such as the root, puts the child at level 1.
            ' Otherwise the child's level is the parent's level plus 1, so a child under a level 2
            ' node gets level 3.
            Dim intNivel As Integer = 1
            If Not IsNothing(oNode) AndAlso TypeOf oNode.Tag Is NodoEstructura Then
                intNivel = Nz(CType(oNode.Tag, NodoEstructura).Nivel, 1) + 1
            End If
            ' With sample values the label looks like "C1 -> Tornillo 4 UD 0 --> PRECIO: 2.5",
            ' showing component, description, quantity, unit, waste and price.
            strEstruct = drEstructura("IDComponente") & " -> " & Desc & " "
            strEstruct = strEstruct & Nz(drEstructura("Cantidad"), 0)

            strEstruct = strEstruct & " " & drEstructura("IDUdInternaComponente") & String.Empty
            strEstruct = strEstruct & " " & Nz(drEstructura("Merma"), 0)
            ' A configurable component with a positive quantity shows a unit price: Precio 10 with
            ' Cantidad 4 gives 2.5. Any other row shows Precio as stored.
            If CBool(Nz(drEstructura("Configurable"), False)) AndAlso CBool(Nz(drEstructura("Cantidad"), 0) > 0) Then
                strEstruct = strEstruct & " --> PRECIO: " & (Nz(drEstructura("Precio"), 0) / drEstructura("Cantidad"))
            Else
                strEstruct = strEstruct & " --> PRECIO: " & Nz(drEstructura("Precio"), 0)
            End If

            ' oNode now points at the new child; since the parameter is ByVal, the caller's node
            ' reference is unchanged.
            oNode = oNode.Nodes.Add(strEstruct)
            ' The checks run in order, so Fabrica overrides Venta and Venta overrides Compra.
            ' Image 1 remains only when none of the three flags is set.
            oNode.ImageIndex = 1
            If drEstructura("Compra") Then
                oNode.ImageIndex = 2
            End If
            If drEstructura("Venta") Then
                oNode.ImageIndex = 3
            End If
            If drEstructura("Fabrica") Then
                oNode.ImageIndex = 4
            End If

            oNode.SelectedImageIndex = 0

            ' The tag is what the expand, select and open-article handlers read back. Its level
            ' also drives the Nivel filter when this node is expanded.
            oNode.Tag = New NodoEstructura(drEstructura, oNode.ImageIndex, intNivel)

            ' The dummy child makes the expand glyph show; the BeforeExpand handler clears it
            ' before loading the real children.
            If drEstructura("TieneEstructura") Then
                oNode.Nodes.Add("DePrueba")
            End If
        End If
    End Sub

    Public Sub PintarEstructuraConfig(ByVal strIDArticuloPadre As String, ByVal TreeEstructura As TreeView, Optional ByVal oNode As TreeNode = Nothing, Optional ByVal strIDEstructura As String = Nothing, Optional ByVal dtEstructura As DataTable = Nothing, Optional ByVal blnEstructuraFinal As Boolean = False)
        Dim fNodos As New Filter
        Dim drEstructura As DataRow
        Dim i As Integer
        Dim aDrEstructura() As DataRow

        ' Without a structure ID, or with an empty or missing table, the method adds nothing.
        If Length(strIDEstructura) > 0 Then
            fNodos.Add(New StringFilterItem("IDArticulo", strIDArticuloPadre))
            fNodos.Add(New StringFilterItem("IDEstructura", strIDEstructura))
            If Not IsNothing(oNode) AndAlso TypeOf oNode.Tag Is NodoEstructura Then
                ' Only rows one level below the parent are taken: a parent at level 1 selects rows
                ' with Nivel 2.
                fNodos.Add(New NumberFilterItem("Nivel", Nz(CType(oNode.Tag, NodoEstructura).Nivel, 1) + 1))
            End If

            If Not dtEstructura Is Nothing AndAlso dtEstructura.Rows.Count > 0 Then
                ' The filter is composed into an ADO expression for DataTable.Select, and nodes
                ' are added in the order of the rows it returns.
                aDrEstructura = dtEstructura.Select(fNodos.Compose(New AdoFilterComposer))
                For i = 0 To aDrEstructura.Length - 1
                    drEstructura = aDrEstructura(i)
                    PintarNodoComponenteConfig(drEstructura, TreeEstructura, oNode)
                Next i
            End If

        End If

    End Sub

    Private Sub treeEstructuras_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles treeEstructura.BeforeExpand
        Dim strIDArticuloPadre As String

        ' The root is skipped because LoadEstructura already loaded its children. Every other node
        ' is tagged, so the cast yields the article whose components are loaded.
        If Not e.Node.Parent Is Nothing Then
            strIDArticuloPadre = CType(e.Node.Tag, NodoEstructura).IDArticulo
            ' The children are reloaded on every expansion, which also removes the placeholder
            ' node.
            e.Node.Nodes.Clear()
            If Length(AdvIDEstructura.Value) > 0 Then
                PintarEstructuraConfig(strIDArticuloPadre, e.Node.TreeView, e.Node, CStr(AdvIDEstructura.Value), mdtEstructura)

            Else
                ExpertisApp.GenerateMessage("Debe indica la estructura.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If


    End Sub

    Private Sub treeEstructura_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeEstructura.AfterSelect
        Dim strIDArticulo As String
        Dim f As Filter
        Dim blnArticuloConfigurable As Boolean
        e.Node.EnsureVisible()
        If TypeOf e.Node.Tag Is NodoEstructura Then
            ' The root has no tag, so it falls back to the configurable article and counts as
            ' configurable.
            strIDArticulo = CType(e.Node.Tag, NodoEstructura).IDArticulo
            blnArticuloConfigurable = CType(e.Node.Tag, NodoEstructura).Configurable
        Else
            strIDArticulo = advIDArticuloConfigurable.Text
            blnArticuloConfigurable = True

        End If

        If Length(strIDArticulo) > 0 Then
            f = New Filter
            f.Add(New StringFilterItem("IDArticulo", strIDArticulo))

            If Not IsNothing(GridRutas.DataSource) Then
                ' The filter is reset and then set, so rows hidden by an earlier selection are
                ' replaced by the new article's routes.
                CType(GridRutas.DataSource, DataTable).DefaultView.RowFilter = vbNullString
                CType(GridRutas.DataSource, DataTable).DefaultView.RowFilter = f.Compose(New AdoFilterComposer)
            End If

            ' Characteristics are filtered only while an evaluator record is current, matching
            ' both that evaluator and the selected component.
            If Not IsNothing(CurrentRow) Then
                f.Clear()
                f.Add(New NumberFilterItem("IDEvaluador", CurrentRow("IDEvaluador")))
                f.Add(New StringFilterItem("IDComponente", strIDArticulo))
                If Not IsNothing(GridCaracteristicasEstructura.DataSource) Then
                    CType(GridCaracteristicasEstructura.DataSource, DataTable).DefaultView.RowFilter = vbNullString
                    CType(GridCaracteristicasEstructura.DataSource, DataTable).DefaultView.RowFilter = f.Compose(New AdoFilterComposer)
                End If
            End If
        End If


        ' The command to open the article configuration follows the selected node's Configurable
        ' flag.
        If Not blnArticuloConfigurable Then
            ctxmnuTreeEstructura.Commands("AbrirArticuloConfig").Visible = Janus.Windows.UI.InheritableBoolean.False
        Else
            ctxmnuTreeEstructura.Commands("AbrirArticuloConfig").Visible = Janus.Windows.UI.InheritableBoolean.True
        End If

    End Sub

    Private Sub treeEstructuraFinal_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles treeEstructuraFinal.BeforeExpand
        Dim strIDArticuloPadre As String

        ' This tree is filled by General.PintarEstructura from the structure ID text rather than
        ' from mdtEstructura.
        If Not e.Node.Parent Is Nothing Then
            strIDArticuloPadre = CType(e.Node.Tag, NodoEstructura).IDArticulo

            e.Node.Nodes.Clear()
            If Length(AdvIDEstructura.Text) > 0 Then
                General.PintarEstructura(strIDArticuloPadre, e.Node.TreeView, e.Node, AdvIDEstructura.Text)

            Else
                ExpertisApp.GenerateMessage("Debe indicar la estructura.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If


    End Sub

    Private Sub treeEstructuraFinal_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeEstructuraFinal.AfterSelect
        e.Node.EnsureVisible()

        ' In the final structure tree the configuration command is always hidden. The command to
        ' open the article shows only when the current evaluator's Estado is eFinalizado.
        ctxmnuTreeEstructura.Commands("AbrirArticuloConfig").Visible = Janus.Windows.UI.InheritableBoolean.False
        If IsNothing(CurrentRow) OrElse (Not IsNothing(CurrentRow) AndAlso CurrentRow("Estado") <> enumEstadoEvaluador.eFinalizado) Then
            ctxmnuTreeEstructura.Commands("AbrirArticulo").Visible = Janus.Windows.UI.InheritableBoolean.False
        Else
            ctxmnuTreeEstructura.Commands("AbrirArticulo").Visible = Janus.Windows.UI.InheritableBoolean.True
        End If


    End Sub

    Private Sub treeEstructura_EstructuraFinal_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles treeEstructura.MouseDown, treeEstructuraFinal.MouseDown
        Dim oNode As TreeNode

        ' A right click shows the menu only if the tree already has a selected node. This handler
        ' does not select the node under the cursor, so the menu acts on the previous selection.
        If e.Button = MouseButtons.Right Then
            oNode = CType(sender, TreeView).SelectedNode
            If Not IsNothing(oNode) Then

                ctxmnuTreeEstructura.Show()

            End If
        End If
    End Sub


    ''' <summary>
    ''' The tab key comparison ignores case because of Option Compare Text. The default article for
    ''' each tab is replaced by the article of the selected node when that node is tagged.
    ''' </summary>
    Private Function ObtenerArticuloSeleccionado() As String
        Dim strIDArticulo As String
        Dim strKeyTab As String = TabEvaluador.SelectedTab.Key
        Dim treeEstruc As TreeView


        If strKeyTab = "Estructura" Then
            treeEstruc = treeEstructura
            strIDArticulo = advIDArticuloConfigurable.Text
        ElseIf strKeyTab = "EstructuraFinal" Then
            treeEstruc = treeEstructuraFinal
            strIDArticulo = txtIDArticuloAConfigurar.Text
        End If

        Dim oNode As TreeNode = treeEstruc.SelectedNode
        If Not IsNothing(oNode) Then
            If TypeOf oNode.Tag Is NodoEstructura Then
                strIDArticulo = CType(oNode.Tag, NodoEstructura).IDArticulo
            End If

        End If


        ' Concatenating String.Empty turns a Nothing article into an empty string for the callers.
        Return strIDArticulo & String.Empty
    End Function

    Private Sub AbrirArticulo1_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles AbrirArticulo1.Click
        General.AbrirMntoArticulo(ObtenerArticuloSeleccionado())
    End Sub

    Private Sub AbrirArticuloConfig1_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles AbrirArticuloConfig1.Click
        General.AbrirMntoArticuloConfiguracion(ObtenerArticuloSeleccionado())
    End Sub


End Class
