' Keeps a company's own copy of evaluation groupings: a header record keyed by company and
' grouping, plus three cascading grids for factor types, factors and values. A docked side panel
' shows a tree of the template groupings, built level by level from the template tables, and each
' node carries a NodoTag holding its own ID and the IDs of its ancestors. Dragging a node onto the
' header panel or a grid copies that template piece into the company through
' ProcesoEvaluacionPorEmpresa.ADDEvaluacionEnEmpresa, once the DragEnter handler has checked the
' node's level and its parent IDs. Navigation, saves, cancels and drops reload the grids from the
' top down: factor types by company and grouping, then factors by the selected type, then values
' by the selected factor. Option Compare Text makes every string comparison here case-insensitive,
' including the ID matches in the DragEnter handlers.
Option Compare Text

Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE

''' <summary>
''' Form built on SimpleMnto: the header record supplies advIDEmpresa and AdvIDEvalAgrup, and every
''' child query and drop check reads those two controls.
''' </summary>
Public Class MntoEvalAgrupEmpresa
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Declaraciones"

    ''' <summary>
    ''' Levels of the template tree, numbered 1 to 4 to match the ImageIndex given to each level's
    ''' nodes. The tree builders pass nodoDatos.ImageIndex as the node type, so changing an image
    ''' index also changes what kind of node a tag reports.
    ''' </summary>
    Private Enum NodoIndex
        EvalAgrup = 1
        EvalTipoFactor
        EvalFactor
        EvalValor
    End Enum

    ''' <summary>
    ''' Drag payload and tree-node tag: the node's level plus its own ID and the IDs of its
    ''' ancestors. IDs below the node's level stay Nothing, for example IDFactor and IDValor on a
    ''' factor-type node.
    ''' </summary>
    Private Class NodoTag
        Public Type As NodoIndex
        Public IDEvalAgrup, IDTipoFactor, IDFactor, IDValor As String

        ''' <summary>
        ''' Each overload fills the IDs down to one level deeper than the one before; this one is
        ''' for grouping nodes.
        ''' </summary>
        Public Sub New(ByVal IDEvalAgrup As String, ByVal objType As NodoIndex)
            Me.IDEvalAgrup = IDEvalAgrup
            Me.Type = objType
        End Sub

        Public Sub New(ByVal IDEvalAgrup As String, ByVal IDTipoFactor As String, ByVal objType As NodoIndex)
            Me.IDEvalAgrup = IDEvalAgrup
            Me.IDTipoFactor = IDTipoFactor
            Me.Type = objType
        End Sub

        Public Sub New(ByVal IDEvalAgrup As String, ByVal IDTipoFactor As String, ByVal IDFactor As String, ByVal objType As NodoIndex)
            Me.IDEvalAgrup = IDEvalAgrup
            Me.IDTipoFactor = IDTipoFactor
            Me.IDFactor = IDFactor
            Me.Type = objType
        End Sub

        ''' <summary>
        ''' Value-level tag; it is the only overload that sets IDValor.
        ''' </summary>
        Public Sub New(ByVal IDEvalAgrup As String, ByVal IDTipoFactor As String, ByVal IDFactor As String, ByVal IDValor As String, ByVal objType As NodoIndex)
            Me.IDEvalAgrup = IDEvalAgrup
            Me.IDTipoFactor = IDTipoFactor
            Me.IDFactor = IDFactor
            Me.IDValor = IDValor
            Me.Type = objType
        End Sub
    End Class

#End Region

#Region "Constructor y configurador"

    Public Sub New()
        MyBase.New()

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        ' The order field starts with no value instead of a number.
        Me.ntbOrden.Value = System.DBNull.Value

        ' Agregar cualquier inicialización después de la llamada a InitializeComponent().
        Me.GridEvalFactor.ParentData = Me.GridEvalTipoFactor
        Me.GridEvalFactor.LinkFields = New String() {"IDEmpresa"}
        Me.GridEvalFactor.ParentLinkFields = New String() {"IDEmpresa"}

        ' Same chaining one level down; the value grid is narrowed to the selected factor in
        ' GridEvalFactor_SelectionChanged.
        Me.GridEvalValor.ParentData = Me.GridEvalFactor
        Me.GridEvalValor.LinkFields = New String() {"IDEmpresa"}
        Me.GridEvalValor.ParentLinkFields = New String() {"IDEmpresa"}

        ' Applies the split layout once at construction, before any Resize event has fired.
        ConfigResize()
    End Sub

#End Region

#Region "Controles"

    ''' <summary>
    ''' On load, builds the template side panel and fills its tree.
    ''' </summary>
    Private Sub MntoEvalValor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadAdicionalPanel()

    End Sub

    ''' <summary>
    ''' Moves the designer panel that holds the tree into a new docked UIPanel, sized 5 pixels wider
    ''' than the panel itself, then fills the tree.
    ''' </summary>
    Private Sub LoadAdicionalPanel()
        Dim oPanel As New Janus.Windows.UI.Dock.UIPanel("Plantilla Evaluación")
        oPanel.Image = Me.ImageList1.Images(0)

        AdditionalPanel.Width = Me.pnlPlantillaAgrupaciones.Width + 5

        AdditionalPanel.Panels.Add(oPanel)
        Me.ArbolPlantilla.Dock = DockStyle.Fill
        oPanel.InnerContainer.Controls.Add(Me.pnlPlantillaAgrupaciones)
        Me.pnlPlantillaAgrupaciones.Dock = DockStyle.Fill
        Me.pnlPlantillaAgrupaciones.Visible = True
        PintarPlantillaAgrupacion()
    End Sub

    Private Sub MntoEvalValor_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ConfigResize()
    End Sub

    ''' <summary>
    ''' Splits the form: the factors area gets half the height left below the header panel, and the
    ''' factor-type grid gets half the form width. Example: Height 700 and pnlEvalAgrup 100 give
    ''' 600, so pnlFactores is 300 high. The / result is a Double that is rounded when assigned to
    ''' an Integer, so 601 gives 300.5, which rounds to the even value 300.
    ''' </summary>
    Private Sub ConfigResize()
        Dim alto As Integer
        alto = Me.Height - Me.pnlEvalAgrup.Height
        Me.pnlFactores.Height = alto / 2
        Me.pnlEvalTipoFactor.Width = Me.Width / 2

    End Sub

    ''' <summary>
    ''' The refresh command rebuilds the whole tree from the database.
    ''' </summary>
    Private Sub Refresh1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Refresh1.Click
        PintarPlantillaAgrupacion()

    End Sub

    Private Sub CollapseTree1_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CollapseTree1.Click
        ArbolPlantilla.CollapseAll()

    End Sub

    Private Sub ExpandTree1_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ExpandTree1.Click
        ArbolPlantilla.ExpandAll()

    End Sub

    ''' <summary>
    ''' Clears the tree and rebuilds it. The tree is hidden while nodes are added and shown again at
    ''' the end. ImageList1 is assigned before building so that image indexes 1 to 4 resolve.
    ''' </summary>
    Private Sub PintarPlantillaAgrupacion()
        ArbolPlantilla.Nodes.Clear()
        ArbolPlantilla.Visible = False
        ArbolPlantilla.ImageList = ImageList1
        ADDNododEvalAgrup()
        ArbolPlantilla.Visible = True

    End Sub

    ''' <summary>
    ''' Adds one root node per grouping (the empty filter returns all rows), then recurses into each
    ''' grouping's factor types. nodoPadre is never assigned here, so every grouping lands at the
    ''' tree root. Each level runs one query per parent node, so rebuild time grows with the number
    ''' of nodes.
    ''' </summary>
    Private Sub ADDNododEvalAgrup()
        Dim dtEvalAgrup As DataTable
        Dim drEvalAgrup As DataRow
        Dim nodoPadre As TreeNode = Nothing
        Dim nodoDatos As TreeNode
        Dim texto As String

        dtEvalAgrup = New Cyrinex.Expertis.Business.RH.RHEvalAgrup().Filter("IDEvalAgrup, DescEvalAgrup", String.Empty, Nothing)

        For Each drEvalAgrup In dtEvalAgrup.Rows
            ' Node text is "ID - description", for example "G1 - Desempeño" for IDEvalAgrup "G1".
            texto = drEvalAgrup.Item("IDEvalAgrup") & " - " & drEvalAgrup.Item("DescEvalAgrup")
            If nodoPadre Is Nothing Then
                nodoDatos = ArbolPlantilla.Nodes.Add(texto)
            Else
                nodoDatos = nodoPadre.Nodes.Add(texto)
            End If
            nodoDatos.ImageIndex = 1
            nodoDatos.SelectedImageIndex = 1
            ' ImageIndex 1 becomes NodoIndex.EvalAgrup, so the tag's level comes from the image
            ' index.
            nodoDatos.Tag = New NodoTag(drEvalAgrup.Item("IDEvalAgrup"), nodoDatos.ImageIndex)
            ADDNododEvalTipoFactor(drEvalAgrup.Item("IDEvalAgrup"), nodoDatos)
        Next
    End Sub

    ''' <summary>
    ''' Adds the factor types of one grouping from tbRHEvalTipoFactor under the given grouping node,
    ''' then recurses into each type's factors. The caller always passes a node, so the root-level
    ''' branch is not taken from the shown calls.
    ''' </summary>
    Private Sub ADDNododEvalTipoFactor(ByVal IDEvalAgrup As String, ByVal oNode As TreeNode)
        Dim dtEvalTipoFactor As DataTable
        Dim drEvalTipoFactor As DataRow
        Dim nodoPadre As TreeNode = oNode
        Dim nodoDatos As TreeNode
        Dim texto As String

        dtEvalTipoFactor = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("tbRHEvalTipoFactor", New StringFilterItem("IDEvalAgrup", IDEvalAgrup), "IDTipoFactor, DescTipoFactor", Nothing, False, False)

        For Each drEvalTipoFactor In dtEvalTipoFactor.Rows
            texto = drEvalTipoFactor.Item("IDTipoFactor") & " - " & drEvalTipoFactor.Item("DescTipoFactor")
            If nodoPadre Is Nothing Then
                nodoDatos = ArbolPlantilla.Nodes.Add(texto)
            Else
                nodoDatos = nodoPadre.Nodes.Add(texto)
            End If
            nodoDatos.ImageIndex = 2
            nodoDatos.SelectedImageIndex = 2
            ' The grouping ID comes from the parameter; the type ID comes from the row.
            nodoDatos.Tag = New NodoTag(IDEvalAgrup, drEvalTipoFactor.Item("IDTipoFactor"), nodoDatos.ImageIndex)
            ADDNodoEvalFactor(drEvalTipoFactor.Item("IDTipoFactor"), nodoDatos)
        Next
        nodoPadre = Nothing
    End Sub

    ''' <summary>
    ''' Adds the factors of one factor type from tbRHEvalFactor. The query filters on IDTipoFactor
    ''' alone, and the grouping ID is read from the parent node's tag, so oNode must carry a
    ''' NodoTag.
    ''' </summary>
    Private Sub ADDNodoEvalFactor(ByVal IDTipoFactor As String, ByVal oNode As TreeNode)
        Dim dtEvalFactor As DataTable
        Dim drEvalFactor As DataRow
        Dim nodoPadre As TreeNode = oNode
        Dim nodoDatos As TreeNode
        Dim texto As String

        dtEvalFactor = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("tbRHEvalFactor", New StringFilterItem("IDTipoFactor", IDTipoFactor), "IDFactor, DescFactor", Nothing, False, False)

        For Each drEvalFactor In dtEvalFactor.Rows
            texto = drEvalFactor.Item("IDFactor") & " - " & drEvalFactor.Item("DescFactor")
            If nodoPadre Is Nothing Then
                nodoDatos = ArbolPlantilla.Nodes.Add(texto)
            Else
                nodoDatos = nodoPadre.Nodes.Add(texto)
            End If
            nodoDatos.ImageIndex = 3
            nodoDatos.SelectedImageIndex = 3
            ' Inherits IDEvalAgrup from the parent type node. If the parent were Nothing this line
            ' would fail even though the branch above allows it.
            nodoDatos.Tag = New NodoTag(CType(nodoPadre.Tag, NodoTag).IDEvalAgrup, IDTipoFactor, drEvalFactor.Item("IDFactor"), nodoDatos.ImageIndex)
            ADDNodoEvalValor(drEvalFactor.Item("IDFactor"), nodoDatos)
        Next
        nodoPadre = Nothing
    End Sub

    ''' <summary>
    ''' Adds the values of one factor from tbRHEvalValor. Unlike the other levels, the node text is
    ''' only DescValor, without the ID.
    ''' </summary>
    Private Sub ADDNodoEvalValor(ByVal IDFactor As String, ByVal oNode As TreeNode)
        Dim dtEvalValor As DataTable
        Dim drEvalValor As DataRow
        Dim nodoPadre As TreeNode = oNode
        Dim nodoDatos As TreeNode
        Dim texto As String

        dtEvalValor = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("tbRHEvalValor", New StringFilterItem("IDFactor", IDFactor), "IDValor,DescValor", Nothing, False, False)
        For Each drEvalValor In dtEvalValor.Rows
            texto = drEvalValor.Item("DescValor")
            If nodoPadre Is Nothing Then
                nodoDatos = ArbolPlantilla.Nodes.Add(texto)

            Else
                nodoDatos = nodoPadre.Nodes.Add(texto)
            End If
            nodoDatos.ImageIndex = 4
            nodoDatos.SelectedImageIndex = 4
            ' The grouping and type IDs come from the parent factor node's tag, so a value tag
            ' carries all four IDs.
            nodoDatos.Tag = New NodoTag(CType(nodoPadre.Tag, NodoTag).IDEvalAgrup, CType(nodoPadre.Tag, NodoTag).IDTipoFactor, IDFactor, drEvalValor.Item("IDValor"), nodoDatos.ImageIndex)

        Next
        nodoPadre = Nothing
    End Sub

#End Region

#Region "Grid"

    ''' <summary>
    ''' When a new header record is started, the three child grids are unbound so they do not go on
    ''' showing the previous record's rows.
    ''' </summary>
    Private Sub MntoEvalAgrupEmpresa_RecordAdding(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordAdding
        GridEvalTipoFactor.DataSource = Nothing
        GridEvalFactor.DataSource = Nothing
        GridEvalValor.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' With a header loaded and an IDEvalAgrup present, new factor-type rows default to this
    ''' company and grouping, and the grids reload. With no records, no current row or an empty
    ''' grouping, all three grids are unbound.
    ''' </summary>
    Private Sub MntoEvalAgrupEmpresa_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        If Not (Me.RecordsState = Engine.UI.RecordsState.None OrElse _
                Me.CurrentRow Is Nothing OrElse _
                Length(Me.CurrentRow("IDEvalAgrup")) <= 0) Then
            GridEvalTipoFactor.Columns("IDEmpresa").DefaultValue = advIDEmpresa.Text
            Me.GridEvalTipoFactor.Columns("IDEvalAgrup").DefaultValue = Me.CurrentRow("IDEvalAgrup")
            GetDatosFactor()
        Else
            Me.GridEvalTipoFactor.DataSource = Nothing
            GridEvalFactor.DataSource = Nothing
            GridEvalValor.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Reloads the factor-type grid for the current company and grouping. The grid's CancelData
    ''' runs before ReQuery, the same order used after each drop. It then selects the first row and
    ''' calls the selection handler directly so the factor and value grids follow. With zero rows
    ''' the factor and value grids keep what they showed before.
    ''' </summary>
    Private Sub GetDatosFactor()
        Dim f As Filter
        If Not Me.CurrentRow Is Nothing Then
            f = New Filter
            f.Add(New StringFilterItem("IDEmpresa", advIDEmpresa.Text))
            f.Add(New StringFilterItem("IDEvalAgrup", Me.CurrentRow("IDEvalAgrup")))
            Me.GridEvalTipoFactor.CancelData()
            Me.GridEvalTipoFactor.ReQuery(f)

            If Me.GridEvalTipoFactor.RowCount > 0 Then
                Me.GridEvalTipoFactor.Row = 0
                GridEvalTipoFactor_SelectionChanged(Me.GridEvalTipoFactor, New System.EventArgs)
            End If
        End If
    End Sub
