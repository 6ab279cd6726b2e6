' Lets the user edit configurator characteristics, conditions and actions for one article under
' one chosen structure. When a record is navigated to, the form clears its tree, grids and formula
' boxes, then looks up the article's principal structure. PintarArbol builds a tree with the
' article as an untagged root node; every other node carries a NodoEstructura tag. Selecting a
' node re-queries the three grids with one shared filter and sets column defaults so new rows
' belong to that node. Option Compare Text makes every string comparison here case-insensitive,
' including the Select Case keys and the "valor" search-column check.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Configurador.CfgEstructuraAccion
Imports Cyrinex.Expertis.Business.Configurador.CfgEstructuraCara
Imports Cyrinex.Expertis.Business.Configurador.CfgEstructuraCondicion
Imports Cyrinex.Expertis.Business.Configurador.CfgEstructuraCaracteristica
Imports Cyrinex.Expertis.Business.Configurador.CfgEstructura
Imports Cyrinex.Expertis.Business.Configurador.CfgMaestroFormula
Imports Cyrinex.Expertis.Business.Configurador
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.Articulos.General
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

''' <summary>
''' Form for the configurator structure of an article. The grids, tree, tab control, context menu
''' and text boxes it uses are designer fields, so they only exist after InitializeComponent has run
''' in the constructor.
''' </summary>
Public Class MntoEstructuraConfig

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#Region "Conceptos Configurador"

    '*************************************************************************************
    '************************* FORMULARIO DE CARACTERISTICAS *****************************
    '*************************************************************************************
    '
    '   CONCEPTOS:
    '               - ESTRUCTURA (IDEstructura): Id único que define una estructura
    '               ( ver tabla CfgEstructura).
    '               - ESTUCTURA COMPONENTE (IDEstrComp): Id único que define la 
    '                 clasificacion de un componente sobre una estrucutra (tabla CfgEstructuraComponente).
    '                 Un artículo podrá estar clasificado sobre una estructura de n estrcucturas componentes.
    '               - AVANZADA CARACTERISTICAS (Caracteristicas): Son formulas (uso del Editor de formulas)
    '                 que configuran el valor predeterminado de una Caracteristica.
    '               - AVANZADA ACCIÓN (Accion): Son formulas (uso del Editor de formulas)
    '                 que definen una acción concreta para una Caracteristica concreta. 
    '  FUNCIONAMIENTO:
    '
    '   El objetivo de este formulario es definir características, acciones y condiciones sobre un artículo
    '   bajo una estructura concreta. De esta forma, una característica tendrá uno o varios tipos de valores
    '   predeterminados y posteriormente utilizado en una condición y una acción. Es necesario, por lo tanto, la definicion
    '   del artículo y estructura concreta.
    '
    '*************************************************************************************
    '****************************** GRID CARACTERÍSTICAS *********************************
    '*************************************************************************************
    '
    '   CONCEPTOS:
    '               - Los datos del grid se establecen con la finalidad de definir una característica 
    '                 y para ello se utiliza la tabla de CfgEstructuraCaracteristica. Cada estructura
    '                 tendrá definido varias características y para ello el grid sólo permite insertar,
    '                 modificar y borrar registros.
    ' 
    '*************************************************************************************
    '****************************** GRID CONDICIONES ************************************
    '*************************************************************************************
    '   
    '   FUNCIONAMIENTO:
    '               - Las condiciones son fórmulas configuradas a través de la tramitación que definen
    '                 las características y posteriormente se utiliza esta características en la configuración
    '                 de la definición a nivel administrativo, es decir, un agente puede definir cualquier artículo
    '                 siguiendo unas estructura determinada. Además, se ha configurado unas condiciones que se
    '                 cumplen para la definición del artículo. En este grid se dará la posibilidad de diseñar esa fórmula.      
    '   
    '
    '*************************************************************************************
    '****************************** GRID ACCION ******************************************
    '*************************************************************************************
    '
    '   FUNCIONAMIENTO:
    '               - Son fórmulas configuradas a través de la tramitación que definen acciones sobre
    '                 determinadas formulas. 

#End Region

#Region " FUNCIONES GLOBALES FORMULARIO CFGESTRUCTURA"

    ''' <summary>
    ''' Fills the enum value lists before registering the grid actions, so coded columns show their
    ''' names as soon as data arrives.
    ''' </summary>
    Private Sub MntoEstructuraConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEnums()
        LoadGridActions()
    End Sub

    ''' <summary>
    ''' Binds each named enum to one grid column's value list. TipoValor appears in both grids but
    ''' takes a different enum in each: enumTipoValorAccion for actions and enumTipoValor for
    ''' characteristics.
    ''' </summary>
    Private Sub LoadEnums()
        EnumData.PopulateValueList("enumTipoAccion", Me.GridAccion.Columns.Item("TipoAccion"))
        EnumData.PopulateValueList("enumObjetoCampo", Me.GridAccion.Columns.Item("ObjetoCampo"))
        EnumData.PopulateValueList("enumTipoValorAccion", Me.GridAccion.Columns.Item("TipoValor"))
        EnumData.PopulateValueList("enumTipoCaracteristica", Me.GridCaracteristicas.Columns.Item("TipoCaracteristica"))
        EnumData.PopulateValueList("enumTipoValor", Me.GridCaracteristicas.Columns.Item("TipoValor"))
        EnumData.PopulateValueList("enumTipoDato", Me.GridCaracteristicas.Columns.Item("TipoDato"))
    End Sub

    ''' <summary>
    ''' Adds a single "Ver Característica" action to both grids. The shared handler finds the grid
    ''' that issued it from keyboard focus.
    ''' </summary>
    Private Sub LoadGridActions()

        ' Añadimos la acción 'Abrir Característica' a los grid de acción y de características
        Dim nuevaAccion As New Cyrinex.Expertis.Engine.UI.Action("Ver Característica", AddressOf AccionGridAbrirCaracteristica, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("palette.ico", Nothing))

        ' Asociamos la acción a los grids  
        Me.GridAccion.Actions.Add(nuevaAccion)
        ' The same Action instance is added to both grids. The command name that
        ' GridAccion_MouseUp toggles is the same text given to the action here.
        Me.GridCaracteristicas.Actions.Add(nuevaAccion)

    End Sub

    ''' <summary>
    ''' Opens the characteristic maintenance for the current row of whichever grid has focus. Each
    ''' grid stores the characteristic ID in a different column.
    ''' </summary>
    Private Sub AccionGridAbrirCaracteristica()

        Dim oGrid As Grid
        Dim campoClave As String

        ' If neither grid has focus, oGrid stays Nothing and the check below skips opening
        ' anything.
        If GridAccion.Focused Then
            oGrid = GridAccion
            campoClave = "ObjetoCaracteristica"
        ElseIf GridCaracteristicas.Focused Then
            oGrid = GridCaracteristicas
            campoClave = "IDCaracteristica"
        End If

        ' A grid without a data source, for example after a navigation reset, has no current row
        ' to read.
        If Not IsNothing(oGrid) AndAlso Not IsNothing(oGrid.DataSource) Then
            AbrirMntoCaracteristica(CStr(oGrid.Value(campoClave)))
        End If

    End Sub

    ''' <summary>
    ''' Restricts record navigation on this form to articles flagged as Configurable.
    ''' </summary>
    Private Sub MntoEstructuraConfig_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles Me.SetPredefinedFilter
        e.Filter.Add(New BooleanFilterItem("Configurable", True))
    End Sub

    ''' <summary>
    ''' Resets every per-record view so the tree, grids and formulas of the previous article cannot
    ''' stay visible. The principal structure is then reloaded.
    ''' </summary>
    Private Sub MntoEstructuraConfig_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        Me.lblDescNodo.Text = String.Empty
        Me.tvwEstructuras.Nodes.Clear()
        GridCondicion.DataSource = Nothing
        GridAccion.DataSource = Nothing
        Me.GridCaracteristicas.DataSource = Nothing
        Me.txtFormulaCondicion.IDFormula = String.Empty
        Me.txtFormulaCondicion.Formula = String.Empty
        Me.txtFormulaAccion.IDFormula = String.Empty
        Me.txtFormulaAccion.Formula = String.Empty

        ' Puts the new article's principal structure into AdvIDEstructura, which the tree and the
        ' grid defaults below read.
        Me.GetEstructuraPrincipal()
        'Llamamos a los métodos.
        Me.GridCondicion_GotFocus(Me.GridCondicion, New System.EventArgs)
        ' The GotFocus handlers are called directly so the grids pick up the new IDPadre and
        ' IDEstructura defaults without waiting for a real focus change. Each handler only
        ' overwrites a default when the source value is not empty.
        Me.GridAccion_GotFocus(Me.GridAccion, New System.EventArgs)
        Me.GridCaracteristicas_GotFocus(Me.GridCaracteristicas, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' After a save, the principal structure is read again, since the saved record may have changed
    ''' it.
    ''' </summary>
    Private Sub MntoEstructuraConfig_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated
        Me.GetEstructuraPrincipal()
    End Sub

    ''' <summary>
    ''' Limits the structure search to structures defined for the article currently on the form.
    ''' </summary>
    Private Sub AdvIDEstructura_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDEstructura.SetPredefinedFilter
        e.Filter.Add(New StringFilterItem("IDArticulo", Me.txtIDArticulo.Text))
    End Sub

    ''' <summary>
    ''' Choosing a different structure invalidates the whole tree, so it is rebuilt.
    ''' </summary>
    Private Sub AdvIDEstructura_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvIDEstructura.SelectionChanged
        PintarArbol()
    End Sub

    ''' <summary>Función que permite situar la clasificación de la estructura sobre el articulo inicial.</summary>
    Private Sub GetEstructuraPrincipal()
        ' Cleared first so an article with no principal structure ends up with an empty field
        ' instead of the previous article's value.
        Me.AdvIDEstructura.Text = String.Empty
        Dim flt As New Filter
        flt.Add(New StringFilterItem("IDArticulo", Me.txtIDArticulo.Text))
        Dim dt As DataTable
        ' Queries the frmEstructuraPrincipal source filtered by article. Only the first returned
        ' row is used.
        dt = (New Engine.BE.DataEngine).Filter("frmEstructuraPrincipal", flt, Nothing, Nothing, False, False)

        If dt.Rows.Count > 0 Then
            ' Concatenating with String.Empty turns a DBNull IDEstructura into an empty string
            ' instead of failing.
            Me.AdvIDEstructura.Text = dt.Rows(0)("IDEstructura") & String.Empty
        End If
    End Sub

    ''' <summary>Función que permite generar la estructura sobre el artículo inicial.</summary>
    Private Sub PintarArbol()
        ' Clears the tree and all three grids before redrawing, so nothing from the earlier
        ' structure survives even when nothing is drawn.
        Me.tvwEstructuras.Nodes.Clear()
        GridCondicion.DataSource = Nothing
        GridAccion.DataSource = Nothing
        GridCaracteristicas.DataSource = Nothing

        ' Both the article and the structure are needed; if either is missing, the tree stays
        ' empty.
        If Length(Me.txtIDArticulo.Text) > 0 AndAlso Length(Me.AdvIDEstructura.Text) > 0 Then

            Dim strTextPrin As String = "Artículo -> " & Me.txtIDArticulo.Text
            ' The root node gets no Tag. Other handlers rely on this: a node whose Tag is not a
            ' NodoEstructura is read as the form's own article.
            Dim nodePrin As TreeNode = Me.tvwEstructuras.Nodes.Add(strTextPrin)
            nodePrin.ImageIndex = 1
            nodePrin.SelectedImageIndex = 0
            ' Adds the structure's child nodes under the root for this article and structure.
            PintarEstructura(Me.txtIDArticulo.Text, Me.tvwEstructuras, nodePrin, Me.AdvIDEstructura.Text)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Fills a node's children lazily each time it expands.
    ''' </summary>
    Private Sub tvwEstructuras_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tvwEstructuras.BeforeExpand
        ' The root is skipped because PintarArbol already drew its children, and it has no
        ' NodoEstructura tag to cast.
        If Not e.Node.Parent Is Nothing Then
            Dim strIDArticulo As String
            strIDArticulo = CType(e.Node.Tag, NodoEstructura).IDArticulo
            ' Old children are removed first, so repeated expansions re-query instead of adding
            ' duplicates.
            e.Node.Nodes.Clear()
            If Length(Me.AdvIDEstructura.Text) > 0 Then
                PintarEstructura(strIDArticulo, e.Node.TreeView, e.Node, Me.AdvIDEstructura.Text)
            Else
                ExpertisApp.GenerateMessage("Debe indicar la estructura.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the three grids for the selected node. It is also called directly after imports to
    ''' reload the grids.
    ''' </summary>
    Private Sub tvwEstructuras_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvwEstructuras.AfterSelect
        e.Node.EnsureVisible()
        GridCondicion.DataSource = Nothing
        GridAccion.DataSource = Nothing
        GridCaracteristicas.DataSource = Nothing
        Me.txtFormulaCondicion.IDFormula = String.Empty
        Me.txtFormulaCondicion.Formula = String.Empty
        Me.txtFormulaAccion.IDFormula = String.Empty
        Me.txtFormulaAccion.Formula = String.Empty

        ' A value of -1 means "unknown" for IDEstrComp and Nivel, here and in
        ' ChangeDefaultViewGrid.
        Dim IDEstrComp As Integer = -1
        Dim strIDComponente As String
        Dim Nivel As Integer = -1
        Dim configurable As Boolean = True
        If TypeOf e.Node.Tag Is NodoEstructura Then
            IDEstrComp = CType(e.Node.Tag, NodoEstructura).IDEstrComp
            strIDComponente = CType(e.Node.Tag, NodoEstructura).IDArticulo
            Nivel = CType(e.Node.Tag, NodoEstructura).Nivel
            configurable = CType(e.Node.Tag, NodoEstructura).Configurable
        Else
            IDEstrComp = 0
            strIDComponente = Me.txtIDArticulo.Text
            Nivel = 0
        End If

        'Filtro
        If IDEstrComp > -1 And Length(strIDComponente) > 0 Then


            Dim filtro As New Filter
            filtro.Add(New StringFilterItem("IDComponente", strIDComponente))
            filtro.Add(New NumberFilterItem("IDEstrComp", IDEstrComp))
            filtro.Add(New NumberFilterItem("Nivel", Nivel))
            ' IDPadre is always the form's article, even for deeper components, so rows are kept
            ' per parent article.
            filtro.Add(New StringFilterItem("IDPadre", Me.txtIDArticulo.Text))

            Me.GridCondicion.ReQuery(filtro)
            Me.GridAccion.ReQuery(filtro)
            Me.GridCaracteristicas.ReQuery(filtro)
        End If
        Me.lblDescNodo.Text = e.Node.Text

        ' New condition and action rows default to the selected node's component, IDEstrComp and
        ' Nivel. The characteristics grid gets only the IDPadre and IDEstructura defaults set by
        ' its GotFocus handler.
        Me.ChangeDefaultViewGrid(Me.GridCondicion, IDEstrComp, strIDComponente, Nivel)
        Me.ChangeDefaultViewGrid(Me.GridAccion, IDEstrComp, strIDComponente, Nivel)

        ' The configured-article command is offered only for configurable nodes; the root always
        ' shows it.
        If configurable Then
            Me.UiContextTreeView.Commands("VerArticuloConfig").Visible = Janus.Windows.UI.InheritableBoolean.True
        Else
            Me.UiContextTreeView.Commands("VerArticuloConfig").Visible = Janus.Windows.UI.InheritableBoolean.False
        End If

        ' Shows only the import command that matches the active tab: characteristics, conditions
        ' or actions.
        Select Case Me.TabEstructura.SelectedTab.Key
            Case "Caracteristica"
                Me.UiContextTreeView.Commands("Importacion").Visible = Janus.Windows.UI.InheritableBoolean.True
                Me.UiContextTreeView.Commands("ImportacionCond").Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.UiContextTreeView.Commands("ImportacionAcc").Visible = Janus.Windows.UI.InheritableBoolean.False
            Case "Condicion"
                Me.UiContextTreeView.Commands("Importacion").Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.UiContextTreeView.Commands("ImportacionCond").Visible = Janus.Windows.UI.InheritableBoolean.True
                Me.UiContextTreeView.Commands("ImportacionAcc").Visible = Janus.Windows.UI.InheritableBoolean.False
            Case "Accion"
                Me.UiContextTreeView.Commands("Importacion").Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.UiContextTreeView.Commands("ImportacionCond").Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.UiContextTreeView.Commands("ImportacionAcc").Visible = Janus.Windows.UI.InheritableBoolean.True
        End Select



    End Sub

    'Modificamos de forma provisional la vista por defecto del Grid de Acciones.
    Private Sub ChangeDefaultViewGrid(ByVal GridAux As Cyrinex.Expertis.Engine.UI.Grid, ByVal intIDEstrComp As Integer, ByVal strIDArticulo As String, ByVal intNivel As Integer)
        With GridAux
            ' All three defaults are reset to DBNull first, so a value from a previously selected
            ' node cannot leak into a row for this node.
            .Columns("IDComponente").DefaultValue = DBNull.Value
            .Columns("IDEstrComp").DefaultValue = DBNull.Value
            .Columns("Nivel").DefaultValue = DBNull.Value

            ' Only known values become defaults: an IDEstrComp or Nivel of -1, or an empty
            ' article, leaves DBNull. For example, Nivel -1 leaves Nivel with no default.
            If intIDEstrComp > -1 Then .Columns("IDEstrComp").DefaultValue = intIDEstrComp
            If Length(strIDArticulo) > 0 Then .Columns("IDComponente").DefaultValue = strIDArticulo
            If intNivel > -1 Then .Columns("Nivel").DefaultValue = intNivel

        End With
    End Sub

    'Capturamos la acción para abrir el menú contextual.
    Private Sub tvwEstructuras_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvwEstructuras.MouseDown
        ' Shows the tree's context menu only when the right click lands on a node.
        If e.Button = MouseButtons.Right Then
            Dim nodeCurr As TreeNode = Me.tvwEstructuras.GetNodeAt(e.X, e.Y)
            If Not IsNothing(nodeCurr) Then
                ' The clicked node is used only to decide whether to show the menu. The menu
                ' commands act on tvwEstructuras.SelectedNode, which can be a different node.
                UiContextTreeView.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the formula behind a condition row in txtFormulaCondicion.
    ''' </summary>
    Private Sub GridCondicion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCondicion.Click

        Dim oGrid As Grid = GridCondicion
        Dim hitTest As Janus.Windows.GridEX.GridArea = oGrid.HitTest()

        ' Clicks outside a cell, such as on headers, leave the formula box unchanged.
        If hitTest = Janus.Windows.GridEX.GridArea.Cell _
            Or hitTest = Janus.Windows.GridEX.GridArea.ExpandableCell Then
            Dim currentColumn As Janus.Windows.GridEX.GridEXColumn = oGrid.ColumnFromPoint()

            If Not IsNothing(currentColumn) Then

                Dim columnKey As String = currentColumn.Key

                Select Case columnKey

                    Case "FormulaCondicion"
                        ' The FormulaCondicion column holds the formula ID, and the Formula column
                        ' holds its text.
                        Me.txtFormulaCondicion.IDFormula = oGrid.Value("FormulaCondicion") & String.Empty
                        Me.txtFormulaCondicion.Formula = oGrid.Value("Formula") & String.Empty
                    ' Clicking any other cell clears the box, so it never shows a formula that
                    ' doesn't belong to the clicked cell.
                    Case Else
                        Me.txtFormulaCondicion.IDFormula = String.Empty
                        Me.txtFormulaCondicion.Formula = String.Empty
                End Select
            End If
        End If
    End Sub

    Private Sub GridAccion_AdvSearchNotInList(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchNotInListEventArgs) Handles GridAccion.AdvSearchNotInList
        ' Leaves the event uncancelled when an advanced-search column value is not found in its
        ' list.
        e.Cancel = False
    End Sub

    ''' <summary>
    ''' Shows in txtFormulaAccion the formula behind the clicked action cell.
    ''' </summary>
    Private Sub GridAccion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridAccion.Click

        Dim oGrid As Grid = GridAccion
        Dim hitTest As Janus.Windows.GridEX.GridArea = oGrid.HitTest()

        If hitTest = Janus.Windows.GridEX.GridArea.Cell _
            Or hitTest = Janus.Windows.GridEX.GridArea.ExpandableCell Then
            Dim currentColumn As Janus.Windows.GridEX.GridEXColumn = oGrid.ColumnFromPoint()

            If Not IsNothing(currentColumn) Then

                Dim columnKey As String = currentColumn.Key

                Select Case columnKey

                    ' For the condition column, the ID comes from FormulaCondicion and the text
                    ' from Formula.
                    Case "FormulaCondicion"
                        Me.txtFormulaAccion.IDFormula = oGrid.Value("FormulaCondicion") & String.Empty
                        Me.txtFormulaAccion.Formula = oGrid.Value("Formula") & String.Empty

                    ' For Valor, the cell holds the formula ID and FormulaValor holds its text.
                    ' This only refers to a formula when TipoValor is not Literal (see
                    ' GridAccion_EditingCell).
                    Case "Valor"
                        Me.txtFormulaAccion.IDFormula = oGrid.Value("Valor") & String.Empty
                        Me.txtFormulaAccion.Formula = oGrid.Value("FormulaValor") & String.Empty

                    Case Else
                        Me.txtFormulaAccion.IDFormula = String.Empty
                        Me.txtFormulaAccion.Formula = String.Empty
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the Valor editor each time editing starts, so it follows the row's TipoValor.
    ''' </summary>
    Private Sub GridAccion_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridAccion.EditingCell

        Dim oGrid As Grid = Me.GridAccion
        Select Case e.Column.Key

            Case "Valor"
                ' Any existing search column on Valor is removed first, so repeated edits don't
                ' stack up search columns.
                For Each searchColumn As AdvSearchColumn In oGrid.AdvSearchColumns()
                    If searchColumn.Key = "valor" Then
                        oGrid.AdvSearchColumns.Remove(searchColumn)
                        ' Leaving the loop right after Remove avoids continuing to enumerate a
                        ' collection that was just changed.
                        Exit For
                    End If
                Next

                ' A literal value is typed directly with no button. Any other value type gets a
                ' button that searches CfgMaestroFormula by IDformula.
                If oGrid.Value("TipoValor") = enumTipoValorAccion.Literal Then
                    oGrid.Columns("Valor").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.None
                Else
                    oGrid.Columns("Valor").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.AutoEdit
                    oGrid.AdvSearchColumns.Add("CfgMaestroFormula", "valor", "IDformula")
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Validates an action row on both add and update, and cancels the save at the first missing
    ''' value. This shows one message per attempt.
    ''' </summary>
    Private Sub GridAccion_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridAccion.UpdatingRecord, GridAccion.AddingRecord
        Dim oGrid As Grid = Me.GridAccion

        ' If another handler has already cancelled the save, no checks run and no messages appear.
        If Not e.Cancel Then
            Dim tipoAccion As enumTipoAccion
            If Length(oGrid.Value("TipoAccion")) > 0 Then
                tipoAccion = CInt(oGrid.Value("TipoAccion"))
                ' ObjetoCampo is required only when TipoAccion is ModificarCampo. An empty
                ' TipoAccion skips this check.
                If tipoAccion = enumTipoAccion.ModificarCampo Then
                    If Length(oGrid.Value("ObjetoCampo")) = 0 Then
                        e.Cancel = True
                        ExpertisApp.GenerateMessage("Objeto Campo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
            End If

            ' Each later check runs only if the earlier checks passed. For example, a row missing
            ' both TipoValor and Valor reports only TipoValor.
            If Not e.Cancel AndAlso Length(oGrid.Value("TipoValor")) = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("Tipo Valor es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

            If Not e.Cancel AndAlso Length(oGrid.Value("Valor")) = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("Valor es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Right-clicking an action row shows "Ver Característica" only when the current row names a
    ''' characteristic in ObjetoCaracteristica.
    ''' </summary>
    Private Sub GridAccion_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridAccion.MouseUp
        'Condicionamos la visualización del comando 'Ver Característica'.
        If e.Button = MouseButtons.Right Then

            If Not IsNothing(Me.GridAccion) And Me.GridAccion.RowCount > 0 Then
                If Length(Me.GridAccion.Value("ObjetoCaracteristica")) > 0 Then
                    Me.GridAccion.UiCommandManager1.Commands.Item("Ver Característica").Visible = Janus.Windows.UI.InheritableBoolean.True
                Else
                    Me.GridAccion.UiCommandManager1.Commands.Item("Ver Característica").Visible = Janus.Windows.UI.InheritableBoolean.False
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' When editing ValorPredeterminado starts, the cell's choices are loaded from the row's
    ''' characteristic ID and its TipoValor code.
    ''' </summary>
    Private Sub GridCaracteristicas_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridCaracteristicas.EditingCell
        Select Case e.Column.Key
            Case "ValorPredeterminado"
                CargarValoresCaracteristica(Me.GridCaracteristicas, "ValorPredeterminado", _
                                            CStr(Me.GridCaracteristicas.Value("IDCaracteristica")), _
                                            CInt(Me.GridCaracteristicas.Value("TipoValor")))

        End Select
    End Sub

    'Método para importar las estructuras componentes.
    Private Sub Importacion_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Importacion.Click
        Dim nodeCurr As TreeNode = Me.tvwEstructuras.SelectedNode

        If Not IsNothing(nodeCurr) Then
            ' For a component node, only that component is imported, using its IDEstrComp,
            ' component and Nivel. For the root, the whole article's characteristics are imported,
            ' which needs both the article and the structure.
            If TypeOf nodeCurr.Tag Is NodoEstructura Then
                Dim IDEstrComp As Integer = CType(nodeCurr.Tag, NodoEstructura).IDEstrComp
                Dim strIDComponente As String = CType(nodeCurr.Tag, NodoEstructura).IDArticulo
                Dim Nivel As Integer = CType(nodeCurr.Tag, NodoEstructura).Nivel

                Dim d As New DataImportarCaracteristicasArticulo(Me.txtIDArticulo.Text, Me.AdvIDEstructura.Text)
                d.IDEstrComp = CType(nodeCurr.Tag, NodoEstructura).IDEstrComp
                d.IDComponente = CType(nodeCurr.Tag, NodoEstructura).IDArticulo
                d.Nivel = CType(nodeCurr.Tag, NodoEstructura).Nivel

                ExpertisApp.ExecuteTask(Of DataImportarCaracteristicasArticulo)(AddressOf ImportarCaracteristicas, d)
            ElseIf Length(Me.txtIDArticulo.Text) > 0 AndAlso Length(Me.AdvIDEstructura.Text) > 0 Then

                Dim dataAux As New DataImportarCaracteristicasArticulo(Me.txtIDArticulo.Text, Me.AdvIDEstructura.Text)
                ExpertisApp.ExecuteTask(Of DataImportarCaracteristicasArticulo)(AddressOf ImportarCaracteristicasArticulo, dataAux)

            Else
                ExpertisApp.GenerateMessage("Indique el artículo y su estructura.")
            End If

            ' Pending grid edits are discarded before the grid is reloaded by replaying the node
            ' selection. This reload also runs when the import was refused with a message.
            Me.GridCaracteristicas.CancelData()
            Me.tvwEstructuras_AfterSelect(Me.tvwEstructuras, New System.Windows.Forms.TreeViewEventArgs(nodeCurr))
        Else
            ExpertisApp.GenerateMessage("No se ha realizado la importación. Indique el artículo y su estructura.")
        End If

    End Sub

    'Ver artículo en el mantenimiento de artículos.
    Private Sub VerArticulo1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles VerArticulo1.Click
        Dim nodeCurr As TreeNode = Me.tvwEstructuras.SelectedNode

        If Not IsNothing(nodeCurr) Then
            Dim IDArticulo As String

            If TypeOf nodeCurr.Tag Is NodoEstructura Then
                IDArticulo = CType(nodeCurr.Tag, NodoEstructura).IDArticulo
            Else
                IDArticulo = Me.txtIDArticulo.Text
            End If

            AbrirMntoArticulo(IDArticulo)
        End If
    End Sub

    'Ver artículo en el mantenimiento de artículos configuración.
    Private Sub VerArticuloConfig1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles VerArticuloConfig1.Click
        Dim nodeCurr As TreeNode = Me.tvwEstructuras.SelectedNode

        If Not IsNothing(nodeCurr) Then
            Dim IDArticulo As String

            If TypeOf nodeCurr.Tag Is NodoEstructura Then
                IDArticulo = CType(nodeCurr.Tag, NodoEstructura).IDArticulo
            Else
                IDArticulo = Me.txtIDArticulo.Text
            End If

            AbrirMntoArticuloConfiguracion(IDArticulo)
        End If
    End Sub


    Private Sub ImportacionCond_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ImportacionCond.Click
        Dim nodeCurr As TreeNode = Me.tvwEstructuras.SelectedNode

        If Not IsNothing(nodeCurr) Then
            ' Refuses only when an article is loaded but no structure is set.
            If Length(Me.txtIDArticulo.Text) > 0 AndAlso Length(Me.AdvIDEstructura.Text) = 0 Then
                ExpertisApp.GenerateMessage("Indique el artículo y su estructura.")
            Else

                ' Only component nodes import conditions. Selecting the root just reloads the
                ' grid.
                If TypeOf nodeCurr.Tag Is NodoEstructura Then
                    Dim IDEstrComp As Integer = CType(nodeCurr.Tag, NodoEstructura).IDEstrComp
                    Dim strIDComponente As String = CType(nodeCurr.Tag, NodoEstructura).IDArticulo
                    Dim Nivel As Integer = CType(nodeCurr.Tag, NodoEstructura).Nivel

                    Dim d As New DataImportacionCondiciones(Me.txtIDArticulo.Text, strIDComponente, Me.AdvIDEstructura.Text, IDEstrComp, Nivel)

                    ' The task gets the parent article, the node's component, the structure,
                    ' IDEstrComp and Nivel.
                    ExpertisApp.ExecuteTask(Of DataImportacionCondiciones)(AddressOf ImportarCondicionesArticuloConfigurable, d)

                    ExpertisApp.GenerateMessage("Proceso finalizado.")
                End If

                ' Pending edits are dropped and the node is reselected so the imported conditions
                ' show.
                Me.GridCondicion.CancelData()
                Me.tvwEstructuras_AfterSelect(Me.tvwEstructuras, New System.Windows.Forms.TreeViewEventArgs(nodeCurr))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Mirrors ImportacionCond_Click for actions, using DataImportacionAcciones and
    ''' ImportarAccionesArticuloConfigurable.
    ''' </summary>
    Private Sub ImportacionAcc_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ImportacionAcc.Click
        Dim nodeCurr As TreeNode = Me.tvwEstructuras.SelectedNode

        If Not IsNothing(nodeCurr) Then
            If Length(Me.txtIDArticulo.Text) > 0 AndAlso Length(Me.AdvIDEstructura.Text) = 0 Then
                ExpertisApp.GenerateMessage("Indique el artículo y su estructura.")
            Else

                If TypeOf nodeCurr.Tag Is NodoEstructura Then
                    Dim IDEstrComp As Integer = CType(nodeCurr.Tag, NodoEstructura).IDEstrComp
                    Dim strIDComponente As String = CType(nodeCurr.Tag, NodoEstructura).IDArticulo
                    Dim Nivel As Integer = CType(nodeCurr.Tag, NodoEstructura).Nivel

                    Dim d As New Cyrinex.Expertis.Business.Configurador.CfgEstructuraAccion.DataImportacionAcciones(Me.txtIDArticulo.Text, strIDComponente, Me.AdvIDEstructura.Text, IDEstrComp, Nivel)

                    ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Configurador.CfgEstructuraAccion.DataImportacionAcciones) _
                    (AddressOf ImportarAccionesArticuloConfigurable, d)

                    ExpertisApp.GenerateMessage("Proceso finalizado.")
                End If

                Me.GridAccion.CancelData()
                Me.tvwEstructuras_AfterSelect(Me.tvwEstructuras, New System.Windows.Forms.TreeViewEventArgs(nodeCurr))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both formula boxes share this handler. It opens a new formula viewer for the requested
    ''' formula ID.
    ''' </summary>
    Private Sub txtFormulaCondicionAccion_CargarFormula(ByVal IDFormula As String) Handles txtFormulaCondicion.CargarFormula, txtFormulaAccion.CargarFormula
        Dim frmVisor As New frmVisorFormulas
        frmVisor.AbrirVisorFormulas(IDFormula, True)
    End Sub

    ''' <summary>
    ''' Gives new condition rows the form's article as IDPadre and the chosen structure as
    ''' IDEstructura. Empty sources leave the earlier defaults in place.
    ''' </summary>
    Private Sub GridCondicion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCondicion.GotFocus
        If Length(Me.txtIDArticulo.Text) > 0 Then
            GridCondicion.Columns("IDPadre").DefaultValue = Me.txtIDArticulo.Text
        End If

        If Length(Me.AdvIDEstructura.Value) > 0 Then
            ' The structure default reads AdvIDEstructura.Value, while the tree and filters read
            ' its Text.
            GridCondicion.Columns("IDEstructura").DefaultValue = Me.AdvIDEstructura.Value
        End If
    End Sub

    ''' <summary>
    ''' Same parent and structure defaults for new action rows.
    ''' </summary>
    Private Sub GridAccion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridAccion.GotFocus
        If Length(Me.txtIDArticulo.Text) > 0 Then
            GridAccion.Columns("IDPadre").DefaultValue = Me.txtIDArticulo.Text
        End If

        If Length(Me.AdvIDEstructura.Value) > 0 Then
            GridAccion.Columns("IDEstructura").DefaultValue = Me.AdvIDEstructura.Value
        End If
    End Sub

    ''' <summary>
    ''' Same parent and structure defaults for new characteristic rows. ChangeDefaultViewGrid does
    ''' not set this grid's component defaults.
    ''' </summary>
    Private Sub GridCaracteristicas_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCaracteristicas.GotFocus
        If Length(Me.txtIDArticulo.Text) > 0 Then
            GridCaracteristicas.Columns("IDPadre").DefaultValue = Me.txtIDArticulo.Text
        End If

        If Length(Me.AdvIDEstructura.Value) > 0 Then
            GridCaracteristicas.Columns("IDEstructura").DefaultValue = Me.AdvIDEstructura.Value
        End If
    End Sub

End Class
