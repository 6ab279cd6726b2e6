' Keeps a hierarchical category table in a form, with a tree that mirrors it. All category rows
' are loaded into a DataTable, and the tree is built from the rows that have no IDPadre, adding
' children recursively. Tree selection and the form's current record stay in sync both ways.
' Navigating to a record selects its node and loads its image. Selecting a node while RecordsState
' is Editing moves the form to that record. A context menu creates child categories with a
' computed level and sequence, or deletes the selected category and reloads everything.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.MKR

Public Class MntoCategorias

#Region "Atributos"
    ''' <summary>
    ''' Holds every category row; it is the source for building the tree and for sibling counts when
    ''' a new category's sequence is computed, and it is replaced on each reload.
    ''' </summary>
    Dim mdtCategorias As DataTable
    ''' <summary>
    ''' Reset to 0 on every tree rebuild and raised to the highest Nivel met while adding nodes.
    ''' </summary>
    Dim mNivelMaximo As Integer
    ''' <summary>
    ''' One configuration object reused for the image control on every navigation.
    ''' </summary>
    Dim Data As New DatosConfigFotoInfo
#End Region

#Region "Clase auxiliar de nodos"

    ''' <summary>
    ''' Stored in each TreeNode.Tag so searches and child creation can read the category key and
    ''' level without parsing the node text.
    ''' </summary>
    Private Class TagCategoria
        Public IDCategoria As String
        Public Nivel As Integer
        Sub New(ByVal IDCategoria As String, ByVal Nivel As Integer)
            Me.IDCategoria = IDCategoria
            Me.Nivel = Nivel
        End Sub
    End Class

#End Region

#Region "Constructor"

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Establecemos las opciones predeterminadas
        NewRow.Visible = Janus.Windows.UI.InheritableBoolean.False
        Delete.Visible = Janus.Windows.UI.InheritableBoolean.False

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    Private Sub MntoCategorias_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            Me.LoadDatos()
            Me.LoadGridActions()
        End If
    End Sub

    ''' <summary>
    ''' Order matters: the tree is built from mdtCategorias, and LoadNodoSeleccionado reads its
    ''' first row.
    ''' </summary>
    Private Sub LoadDatos()

        Me.LoadCategorias()
        Me.LoadCategoriasArbol()
        Me.LoadNodoSeleccionado()

    End Sub

    Private Sub LoadCategorias()

        Dim oDT As New DataEngine()

        ' With an empty Filter the query is not restricted, so the whole category table is
        ' fetched.
        mdtCategorias = oDT.Filter("tbMKRMaestroCategoria", New Filter, , "IDCategoria")

    End Sub

    Private Sub LoadGridActions()

        Me.GridArticulos.Actions.Add("Abrir Artículo", AddressOf Me.AbrirProducto, ExpertisApp.GetIcon("package.ico"))

    End Sub

    Private Sub AbrirProducto()

        ' Opens the article form filtered to the IDArticulo of the grid's current row.
        ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", GridArticulos.Value("IDArticulo")))

    End Sub

    Private Sub NavigatedImage()

        ' Skipped when the current record has no IDCategoria, so a blank new record loads no
        ' image.
        If Length(CurrentRow("IDCategoria")) > 0 Then

            'Operaciones necesarias solo deben realizarce una unica vez
            'Los controlsError e InitialImage debes agregarse en el código
            Data.OriginalHeight = CtrlIcon.Height
            Data.MaxHeight = 150
            Data.OriginalWidth = CtrlIcon.Width
            Data.MaxWidth = 150
            If Not ExpertisApp.GetIcon(Me.ProgramInfo.Icon) Is Nothing Then
                Data.ErrorImage = ExpertisApp.GetIcon(Me.ProgramInfo.Icon).ToBitmap
            End If
            If Not ExpertisApp.GetIcon(Me.ProgramInfo.Icon) Is Nothing Then
                Data.InitialImage = ExpertisApp.GetIcon(Me.ProgramInfo.Icon).ToBitmap
            End If
            Data.Reposicionamiento = False
            ' Assigned here with the size limits and fallback images, then assigned again below
            ' once the entity key is set.
            Me.CtrlIcon.DatosFotoInfo = Data

            'Operación necesaria cada vez que se navegue por el registro
            Data.DatosEntidad = New EntidadFotoInfo
            ' Clave and Entidad together identify which stored image belongs to this category.
            Data.DatosEntidad.Clave = CurrentRow("IDCategoria")
            Data.DatosEntidad.Entidad = "MKRCategoria"
            Data.MPoint = Me.CtrlIcon.Location
            Me.CtrlIcon.DatosFotoInfo = Data
            Me.CtrlIcon.ReEstablecerPosicion = False
            ' Runs after DatosFotoInfo is reassigned so the control loads the image for the
            ' current category.
            CtrlIcon.LoadImage()
            CtrlIcon.LoadData()
        End If
    End Sub