#End Region

#Region "Drag&Drop"

    ''' <summary>
    ''' A left click on a node selects it and starts a drag whose data is the node's NodoTag. A
    ''' click on empty space (GetNodeAt returns Nothing) starts nothing. DoDragDrop returns only
    ''' after the drop ends.
    ''' </summary>
    Private Sub ArbolPlantilla_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ArbolPlantilla.MouseDown
        Dim TargetNode As TreeNode

        If e.Button = MouseButtons.Left Then
            TargetNode = Me.ArbolPlantilla.GetNodeAt(New Point(e.X, e.Y))
            If Not IsNothing(TargetNode) Then
                Me.ArbolPlantilla.SelectedNode = TargetNode
                Me.ArbolPlantilla.AllowDrop = True
                Me.ArbolPlantilla.DoDragDrop(TargetNode.Tag, DragDropEffects.All)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inside the tree itself the drag shows a Move effect.
    ''' </summary>
    Private Sub ArbolPlantilla_DragOver(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ArbolPlantilla.DragOver
        e.Effect = DragDropEffects.Move
    End Sub

    ''' <summary>
    ''' The header panel accepts only a grouping node, and only while the header has no grouping
    ''' yet, as on a new record. Data that is not a NodoTag leaves Effect untouched.
    ''' </summary>
    Private Sub pnlEvalAgrup_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles pnlEvalAgrup.DragEnter
        If e.Data.GetDataPresent(GetType(NodoTag)) Then
            Dim Nodo As NodoTag = CType(e.Data.GetData(GetType(NodoTag)), NodoTag)
            If Nodo.Type = NodoIndex.EvalAgrup AndAlso _
                    Length(AdvIDEvalAgrup.Text) = 0 Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts a factor-type node only when its grouping equals the header's grouping. The
    ''' comparison ignores case because of Option Compare Text.
    ''' </summary>
    Private Sub GridEvalTipoFactor_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles GridEvalTipoFactor.DragEnter
        If e.Data.GetDataPresent(GetType(NodoTag)) Then
            Dim Nodo As NodoTag = CType(e.Data.GetData(GetType(NodoTag)), NodoTag)
            If Nodo.Type = NodoIndex.EvalTipoFactor AndAlso _
                    AdvIDEvalAgrup.Text = Nodo.IDEvalAgrup Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
        End If
    End Sub
    ''' <summary>
    ''' Accepts a factor node only when it belongs to the header's grouping and its type equals the
    ''' type selected in the factor-type grid. Nz turns an empty cell into Nothing before the
    ''' comparison.
    ''' </summary>
    Private Sub GridEvalFactor_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles GridEvalFactor.DragEnter
        If e.Data.GetDataPresent(GetType(NodoTag)) Then
            Dim Nodo As NodoTag = CType(e.Data.GetData(GetType(NodoTag)), NodoTag)
            If Nodo.Type = NodoIndex.EvalFactor AndAlso _
                    AdvIDEvalAgrup.Text = Nodo.IDEvalAgrup AndAlso _
                    Nz(GridEvalTipoFactor.Value("IDTipoFactor"), Nothing) = Nodo.IDTipoFactor Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts a value node only when it belongs to the header's grouping and its factor equals the
    ''' factor selected in the factor grid. The factor type is not compared here.
    ''' </summary>
    Private Sub GridEvalValor_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles GridEvalValor.DragEnter
        If e.Data.GetDataPresent(GetType(NodoTag)) Then
            Dim Nodo As NodoTag = CType(e.Data.GetData(GetType(NodoTag)), NodoTag)
            If Nodo.Type = NodoIndex.EvalValor AndAlso _
                    AdvIDEvalAgrup.Text = Nodo.IDEvalAgrup AndAlso _
                     Nz(GridEvalFactor.Value("IDFactor"), Nothing) = Nodo.IDFactor Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies a whole grouping into a company. If no company is loaded, frmNuevaEmpresa asks for
    ''' one, and cancelling it shows a message and leaves through Exit Try. Declining the
    ''' confirmation shows no message, unlike the grid drops.
    ''' </summary>
    Private Sub pnlEvalAgrup_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles pnlEvalAgrup.DragDrop
        Try
            If e.Data.GetDataPresent(GetType(NodoTag)) Then
                Dim Nodo As NodoTag = CType(e.Data.GetData(GetType(NodoTag)), NodoTag)
                Dim IDEmpresa As String
                If Length(advIDEmpresa.Text) = 0 Then
                    Using frmNuevaEmpresa As New frmNuevaEmpresa
                        If frmNuevaEmpresa.ShowDialog() = DialogResult.OK Then
                            IDEmpresa = frmNuevaEmpresa.advIDEmpresa.Text
                        Else
                            Engine.UI.ExpertisApp.GenerateMessage("Copia cancelada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Try
                        End If
                    End Using
                Else
                    IDEmpresa = advIDEmpresa.Text
                End If
                ' The '|' marks are filled in order by the trailing arguments, with vbCrLf as the
                ' third. Grouping "G1" and company "E1" give "Se copiará la Agrupación 'G1' para
                ' la Empresa 'E1'." followed by a new line and the question.
                If ExpertisApp.GenerateMessage("Se copiará la Agrupación '|' para la Empresa '|'.|¿Desea continuar? ", _
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                        Nodo.IDEvalAgrup, IDEmpresa, vbCrLf) = DialogResult.Yes Then

                    Me.Cursor = Cursors.WaitCursor
                    ' The copy request holds the level to copy, the target company and the ID of
                    ' the dragged item; ExecuteTask runs ADDEvaluacionEnEmpresa with it.
                    Dim dtp As New Cyrinex.Expertis.Business.RH.ProcesoEvaluacionPorEmpresa.dataAddEvaluacionPorEmpresa( _
                                ProcesoEvaluacionPorEmpresa.enumCopiar.EvalAgrup, _
                                IDEmpresa, _
                                Nodo.IDEvalAgrup)

                    ExpertisApp.ExecuteTask(Of Business.RH.ProcesoEvaluacionPorEmpresa.dataAddEvaluacionPorEmpresa)(AddressOf ProcesoEvaluacionPorEmpresa.ADDEvaluacionEnEmpresa, dtp)
                    Me.Cursor = Cursors.Default
                    ExpertisApp.GenerateMessage("Se ha generado la Empresa '|' con la Agrupación '|'.", _
                                                MessageBoxButtons.OK, MessageBoxIcon.Information, _
                                                IDEmpresa, Nodo.IDEvalAgrup)
                    ' Moves the form to the record for the new company and grouping so the header
                    ' shows the copy.
                    Dim f As New Filter
                    f.Add("IDEmpresa", IDEmpresa)
                    f.Add("IDEvalAgrup", Nodo.IDEvalAgrup)
                    Me.GotoRecord(DataProviderActions.Go, f, Nothing)
                End If
            End If
        Catch ex As Exception
            ' The cursor is reset here as well, because an exception thrown from ExecuteTask skips
            ' the reset after it.
            Engine.UI.ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Copies one factor type into the company of the loaded header; the request sends only the
    ''' type ID. Afterwards all three grids run CancelData and the form goes back to the same
    ''' company and grouping, which reloads them.
    ''' </summary>
    Private Sub GridEvalTipoFactor_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles GridEvalTipoFactor.DragDrop
        Try
            If e.Data.GetDataPresent(GetType(NodoTag)) Then
                Dim Nodo As NodoTag = CType(e.Data.GetData(GetType(NodoTag)), NodoTag)
                If ExpertisApp.GenerateMessage("Se copiará el Tipo Factor '|' para la Empresa '|'.|¿Desea continuar? ", _
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                        Nodo.IDTipoFactor, advIDEmpresa.Text, vbCrLf) = DialogResult.Yes Then

                    Me.Cursor = Cursors.WaitCursor
                    Dim dtp As New Cyrinex.Expertis.Business.RH.ProcesoEvaluacionPorEmpresa.dataAddEvaluacionPorEmpresa( _
                                ProcesoEvaluacionPorEmpresa.enumCopiar.EvalTipoFactor, _
                                advIDEmpresa.Text, _
                                Nodo.IDTipoFactor)

                    ExpertisApp.ExecuteTask(Of Business.RH.ProcesoEvaluacionPorEmpresa.dataAddEvaluacionPorEmpresa)(AddressOf ProcesoEvaluacionPorEmpresa.ADDEvaluacionEnEmpresa, dtp)
                    Me.Cursor = Cursors.Default
                    ExpertisApp.GenerateMessage("Se ha agregado el Tipo Factor '|' a la Empresa '|'.", _
                                                MessageBoxButtons.OK, MessageBoxIcon.Information, _
                                                Nodo.IDTipoFactor, advIDEmpresa.Text)
                    GridEvalTipoFactor.CancelData()
                    GridEvalFactor.CancelData()
                    GridEvalValor.CancelData()
                    Dim f As New Filter
                    f.Add("IDEmpresa", advIDEmpresa.Text)
                    f.Add("IDEvalAgrup", AdvIDEvalAgrup.Text)
                    Me.GotoRecord(DataProviderActions.Go, f, Nothing)
                Else
                    ExpertisApp.GenerateMessage("Copia cancelada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            End If
        Catch ex As Exception
            ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Copies one factor into the current company. Only the factor and value grids run CancelData
    ''' before the record is reloaded, because the factor-type grid is unchanged.
    ''' </summary>
    Private Sub GridEvalFactor_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles GridEvalFactor.DragDrop
        Try
            If e.Data.GetDataPresent(GetType(NodoTag)) Then
                Dim Nodo As NodoTag = CType(e.Data.GetData(GetType(NodoTag)), NodoTag)
                If ExpertisApp.GenerateMessage("Se copiará el Factor '|' para la Empresa '|'.|¿Desea continuar? ", _
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                        Nodo.IDFactor, advIDEmpresa.Text, vbCrLf) = DialogResult.Yes Then

                    Me.Cursor = Cursors.WaitCursor
                    Dim dtp As New Cyrinex.Expertis.Business.RH.ProcesoEvaluacionPorEmpresa.dataAddEvaluacionPorEmpresa( _
                                ProcesoEvaluacionPorEmpresa.enumCopiar.EvalFactor, _
                                advIDEmpresa.Text, _
                                Nodo.IDFactor)

                    ExpertisApp.ExecuteTask(Of Business.RH.ProcesoEvaluacionPorEmpresa.dataAddEvaluacionPorEmpresa)(AddressOf ProcesoEvaluacionPorEmpresa.ADDEvaluacionEnEmpresa, dtp)
                    Me.Cursor = Cursors.Default
                    ExpertisApp.GenerateMessage("Se ha agregado el Factor '|' a la Empresa '|'.", _
                                                MessageBoxButtons.OK, MessageBoxIcon.Information, _
                                                Nodo.IDFactor, advIDEmpresa.Text)
                    GridEvalFactor.CancelData()
                    GridEvalValor.CancelData()
                    Dim f As New Filter
                    f.Add("IDEmpresa", advIDEmpresa.Text)
                    f.Add("IDEvalAgrup", AdvIDEvalAgrup.Text)
                    Me.GotoRecord(DataProviderActions.Go, f, Nothing)
                Else
                    ExpertisApp.GenerateMessage("Copia cancelada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            End If
        Catch ex As Exception
            ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Copies one value into the current company; only the value grid runs CancelData before the
    ''' reload.
    ''' </summary>
    Private Sub GridEvalValor_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles GridEvalValor.DragDrop
        Try
            If e.Data.GetDataPresent(GetType(NodoTag)) Then
                Dim Nodo As NodoTag = CType(e.Data.GetData(GetType(NodoTag)), NodoTag)
                If ExpertisApp.GenerateMessage("Se copiará el Valor '|' para la Empresa '|'.|¿Desea continuar? ", _
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                        Nodo.IDValor, advIDEmpresa.Text, vbCrLf) = DialogResult.Yes Then

                    Me.Cursor = Cursors.WaitCursor
                    Dim dtp As New Cyrinex.Expertis.Business.RH.ProcesoEvaluacionPorEmpresa.dataAddEvaluacionPorEmpresa( _
                                ProcesoEvaluacionPorEmpresa.enumCopiar.EvalValor, _
                                advIDEmpresa.Text, _
                                Nodo.IDValor)

                    ExpertisApp.ExecuteTask(Of Business.RH.ProcesoEvaluacionPorEmpresa.dataAddEvaluacionPorEmpresa)(AddressOf ProcesoEvaluacionPorEmpresa.ADDEvaluacionEnEmpresa, dtp)
                    Me.Cursor = Cursors.Default
                    ExpertisApp.GenerateMessage("Se ha agregado el Valor '|' a la Empresa '|'.", _
                                                MessageBoxButtons.OK, MessageBoxIcon.Information, _
                                                Nodo.IDValor, advIDEmpresa.Text)
                    GridEvalValor.CancelData()
                    Dim f As New Filter
                    f.Add("IDEmpresa", advIDEmpresa.Text)
                    f.Add("IDEvalAgrup", AdvIDEvalAgrup.Text)
                    Me.GotoRecord(DataProviderActions.Go, f, Nothing)
                Else
                    ExpertisApp.GenerateMessage("Copia cancelada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            End If
        Catch ex As Exception
            ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region "GridEvalTipoFactor"
    ''' <summary>
    ''' The IDTipoFactor search lists only types of the header's grouping. With no grouping,
    ''' NoRowsFilterItem makes the search return nothing.
    ''' </summary>
    Private Sub GridEvalTipoFactor_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridEvalTipoFactor.AdvSearchSetPredefinedFilter
        Dim KeyField As String = e.Key
        If KeyField = "IDTipoFactor" Then
            If Length(AdvIDEvalAgrup.Value) > 0 Then
                e.Filter.Add(New StringFilterItem("IDEvalAgrup", AdvIDEvalAgrup.Value))
            Else
                e.Filter.Add(New NoRowsFilterItem)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads the factor grid for the selected type and the current company, then selects its
    ''' first row and cascades to the value grid. Boolean And Integer works bitwise: row 2 with a
    ''' 3-character IDEvalAgrup gives -1 And 3 = 3, which is true, while row -1 gives 0 And 3 = 0,
    ''' which is false. And does not short-circuit, so CurrentRow is read even when no grid row is
    ''' selected.
    ''' </summary>
    Private Sub GridEvalTipoFactor_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEvalTipoFactor.SelectionChanged
        If Not (Me.RecordsState = Engine.UI.RecordsState.None) Then
            If (Me.GridEvalTipoFactor.Row <> -1) And Length(Me.CurrentRow("IDEvalAgrup")) Then
                Dim f As New Filter
                f.Add(New StringFilterItem("IDTipoFactor", Me.GridEvalTipoFactor.GetValue("IDTipoFactor")))
                f.Add(New StringFilterItem("IDEmpresa", advIDEmpresa.Text))

                Me.GridEvalFactor.ReQuery(f)
                If Me.GridEvalFactor.RowCount > 0 Then
                    Me.GridEvalFactor.Row = 0
                    GridEvalFactor_SelectionChanged(Me.GridEvalFactor, New System.EventArgs)
                End If
            Else
                GridEvalFactor.DataSource = Nothing
                GridEvalValor.DataSource = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' IDTipoFactor cannot be edited on a row that already has a value, so a saved row keeps its
    ''' key. The ellipsis lookup button is shown only while the cell is still editable.
    ''' </summary>
    Private Sub GridEvalTipoFactor_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridEvalTipoFactor.EditingCell
        With GridEvalTipoFactor
            Select Case e.Column.Key
                Case "IDTipoFactor"
                    e.Cancel = (.Row <> -1) And Length(.Value(e.Column.Key)) > 0
                    If e.Cancel Then
                        .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    Else
                        .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' The TextoLargo button opens the long-text editor on the cell value. Appending String.Empty
    ''' turns the value into a string first.
    ''' </summary>
    Private Sub GridEvalTipoFactor_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridEvalTipoFactor.ColumnButtonClick
        With GridEvalTipoFactor
            Select Case e.Column.Key
                Case "TextoLargo"
                    General.AbrirObservaciones(.Value(e.Column.Key) & String.Empty, e.Column.Caption, True)
            End Select
        End With
    End Sub

#End Region

#Region "GridEvalFactor"


    ''' <summary>
    ''' The IDFactor search is limited to the type selected in the factor-type grid, or returns no
    ''' rows when none is selected.
    ''' </summary>
    Private Sub GridEvalFactor_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridEvalFactor.AdvSearchSetPredefinedFilter
        Dim KeyField As String = e.Key

        If KeyField = "IDFactor" Then
            If Me.GridEvalTipoFactor.Row <> -1 AndAlso Length(GridEvalTipoFactor.Value("IDTipoFactor")) > 0 Then
                e.Filter.Add(New StringFilterItem("IDTipoFactor", GridEvalTipoFactor.Value("IDTipoFactor")))
            Else
                e.Filter.Add(New NoRowsFilterItem)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads the value grid for the selected factor and the current company. With no factor row
    ''' selected, the value grid is unbound.
    ''' </summary>
    Private Sub GridEvalFactor_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEvalFactor.SelectionChanged
        If Not (Me.RecordsState = Engine.UI.RecordsState.None) Then
            If (Me.GridEvalFactor.Row <> -1) And Length(Me.CurrentRow("IDEvalAgrup")) Then
                Dim f As New Filter
                f.Add(New StringFilterItem("IDFactor", Me.GridEvalFactor.GetValue("IDFactor")))
                f.Add(New StringFilterItem("IDEmpresa", advIDEmpresa.Text))
                Me.GridEvalValor.ReQuery(f)
            Else
                GridEvalValor.DataSource = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same key lock as for factor types: an existing IDFactor cannot be changed, and its lookup
    ''' button is hidden.
    ''' </summary>
    Private Sub GridEvalFactor_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridEvalFactor.EditingCell
        With GridEvalFactor
            Select Case e.Column.Key
                Case "IDFactor"
                    e.Cancel = (.Row <> -1) And Length(.Value(e.Column.Key)) > 0
                    If e.Cancel Then
                        .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    Else
                        .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Opens the long-text editor for the factor's TextoLargo column.
    ''' </summary>
    Private Sub GridEvalFactor_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridEvalFactor.ColumnButtonClick
        With GridEvalFactor
            Select Case e.Column.Key
                Case "TextoLargo"
                    General.AbrirObservaciones(.Value(e.Column.Key) & String.Empty, e.Column.Caption, True)
            End Select
        End With
    End Sub

#End Region

#Region "GridEvalValor"

    ''' <summary>
    ''' The IDValor search is limited to the factor selected in the factor grid, or returns no rows
    ''' when none is selected.
    ''' </summary>
    Private Sub GridEvalValor_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridEvalValor.AdvSearchSetPredefinedFilter
        Dim KeyField As String = e.Key

        If KeyField = "IDValor" Then
            If Me.GridEvalFactor.Row <> -1 AndAlso Length(GridEvalFactor.Value("IDFactor")) > 0 Then
                e.Filter.Add(New StringFilterItem("IDFactor", GridEvalFactor.Value("IDFactor")))
            Else
                e.Filter.Add(New NoRowsFilterItem)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Locks IDValor once the row has a value, in the same way as the other key columns.
    ''' </summary>
    Private Sub GridEvalValor_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridEvalValor.EditingCell
        With GridEvalValor
            Select Case e.Column.Key
                Case "IDValor"
                    e.Cancel = (.Row <> -1) And Length(.Value(e.Column.Key)) > 0
                    If e.Cancel Then
                        .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    Else
                        .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                    End If
            End Select
        End With
    End Sub

#End Region

#Region "Funciones"
    ''' <summary>
    ''' After the base save, the child grids are reloaded so they show the stored rows for the
    ''' current company and grouping.
    ''' </summary>
    Public Overrides Sub UpdateData(Optional ByVal EndCurrentEdit As Boolean = True)
        MyBase.UpdateData(EndCurrentEdit)
        GetDatosFactor()
    End Sub
    ''' <summary>
    ''' When a record edit is cancelled, the factor-type grid runs CancelData and the selection
    ''' handler runs again so the factor and value grids match its selected row.
    ''' </summary>
    Private Sub MntoEvalAgrupEmpresa_RecordCanceling(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordCanceling
        Me.GridEvalTipoFactor.CancelData()
        GridEvalTipoFactor_SelectionChanged(Me.GridEvalTipoFactor, New System.EventArgs)
    End Sub
#End Region

End Class
