' Maintains the configuration rules of an article's route, using the article's main structure and
' main route. When a record is shown, the form looks up both, and once both are set it draws a
' tree of the structure's components. Selecting a node loads the route's operations into
' GridRutas. Selecting an operation then loads conditions, actions and characteristics filtered by
' operation and level. AfterSelect stores the selected node's level, component id and article in
' three fields, which GridRutas_SelectionChanged and ChangeDefaultViewGrid read later, so a node
' must be selected before operation data can load.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio.Configurador
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class MntoRutaConfig

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Private Const cnIMPORTAROPERACION As String = "Importar Operación"

    ''' <summary>
    ''' Level of the selected tree node: -1 after a reset (no usable selection), 0 for the root
    ''' article node, otherwise the level taken from the node's NodoEstructura.
    ''' GridRutas_SelectionChanged loads nothing while it is -1.
    ''' </summary>
    Private mintNivel As Integer
    ''' <summary>
    ''' Structure component id of the selected node: -1 after a reset, 0 for the root node. It
    ''' becomes the default IDEstrComp of new condition, action and characteristic rows.
    ''' </summary>
    Private mintIDEstrComp As Integer
    ''' <summary>
    ''' Article of the selected node. While it is empty, GridRutas is not requeried. It also becomes
    ''' the default IDComponente of new rows.
    ''' </summary>
    Private mstrIDArticulo As String

    ''' <summary>
    ''' Fills the coded columns with their enum lists and attaches the grid actions before any
    ''' record is shown.
    ''' </summary>
    Private Sub MntoEstructuraConfig_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadEnums()
        LoadGridActions()
    End Sub

    ''' <summary>
    ''' Binds each coded column to a named enum list so stored codes appear as names. Every column
    ''' key used here must exist in the grid layouts or the lookup fails.
    ''' </summary>
    Private Sub LoadEnums()
        Cyrinex.Expertis.Engine.UI.EnumData.PopulateValueList("enumTipoAccion", Me.GridAccion.Columns("TipoAccion"))
        Cyrinex.Expertis.Engine.UI.EnumData.PopulateValueList("enumObjetoCampoRuta", Me.GridAccion.Columns("ObjetoCampo"))
        Cyrinex.Expertis.Engine.UI.EnumData.PopulateValueList("enumTipoValorAccion", Me.GridAccion.Columns("TipoValor"))
        Cyrinex.Expertis.Engine.UI.EnumData.PopulateValueList("enumTipoCaracteristica", Me.GridCaracteristicas.Columns("TipoCaracteristica"))
        Cyrinex.Expertis.Engine.UI.EnumData.PopulateValueList("enumTipoValor", Me.GridCaracteristicas.Columns("TipoValor"))
        Cyrinex.Expertis.Engine.UI.EnumData.PopulateValueList("enumTipoDato", Me.GridCaracteristicas.Columns("TipoDato"))
    End Sub

    ''' <summary>
    ''' One Action instance is shared by both grids, so its handler cannot know its caller and picks
    ''' the grid by focus instead.
    ''' </summary>
    Private Sub LoadGridActions()

        Dim action As New Cyrinex.Expertis.Engine.UI.Action("Ver Característica", AddressOf AccionGridAbrirCaracteristica, ExpertisApp.GetIcon("palette.ico", Nothing))
        Me.GridAccion.Actions.Add(CType(action, Cyrinex.Expertis.Engine.ActionBase))
        Me.GridCaracteristicas.Actions.Add(CType(action, Cyrinex.Expertis.Engine.ActionBase))

    End Sub

    ''' <summary>
    ''' The characteristic id lives in a different column per grid: ObjetoCaracteristica in the
    ''' action grid and IDCaracteristica in the characteristics grid. If neither grid has focus, or
    ''' the chosen grid has no data source, nothing opens.
    ''' </summary>
    Private Sub AccionGridAbrirCaracteristica()

        Dim grid As Cyrinex.Expertis.Engine.UI.Grid
        Dim strCampoCaracteristica As String

        If Me.GridAccion.Focused Then
            grid = Me.GridAccion
            strCampoCaracteristica = "ObjetoCaracteristica"
        ElseIf Me.GridCaracteristicas.Focused Then
            grid = Me.GridCaracteristicas
            strCampoCaracteristica = "IDCaracteristica"
        Else
            Exit Sub
        End If

        If Not IsNothing(grid.DataSource) Then
            General.AbrirMntoCaracteristica(CStr(grid.Value(strCampoCaracteristica)))
        End If
    End Sub

    ''' <summary>
    ''' Limits the form's main search to articles flagged Configurable.
    ''' </summary>
    Private Sub MntoRutaConfig_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles Me.SetPredefinedFilter
        e.Filter.Add(New Cyrinex.Expertis.Engine.BooleanFilterItem("Configurable", True))
    End Sub

    ''' <summary>
    ''' The tree, the grids and both formula boxes belong to the previous record, so they are
    ''' emptied before the new article's main structure and route are looked up.
    ''' </summary>
    Private Sub MntoEstructuraConfig_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        Me.lblDescNodo.Text = String.Empty
        Me.tvwEstructuras.Nodes.Clear()
        Me.GridCondicion.DataSource = Nothing
        Me.GridAccion.DataSource = Nothing
        Me.GridCaracteristicas.DataSource = Nothing
        Me.GridRutas.DataSource = Nothing
        Me.txtFormulaCondicion.Text = String.Empty
        Me.txtFormulaAccion.Text = String.Empty

        GetEstructuraPrincipal()
        GetRutaPrincipal()
    End Sub

    ''' <summary>
    ''' After saving, the main structure and route are read again so both search boxes match the
    ''' stored record.
    ''' </summary>
    Private Sub MntoEstructuraConfig_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated
        Me.GetEstructuraPrincipal()
        Me.GetRutaPrincipal()
    End Sub

    ''' <summary>
    ''' Both lookups share this filter, which limits the choices to structures and routes of the
    ''' article in the header.
    ''' </summary>
    Private Sub AdvIDEstructura_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDEstructura.SetPredefinedFilter, AdvIDRuta.SetPredefinedFilter
        e.Filter.Add(New Cyrinex.Expertis.Engine.StringFilterItem("IDArticulo", txtIDArticulo.Text))
    End Sub

    ''' <summary>
    ''' A change in either lookup redraws the tree. PintarArbol only draws it when both hold a
    ''' value.
    ''' </summary>
    Private Sub AdvIDEstructura_AdvIDRuta_SelectionChanged(ByVal sender As Object, _
            ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvIDEstructura.SelectionChanged, AdvIDRuta.SelectionChanged
        PintarArbol()
    End Sub

    ''' <summary>
    ''' Reads the view frmEstructuraPrincipal for the header article and keeps the first row only.
    ''' The box is cleared first, so an article with no main structure leaves it empty. Appending
    ''' String.Empty turns a database null into an empty string before CStr.
    ''' </summary>
    Private Sub GetEstructuraPrincipal()
        Me.AdvIDEstructura.Text = String.Empty

        Dim dt As DataTable, flt As Filter
        flt = New Filter
        flt.Add(New StringFilterItem("IDArticulo", Me.txtIDArticulo.Text))
        dt = (New DataEngine).Filter("frmEstructuraPrincipal", flt, Nothing, Nothing, False, False)
        If dt.Rows.Count > 0 Then
            Me.AdvIDEstructura.Text = CStr(dt.Rows(0).Item("IDEstructura") & String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Same lookup as GetEstructuraPrincipal, but for the main route, taken from the view
    ''' frmRutaPrincipal and its IDRuta column.
    ''' </summary>
    Private Sub GetRutaPrincipal()
        Me.AdvIDRuta.Text = String.Empty

        Dim dt As DataTable, flt As Filter
        flt = New Filter
        flt.Add(New StringFilterItem("IDArticulo", Me.txtIDArticulo.Text))
        dt = (New DataEngine).Filter("frmRutaPrincipal", flt, Nothing, Nothing, False, False)
        If dt.Rows.Count > 0 Then
            Me.AdvIDRuta.Text = CStr(dt.Rows(0).Item("IDRuta") & String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Always clears the tree and the four grids. It redraws only when the article, structure and
    ''' route are all non-empty. For article A1 the root reads "Artículo -&gt; A1". The root has no
    ''' Tag, and AfterSelect and BeforeExpand use that to tell it apart from component nodes.
    ''' </summary>
    Private Sub PintarArbol()
        Me.tvwEstructuras.Nodes.Clear()
        Me.GridCondicion.DataSource = Nothing
        Me.GridAccion.DataSource = Nothing
        Me.GridCaracteristicas.DataSource = Nothing
        Me.GridRutas.DataSource = Nothing

        If Length(Me.txtIDArticulo.Text) > 0 AndAlso Length(Me.AdvIDEstructura.Text) > 0 AndAlso Length(Me.AdvIDRuta.Value) > 0 Then
            Dim nNodo As TreeNode, NombreArbol As String
            NombreArbol = "Artículo -> " & Me.txtIDArticulo.Text
            nNodo = Me.tvwEstructuras.Nodes.Add(NombreArbol)
            nNodo.ImageIndex = 1
            nNodo.SelectedImageIndex = 0
            Call General.PintarEstructura(Me.txtIDArticulo.Text, Me.tvwEstructuras, nNodo, Me.AdvIDEstructura.Text)
        End If
    End Sub

    ''' <summary>
    ''' Skips the root, because it has no parent. A component node drops its children and has them
    ''' drawn again for its own article, so every expansion reloads from the data. With no structure
    ''' chosen, a message is shown and the node is left with no children.
    ''' </summary>
    Private Sub tvwEstructuras_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tvwEstructuras.BeforeExpand
        Dim IDArticulo As String
        If Not e.Node.Parent Is Nothing Then
            IDArticulo = CType(e.Node.Tag, General.NodoEstructura).IDArticulo
            e.Node.Nodes.Clear()

            If Length(Me.AdvIDEstructura.Text) > 0 Then
                Call General.PintarEstructura(IDArticulo, e.Node.TreeView, e.Node, Me.AdvIDEstructura.Text)
            Else
                ExpertisApp.GenerateMessage("Debe indicar la estructura.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If

        End If
    End Sub

    ''' <summary>
    ''' All selection state and grid data are reset first, so a failed or partial load never keeps
    ''' values from the previous node.
    ''' </summary>
    Private Sub tvwEstructuras_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvwEstructuras.AfterSelect
        Dim oFilter As Cyrinex.Expertis.Engine.Filter
        e.Node.EnsureVisible()
        Me.GridCondicion.DataSource = Nothing
        Me.GridAccion.DataSource = Nothing
        Me.GridCaracteristicas.DataSource = Nothing
        Me.GridRutas.DataSource = Nothing
        Me.txtFormulaCondicion.Text = String.Empty
        Me.txtFormulaAccion.Text = String.Empty
        Me.GridCondicion.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridAccion.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.mintNivel = -1
        Me.mintIDEstrComp = -1
        Me.mstrIDArticulo = String.Empty
        ' Defaults to True, so the root node, which has no NodoEstructura, always shows the
        ' VerArticuloConfig command.
        Dim configurable As Boolean = True

        If TypeOf e.Node.Tag Is General.NodoEstructura Then
            Dim oNodoEstructura As General.NodoEstructura = CType(e.Node.Tag, General.NodoEstructura)
            Me.mintIDEstrComp = oNodoEstructura.IDEstrComp
            Me.mstrIDArticulo = oNodoEstructura.IDArticulo
            Me.mintNivel = oNodoEstructura.Nivel
            configurable = oNodoEstructura.Configurable
        Else
            Me.mintIDEstrComp = 0
            Me.mstrIDArticulo = Me.txtIDArticulo.Text
            Me.mintNivel = 0
        End If

        If Length(Me.mstrIDArticulo) > 0 Then

            oFilter = New Cyrinex.Expertis.Engine.Filter
            oFilter.Add(New StringFilterItem("IDArticulo", Me.mstrIDArticulo))

            ' Only the root level is also filtered by the main route. Deeper levels list every
            ' route row of the component's article.
            If mintNivel = 0 Then
                oFilter.Add(New StringFilterItem("IDRuta", Me.AdvIDRuta.Value))
            End If

            ' Pending edits are discarded before the grid reloads with the new filter.
            Me.GridRutas.CancelData()
            Me.GridRutas.ReQuery(oFilter)

            ' The selection handler is run directly so the dependent grids load for the route row
            ' that is current after the requery.
            If Me.GridRutas.RowCount > 0 Then
                GridRutas_SelectionChanged(GridRutas, New EventArgs)
            End If
        End If

        Me.lblDescNodo.Text = e.Node.Text
        If configurable Then
            Me.UiContextTreeView.Commands("VerArticuloConfig").Visible = Janus.Windows.UI.InheritableBoolean.True
        Else
            Me.UiContextTreeView.Commands("VerArticuloConfig").Visible = Janus.Windows.UI.InheritableBoolean.False
        End If
    End Sub

    ''' <summary>
    ''' A right click shows the context menu only when it lands on a node. It does not select that
    ''' node, so the menu commands act on tvwEstructuras.SelectedNode, which can differ from the
    ''' node clicked.
    ''' </summary>
    Private Sub tvwEstructuras_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvwEstructuras.MouseDown
        Dim nNodo As TreeNode

        If e.Button = MouseButtons.Right Then
            nNodo = Me.tvwEstructuras.GetNodeAt(e.X, e.Y)
            If Not IsNothing(nNodo) Then
                Me.UiContextTreeView.Show()
            End If
        End If
    End Sub

    Private Sub GridRutas_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridRutas.SelectionChanged
        With Me.GridRutas
            ' Needs an operation row with both keys, plus a selected node (level above -1).
            ' Otherwise the grids stay as AfterSelect left them: empty, with adding disabled.
            If Length(.Value("IDRutaOp")) > 0 AndAlso Length(.Value("IDOperacion")) > 0 AndAlso Me.mintNivel > -1 Then

                Dim filtro As Cyrinex.Expertis.Engine.Filter
                filtro = New Cyrinex.Expertis.Engine.Filter
                filtro.Add(New NumberFilterItem("IDRutaOp", .Value("IDRutaOp")))
                filtro.Add(New StringFilterItem("IDOperacion", .Value("IDOperacion")))
                ' The same filter (route operation, operation, level) is applied to all three
                ' grids, so they always show one operation at one level.
                filtro.Add(New NumberFilterItem("Nivel", Me.mintNivel))

                ' New rows are allowed only from here on. AfterSelect turns this off again on the
                ' next node change.
                Me.GridCondicion.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
                Me.GridAccion.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True

                'Condicion
                Me.GridCondicion.CancelData()
                Me.GridCondicion.ReQuery(filtro)

                'Accion
                Me.GridAccion.CancelData()
                Me.GridAccion.ReQuery(filtro)

                'Caracteristicas
                Me.GridCaracteristicas.CancelData()
                Me.GridCaracteristicas.ReQuery(filtro)

                'Cargamos datos por defecto a usar en las tablas 
                Me.ChangeDefaultViewGrid(GridCondicion, .Value("IDRutaOp"), .Value("IDOperacion"))
                Me.ChangeDefaultViewGrid(GridAccion, .Value("IDRutaOp"), .Value("IDOperacion"))
                Me.ChangeDefaultViewGrid(GridCaracteristicas, .Value("IDRutaOp"), .Value("IDOperacion"))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sets column defaults so a row added in the grid carries the route operation, operation,
    ''' component article, level and component id without typing them. The route-operation and
    ''' operation values come from the caller, and the other three come from the node state. Every
    ''' grid passed here must have these five columns.
    ''' </summary>
    Private Sub ChangeDefaultViewGrid(ByVal GridAux As Cyrinex.Expertis.Engine.UI.Grid, ByVal intIDRutaOp As Integer, ByVal strIDOperacion As String)
        With GridAux
            CType(.Columns("IDRutaOp"), Janus.Windows.GridEX.GridEXColumn).DefaultValue = intIDRutaOp
            CType(.Columns("IDComponente"), Janus.Windows.GridEX.GridEXColumn).DefaultValue = Me.mstrIDArticulo
            CType(.Columns("IDOperacion"), Janus.Windows.GridEX.GridEXColumn).DefaultValue = strIDOperacion
            CType(.Columns("Nivel"), Janus.Windows.GridEX.GridEXColumn).DefaultValue = Me.mintNivel
            CType(.Columns("IDEstrComp"), Janus.Windows.GridEX.GridEXColumn).DefaultValue = Me.mintIDEstrComp
        End With
    End Sub

    ''' <summary>
    ''' Clicks outside a cell or column button leave the formula box unchanged. A click on any
    ''' column other than FormulaCondicion clears it.
    ''' </summary>
    Private Sub GridCondicion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCondicion.Click

        With Me.GridCondicion
            Dim gArea As Janus.Windows.GridEX.GridArea
            Dim column As Janus.Windows.GridEX.GridEXColumn
            Dim cKey As String

            gArea = .HitTest
            If gArea = Janus.Windows.GridEX.GridArea.Cell Or gArea = Janus.Windows.GridEX.GridArea.ColumnButton Then
                column = .ColumnFromPoint()
                If Not IsNothing(column) Then
                    cKey = column.Key

                    ' Option Compare Text makes this key comparison case-insensitive.
                    If cKey = "FormulaCondicion" Then
                        Me.txtFormulaCondicion.IDFormula = .Value("FormulaCondicion") & String.Empty
                        Me.txtFormulaCondicion.Formula = .Value("Formula") & String.Empty
                    Else
                        Me.txtFormulaCondicion.IDFormula = String.Empty
                        Me.txtFormulaCondicion.Formula = String.Empty
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' In the action grid, two columns feed the formula box. FormulaCondicion pairs with Formula,
    ''' and Valor pairs with FormulaValor. Any other column clears the box.
    ''' </summary>
    Private Sub GridAccion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridAccion.Click
        With Me.GridAccion
            Dim gArea As Janus.Windows.GridEX.GridArea
            Dim column As Janus.Windows.GridEX.GridEXColumn
            Dim cKey As String

            gArea = .HitTest
            If gArea = Janus.Windows.GridEX.GridArea.Cell Or gArea = Janus.Windows.GridEX.GridArea.ColumnButton Then
                column = .ColumnFromPoint()
                If Not IsNothing(column) Then
                    cKey = column.Key

                    If cKey = "FormulaCondicion" Then
                        Me.txtFormulaAccion.IDFormula = .Value("FormulaCondicion") & String.Empty
                        Me.txtFormulaAccion.Formula = .Value("Formula") & String.Empty
                    ElseIf cKey = "Valor" Then
                        Me.txtFormulaAccion.IDFormula = .Value("Valor") & String.Empty
                        Me.txtFormulaAccion.Formula = .Value("FormulaValor") & String.Empty
                    Else
                        Me.txtFormulaAccion.IDFormula = String.Empty
                        Me.txtFormulaAccion.Formula = String.Empty
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Any earlier "valor" search column is removed first, and it is added back only when TipoValor
    ''' is not No. This leaves at most one lookup, and none for rows without a value type.
    ''' </summary>
    Private Sub GridAccion_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridAccion.EditingCell
        Dim oAdv As Cyrinex.Expertis.Engine.UI.AdvSearchColumn
        With Me.GridAccion

            Select Case e.Column.Key
                Case "Valor"
                    'SI estoy dentro del valor, chequeo si he añadido la columna del idformula
                    For Each oAdv In .AdvSearchColumns
                        ' The comparison is case-insensitive under Option Compare Text. Exit For
                        ' follows Remove at once, so the loop does not go on over the changed
                        ' collection.
                        If oAdv.Key = "valor" Then
                            .AdvSearchColumns.Remove(oAdv)
                            Exit For
                        End If
                    Next
                    If .Value("TipoValor") = enumTipoValorAccion.No Then
                        .Columns("Valor").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    Else
                        .Columns("Valor").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                        .AdvSearchColumns.Add("CfgMaestroFormula", "valor", "IDformula")
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Handles both adding and updating. The checks run in order, and the first failure cancels and
    ''' shows a single message. For example, TipoAccion Cambiar with an empty ObjetoCampo is
    ''' cancelled there, and the TipoValor and Valor checks are skipped.
    ''' </summary>
    Private Sub GridAccion_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridAccion.AddingRecord, GridAccion.UpdatingRecord
        With Me.GridAccion
            ' A cancel already set by another handler is respected, and no check runs.
            If Not e.Cancel Then
                Dim TipoAccion As Business.BusinessEnum.enumTipoAccion

                If Length(.Value("TipoAccion")) > 0 Then
                    TipoAccion = CType(.Value("TipoAccion"), Business.BusinessEnum.enumTipoAccion)
                    ' ObjetoCampo is required only for the Anadir and Cambiar action types. Other
                    ' types may leave it empty.
                    If TipoAccion = Business.BusinessEnum.enumTipoAccion.Anadir OrElse _
                        TipoAccion = Business.BusinessEnum.enumTipoAccion.Cambiar Then
                        If Length(.Value("ObjetoCampo")) = 0 Then
                            e.Cancel = True
                            ExpertisApp.GenerateMessage("Objeto Campo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    End If
                End If
                If Not e.Cancel AndAlso Length(.Value("TipoValor")) = 0 Then
                    e.Cancel = True
                    ExpertisApp.GenerateMessage("Tipo Valor es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
                If Not e.Cancel AndAlso Length(.Value("Valor")) = 0 Then
                    e.Cancel = True
                    ExpertisApp.GenerateMessage("Valor es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' On right click, the "Ver Característica" command is shown only when the current action row
    ''' names a characteristic. Both grids use that single shared action.
    ''' </summary>
    Private Sub GridAccion_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridAccion.MouseUp
        If e.Button = MouseButtons.Right Then
            If Not IsNothing(Me.GridAccion) AndAlso Me.GridAccion.RowCount > 0 Then
                If Length(Me.GridAccion.Value("ObjetoCaracteristica")) > 0 Then
                    Me.GridAccion.UiCommandManager1.Commands("Ver Característica").Visible = Janus.Windows.UI.InheritableBoolean.True
                Else
                    Me.GridAccion.UiCommandManager1.Commands("Ver Característica").Visible = Janus.Windows.UI.InheritableBoolean.False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens article maintenance for the selected node's article. The root node, which has no
    ''' NodoEstructura, uses the header article.
    ''' </summary>
    Private Sub VerArticulo1_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles VerArticulo1.Click
        Dim nNodo As TreeNode
        Dim strIDArticulo As String

        nNodo = Me.tvwEstructuras.SelectedNode
        If Not IsNothing(nNodo) Then
            If TypeOf nNodo.Tag Is General.NodoEstructura Then
                strIDArticulo = CType(nNodo.Tag, General.NodoEstructura).IDArticulo
            Else
                strIDArticulo = Me.txtIDArticulo.Text
            End If

            Call General.AbrirMntoArticulo(strIDArticulo)
        End If

    End Sub

    ''' <summary>
    ''' Same node-to-article rule as VerArticulo1_Click, but opens the article's configuration
    ''' maintenance.
    ''' </summary>
    Private Sub VerArticuloConfig1_Click(ByVal sender As Object, _
        ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles VerArticuloConfig1.Click
        Dim nNodo As TreeNode
        Dim strIDArticulo As String

        nNodo = Me.tvwEstructuras.SelectedNode
        If Not IsNothing(nNodo) Then
            If TypeOf nNodo.Tag Is General.NodoEstructura Then
                strIDArticulo = CType(nNodo.Tag, General.NodoEstructura).IDArticulo
            Else
                strIDArticulo = Me.txtIDArticulo.Text
            End If

            Call General.AbrirMntoArticuloConfiguracion(strIDArticulo)
        End If
    End Sub

    ''' <summary>
    ''' Both formula boxes share this handler, which opens the formula viewer for the requested
    ''' formula id.
    ''' </summary>
    Private Sub txtFormulaCondicionAccion_CargarFormula(ByVal IDFormula As String) Handles txtFormulaAccion.CargarFormula, txtFormulaCondicion.CargarFormula
        Dim frmVisor As New frmVisorFormulas
        frmVisor.AbrirVisorFormulas(IDFormula, True)
    End Sub

End Class
