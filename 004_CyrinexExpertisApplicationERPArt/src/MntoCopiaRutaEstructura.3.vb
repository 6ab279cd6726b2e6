' Maintenance form that shows an article's production structures as a tree and keeps a structures
' grid and a routes grid in step with the tree node the user picks. On each navigation it clears
' both grids and paints the current record's structure tree. Each painted node carries a
' NodoEstructura tag, and the AfterSelect handler reads that tag to build the filters that requery
' the grids. The field mblnRutasOtroArticulo is shared state between those steps: it records
' whether the routes panel is showing another article's routes. The route grid's document actions
' hand a one-row copy of the selected operation to shared document action classes. Option Compare
' Text makes string comparisons in this file case-insensitive, including the article-id checks in
' AfterSelect.
Option Compare Text

Partial Public Class MntoCopiaRutaEstructura
    Inherits Engine.UI.SimpleMnto

    ''' <summary>
    ''' True while the routes tree and grid show a component article other than the current
    ''' record's. AfterSelect sets it when it switches the routes panel to another article. It
    ''' clears it, and reloads the record's own routes, only on the first later selection that is
    ''' back on the current article, so that reload happens once rather than on every click.
    ''' </summary>
    Private mblnRutasOtroArticulo As Boolean

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Triggers the Requery control's click handler each time the form gains focus, so the data is
    ''' queried again whenever the user comes back to this window.
    ''' </summary>
    Private Sub MntoCopiaRutaEstructura_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        Me.Requery.InvokeOnClick()
    End Sub

    Private Sub MntoCopiaRutaEstructura_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Carga de los enumerados
        Me.LoadEnums()

        ' Crea las acciones de la barra de herramientas
        Me.LoadToolBarActions()

        ' Crea las acciones del Grid
        Me.LoadGridActions()

        'Establecer valor por defecto en el grid en las columnas
        'UdtiempoEjec = a nivel de cabecera de parámetros (Tab ArticulosRutas)
        Me.LoadDefaulValue()

        'Traducimos los menús contextuales
        Me.LoadCaptions()

        ' The base maintenance toolbar's CheckAll and UnCheckAll commands are hidden after the
        ' other setup steps for this form.
        Me.ToolBar.Commands.Item("CheckAll").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.ToolBar.Commands.Item("UnCheckAll").Visible = Janus.Windows.UI.InheritableBoolean.False

    End Sub

    ''' <summary>
    ''' Fills the drop-down value lists of the two route columns from the named enumerations, so
    ''' their stored numbers show as enumeration entries in the grid.
    ''' </summary>
    Private Sub LoadEnums()
        Engine.UI.EnumData.PopulateValueList("enumtrTipoOperacion", Me.GridRutas.Columns("TipoOperacion"))
        Engine.UI.EnumData.PopulateValueList("enumrcontrolproduccion", Me.GridRutas.Columns("ControlProduccion"))
    End Sub

    ''' <summary>
    ''' Registers the form-level actions: open the current article, then, after a separator, replace
    ''' or delete a component. Each is bound to its handler through an ActionProcedure delegate.
    ''' </summary>
    Private Sub LoadToolBarActions()
        FormActions.Add("Abrir Artículo", New Engine.UI.ActionProcedure(AddressOf AbrirMantenimientoArticulo), Engine.UI.ExpertisApp.GetIcon("xArticulos.ico"))
        AddSeparator()
        'Nueva Acción
        FormActions.Add("Sustituir Componente", New Engine.UI.ActionProcedure(AddressOf AccionSustituirComponente), Engine.UI.ExpertisApp.GetIcon("component_replace.ico"))
        FormActions.Add("Eliminar Componente", New Engine.UI.ActionProcedure(AddressOf AccionEliminarComponente), Engine.UI.ExpertisApp.GetIcon("component_delete.ico"))
    End Sub

    ''' <summary>
    ''' Adds context actions to two grids. Route rows get document creation, related-document
    ''' viewing and linking. Component substitution rows get actions to open the component or its
    ''' parent article.
    ''' </summary>
    Private Sub LoadGridActions()
        GridRutas.Actions.Add("Alta documento", New Engine.UI.ActionProcedure(AddressOf AccionesGridRutasAlta), Engine.UI.ExpertisApp.GetIcon("document_add.ico"))
        GridRutas.Actions.Add("Documentos Relacionados", New Engine.UI.ActionProcedure(AddressOf AccionesGridRutasRelacionados), Engine.UI.ExpertisApp.GetIcon("document_view.ico"))
        GridRutas.Actions.Add("Vincular Documentos", New Engine.UI.ActionProcedure(AddressOf AccionesGridRutasVincular), Engine.UI.ExpertisApp.GetIcon("document_out.ico"))
        With GridSustitucionComp
            .Actions.Add("Ver Componente", New Engine.UI.ActionProcedure(AddressOf AccionGridAbrirComponente), Engine.UI.ExpertisApp.GetIcon("xArticulos.ico"))
            .Actions.Add("Ver Componente Padre", New Engine.UI.ActionProcedure(AddressOf AccionGridAbrirComponentePadre), Engine.UI.ExpertisApp.GetIcon("xArticulos.ico"))
        End With
    End Sub

    ''' <summary>
    ''' New route rows take all three time-unit columns from the general parameter UdTiempoPred,
    ''' which is read once per form load. The remaining columns get fixed numeric defaults.
    ''' </summary>
    Private Sub LoadDefaulValue()
        Dim oPar As New Business.General.Parametro
        Dim Uddefault As Integer = oPar.UdTiempoPred
        With Me.GridRutas
            .Columns("UdTiempoPrep").DefaultValue = Uddefault
            .Columns("UdTiempoEjec").DefaultValue = Uddefault
            .Columns("UdTiempo").DefaultValue = Uddefault
            .Columns("TipoOperacion").DefaultValue = 0
            .Columns("FactorProduccion").DefaultValue = 1
            .Columns("ControlProduccion").DefaultValue = 1

        End With
    End Sub

    ''' <summary>
    ''' Menu commands are addressed by position, so reordering the menus in the designer changes
    ''' which command receives each translated caption. Positions 1 and 5 of MenuEstructuras are
    ''' left without a caption here.
    ''' </summary>
    Private Sub LoadCaptions()
        Me.MenuEstructuras.Commands(0).Text = Engine.UI.ExpertisApp.Traslate("Abrir Componente")
        Me.MenuEstructuras.Commands(2).Text = Engine.UI.ExpertisApp.Traslate("Nueva Estructura")
        Me.MenuEstructuras.Commands(3).Text = Engine.UI.ExpertisApp.Traslate("Establecer como Principal")
        Me.MenuEstructuras.Commands(4).Text = Engine.UI.ExpertisApp.Traslate("Eliminar Estructura")
        Me.MenuEstructuras.Commands(6).Text = Engine.UI.ExpertisApp.Traslate("Enviar a Copiar Estructura")
        Me.MenuEstructuras.Commands(7).Text = Engine.UI.ExpertisApp.Traslate("Enviar a Implosión Artículo")

        Me.MenuRutas.Commands(0).Text = Engine.UI.ExpertisApp.Traslate("Nueva Ruta")
        Me.MenuRutas.Commands(1).Text = Engine.UI.ExpertisApp.Traslate("Establecer como Principal")
        Me.MenuRutas.Commands(2).Text = Engine.UI.ExpertisApp.Traslate("Eliminar Ruta")

        Me.MenuImplosion.Commands(0).Text = Engine.UI.ExpertisApp.Traslate("Abrir Componente")
    End Sub

    ''' <summary>
    ''' The article maintenance form is opened filtered on the article id only when the id text box
    ''' is not empty; otherwise the action does nothing.
    ''' </summary>
    Private Sub AbrirMantenimientoArticulo()
        If Engine.Length(txtIDArticulo.Text) > 0 Then
            Engine.UI.ExpertisApp.OpenForm("MARTICULO", New Engine.StringFilterItem("IDArticulo", txtIDArticulo.Text))
        End If
    End Sub

    ''' <summary>
    ''' Gives Nothing when no route operation is selected.
    ''' </summary>
    Private Function RutaOpSeleccionada() As DataTable

        ' Builds a one-row table with the same schema as the route grid's source. It uses the
        ' current row's IDRutaOp to find the matching row. Only the first match is copied, so the
        ' document actions below always receive at most one operation.
        Dim _dtvalues As DataTable = CType(Me.GridRutas.DataSource, DataTable)
        If _dtvalues Is Nothing OrElse Me.GridRutas.CurrentRow Is Nothing Then Return Nothing

        Dim _dtClon As DataTable = _dtvalues.Clone
        Dim _idvalue As Integer = Me.GridRutas.GetValue("IDRutaOp")
        Dim _droption() As DataRow = _dtvalues.Select("IDRutaOp = " & _idvalue)
        If _droption.Length = 0 Then Return Nothing
        _dtClon.Rows.Add(_droption(0).ItemArray)
        Return _dtClon

    End Function

    ''' <summary>
    ''' Creates a document for the selected route operation, passing the grid's entity name plus the
    ''' one-row table. It does nothing when there is no selection.
    ''' </summary>
    Private Sub AccionesGridRutasAlta()

        Dim _dtClon As DataTable = RutaOpSeleccionada()
        If _dtClon Is Nothing Then Exit Sub

        Dim oObject As New ERP.GlobalActions.ClsAltaDocumentosGD
        oObject.AltaDocumentos(Me.GridRutas.EntityName, _dtClon)

    End Sub

    ''' <summary>
    ''' Shows documents related to the selected route operation, using the same entity name and
    ''' one-row table as the other route actions.
    ''' </summary>
    Private Sub AccionesGridRutasRelacionados()

        Dim _dtClon As DataTable = RutaOpSeleccionada()
        If _dtClon Is Nothing Then Exit Sub

        Dim oObject As New ERP.GlobalActions.clsDocusRelacionadosGD
        oObject.DocumentosRelacionados(Me.GridRutas.EntityName, _dtClon)

    End Sub

    ''' <summary>
    ''' Links existing documents to the selected route operation. Like the two actions above, it
    ''' silently exits when RutaOpSeleccionada gives Nothing.
    ''' </summary>
    Private Sub AccionesGridRutasVincular()

        Dim _dtClon As DataTable = RutaOpSeleccionada()
        If _dtClon Is Nothing Then Exit Sub

        Dim oObject As New ERP.GlobalActions.clsVinculaDocumentoGD
        oObject.VinculaDocumentos(Me.GridRutas.EntityName, _dtClon)

    End Sub

    ''' <summary>
    ''' Runs on every record change. The grids are emptied first so they never show rows belonging
    ''' to the previous article while the trees are repainted for the new one.
    ''' </summary>
    Private Sub MntoCopiaRutaEstructura_Navigated(ByVal sender As System.Object, ByVal e As Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        Me.GridEstructuras.DataSource = Nothing
        Me.GridRutas.DataSource = Nothing
        Me.EstructurasArticuloPrincipal()
        Me.RutasArticuloPrincipal()

        Me.HabilitarToolbarActions()

        'comprobar si hay algún componente sin sustituir
        Me.CargarComponentesSustitucion()
    End Sub

    ''' <summary>
    ''' Paints the current article's tree from the root, passing the record's structure type id and
    ''' description. Both are concatenated with String.Empty so DBNull values arrive as empty
    ''' strings.
    ''' </summary>
    Private Sub EstructurasArticuloPrincipal()
        Me.PintarArbolEstructuras(Me.txtIDArticulo.Text _
                                  , Me.tvwEstructuras _
                                  , Nothing _
                                  , Me.CurrentRow("IDTipoEstructura") & String.Empty _
                                  , Me.CurrentRow("DescTipoEstructura") & String.Empty _
                                  , False)
    End Sub

    ''' <summary>
    ''' With no parent node, the tree is cleared and rebuilt from the top, and every structure of
    ''' the article is listed. With a parent node, new nodes hang under it, and the added filter
    ''' restricts the structure query to principal structures. A structure type, when given, takes
    ''' precedence. From the root, the type node is painted and then the article's own structures as
    ''' well. Under an existing node, only the type's components are added. An empty article id
    ''' paints nothing beyond the clear.
    ''' </summary>
    Private Sub PintarArbolEstructuras(ByVal strIDArticuloPadre As String _
                                       , ByVal TreeEstructura As TreeView _
                                       , Optional ByVal oNode As TreeNode = Nothing _
                                       , Optional ByVal strIDTipoEstructura As String = Nothing _
                                       , Optional ByVal strDescTipoEstructura As String = Nothing _
                                       , Optional ByVal blnImplosion As Boolean = False)
        Dim blnPintarNodoEstructura As Boolean
        Dim f As New Engine.Filter

        Me.Cursor = Cursors.WaitCursor
        If oNode Is Nothing Then
            blnPintarNodoEstructura = True
            TreeEstructura.Nodes.Clear()

        Else
            f.Add(New Engine.BooleanFilterItem("Principal", True))
        End If


        If Engine.Length(strIDArticuloPadre) > 0 Then
            'Pintamos el tipo de estructura
            If Engine.Length(strIDTipoEstructura) > 0 Then
                PintarTipoEstructura(TreeEstructura, blnPintarNodoEstructura, oNode, strIDTipoEstructura, strDescTipoEstructura)
                If blnPintarNodoEstructura Then
                    PintarEstructura(strIDArticuloPadre, TreeEstructura, f, blnPintarNodoEstructura, oNode)
                End If
            Else
                PintarEstructura(strIDArticuloPadre, TreeEstructura, f, blnPintarNodoEstructura, oNode)
            End If
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' When asked, adds a top-level node labelled "id -&gt; description" whose tag carries only the
    ''' structure type id. It then queries the components of that type and hangs each under the
    ''' node, which is either the new node or the one passed in. With neither, components go to the
    ''' tree root.
    ''' </summary>
    Private Sub PintarTipoEstructura(ByVal TreeEstructura As TreeView _
                                     , ByVal blnPintarNodoTipoEstructura As Boolean _
                                     , Optional ByVal oNode As TreeNode = Nothing _
                                     , Optional ByVal strIDTipoEstructura As String = Nothing _
                                     , Optional ByVal strDescTipoEstructura As String = Nothing)
        Dim strTextoNodoTipoEstructura As String
        Dim oBE As Engine.BE.DataEngine
        Dim dtComponentes As DataTable
        Dim fTE As Engine.Filter
        Dim drComponente As DataRow

        If blnPintarNodoTipoEstructura Then
            strTextoNodoTipoEstructura = strIDTipoEstructura & " -> " & strDescTipoEstructura
            oNode = TreeEstructura.Nodes.Add(strTextoNodoTipoEstructura)
            oNode.Tag = New NodoEstructura(Nothing, IconIndex.ArticuloTipoEstructura, strIDTipoEstructura, Nothing)
            oNode.ImageIndex = 2
            oNode.SelectedImageIndex = 0
            oNode.Expand()
        End If

        'Pintamos los componentes directos
        fTE = New Engine.Filter
        fTE.Add(New Engine.StringFilterItem("IDTipoEstructura", strIDTipoEstructura))

        oBE = New Engine.BE.DataEngine
        dtComponentes = oBE.Filter("vFrmCopiaEstructuraComponentesArticulo", fTE)

        If Not dtComponentes Is Nothing AndAlso dtComponentes.Rows.Count > 0 Then
            For Each drComponente In dtComponentes.Rows
                PintarNodoComponente(drComponente, TreeEstructura, oNode)
            Next
        End If

    End Sub


    ''' <summary>
    ''' The incoming filter may already hold the principal-only item from PintarArbolEstructuras,
    ''' and this method adds the article id to it. Because the same filter is cleared inside the
    ''' loop and refilled per structure, the principal restriction applies only to the structure
    ''' list, not to the component queries.
    ''' </summary>
    Private Sub PintarEstructura(ByVal strIDArticuloPadre As String _
                                 , ByVal TreeEstructura As TreeView _
                                 , ByVal f As Engine.Filter _
                                 , ByVal blnPintarNodoEstructura As Boolean _
                                 , Optional ByVal oNode As TreeNode = Nothing)
        Dim strTextoNodoEstructura As String
        Dim dtEstructuras As DataTable
        Dim oBE As Engine.BE.DataEngine
        Dim dtComponentes As DataTable
        Dim drEstructura As DataRow
        Dim drComponente As DataRow

        f.Add(New Engine.StringFilterItem("IDArticulo", strIDArticuloPadre))
        dtEstructuras = New Engine.BE.DataEngine().Filter("vFrmCopiaEstructuraArticulo", f)
        If Not dtEstructuras Is Nothing AndAlso dtEstructuras.Rows.Count > 0 Then
            oBE = New Engine.BE.DataEngine
            For Each drEstructura In dtEstructuras.Rows
                'Pintamos los datos de la estructura

                f.Clear()
                ' Rows with an empty structure id are skipped entirely, with no node and no
                ' components.
                If Engine.Length(drEstructura("IDEstructura")) > 0 Then
                    If blnPintarNodoEstructura Then


                        ' Example label: a row with IDEstructura E1, description Base and route R2
                        ' becomes "E1 -> Base (Ruta: R2)", with the word Ruta translated.
                        ' Principal structures are then drawn in blue.
                        strTextoNodoEstructura = drEstructura("IDEstructura") & " -> " & drEstructura("DescEstructura") & String.Empty
                        If Engine.Length(drEstructura("IDRuta")) > 0 Then
                            strTextoNodoEstructura &= " (" & Engine.UI.ExpertisApp.Traslate("Ruta") & ": " & drEstructura("IDRuta") & ")"
                        End If

                        oNode = TreeEstructura.Nodes.Add(strTextoNodoEstructura)
                        oNode.Tag = New NodoEstructura(drEstructura, IconIndex.ArticuloEstructura, Nothing, Nothing)
                        oNode.ImageIndex = 1
                        oNode.SelectedImageIndex = 0
                        If CBool(drEstructura("Principal")) Then
                            oNode.ForeColor = System.Drawing.Color.Blue
                        End If
                        oNode.Expand()
                    End If


                    'Pintamos los componentes directos

                    f.Add(New Engine.StringFilterItem("IDArticulo", strIDArticuloPadre))
                    f.Add(New Engine.StringFilterItem("IDEstructura", drEstructura("IDEstructura")))
                    dtComponentes = oBE.Filter("vFrmCopiaEstructuraComponentesArticulo", f)

                    If Not dtComponentes Is Nothing AndAlso dtComponentes.Rows.Count > 0 Then
                        For Each drComponente In dtComponentes.Rows
                            PintarNodoComponente(drComponente, TreeEstructura, oNode)
                        Next
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Adds one component node. It is skipped when the row is Nothing or has no IDComponente. In
    ''' implosion mode, only rows that have a Nivel column equal to 2 are drawn.
    ''' </summary>
    Private Sub PintarNodoComponente(ByVal drEstructura As DataRow _
                                     , ByVal TreeEstructura As TreeView _
                                     , ByVal oNode As TreeNode _
                                     , Optional ByVal blnImplosion As Boolean = False)
        Dim strTextoNodo As String
        Dim strDescComponente As String
        Dim dtImplosion As DataTable


        If Not drEstructura Is Nothing AndAlso Engine.Length(drEstructura("IDComponente")) > 0 Then
            'Si es implosión y tienen el recurso "Nivel", tiene que ser de primeras, 
            'al resto de hijos no le ponemos el icono de implosión
            If Not blnImplosion Or (drEstructura.Table.Columns.Contains("Nivel") AndAlso drEstructura("Nivel") = 2) Then
                ' The description comes from DescComponente when that column exists, otherwise
                ' from DescArticulo, otherwise it is empty. This lets the same method paint rows
                ' from views with different column sets.
                strDescComponente = String.Empty
                If drEstructura.Table.Columns.Contains("DescComponente") Then
                    strDescComponente = drEstructura("DescComponente") & String.Empty
                ElseIf drEstructura.Table.Columns.Contains("DescArticulo") Then
                    strDescComponente = drEstructura("DescArticulo") & String.Empty
                End If
                strTextoNodo = drEstructura("IDComponente") & " -> " & strDescComponente

                ' Quantity and waste are appended only when non-zero and are printed with the
                ' general "G" format. For example, component C7 "Tornillo" with Cantidad 3 and
                ' Merma 0 reads "C7 -> Tornillo -> Cantidad: 3".
                If drEstructura("Cantidad") <> 0 Then
                    strTextoNodo &= " -> " & Engine.UI.ExpertisApp.Traslate("Cantidad") & ": " & CDbl(drEstructura("Cantidad")).ToString("G")
                End If
                If drEstructura("Merma") <> 0 Then
                    strTextoNodo &= " -> " & Engine.UI.ExpertisApp.Traslate("Merma") & ": " & CDbl(drEstructura("Merma")).ToString("G")
                End If

                If oNode Is Nothing Then
                    oNode = TreeEstructura.Nodes.Add(strTextoNodo)
                Else
                    oNode = oNode.Nodes.Add(strTextoNodo)
                End If
                ' The icon checks run in order, so later flags override earlier ones. A row that
                ' is both bought and manufactured shows index 5, the Fabrica icon.
                oNode.ImageIndex = 1
                If CBool(drEstructura("Compra")) Then
                    oNode.ImageIndex = 3
                End If
                If CBool(drEstructura("Venta")) Then
                    oNode.ImageIndex = 4
                End If
                If CBool(drEstructura("Fabrica")) Then
                    oNode.ImageIndex = 5
                End If
                oNode.SelectedImageIndex = 0

                'En las estructuras son componentes y en la implosión estructuas
                If Not blnImplosion Then
                    If CBool(drEstructura("TieneEstructura")) Then
                        oNode.Nodes.Add("DePrueba")
                    End If
                    oNode.Tag = New NodoEstructura(drEstructura, oNode.ImageIndex, drEstructura("IDTipoEstructuraComponente") & String.Empty, drEstructura("DescTipoEstructuraComponente") & String.Empty)
                Else
                    oNode.Tag = New NodoEstructura(drEstructura, oNode.ImageIndex, Nothing, Nothing)

                    ' In implosion mode, the tag gets no structure type. The implosion of the
                    ' component is fetched through ExecuteTask, and the dummy child is added only
                    ' when that returns rows.
                    dtImplosion = Engine.UI.ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf Business.Negocio.Estructura.ObtenerImplosion, drEstructura("IDComponente"))

                    If Not dtImplosion Is Nothing AndAlso dtImplosion.Rows.Count > 0 Then
                        oNode.Nodes.Add("DePrueba")
                    End If

                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Selecting a node requeries the structures grid from the node's tag. The filter is by
    ''' structure type when the tag has one, otherwise by article plus structure. It also sets
    ''' column defaults so rows added in the grid inherit those keys.
    ''' </summary>
    Private Sub tvwEstructuras_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvwEstructuras.AfterSelect
        e.Node.EnsureVisible()
        If TypeOf e.Node.Tag Is NodoEstructura Then
            Dim strIDArticuloPadre As String = CType(e.Node.Tag, NodoEstructura).IDArticuloFilter
            Dim strIDEstructura As String = CType(e.Node.Tag, NodoEstructura).IDEstructuraFilter
            Dim strIDTipoEstructura As String = CType(e.Node.Tag, NodoEstructura).IDTipoEstructuraFilter
            Dim strIDUDInterna As String = CType(e.Node.Tag, NodoEstructura).IDUDInterna
            Dim f As Engine.Filter
            Dim oBE As Engine.BE.DataEngine
            Dim dtRutas As DataTable

            'Actualizamos el DS del grid
            f = New Engine.Filter
            If Engine.Length(strIDTipoEstructura) > 0 Then
                f.Add(New Engine.StringFilterItem("IDTipoEstructura", strIDTipoEstructura))
            Else
                f.Add(New Engine.StringFilterItem("IDArticulo", strIDArticuloPadre))
                f.Add(New Engine.StringFilterItem("IDEstructura", strIDEstructura))
            End If
            Me.GridEstructuras.ReQuery(f)
            Me.GridEstructuras.Columns("IDArticulo").DefaultValue = strIDArticuloPadre
            If Engine.Length(strIDEstructura) > 0 Then
                Me.GridEstructuras.Columns("IDEstructura").DefaultValue = strIDEstructura
            End If
            If Engine.Length(strIDTipoEstructura) > 0 Then
                Me.GridEstructuras.Columns("IDTipoEstructura").DefaultValue = strIDTipoEstructura
            End If

            'Si es un tipo de estructura, deshabilitamos el grid
            If Engine.Length(strIDTipoEstructura) > 0 Then
                Me.GridEstructuras.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
                Me.GridEstructuras.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
                Me.GridEstructuras.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
            Else
                If Engine.Nz(strIDArticuloPadre, CurrentRow("IDArticulo")) <> CurrentRow("IDArticulo") Then
                    Me.GridEstructuras.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
                    Me.GridEstructuras.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
                    Me.GridEstructuras.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
                Else
                    Me.GridEstructuras.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
                    Me.GridEstructuras.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
                    Me.GridEstructuras.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
                End If
            End If

            ' For another article, its routes are looked up in the form's own view. The tree is
            ' painted with the route type of the first returned row, or cleared when there are
            ' none. The routes grid is emptied and blocked for additions, and its production-unit
            ' default becomes the node's internal unit.
            If Engine.Nz(strIDArticuloPadre, CurrentRow("IDArticulo")) <> CurrentRow("IDArticulo") Then
                f.Clear()
                f.Add(New Engine.StringFilterItem("IDArticulo", strIDArticuloPadre))
                oBE = New Engine.BE.DataEngine
                dtRutas = oBE.Filter(ViewName, f)

                If Not dtRutas Is Nothing AndAlso dtRutas.Rows.Count > 0 Then
                    PintarArbolRutas(strIDArticuloPadre, Me.tvwRutas, Nothing, dtRutas.Rows(0)("IDTipoRuta") & String.Empty, dtRutas.Rows(0)("DescTipoRuta") & String.Empty)
                Else
                    Me.tvwRutas.Nodes.Clear()
                End If
                Me.GridRutas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
                Me.GridRutas.DataSource = Nothing
                Me.GridRutas.Columns("IDUDProduccion").DefaultValue = strIDUDInterna
                mblnRutasOtroArticulo = True
            ElseIf mblnRutasOtroArticulo Then
                mblnRutasOtroArticulo = False
                Me.GridRutas.DataSource = Nothing
                Me.RutasArticuloPrincipal()
                Me.GridRutas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
            End If
        End If

    End Sub


End Class
