' Shows a company's organisation chart as a tree of operators and their trades, with a grid of
' trades and a grid of the operators in the selected trade beside it. The tree is rebuilt from the
' operators data item, which links each operator to the operator they depend on through
' IDDependeDe. Navigating to a company requeries the trades grid and redraws the tree. Dragging an
' unassigned operator onto the tree, or using the context menu's dependency dialog, edits
' IDDependeDe in that data item and redraws the tree. With Option Compare Text, string comparisons
' with = and <> here ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine.DatosInformes
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.GridFormatStyle
Imports Cyrinex.Expertis.Engine
Imports System.Drawing
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE

Public Class MntoOrganigrama

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Definición de objetos del formulario "

    ''' <summary>
    ''' Operators data item created in LoadNeededData; its Data table is what the tree is built
    ''' from, and what drag/drop and the dependency dialog edit in place.
    ''' </summary>
    Private ndOperarios As ProviderNeededData


#End Region

#Region " Definición de Enumerados y clases Auxiliares declarados para el formulario "

    ''' <summary>Estrucutura que define los tags de los nodos del árbol de control</summary>
    Private Class TagOperario
        Public IDOperario As String
        Public DescOperario As String
        Public IDOficio As String
        Public DescOficio As String

        Public Sub New(ByVal IDOperario As String, _
                        ByVal DescOperario As String, _
                        ByVal IDOficio As String, _
                        ByVal DescOficio As String)
            Me.IDOperario = IDOperario
            Me.DescOperario = DescOperario
            Me.IDOficio = IDOficio
            Me.DescOficio = DescOficio
        End Sub
    End Class

    ''' <summary>
    ''' Tag of a trade node; IDOperarioResponsable is the operator whose dependents are grouped
    ''' under this node, so a drop on the trade node makes the dragged operator depend on that
    ''' operator.
    ''' </summary>
    Private Class TagOficio
        Public IDOficio As String
        Public DescOficio As String
        Public IDOperarioResponsable As String
        Public DescOperarioResponsable As String

        Public Sub New(ByVal IDOficio As String, _
                       ByVal DescOficio As String, _
                       ByVal IDOperarioResponsable As String, _
                       ByVal DescOperarioResponsable As String)

            Me.IDOficio = IDOficio
            Me.DescOficio = DescOficio
            Me.IDOperarioResponsable = IDOperarioResponsable
            Me.DescOperarioResponsable = DescOperarioResponsable

        End Sub
    End Class


    ''' <summary>
    ''' Indexes into ImageList1 used for node icons, with one shared image for any selected node.
    ''' </summary>
    Private Enum NodoIndex
        Operario = 0
        NodeSelected = 1
        Oficio = 2
    End Enum

#End Region

#Region " Código generado por el asistente "

    Private Sub MntoOrganigrama_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The designer also raises Load, so data and actions are loaded only at run time; format
        ' styles are created before the grids get any data.
        If Not Me.DesignMode Then

            Me.LoadFormatStyles()

            Me.LoadNeededData()
            Me.LoadToolBarActions()
            Me.LoadGridActions()
            Me.ConfigResize()
        End If

    End Sub

    Private Sub LoadFormatStyles()
        CrearFormatos(GridOficios, TipoFormato.FilasPares, True)
    End Sub

    Private Sub LoadNeededData()
        ' Registered with AddDataItem, so the form's own record handling fills its Data from
        ' vfrmMntoOrganigramaOperarios.
        ndOperarios = New ProviderNeededData
        ndOperarios.Name = "Operarios"
        ndOperarios.EntityName = "RHOperario"
        Dim DataFields As String() = New String() {"IDEmpresa"}
        ndOperarios.PrimaryDataFields = DataFields
        ndOperarios.SecondaryDataFields = DataFields
        ndOperarios.RelationMode = RelationMode.Master
        ndOperarios.ViewName = "vfrmMntoOrganigramaOperarios"
        Me.AddDataItem(ndOperarios)
    End Sub

    Private Sub LoadToolBarActions()
        FormActions.Add("Ver Organigrama gráfico", _
                        New ActionProcedure(AddressOf AccionGrafOrganigrama), _
                        ExpertisApp.GetIcon("branch_view.ico", Nothing))
    End Sub

    Private Sub LoadGridActions()
        GridOficios.Actions.Add("Abrir Oficio", New ActionProcedure(AddressOf AbrirOficio), ExpertisApp.GetIcon("xOficio.ico", Nothing))
        GridOperarios.Actions.Add("Abrir Operario", New ActionProcedure(AddressOf AbrirOperario), ExpertisApp.GetIcon("businessman.ico", Nothing))

    End Sub
#End Region

#Region " Eventos especiales del control "

    Private Sub ConfigResize()
        ' Height / 2 yields a Double that is converted back to Integer with banker's rounding,
        ' e.g. a 301-pixel panel gives 150.
        Me.pnlOficios.Height = Me.pnlOficiosOperarios.Height / 2
        Me.ArbolOrganigrama.Width = Me.Width / 2
    End Sub

    Private Sub MntoOrganigrama_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize
        Me.ConfigResize()
    End Sub

    Private Sub AccionGrafOrganigrama()
        ' Opens the graphical chart filtered to the company shown in txtIDEmpresa.
        ExpertisApp.OpenForm("RHGRAFORGANI", New StringFilterItem("IDEmpresa", txtIDEmpresa.Text), Nothing, Nothing)
    End Sub

    Private Sub AbrirOficio()
        ExpertisApp.OpenForm("RHOFICIO", New StringFilterItem("IDOficio", GridOficios.Value("IDOficio")))
    End Sub

    Private Sub AbrirOperario()
        ExpertisApp.OpenForm("RHOPER", New StringFilterItem("IDOperario", GridOperarios.Value("IDOperario")))
    End Sub

#End Region

#Region " Eventos a nivel general (Navegación, Actualización ...) del formulario "

    Private Sub MntoOrganigrama_Navigated(ByVal sender As Object, ByVal e As Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        Dim f As Filter
        ' With no company loaded, the grids and the tree are left as they were.
        If Engine.Global.Length(txtIDEmpresa.Text) > 0 Then
            ' Trades of this company or trades with no company at all are both listed, hence the
            ' Or union.
            f = New Filter(FilterUnionOperator.Or)
            f.Add(New StringFilterItem("IDEmpresa", Me.txtIDEmpresa.Text))
            f.Add(New IsNullFilterItem("IDEmpresa", True))

            ' Pending grid data is cancelled before requerying, so the grid holds only the new
            ' company's trades.
            GridOficios.CancelData()
            GridOficios.ReQuery(f)

            ' Setting Row in code is followed by an explicit handler call so the operators grid is
            ' loaded for the first trade.
            If GridOficios.RowCount > 0 Then
                GridOficios.Row = 0
                Me.GridOficios_SelectionChanged(Me.GridOficios, New EventArgs) 'Para que dispare el "reQuery" del grid de operarios.
            End If

            ShowOrganigrama()
        End If

    End Sub

    Private Sub ShowOrganigrama()
        ' The tree is always built from scratch; no existing node is reused or updated.
        ArbolOrganigrama.Nodes.Clear()
        ArbolOrganigrama.ImageList = ImageList1
        PintarOrganigrama()
    End Sub

#End Region

#Region " Eventos de FormBase "

#End Region

#Region " Métodos generador para procesar los eventos de los controles del formulario "

#Region " ARBOL "

    Private Sub PintarOrganigrama()
        ' The tree is hidden while nodes are added and shown again once every node is in place and
        ' expanded.
        ArbolOrganigrama.Visible = False
        If Not ndOperarios.Data Is Nothing AndAlso ndOperarios.Data.Rows.Count > 0 Then
            ' Filters are applied to a view over a detached copy, so changing RowFilter here does
            ' not touch the form's data.
            Dim dtOperarios As DataTable = ndOperarios.Data.Copy()
            Dim dv As New DataView(dtOperarios)

            'Búsqueda de aquellos operarios que no dependen de nadie (que colgarán del nodo principal del arbol)
            dv.RowFilter = New IsNullFilterItem("IDDependeDe", True).Compose(New AdoFilterComposer)

            If dv.Count > 0 Then
                Dim Row As DataRowView
                For Each Row In dv
                    'Búsqueda de los operarios que dependen del operario padre (operarios que dependen directamente dentro de su oficio (Nodos Oficios))
                    dv.RowFilter = New StringFilterItem("IDDependeDe", Row.Row("IDOperario")).Compose(New AdoFilterComposer)
                    ' A top-level operator who has no dependents gets no node, so isolated
                    ' operators never appear in the tree.
                    If dv.Count > 0 Then
                        'Si el operario tiene operarios que dependen de el. Se añade él mismo en su nodo de Oficio del árbol
                        Dim NodoPadre As TreeNode = ADDNodoPadre(Row.Row)
                        ADDNodoOperario(Row.Row("IDOperario"), Row.Row("DescOperario") & String.Empty, NodoPadre)

                    End If
                Next
            End If
        End If

        ' Everything is expanded so the full hierarchy is visible after each rebuild.
        ArbolOrganigrama.ExpandAll()
        ArbolOrganigrama.Visible = True

        ' Reloads the operators grid for the current trade after the tree has been redrawn.
        Me.GridOficios_SelectionChanged(Me.GridOficios, New EventArgs)

    End Sub
#Region "Funciones recursivas de ADD nodos al árbol"
    ''' <summary>
    ''' Adds a top-level operator node labelled with the upper-cased trade, a dash and the operator,
    ''' e.g. trade "Soldadura" and operator "Op 7" give "SOLDADURA - Op 7"; its tag is a
    ''' TagOperario.
    ''' </summary>
    Private Function ADDNodoPadre(ByVal dr As DataRow) As TreeNode
        Dim Nodo As TreeNode
        Dim strName As String

        strName = CType(dr("DescOficio"), String).ToUpper & " - " & dr("DescOperario")
        Nodo = ArbolOrganigrama.Nodes.Add(strName)
        Nodo.ImageIndex = NodoIndex.Operario
        Nodo.SelectedImageIndex = NodoIndex.NodeSelected
        Nodo.Tag = New TagOperario(dr("IDOperario"), dr("DescOperario") & String.Empty, _
                                   dr("IDOficio"), dr("DescOficio"))
        ' The row's Color column sets the text colour of the node.
        Nodo.ForeColor = ColorNodo(dr("Color"))
        Return Nodo
    End Function

    ''' <summary>
    ''' Converts a stored Win32 colour (0x00BBGGRR) to a Color, e.g. 255 gives pure red; a missing
    ''' or DBNull value gives Salmon.
    ''' </summary>
    Private Function ColorNodo(ByVal Valor As Object) As Color
        If Valor Is Nothing OrElse IsDBNull(Valor) Then Return Color.Salmon
        Return System.Drawing.ColorTranslator.FromWin32(CInt(Valor))
    End Function

    ''' <summary>
    ''' Recursively adds under oNode every operator whose IDDependeDe is IDOperario, grouped under
    ''' one trade node per trade, and then adds each of those operators' own dependents beneath
    ''' them.
    ''' </summary>
    Private Sub ADDNodoOperario(ByVal IDOperario As String, ByVal DescOperario As String, ByVal oNode As TreeNode)
        Dim dv As New DataView(ndOperarios.Data.Copy())
        dv.RowFilter = New StringFilterItem("IDDependeDe", IDOperario).Compose(New AdoFilterComposer)
        If dv.Count > 0 Then
            ' Rows are sorted by trade description so that rows of the same trade are adjacent; a
            ' new trade node is opened whenever IDOficio differs from the previous row's, e.g.
            ' dependents in trades X, X, Y give two trade nodes.
            dv.Sort = "DescOficio"
            Dim IDOficio As String = String.Empty
            Dim NodoInterno As TreeNode = oNode
            Dim Row As DataRowView
            For Each Row In dv
                'Hasta el momento, los operarios dependientes del mismo están ordenados por oficio. Si cambia el oficio, se debe crear un nuevo nodo Oficio.
                If IDOficio <> Row.Row("IDOficio") & String.Empty Then
                    ' Each trade node records IDOperario as its responsible operator, the operator
                    ' these dependents hang from.
                    NodoInterno = ADDNodoOficio(Row.Row("IDOficio"), Row.Row("DescOficio"), ColorNodo(Row.Row("Color")), IDOperario, DescOperario, oNode)
                    IDOficio = Row.Row("IDOficio")
                End If

                Dim strName As String = Row.Row("DescOperario") & String.Empty
                Dim Nodo As TreeNode = NodoInterno.Nodes.Add(strName)
                Nodo.ImageIndex = NodoIndex.Operario
                Nodo.SelectedImageIndex = NodoIndex.NodeSelected
                Nodo.Tag = New TagOperario(Row.Row("IDOperario"), Row.Row("DescOperario"), _
                                           Row.Row("IDOficio") & String.Empty, Row.Row("DescOficio") & String.Empty)
                'Al crear un nodo es preciso tambien ejecutarse a sí mismo, ya que un Nodo de Oficio ejecutará (e incluso ya ha ejecutado) la llamada recursiva.
                ADDNodoOperario(Row.Row("IDOperario"), Row.Row("DescOperario"), Nodo)

            Next

        End If
        oNode = Nothing

    End Sub


    ''' <summary>
    ''' Adds a trade node under oNode labelled with the upper-cased trade description, tagged with
    ''' TagOficio and coloured with oColor, and returns it so that operator nodes can be added to
    ''' it.
    ''' </summary>
    Private Function ADDNodoOficio(ByVal IDOficio As String, ByVal DescOficio As String, ByVal oColor As Color, ByVal IDOperarioResponsable As String, ByVal DescOperarioResponsable As String, ByVal oNode As TreeNode) As TreeNode
        Dim strName As String = DescOficio.ToUpper
        Dim nodo As TreeNode = oNode.Nodes.Add(strName)
        nodo.ImageIndex = NodoIndex.Oficio
        nodo.SelectedImageIndex = NodoIndex.NodeSelected
        nodo.Tag = New TagOficio(IDOficio, DescOficio, IDOperarioResponsable, DescOperarioResponsable)
        nodo.ForeColor = oColor
        Return nodo
    End Function