#End Region

#Region "Eventos"

    Private Sub cmbDescLarga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDescLarga.Click

        Dim frmT As New frmTexto
        frmT.Text = Me.lblDescCategoriaLarga.Text
        frmT.Texto = Me.txtDescCategoriaLarga.Text
        frmT.ShowDialog()
        ' The textbox is written only when the dialog returns different text.
        If Me.txtDescCategoriaLarga.Text <> frmT.Texto Then
            Me.txtDescCategoriaLarga.Text = frmT.Texto
        End If


    End Sub

    Private Sub MntoCategorias_Navigated(ByVal sender As Object, ByVal e As Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        ' Keeps the tree highlight on the record the form has moved to.
        Me.SeleccionarNodoCategoria(Me.txtIDCategoria.Text)
        Me.NavigatedImage()
    End Sub

    Private Sub MntoCategorias_RecordCanceled(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordCanceled
        ' The key field is only editable while a new record is being entered; cancelling locks it
        ' again.
        Me.txtIDCategoria.Enabled = False
    End Sub

    Public Overrides Sub UpdateData(Optional ByVal endCurrentEdit As Boolean = True)
        MyBase.UpdateData(endCurrentEdit)
        Me.txtIDCategoria.Enabled = False
        ' Rebuilds the tree so saved changes appear. Because no ID is passed down, the form then
        ' moves to the first row of mdtCategorias.
        Me.LoadDatos()
    End Sub

#End Region

#Region "Carga del Arbol"
    Private Sub LoadCategoriasArbol()
        Dim oNode As TreeNode
        Dim drCurrent As DataRow

        Me.mNivelMaximo = 0

        ' Borramos todos los nodos
        Me.treeCategorias.Nodes.Clear()

        If Not Me.mdtCategorias Is Nothing AndAlso Me.mdtCategorias.Rows.Count > 0 Then

            ' Hidden while nodes are added and shown again after the branch.
            Me.treeCategorias.Visible = False

            ' Valor inicial del padre
            oNode = Nothing

            ' Agregar cada categoria
            For Each drCurrent In Me.mdtCategorias.Select
                ' Only root rows start the recursion; a row whose IDPadre names a missing category
                ' is never added.
                If Length(drCurrent("IDPadre")) = 0 Then
                    LoadNodoCategoria(drCurrent, Me.mdtCategorias, oNode)
                End If
            Next
        Else
            'Al no existir ningún elemento en la tabla establece nuevos y enumera la secuencia

            Me.NewRow.InvokeOnClick()
            ' With an empty table a new record is opened as a root with sequence 10, and the key
            ' field is unlocked for input.
            Me.txtNivel.Value = 0
            Me.txtSecuencia.Text = 10
            Me.txtIDCategoria.Enabled = True
            Me.txtIDCategoria.Focus()

        End If

        Me.treeCategorias.Visible = True

        ' Marca que no hay cambios pendientes
        RecordsState = Engine.UI.RecordsState.Editing

    End Sub

    Private Sub LoadNodoCategoria(ByVal drCategoria As DataRow, ByVal dtCategorias As DataTable, ByVal oNode As TreeNode)

        ' Node text is "ID - Description", for example "A1 - Bebidas".
        Dim strText As String = drCategoria("IDCategoria") & " - " & drCategoria("DescCategoria")

        If oNode Is Nothing Then
            oNode = Me.treeCategorias.Nodes.Add(strText)
        Else
            oNode = oNode.Nodes.Add(strText)
        End If

        ' A null Nivel is treated as 0.
        oNode.Tag = New MntoCategorias.TagCategoria(drCategoria("IDCategoria"), CType(Nz(drCategoria("Nivel"), 0), Integer))

        ' Image 0 marks level-0 nodes and image 1 every other level; image 2 is used when a node
        ' is selected.
        If Nz(drCategoria("Nivel"), 0) = 0 Then
            ' La raiz
            oNode.ImageIndex = 0
        Else
            ' Las demas directos
            oNode.ImageIndex = 1
        End If

        If Me.mNivelMaximo < Nz(drCategoria("Nivel"), 0) Then mNivelMaximo = drCategoria("Nivel")

        oNode.SelectedImageIndex = 2

        ' Expandir automáticamente los nodos
        oNode.Expand()

        ' Agregar las subcategorias
        Dim dvSubCategories As DataView = dtCategorias.DefaultView
        ' Children are the rows whose IDPadre equals this category's ID, ordered by Nivel and then
        ' IDCategoria.
        Dim filter As New Filter
        filter.Add("IDPadre", , drCategoria("IDCategoria"))

        dvSubCategories.RowFilter = filter.Compose(New AdoFilterComposer)
        dvSubCategories.Sort = "Nivel, IDCategoria"

        Dim drvAux As DataRowView
        For Each drvAux In dvSubCategories
            LoadNodoCategoria(drvAux.Row, dtCategorias, oNode)
        Next
        oNode = Nothing

    End Sub

    Private Sub LoadNodoSeleccionado(Optional ByVal IDCategoria As String = "")

        If Not Me.mdtCategorias Is Nothing AndAlso Me.mdtCategorias.Rows.Count > 0 Then
            ' Without an ID the first loaded category is shown.
            If Length(IDCategoria) = 0 Then IDCategoria = Me.mdtCategorias.Rows(0)("IDCategoria")
            ' Refrescar datos del formulario
            Me.GotoRecord(, New StringFilterItem("IDCategoria", IDCategoria))
        Else
            treeCategorias.Enabled = True
            RecordsState = Expertis.Engine.UI.RecordsState.Editing
        End If

    End Sub

    Private Sub SeleccionarNodoCategoria(ByVal IDCategoria As String)
        Dim TreeNode As TreeNode

        ' Checks each root and then descends through GetNode, stopping once GetNode reports a
        ' match.
        For Each TreeNode In Me.treeCategorias.Nodes
            If CType(TreeNode.Tag, TagCategoria).IDCategoria = IDCategoria Then
                Me.treeCategorias.SelectedNode = TreeNode
                Exit For
            End If
            If TreeNode.Nodes.Count > 0 Then
                Dim Salir As Boolean = False
                Salir = GetNode(TreeNode, IDCategoria)
                If Salir Then Exit For
            End If
        Next

    End Sub

    Private Function GetNode(ByVal NdGet As TreeNode, ByVal IDCategoria As String) As Boolean
        GetNode = False
        Dim TreeNode As TreeNode

        For Each TreeNode In NdGet.Nodes
            ' Returns True only for a match among NdGet's direct children; deeper matches still
            ' set SelectedNode through the recursive call.
            If CType(TreeNode.Tag, TagCategoria).IDCategoria = IDCategoria Then
                Me.treeCategorias.SelectedNode = TreeNode
                GetNode = True
                Exit For
            End If
            If TreeNode.Nodes.Count > 0 Then
                GetNode(TreeNode, IDCategoria)
            End If
        Next

    End Function

    Private Sub treeCategorias_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeCategorias.AfterSelect

        ' Sólo se mueve por las categorias si no hay ninguna edición pendiente
        If RecordsState = Engine.UI.RecordsState.Editing Then
            ' While a new or changed record is pending, the state is not Editing, so clicking
            ' nodes does not navigate away from it.
            Me.LoadNodoSeleccionado(CType(e.Node.Tag, TagCategoria).IDCategoria)
        End If

    End Sub

#End Region

#Region "Menu contextual"

    Private Sub treeCategorias_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles treeCategorias.MouseDown

        If RecordsState = Expertis.Engine.UI.RecordsState.Editing AndAlso e.Button = Windows.Forms.MouseButtons.Right Then

            Dim nd As TreeNode

            Me.mnuBorrarCategoria1.Visible = Janus.Windows.UI.InheritableBoolean.False
            Me.mnuExpandir1.Visible = Janus.Windows.UI.InheritableBoolean.False
            Me.mnuContraer1.Visible = Janus.Windows.UI.InheritableBoolean.False
            ' The publish item is hidden on every right click; delete, expand and collapse appear
            ' only when the click lands on a node.
            Me.mnuPublicarCategoria1.Visible = Janus.Windows.UI.InheritableBoolean.False

            nd = Me.treeCategorias.GetNodeAt(e.X, e.Y)
            If Not IsNothing(nd) Then
                Me.mnuBorrarCategoria1.Visible = Janus.Windows.UI.InheritableBoolean.True
                Me.mnuExpandir1.Visible = Janus.Windows.UI.InheritableBoolean.True
                Me.mnuContraer1.Visible = Janus.Windows.UI.InheritableBoolean.True
            End If
            ' Clicking empty space sets SelectedNode to Nothing, so a category created from the
            ' menu becomes a root.
            Me.treeCategorias.SelectedNode = nd

            Me.menuCategoria.Show()

        End If
    End Sub

    Private Sub mnuNuevaCategoria1_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuNuevaCategoria1.Click

        Dim nd As TreeNode
        Dim filter As Filter
        Dim ArrDRCategoria() As DataRow

        nd = Me.treeCategorias.SelectedNode
        ' NewRow is clicked first, then the level and parent are filled from the node that was
        ' selected before it.
        Me.NewRow.InvokeOnClick()
        If Not nd Is Nothing Then
            ' A child is one level below its parent; for example, a parent at Nivel 1 gives Nivel
            ' 2.
            Me.txtNivel.Value = CType(nd.Tag, TagCategoria).Nivel + 1
            Me.txtIDPadre.Text = CType(nd.Tag, TagCategoria).IDCategoria
        Else
            ' With no node selected, the new category is a root at level 0.
            Me.txtNivel.Value = 0
        End If

        'Determinado el nivel y el padre calcula la secuencia buscándolos en la dt de categorias

        filter = New Filter
        ' Siblings are rows with the same Nivel and, when there is a parent, the same IDPadre.
        filter.Add(New NumberFilterItem("Nivel", txtNivel.Value))
        If Length(Me.txtIDPadre.Text) > 0 Then filter.Add(New StringFilterItem("IDPadre", Me.txtIDPadre.Text))

        ArrDRCategoria = mdtCategorias.Select(filter.Compose(New AdoFilterComposer))
        ' Sequence is (siblings + 1) * 10; for example, two existing siblings give 30.
        Me.txtSecuencia.Text = (ArrDRCategoria.Length + 1) * 10
        Me.txtIDCategoria.Enabled = True
        Me.txtIDCategoria.Focus()

    End Sub

    Private Sub mnuBorrarCategoria1_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuBorrarCategoria1.Click
        Dim nd As TreeNode

        nd = Me.treeCategorias.SelectedNode
        If Not nd Is Nothing Then
            ' Nothing is deleted unless the user answers Yes.
            If ExpertisApp.GenerateMessage("Se borrará la Categoría seleccionada. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                ' Borramos la categoria seleccionada
                ExpertisApp.ExecuteTask(Of String)(AddressOf MKRCategoria.DeleteCategoria, CType(nd.Tag, TagCategoria).IDCategoria)
                ' Recargamos el árbol
                LoadDatos()
            End If
        End If

    End Sub

    Private Sub mnuExpandir1_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuExpandir1.Click
        ' Expands or collapses every node in the tree, not just the clicked one.
        Me.treeCategorias.ExpandAll()
    End Sub

    Private Sub mnuContraer1_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuContraer1.Click
        Me.treeCategorias.CollapseAll()
    End Sub

#End Region

End Class
