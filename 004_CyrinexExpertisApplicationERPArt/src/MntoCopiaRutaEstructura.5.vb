' Drives the interactive side of a form that copies routes and structures from other articles onto
' the article in txtIDArticulo / CurrentRow. Search boxes fill source trees for structures,
' implosion and routes, and clearing a box's text empties its tree. A left press on a source tree
' node starts a drag whose data is the node's Tag. The structure target tree accepts
' NodoEstructura data and, depending on where it lands, copies a whole structure or a single
' component through ExpertisApp.ExecuteTask, then reloads the main article's structures. The route
' operations grid opens detail dialogs or a specification document, chosen by the clicked column.
Option Compare Text
Option Explicit On 
Option Strict Off

Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DB
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Enumeraciones
Imports Cyrinex.Expertis.Business.BusinessEnum

Partial Public Class MntoCopiaRutaEstructura
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    ''' <summary>
    ''' For the Secuencia lookup, the filter first admits no rows. It is widened only when the
    ''' current record has an article and that article's structure chosen in GridEstructuras has a
    ''' route. For example, article A1 with structure E1 whose route is R1 ends with the filter
    ''' IDArticulo=A1 and IDRuta=R1.
    ''' </summary>
    Private Sub GridEstructuras_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridEstructuras.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "Secuencia"
                ' This is the default, so every failed check below leaves the lookup empty rather
                ' than unfiltered.
                e.Filter.Add(New NoRowsFilterItem)
                If Length(CurrentRow("IDArticulo")) > 0 Then
                    Dim objArticuloEstructura As New Cyrinex.Expertis.Business.Negocio.ArticuloEstructura
                    Dim objFilterArticulo As New Filter
                    objFilterArticulo.Add(New StringFilterItem("IDArticulo", CurrentRow("IDArticulo")))
                    objFilterArticulo.Add(New StringFilterItem("IDEstructura", GridEstructuras.Value("IDEstructura")))
                    ' Only the first matching row is consulted for the route.
                    Dim dtArticuloEstructura As DataTable = objArticuloEstructura.Filter(objFilterArticulo)
                    If Not dtArticuloEstructura Is Nothing AndAlso dtArticuloEstructura.Rows.Count > 0 Then
                        If Length(dtArticuloEstructura.Rows(0).Item("IDRuta")) > 0 Then
                            ' Clear removes the NoRowsFilterItem; without it, the no-rows item
                            ' would still block the real criteria added next.
                            e.Filter.Clear()
                            e.Filter.Add(New StringFilterItem("IDArticulo", CurrentRow("IDArticulo")))
                            e.Filter.Add(New StringFilterItem("IDRuta", dtArticuloEstructura.Rows(0).Item("IDRuta")))
                        End If
                    End If
                End If
        End Select
    End Sub

    '---Eventos de Rutas
    Private Sub GridRutas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridRutas.Click
        ' Only clicks on a data cell act. The clicked column's key picks the dialog, and every
        ' value comes from the grid's current row.
        Select Case GridRutas.HitTest
            Case Janus.Windows.GridEX.GridArea.Cell
                Dim dc As Janus.Windows.GridEX.GridEXColumn
                dc = GridRutas.ColumnFromPoint()
                If Not dc Is Nothing Then
                    Dim key As String = dc.Key
                    Select Case key
                        Case "Tiempos"
                            ' TipoOperacion 1 opens the external operation form and 0 opens the
                            ' internal one; any other value does nothing.
                            Select Case CType(GridRutas.GetValue("TipoOperacion"), Integer)
                                Case 1
                                    ' The external form gets operation, centre, route operation,
                                    ' accounting account, production unit and article from the
                                    ' row, and is opened through AccionAbrirVentana rather than
                                    ' ShowDialog, with no Dispose here.
                                    Dim objExterna As New FrmOperacionExterna
                                    objExterna.Actualizar = False
                                    objExterna.MBlnAlternativa = False ''si es alternativa

                                    objExterna.IDOperacion = CType(GridRutas.GetValue("IdOperacion"), String)
                                    objExterna.DescOperacion = CStr(GridRutas.GetValue("DescOperacion") & String.Empty)
                                    objExterna.IDCentro = CType(GridRutas.GetValue("IDCentro"), String)
                                    objExterna.IDRutaOp = CType(GridRutas.GetValue("IDRutaOp"), Int64)
                                    objExterna.IDCContable = CStr(GridRutas.GetValue("IDCContable") & String.Empty)
                                    objExterna.MBlnActualizar = True
                                    objExterna.IDUDInterna = CType(GridRutas.GetValue("IDUDProduccion"), String)
                                    objExterna.IDArticulo = CType(GridRutas.GetValue("IDArticulo"), String)

                                    objExterna.AccionAbrirVentana()

                                Case 0
                                    ' The internal form takes the article from txtIDArticulo, not
                                    ' from the grid. It is shown modally and disposed once it
                                    ' closes.
                                    Dim objProduccion As New FrmOperacionInterna
                                    objProduccion.MBlnAlternativa = False '' si es alternativa

                                    objProduccion.IDArticulo = txtIDArticulo.Text
                                    objProduccion.IDCentro = CType(GridRutas.GetValue("IDCentro"), String)
                                    objProduccion.DescCentro = CStr(GridRutas.GetValue("DescCentro") & String.Empty)
                                    objProduccion.IDRutaOp = CType(GridRutas.GetValue("IDRutaOp"), Int64)
                                    objProduccion.MBlnActualizar = True
                                    objProduccion.IDUDInterna = CType(GridRutas.GetValue("IDUDProduccion"), String)

                                    objProduccion.ShowDialog()
                                    objProduccion.Dispose()
                            End Select

                        Case "FrmUtillaje"
                            Dim objUtillaje As New frmRutaUtillaje
                            objUtillaje.Alternativo = False
                            objUtillaje.IDOperacion = CType(GridRutas.GetValue("IDOperacion"), String)
                            objUtillaje.DescOperacion = CStr(GridRutas.GetValue("DescOperacion") & String.Empty)
                            ' Tooling is read-only whenever the current record has a non-empty
                            ' IDTipoRuta; the Oficios and Parametros dialogs apply the same rule.
                            objUtillaje.SoloLectura = Length(CurrentRow("IDTipoRuta")) > 0
                            objUtillaje.IDRutaOp = CType(GridRutas.GetValue("IDRutaOp"), Int64)
                            objUtillaje.LoadMain()

                        Case "Oficios"
                            Dim objOficios As New frmRutaOficio
                            objOficios.IDOperacion = CType(GridRutas.GetValue("IDOperacion"), String)
                            objOficios.DescOperacion = CStr(GridRutas.GetValue("DescOperacion") & String.Empty)
                            objOficios.SoloLectura = Length(CurrentRow("IDTipoRuta")) > 0
                            objOficios.IDRutaOp = CType(GridRutas.GetValue("IDRutaOp"), Int64)
                            objOficios.LoadMain()

                        Case "Parametros"
                            Dim objParametros As New frmRutaParametro
                            objParametros.IDRutaOp = CType(GridRutas.GetValue("IDRutaOp"), Int64)
                            objParametros.IDOperacion = CType(GridRutas.GetValue("IdOperacion"), String)
                            objParametros.SoloLectura = Length(CurrentRow("IDTipoRuta")) > 0
                            objParametros.ShowDialog()
                            objParametros.Dispose()

                        Case "AbrirDocumento"
                            ' Acts only when the operation row has a specification document ID;
                            ' the document master row's URL is then launched.
                            If Length(GridRutas.GetValue("IDDocumentoEspecificacion")) > 0 Then
                                Dim objDocumento As New Cyrinex.Expertis.Business.GD.DcmMaestroDocumento
                                Dim dtDocumento As DataTable = objDocumento.SelOnPrimaryKey(GridRutas.GetValue("IDDocumentoEspecificacion"))
                                If Not dtDocumento Is Nothing AndAlso dtDocumento.Rows.Count > 0 Then
                                    ' The URL is used as the start file name, so it opens in
                                    ' whatever the shell associates with it, in a maximized
                                    ' window.
                                    Dim startDocumento As New ProcessStartInfo(CStr(dtDocumento.Rows(0).Item("URL")))
                                    startDocumento.WindowStyle = ProcessWindowStyle.Maximized
                                    Diagnostics.Process.Start(startDocumento)
                                End If
                            End If

                    End Select
                End If
        End Select


    End Sub

    Private Sub AdvArticuloOrigenEstructura_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvArticuloOrigenEstructura.SelectionChanged
        ' Draws the chosen article's structure tree into tvwCopiarEstructura, limited to its
        ' IDTipoEstructura; a null type becomes an empty string through the concatenation.
        If Not e Is Nothing AndAlso Length(e.Selected.Rows(0).Item("IDArticulo")) > 0 Then
            Me.PintarArbolEstructuras(CStr(e.Selected.Rows(0).Item("IDArticulo")), tvwCopiarEstructura, Nothing, CStr(e.Selected.Rows(0).Item("IDTipoEstructura") & String.Empty), Nothing, False)
        End If
    End Sub

    Private Sub AdvArticuloOrigenEstructura_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvArticuloOrigenEstructura.TextChanged
        ' Emptying the search text clears the tree, so nodes from a previous article cannot be
        ' dragged.
        If Length(AdvArticuloOrigenEstructura.Text) = 0 Then
            Me.tvwCopiarEstructura.Nodes.Clear()
        End If
    End Sub

    ''' <summary>
    ''' A left press on any node selects it and starts a drag carrying node.Tag. The drop target
    ''' only reacts when that Tag is a NodoEstructura.
    ''' </summary>
    Private Sub tvwCopiarEstructura_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvwCopiarEstructura.MouseDown
        If e.Button = MouseButtons.Left Then
            Dim node As TreeNode = Me.tvwCopiarEstructura.GetNodeAt(New Point(e.X, e.Y))
            If Not node Is Nothing Then
                Me.tvwCopiarEstructura.AllowDrop = True
                Me.tvwCopiarEstructura.SelectedNode = node
                Me.tvwCopiarEstructura.DoDragDrop(node.Tag, DragDropEffects.All)
            End If
        End If
    End Sub


    ''' <summary>
    ''' The implosion tree is always cleared first. It is rebuilt only when a destination article is
    ''' loaded and the selection has an article ID.
    ''' </summary>
    Private Sub AdvArticuloOrigenImplosion_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvArticuloOrigenImplosion.SelectionChanged
        trwImplosion.Nodes.Clear()
        If Length(txtIDArticulo.Text) > 0 AndAlso Not e Is Nothing Then
            If Length(e.Selected.Rows(0).Item("IDArticulo")) > 0 Then
                ' The root text is "ID -> description", e.g. "A1 -> Bolt"; concatenating
                ' String.Empty turns a null description into empty text.
                Dim strClave As String = e.Selected.Rows(0).Item("IDArticulo") & " -> " & e.Selected.Rows(0).Item("DescArticulo") & String.Empty
                Dim trvNode As TreeNode
                trvNode = trwImplosion.Nodes.Add(strClave)
                trvNode.ImageIndex = 9
                trvNode.SelectedImageIndex = 0
                trvNode.Expand()
                ' The root uses icon 9 (0 when selected) and is expanded before
                ' CargarNivelArbolImplosion adds the levels beneath it.
                CargarNivelArbolImplosion(trvNode, trwImplosion, CStr(e.Selected.Rows(0).Item("IDArticulo")))
            End If
        End If
    End Sub

    Private Sub AdvArticuloOrigenImplosion_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvArticuloOrigenImplosion.TextChanged
        If Length(AdvArticuloOrigenImplosion.Text) = 0 Then
            Me.trwImplosion.Nodes.Clear()
        End If
    End Sub

    ''' <summary>
    ''' A right click selects the node under the cursor and shows MenuImplosion. The open-component
    ''' option is visible only for NodoEstructura nodes that are neither structure nor
    ''' structure-type entries. When the click misses or the Tag is empty, the selection is cleared,
    ''' so the open handler finds nothing.
    ''' </summary>
    Private Sub trwImplosion_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trwImplosion.MouseDown
        If e.Button = MouseButtons.Right Then
            Dim nodo As TreeNode = Me.trwImplosion.GetNodeAt(e.X, e.Y)

            mnuAbrirComponente.Visible = Janus.Windows.UI.InheritableBoolean.False
            If Not nodo Is Nothing Then
                If Not nodo.IsSelected Then Me.trwImplosion.SelectedNode = nodo
                If Not CType(nodo.Tag, NodoEstructura) Is Nothing Then
                    Select Case CType(nodo.Tag, NodoEstructura).TipoNodo
                        Case IconIndex.ArticuloEstructura, IconIndex.ArticuloTipoEstructura
                            mnuAbrirComponente.Visible = Janus.Windows.UI.InheritableBoolean.False

                        Case Else
                            mnuAbrirComponente.Visible = Janus.Windows.UI.InheritableBoolean.True

                    End Select
                Else
                    Me.trwImplosion.SelectedNode = Nothing
                End If
            Else
                Me.trwImplosion.SelectedNode = Nothing
            End If
            MenuImplosion.Show()

        End If
    End Sub


    ''' <summary>
    ''' Relies on the selection set by trwImplosion_MouseDown and opens article maintenance filtered
    ''' to the node's IDArticulo; an empty article ID does nothing.
    ''' </summary>
    Private Sub mnuAbrirComponenteImplosion_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuAbrirComponente3.Click
        Dim mNodo As TreeNode = trwImplosion.SelectedNode
        If Not mNodo Is Nothing AndAlso Not mNodo.Tag Is Nothing Then
            Dim strIDArticulo As String = CType(mNodo.Tag, MntoCopiaRutaEstructura.NodoEstructura).IDArticulo
            If Length(strIDArticulo) > 0 Then
                ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", strIDArticulo), Nothing, Nothing)
            End If
        End If
    End Sub


    '---Ruta---
    Private Sub AdvArticuloOrigenRuta_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvArticuloOrigenRuta.SelectionChanged
        ' Mirrors the structure search: draws the chosen article's routes into tvwCopiarRuta,
        ' limited to its IDTipoRuta.
        If Not e Is Nothing AndAlso Length(e.Selected.Rows(0).Item("IDArticulo")) > 0 Then
            PintarArbolRutas(CStr(e.Selected.Rows(0).Item("IDArticulo")), tvwCopiarRuta, Nothing, CStr(e.Selected.Rows(0).Item("IDTipoRuta") & String.Empty), Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Clearing the route search text empties the route source tree.
    ''' </summary>
    Private Sub AdvArticuloOrigenRuta_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvArticuloOrigenRuta.TextChanged
        If Length(AdvArticuloOrigenRuta.Text) = 0 Then
            Me.tvwCopiarRuta.Nodes.Clear()
        End If
    End Sub

    ''' <summary>
    ''' A drag starts only when the pressed node is already selected, so the first click selects and
    ''' a later press drags.
    ''' </summary>
    Private Sub tvwCopiarRuta_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvwCopiarRuta.MouseDown
        If e.Button = MouseButtons.Left Then
            Dim node As TreeNode = Me.tvwCopiarRuta.GetNodeAt(New Point(e.X, e.Y))
            If Not node Is Nothing AndAlso node.IsSelected Then
                Me.tvwCopiarRuta.AllowDrop = True
                Me.tvwCopiarRuta.SelectedNode = node
                Me.tvwCopiarRuta.DoDragDrop(node.Tag, DragDropEffects.All)
                ' DoDragDrop returns only after the drop finishes, so this reload of the main
                ' article's routes sees whatever the drop copied.
                RutasArticuloPrincipal()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Over its own source tree a drag reports Move.
    ''' </summary>
    Private Sub tvwCopiarEstructura_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvwCopiarEstructura.DragOver
        e.Effect = DragDropEffects.Move
    End Sub

    ''' <summary>
    ''' Same as the structure source tree: dragging over the route source reports Move.
    ''' </summary>
    Private Sub tvwCopiarRuta_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvwCopiarRuta.DragOver
        e.Effect = DragDropEffects.Move
    End Sub

    ''' <summary>
    ''' Highlights the node under the cursor as the prospective target. Drag coordinates are
    ''' screen-based, hence PointToClient, and over empty space the node is Nothing, which clears
    ''' the selection.
    ''' </summary>
    Private Sub tvwEstructuras_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvwEstructuras.DragOver
        If e.Data.GetDataPresent(GetType(NodoEstructura)) Then
            Dim node As TreeNode = tvwEstructuras.GetNodeAt(tvwEstructuras.PointToClient(New Point(e.X, e.Y)))
            tvwEstructuras.SelectedNode = node
        End If
    End Sub

    ''' <summary>
    ''' Only NodoEstructura data gets the Copy effect; for other data the effect stays unset and no
    ''' drop is offered.
    ''' </summary>
    Private Sub tvwEstructuras_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvwEstructuras.DragEnter
        If e.Data.GetDataPresent(GetType(NodoEstructura)) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    ''' <summary>
    ''' The drop position decides the copy. On empty space the whole source structure is copied to
    ''' the form's article. On a node, the source goes into that node's article and structure. After
    ''' any copy runs, the main structures are reloaded and the user is told to fill in sequences.
    ''' </summary>
    Private Sub tvwEstructuras_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvwEstructuras.DragDrop
        If e.Data.GetDataPresent(GetType(NodoEstructura)) Then
            Dim nodo As TreeNode = tvwEstructuras.GetNodeAt(tvwEstructuras.PointToClient(New Point(e.X, e.Y)))

            Dim nodoOrigen As NodoEstructura = CType(e.Data.GetData(GetType(NodoEstructura)), NodoEstructura)
            ' The destination article defaults to the form's article and is replaced by the target
            ' node's article when the drop lands on a node.
            Dim pIDArticuloDestino As String = txtIDArticulo.Text
            Dim pIDEstructuraDestino As String = String.Empty
            Dim pIDComponenteDestino As String = String.Empty
            Dim blnCopiado As Boolean = False

            If Not nodoOrigen Is Nothing Then

                Dim pIDArticuloOrigen As String = nodoOrigen.IDArticulo
                Dim pIDEstructuraOrigen As String = nodoOrigen.IDEstructura
                ' The component ID is taken from the source node's IDArticulo, the same value as
                ' pIDArticuloOrigen.
                Dim pIDComponenteOrigen As String = nodoOrigen.IDArticulo
                Dim pEsComponente As Boolean = nodoOrigen.EsComponente

                If Not nodo Is Nothing Then
                    pIDArticuloDestino = CType(nodo.Tag, NodoEstructura).IDArticulo
                    pIDEstructuraDestino = CType(nodo.Tag, NodoEstructura).IDEstructura
                End If
                Dim objCopiarComponentes As New Cyrinex.Expertis.Business.Negocio.CopiarComponentesInfo
                objCopiarComponentes.IDArticuloOrigen = pIDArticuloOrigen
                objCopiarComponentes.IDEstructuraOrigen = pIDEstructuraOrigen
                objCopiarComponentes.IDArticuloDestino = pIDArticuloDestino

                ' An empty destination structure, from a drop on empty space or on a node without
                ' one, means a whole-structure copy. The code first checks whether the destination
                ' article already has a structure with the source's ID.
                If Length(pIDEstructuraDestino) = 0 Then
                    '--- Comprobamos que destino y origen coincidan
                    Dim objFilterArticulo As New Filter
                    objFilterArticulo.Add(New StringFilterItem("IDArticulo", pIDArticuloDestino))
                    objFilterArticulo.Add(New StringFilterItem("IDEstructura", pIDEstructuraOrigen))

                    Dim objArticuloEstructura As New Cyrinex.Expertis.Business.Negocio.ArticuloEstructura
                    Dim dtArticuloEstructura As DataTable = objArticuloEstructura.Filter(objFilterArticulo)
                    If Not dtArticuloEstructura Is Nothing AndAlso dtArticuloEstructura.Rows.Count > 0 Then
                        '---Advertimos al usuario
                        If ExpertisApp.GenerateMessage("El IDEstructura | ya existe, ¿quieres continuar de todos modos?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, dtArticuloEstructura.Rows(0).Item("IDEstructura")) = DialogResult.Yes Then
                            Dim objEstructura As New frmAddEstructura
                            ' frmAddEstructura asks for the new structure under the form's
                            ' article; its IDEstructura becomes the copy destination.
                            Dim res As DialogResult = objEstructura.AbrirAddEstructura(txtIDArticulo.Text)

                            ' Any result other than OK leaves blnCopiado False, so nothing is
                            ' copied or reloaded.
                            If res = Windows.Forms.DialogResult.OK Then
                                '---Abrimos el ADD para sacar la estructura de destino
                                objCopiarComponentes.IDEstructuraDestino = objEstructura.IDEstructura

                                ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Negocio.CopiarComponentesInfo)(AddressOf Cyrinex.Expertis.Business.Negocio.ArticuloEstructura.CopiarEstructura, objCopiarComponentes)
                                blnCopiado = True

                            End If
                        End If
                    Else
                        ' With no clash, the structure is copied without setting
                        ' IDEstructuraDestino.
                        ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Negocio.CopiarComponentesInfo)(AddressOf Cyrinex.Expertis.Business.Negocio.ArticuloEstructura.CopiarEstructura, objCopiarComponentes)
                        blnCopiado = True
                    End If
                Else
                    ' Dropped on a node with a structure, the copy targets that structure.
                    objCopiarComponentes.IDEstructuraDestino = pIDEstructuraDestino
                    ' For a component, its quantity, waste, production unit, factor and production
                    ' quantity travel with it; otherwise only the origin article and structure are
                    ' sent.
                    If pEsComponente Then
                        objCopiarComponentes.EsComponente = True
                        objCopiarComponentes.IDComponente = pIDComponenteOrigen
                        objCopiarComponentes.Cantidad = nodoOrigen.Cantidad
                        objCopiarComponentes.Merma = nodoOrigen.Merma

                        objCopiarComponentes.IDUdMedidaProduccion = nodoOrigen.IDUdMedidaProduccion
                        objCopiarComponentes.Factor = nodoOrigen.Factor
                        objCopiarComponentes.CantidadProduccion = nodoOrigen.CantidadProduccion
                    End If
                    ' This path calls Estructura.CopiarComponenteInfo, while the whole-structure
                    ' path calls ArticuloEstructura.CopiarEstructura with the same info object
                    ' type.
                    ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Negocio.CopiarComponentesInfo)(AddressOf Cyrinex.Expertis.Business.Negocio.Estructura.CopiarComponenteInfo, objCopiarComponentes)
                    blnCopiado = True
                End If

                ' Runs after any of the three copy calls: the main article's structure tree is
                ' reloaded and the user is asked to review the sequence values.
                If blnCopiado Then
                    Me.EstructurasArticuloPrincipal()
                    ExpertisApp.GenerateMessage("El usuario deberá revisar y rellenar el valor de la secuencia de los componentes de la estructura copiada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only NodoRuta data gets the Copy effect on the route target tree; any other data leaves the
    ''' effect unset.
    ''' </summary>
    Private Sub tvwRutas_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvwRutas.DragEnter
        If e.Data.GetDataPresent(GetType(NodoRuta)) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

End Class 'MntoCopiaRutaEstructura