#End Region

    Private Sub ArbolOrganigrama_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ArbolOrganigrama.MouseDown
        ' A right click first selects the node under the pointer, since the menu commands act on
        ' SelectedNode.
        If e.Button = MouseButtons.Right Then
            Dim oNode As TreeNode = Me.ArbolOrganigrama.GetNodeAt(e.X, e.Y)
            If Not IsNothing(oNode) Then
                If Not oNode.IsSelected Then
                    Me.ArbolOrganigrama.SelectedNode = oNode
                End If
                ' The menu opens only over operator nodes, which is why both menu handlers cast
                ' Tag to TagOperario.
                If TypeOf (oNode.Tag) Is TagOperario Then
                    menuOrganigrama.Show()
                End If
            End If
        End If
    End Sub

    Private Sub mnuAbrirOperario_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuAbrirOperario.Click

        Dim oNode As TreeNode = Me.ArbolOrganigrama.SelectedNode
        If Not oNode Is Nothing Then
            ' Opens the operator maintenance form for the selected operator node.
            ExpertisApp.OpenForm("RHOPER", New StringFilterItem("IDOperario", CType(oNode.Tag, TagOperario).IDOperario), Nothing, Nothing)

        End If
    End Sub

    Private Sub mnuModificarDependencia_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuModificarDependencia.Click
        Dim oNode As TreeNode = Me.ArbolOrganigrama.SelectedNode
        If Not oNode Is Nothing Then
            Dim frmCambios As New frmCambiosOrganigrama
            ' This view is over the form's own table, not a copy, so the row edited after OK is
            ' the real data row.
            Dim dv As DataView = New DataView(ndOperarios.Data)
            ' The dialog grid lists the operators who currently depend on the selected operator.
            dv.RowFilter = New StringFilterItem("IDDependeDe", CType(oNode.Tag, TagOperario).IDOperario).Compose(New AdoFilterComposer)
            frmCambios.mIDOficio = CType(oNode.Tag, TagOperario).IDOficio
            frmCambios.mIDOperario = CType(oNode.Tag, TagOperario).IDOperario
            frmCambios.lblDescOperario.Text = CType(oNode.Tag, TagOperario).DescOficio.ToUpper() & " - " & CType(oNode.Tag, TagOperario).DescOperario
            frmCambios.Grid.DataSource = dv


            If frmCambios.ShowDialog = DialogResult.OK Then
                'Se busca el operario seleccionado para modificar su dependencia...
                dv.RowFilter = New StringFilterItem("IDOperario", CType(oNode.Tag, TagOperario).IDOperario).Compose(New AdoFilterComposer)
                If dv.Count > 0 Then
                    ' An empty entry clears the dependency with DBNull, which makes the operator a
                    ' top-level candidate on the next redraw.
                    If Engine.Global.Length(frmCambios.AdvIDDependeDeNew.Text) = 0 Then
                        dv(0).Row("IDDependeDe") = DBNull.Value
                    Else
                        dv(0).Row("IDDependeDe") = frmCambios.AdvIDDependeDeNew.Text
                    End If
                    Me.ShowOrganigrama()
                End If
            Else
                Engine.UI.ExpertisApp.GenerateMessage("Modificación cancelada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            frmCambios.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Loads the operators grid with the selected trade's operators that belong to the current
    ''' company or to no company, and clears the grid when no trade is selected.
    ''' </summary>
    Private Sub GridOficios_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridOficios.SelectionChanged
        ' Nothing is done while a new record is being created.
        If Not Me.RecordsState = Engine.UI.RecordsState.Creating Then
            If Not GridOficios.Row = -1 And Not IsNothing(GridOficios.GetValue("IDOficio")) Then
                'El propio formato del grid en "Creating Records" que COACCIONA!!!

                Dim f As New Filter()
                f.Add(New StringFilterItem("IDOficio", GridOficios.GetValue("IDOficio")))

                Dim f2 As New Filter(FilterUnionOperator.Or) 'Si la empresa coincide o es nullo (Operarios genéricos CON 2 o más EMPRESAS!)
                f2.Add("IdEmpresa", FilterOperator.Equal, Me.CurrentRow.Item("IDEmpresa"))
                f2.Add(New IsNullFilterItem("IDEmpresa", True))

                f.Add(f2)
                ' The outer filter ANDs the trade condition with the company Or group.
                GridOperarios.ReQuery(f)
            Else
                GridOperarios.DataSource = Nothing
            End If

        End If
    End Sub

    ''' <summary>
    ''' Each trade row takes the format style whose key is "FMT" followed by its IDOficio, e.g.
    ''' IDOficio "SOLD" uses "FMTSOLD".
    ''' </summary>
    Private Sub GridOficios_FormattinRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridOficios.FormattingRow
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            e.Row.RowStyle = Me.GridOficios.FormatStyles("FMT" & e.Row.Cells("IDOficio").Value)
        End If
    End Sub

    Private Sub GridOperarios_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridOperarios.FormattingRow
        ' Operators who already depend on someone use the assigned style; any other row gets a
        ' fresh default style.
        If Engine.Global.Length(e.Row.Cells("IDDependeDe").Value) > 0 Then
            ' Para acceder a un FormatStyle del DesignTimeLayout
            e.Row.RowStyle = Me.GridOperarios.FormatStyles("FormatStyleAsignado")
        Else
            e.Row.RowStyle = New Janus.Windows.GridEX.GridEXFormatStyle
        End If
    End Sub

    Private Sub GridOperarios_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridOperarios.MouseDown
        With Me.GridOperarios
            ' Only a left click on an operator with no IDDependeDe starts a drag, so only
            ' operators not yet placed in the hierarchy can be dropped onto the tree.
            If e.Button = MouseButtons.Left AndAlso .RowCount > 0 AndAlso Engine.Global.Length(.GetValue("IDDependeDe")) = 0 Then

                'Si el botón pulsado es el izquierdo y tiene filas hacemos un DragDrop desde el grid
                .AllowDrop = True

                ' The payload is a TagOperario object, and the tree handlers check for that type
                ' before accepting a drop.
                .DoDragDrop(New TagOperario(.GetValue("IDOperario"), .GetValue("DescOperario"), _
                                                          .GetValue("IDOficio"), .GetValue("DescOficio")), DragDropEffects.All)
            End If
        End With
    End Sub

    Private Sub GridOperarios_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles GridOperarios.DragOver
        ' Lets the drag continue while the pointer is still over the grid.
        e.Effect = DragDropEffects.Move
    End Sub


    Private Sub ArbolOrganigrama_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ArbolOrganigrama.DragOver

        ' The drag's screen coordinates are converted with PointToClient before looking up the
        ' node under the pointer.
        If e.Data.GetDataPresent(GetType(TagOperario)) Then

            'If no nos han pasado un operario, no permitimos soltarlo en el árbol
            'Ahora sabemos que sí nos han pasado un operario
            ' Creamos un objeto NODE

            Dim node As TreeNode = ArbolOrganigrama.GetNodeAt(ArbolOrganigrama.PointToClient(New Point(e.X, e.Y)))
            ' Si hay un nodo en esas coordenadas...
            If Not node Is Nothing AndAlso TypeOf (node.Tag) Is TagOperario Then
                'Podemos arrastrar un operario y soltarlo encima de otro (copiando su relación)
                ArbolOrganigrama.SelectedNode = node
            End If
        End If
    End Sub
    Private Sub ArbolOrganigrama_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ArbolOrganigrama.DragEnter
        ' Only a TagOperario payload gets the Copy effect; any other data keeps the default effect
        ' and cannot be dropped.
        If e.Data.GetDataPresent(GetType(TagOperario)) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub
    Private Sub ArbolOrganigrama_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ArbolOrganigrama.DragDrop
        If e.Data.GetDataPresent(GetType(TagOperario)) Then
            Dim node As TreeNode = ArbolOrganigrama.GetNodeAt(ArbolOrganigrama.PointToClient(New Point(e.X, e.Y)))
            ' [TO] is the operator being dragged from the grid.
            Dim [TO] As TagOperario = DirectCast(e.Data.GetData(GetType(TagOperario)), TagOperario)


            ' A drop on empty space adds a root node only when the tree has no nodes at all; this
            ' adds a node to the tree but does not change IDDependeDe in the data.
            If node Is Nothing Then
                'Verificamos que no se haya arrastrado al árbol sin estar ya el nodo raíz
                Dim NdoTopNode As TreeNode = Me.ArbolOrganigrama.TopNode
                If NdoTopNode Is Nothing Then
                    Dim dv As DataView = New DataView(ndOperarios.Data.Copy())
                    dv.RowFilter = New StringFilterItem("IDOperario", [TO].IDOperario).Compose(New AdoFilterComposer)
                    If dv.Count > 0 Then
                        ADDNodoPadre(dv(0).Row)
                    End If
                End If
            Else
                'Modificamos el Operario seleccionado en nuestro DataSet
                Dim IDDependeDe As String = String.Empty
                ' A drop on an operator node makes the dragged operator depend on that operator,
                ' and a drop on a trade node makes it depend on the trade's responsible operator.
                If TypeOf (node.Tag) Is TagOperario Then
                    IDDependeDe = DirectCast(node.Tag, TagOperario).IDOperario
                ElseIf TypeOf (node.Tag) Is TagOficio Then
                    IDDependeDe = DirectCast(node.Tag, TagOficio).IDOperarioResponsable
                End If

                ' A worker cannot depend on himself or on anyone below him in the tree.
                Dim NodoAux As TreeNode = node
                ' Walks from the target node up to the root; if the dragged operator is the target
                ' or any of its ancestors, the drop is abandoned, e.g. dropping an operator onto
                ' its own dependent would close a loop.
                Do While Not NodoAux Is Nothing
                    If TypeOf (NodoAux.Tag) Is TagOperario AndAlso DirectCast(NodoAux.Tag, TagOperario).IDOperario = [TO].IDOperario Then
                        Exit Sub
                    End If
                    NodoAux = NodoAux.Parent
                Loop

                ' Edits the row in the form's own table and then redraws the tree from that data.
                Dim dv As New DataView(ndOperarios.Data)
                dv.RowFilter = New StringFilterItem("IDOperario", [TO].IDOperario).Compose(New AdoFilterComposer)
                If dv.Count > 0 Then 'Porque podemos estar arrastrando el mismo operario encima de él mismo.
                    dv(0).Row("IDDependeDe") = IDDependeDe
                    Me.ShowOrganigrama()
                End If
            End If

            ' Any accepted drop marks the form as modified, including a drop on an empty tree; a
            ' drop abandoned by the loop above leaves the state unchanged.
            Me.RecordsState = Engine.UI.RecordsState.Modified

        End If
    End Sub

#End Region

#End Region

End Class
