' Builds the farm diagram's support logic: it totals vineyard surface for the plots drawn on
' screen against the owner's plots, and it fills a checkable tree of farms for the chosen
' treatment subtype. Checking leaves of that tree moves them into a treatment grid, where each
' row's share of the summed quantity is recalculated. The tree depends on dtTrataFinca being
' loaded by the subtype selection before LlenarTratamiento runs. Every checked leaf is handled
' through TratamientosTrw_AfterCheck, which cascades to children and updates the grid. Text
' comparison makes string tests such as IDTrabajo and IDFincaPadre case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine.Extensibility
Imports Cyrinex.Expertis.Engine.BE

Partial Public Class BdgDgrmFinca
  Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Calculo de superficies de parcelas dadas de alta dentro del diagrama "
  ''' <summary>
  ''' Uses each visible shape that has a key as an IDFinca term in an OR filter. If grf is Nothing,
  ''' the four totals are left as they were. If grf has no shapes, all four totals are zeroed.
  ''' </summary>
  Private Sub CalcularSuperficies()
    Dim dtFilter As DataTable = mdtFincas.Copy
    Dim gf As New Filter(FilterUnionOperator.Or)
    Dim shOrig As Shape
    If Not grf Is Nothing Then
      If grf.Shapes.Count > 0 Then
        For Each shOrig In grf.Shapes
          If Len(shOrig.Key) > 0 And shOrig.Visible Then
            gf.Add(New Engine.GuidFilterItem("IDFinca", shOrig.Key))
          End If
        Next

        Dim flt As New Filter
        ' The owner filter is ANDed with the shape filter for "own plots on screen". It is also
        ' used alone for "all own plots".
        flt.Add(New StringFilterItem("IDpropietario", mstrPropietarioFinca))

        Dim fltPropias As New Filter
        fltPropias.Add(gf)
        fltPropias.Add(flt)

        txtValorPropiasEnPantalla.Value = Nz(dtFilter.Compute("SUM(SuperficieViñedo)", fltPropias.Compose(New AdoFilterComposer)), 0)
        txtValorTotalSuperficiesPantalla.Value = Nz(dtFilter.Compute("SUM(SuperficieViñedo)", gf.Compose(New AdoFilterComposer)), 0)
        txtValorTotalPropias.Value = Nz(dtFilter.Compute("SUM(SuperficieViñedo)", flt.Compose(New AdoFilterComposer)), 0)
        ' The percentage is own-on-screen over all own plots. For example, 12 on screen out of 48
        ' owned gives 25. The guard avoids dividing by zero when the owner has no surface.
        If txtValorTotalPropias.Value > 0 Then
          txtValorPorcPropiasEnPantalla.Value = (txtValorPropiasEnPantalla.Value * 100) / txtValorTotalPropias.Value
        Else
          txtValorPorcPropiasEnPantalla.Value = 0
        End If

      Else
        txtValorPropiasEnPantalla.Value = 0
        txtValorTotalSuperficiesPantalla.Value = 0
        txtValorPorcPropiasEnPantalla.Value = 0
        txtValorTotalPropias.Value = 0
      End If
    End If
  End Sub
#End Region

#Region " Subtipo de trabajo "

  ''' <summary>
  ''' Creates a dock tab for the treatments panel, selects it, and makes the existing
  ''' pnlTratamientos fill it.
  ''' </summary>
  Private Sub InicializarVerTratamientos()
    Dim panel As New Janus.Windows.UI.Dock.UIPanel("Ver Tratamientos")
    panel.Image = ImageList1.Images.Item(3)
    Me.AdditionalPanel.Panels.Add(panel)
    Me.AdditionalPanel.SelectedPanel = panel
    panel.InnerContainer.Controls.Add(pnlTratamientos)
    pnlTratamientos.Dock = DockStyle.Fill
    pnlTratamientos.BorderStyle = BorderStyle.None
    pnlTratamientos.Visible = True
  End Sub

  Private Sub LlenarTratamiento()
    Dim flt As Filter, unFlt As Filter
    Dim shp As Shape
    ' Detaching the handler stops Clear and the Checked = False assignments below from firing
    ' AfterCheck and altering the grid during the rebuild.
    RemoveHandler TratamientosTrw.AfterCheck, AddressOf TratamientosTrw_AfterCheck
    If Not dtTrataFinca Is Nothing AndAlso dtTrataFinca.Rows.Count > 0 Then
      TratamientosTrw.Visible = False
      TratamientosTrw.Nodes.Clear()

      flt = New Filter()
      flt.Add(New IsNullFilterItem("IDFincaPadre", True))

      unFlt = New Filter(FilterUnionOperator.Or)
      If Not grf Is Nothing Then
        For Each shp In grf.Shapes
          ' A non-zero key length converts to True, so only shapes with a key become IDFinca
          ' terms.
          If Len(shp.Key) Then
            unFlt.Add(New GuidFilterItem("IDFinca", shp.Key))
          End If
        Next
      End If

      Dim rows As DataRow() = dtTrataFinca.Select(flt.Compose(New AdoFilterComposer))
      ' When no row has a null IDFincaPadre, the top-level condition is dropped. Rows then qualify
      ' as roots only through the on-screen shape filter.
      If rows.Length <= 0 Then
        flt.Clear()
      End If
      If unFlt.Count > 0 Then
        flt.Add(unFlt)
      End If
      Dim rowsPadre As DataRow() = dtTrataFinca.Select(flt.Compose(New AdoFilterComposer))
      For Each row As DataRow In rowsPadre
        Dim nod As TreeNode = TratamientosTrw.Nodes.Add(row("DescFinca"))
        nod.Tag = row
        nod.Checked = False
        TratamientosTrw.Sorted = True
        ' Each root's descendants are attached recursively under it. The DataRow is kept in Tag so
        ' later handlers can read IDTrabajo and the other columns.
        BucleNodosArbol(nod, row("IDFinca"))
      Next

      TratamientosTrw.Visible = True
    Else
      TratamientosTrw.Nodes.Clear()
    End If
    AddHandler TratamientosTrw.AfterCheck, AddressOf TratamientosTrw_AfterCheck
  End Sub

  ''' <summary>
  ''' Adds a node for every row whose IDFincaPadre equals the given IDFinca, then recurses into it.
  ''' The recursion ends only if the parent links in dtTrataFinca contain no cycle. The function
  ''' returns no value and is used as a procedure.
  ''' </summary>
  Private Function BucleNodosArbol(ByRef pNodo As TreeNode, ByVal IDFinca As Guid)
    Dim nod As TreeNode
    Dim rowsHijos As DataRow() = dtTrataFinca.Select("IDFincaPadre='" & IDFinca.ToString & "'")
    For Each rowHijo As DataRow In rowsHijos
      nod = pNodo.Nodes.Add(rowHijo("DescFinca"))
      nod.Tag = rowHijo
      nod.Checked = False

      BucleNodosArbol(nod, rowHijo("IDFinca"))
    Next
  End Function

  Private Sub TratamientosTrw_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)
    Dim bContiene As Boolean
    bContiene = ComprobarMarcados(TratamientosTrw)

    If bContiene Then
      ' Locks the subtype selector while anything is checked, because changing it reloads
      ' dtTrataFinca and rebuilds the tree.
      Me.advSubtipoTrabajo.Enabled = False
    Else
      Me.advSubtipoTrabajo.Enabled = True
    End If

    If e.Node.Nodes.Count > 0 Then
      ' Setting Checked on each descendant raises AfterCheck again for that node. Through those
      ' nested calls, every leaf under a checked parent reaches PasarDatosArbolaGrid.
      MarcarHijosCheck(e.Node, e.Node.Checked)
    End If
    ' Only leaves affect the grid. For a parent node, PasarDatosArbolaGrid does nothing.
    PasarDatosArbolaGrid(e.Node)
  End Sub

  ''' <summary>
  ''' Scans the roots until one checked node is found anywhere in the tree. Roots without children
  ''' that are unchecked are skipped. Returns False for an empty tree.
  ''' </summary>
  Private Function ComprobarMarcados(ByVal ArbolTrw As TreeView) As Boolean
    Dim bContiene As Boolean = False
    For Each Nodo As TreeNode In ArbolTrw.Nodes
      If Not bContiene Then
        If Nodo.Nodes.Count > 0 OrElse Nodo.Checked Then
          If Nodo.Checked Then
            bContiene = True
          Else
            BuscarHijosCheck(Nodo, bContiene)
          End If
          BuscarHijosCheck(Nodo, bContiene)
        End If
      End If
    Next
    Return bContiene
  End Function

  ''' <summary>
  ''' Depth-first search that sets the shared ByRef flag. Once the flag is True, further recursive
  ''' calls return at once.
  ''' </summary>
  Private Sub BuscarHijosCheck(ByVal TNPulsado As TreeNode, ByRef bMarca As Boolean)

    If Not bMarca Then

      For Each nAux As TreeNode In TNPulsado.Nodes
        If nAux.Checked Then
          bMarca = True
        Else
          If nAux.Nodes.Count > 0 Then
            BuscarHijosCheck(nAux, bMarca)
          End If
        End If
      Next

    End If
  End Sub

  ''' <summary>
  ''' Forces every descendant, at any depth, to the clicked node's checked state.
  ''' </summary>
  Private Sub MarcarHijosCheck(ByVal TNPulsado As TreeNode, ByVal nodeChecked As Boolean)
    For Each nAux As TreeNode In TNPulsado.Nodes
      nAux.Checked = nodeChecked
      If nAux.Nodes.Count > 0 Then
        MarcarHijosCheck(nAux, nodeChecked)
      End If
    Next
  End Sub

  Private Sub advSubtipoTrabajo_SelectionChanged(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advSubtipoTrabajo.SelectionChanged
    Dim f As New Filter
    ' The treatment view is filtered on subtype, work type and site type together. The tree is
    ' then rebuilt from the result.
    f.Add("IDSubTipoTrabajo", FilterOperator.Equal, advSubtipoTrabajo.Value)

    f.Add("IDTipoTrabajo", FilterOperator.Equal, txtTipoTrabajo.Text)

    f.Add("IDTipoObra", FilterOperator.Equal, txtTipoObra.Text)

    dtTrataFinca = New DataEngine().Filter("vFrmDiagramaFincaTratamiento", f, Nothing, Nothing, False, False)

    LlenarTratamiento()
  End Sub

  ''' <summary>
  ''' Collects each distinct IDFincaPadre, relying on the sort so that duplicates sit next to each
  ''' other. It then loads those farms from tbBdgFinca and appends them to the passed table as extra
  ''' rows. Only columns whose names exist in both tables are copied.
  ''' </summary>
  Private Function CalcularPadre(ByVal dtTrataFinc As DataTable) As DataTable
    Dim Padre As String = String.Empty
    Dim IDFin As New BdgFinca
    Dim de As New DataEngine
    ' Starts as an empty array, which ReDim Preserve grows by one slot for each new parent value.
    Dim Arr(-1) As String
    Dim Flt As New Filter
    For Each rowAux As DataRow In dtTrataFinc.Select(Nothing, "IDFincaPadre")
      If Padre <> rowAux("IDFincaPadre").ToString Then
        ReDim Preserve Arr(UBound(Arr) + 1)
        Arr(UBound(Arr)) = rowAux("IDFincaPadre").ToString
      End If
      Padre = rowAux("IDFincaPadre").ToString
    Next

    If Arr.Length > 0 Then
      Flt.Clear()
      Flt.Add(New InListFilterItem("IDFinca", Arr, FilterType.Guid))

      Dim dt As DataTable = de.Filter("tbBdgFinca", Flt, Nothing, Nothing, False, False)

      Dim rowPadre As DataRow
      For Each rowAux As DataRow In dt.Rows
        rowPadre = dtTrataFinc.NewRow
        For Each dc As DataColumn In dtTrataFinc.Columns
          If dt.Columns.Contains(dc.ColumnName) Then
            rowPadre.Item(dc.ColumnName) = rowAux.Item(dc.ColumnName)
          End If
        Next
        dtTrataFinc.Rows.Add(rowPadre)
      Next
    End If

    Return dtTrataFinc

  End Function

#End Region

#Region " Pasar tratamientos marcados en arbol al grid "

  Private Sub PasarDatosArbolaGrid(ByVal tnSel As TreeNode)
    Dim rowArbol As DataRow
    If tnSel.Nodes.Count = 0 Then
      If tnSel.Checked Then
        ' Reuses the grid's bound table when one is set. Otherwise the row is added to whatever
        ' table dtGridTratamientos already holds.
        If Not IsNothing(GridTratamientos.DataSource) Then
          dtGridTratamientos = GridTratamientos.DataSource
        End If
        Dim rowGrid As DataRow = dtGridTratamientos.NewRow()

        rowArbol = tnSel.Tag

        Dim rowsAux As DataRow() = dtGridTratamientos.Select("IDTrabajo='" & rowArbol.Item("IDTrabajo") & "'")

        ' A work that is already listed (same IDTrabajo) is not added twice, so checking it again
        ' leaves the grid unchanged.
        If rowsAux.Length = 0 Then
          rowGrid = TraspasoInformacionFila(rowArbol, rowGrid)
          dtGridTratamientos.Rows.Add(rowGrid)
          dtGridTratamientos = calcularPorcentaje(dtGridTratamientos)
          GridTratamientos.DataSource = dtGridTratamientos
        End If

      Else
        ' On uncheck, the grid is rebound to a rebuilt table without that IDTrabajo, and
        ' percentages are recomputed over the remaining rows.
        dtGridTratamientos = GridTratamientos.DataSource
        rowArbol = tnSel.Tag
        dtGridTratamientos = BorrarFila(dtGridTratamientos, rowArbol("IDTrabajo"))
        dtGridTratamientos = calcularPorcentaje(dtGridTratamientos)
        GridTratamientos.DataSource = dtGridTratamientos
      End If
    End If
  End Sub

  ''' <summary>
  ''' Defines the treatment grid's schema. Cantidad and Porcentaje are the values the grid edits and
  ''' derives.
  ''' </summary>
  Private Function crearTablaTratamiento() As DataTable
    Dim dtAux As New DataTable
    dtAux.Columns.Add("IDFinca", GetType(Guid))
    dtAux.Columns.Add("IDObra", GetType(String))
    dtAux.Columns.Add("NObra", GetType(String))
    dtAux.Columns.Add("CFinca", GetType(String))
    dtAux.Columns.Add("Superficie", GetType(Double))
    dtAux.Columns.Add("IDTrabajo", GetType(String))
    dtAux.Columns.Add("CodTrabajo", GetType(String))
    dtAux.Columns.Add("DescTrabajo", GetType(String))
    dtAux.Columns.Add("IDTipoObra", GetType(String))
    dtAux.Columns.Add("IDTipoTrabajo", GetType(String))
    dtAux.Columns.Add("IDSubTipoTrabajo", GetType(String))
    dtAux.Columns.Add("Cantidad", GetType(Double))
    dtAux.Columns.Add("Porcentaje", GetType(Double))
    Return dtAux
  End Function

  ''' <summary>
  ''' Copies every column whose name exists in the tree row. Cantidad has no counterpart there, so
  ''' it starts at the row's Superficie, meaning a new entry initially covers the whole surface.
  ''' </summary>
  Private Function TraspasoInformacionFila(ByVal drArbol As DataRow, ByVal dr As DataRow) As DataRow
    For Each dc As DataColumn In dr.Table.Columns
      If drArbol.Table.Columns.Contains(dc.ColumnName) Then
        dr.Item(dc.ColumnName) = drArbol.Item(dc.ColumnName)
      ElseIf dc.ColumnName = "Cantidad" Then
        dr.Item(dc.ColumnName) = drArbol.Item("Superficie")
      End If
    Next
    Return dr
  End Function

  ''' <summary>
  ''' Builds a fresh table with the same schema, holding every current row except those matching
  ''' IDTrabajo. Deleted rows are excluded by CurrentRows. It reads dtGridTratamientos, which the
  ''' caller has just set to the same table as dtGridT.
  ''' </summary>
  Private Function BorrarFila(ByVal dtGridT As DataTable, ByVal IDTrabajo As String) As DataTable
    Dim dt As DataTable = dtGridT.Clone
    For Each dr As DataRow In dtGridTratamientos.Select(Nothing, Nothing, DataViewRowState.CurrentRows)
      If dr("IDTrabajo") <> IDTrabajo Then
        Dim nr As DataRow = dt.NewRow
        nr.ItemArray = dr.ItemArray
        dt.Rows.Add(nr)
      End If
    Next
    ' Marks the copied rows as unchanged so the new table carries no pending additions.
    dt.AcceptChanges()
    Return dt
  End Function

#End Region

#Region " Grid de Tratamientos "

  Private Sub GridTratamientos_CellEdited(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridTratamientos.CellEdited
    Dim dtGrid As DataTable
    Select Case e.Column.Key
      Case "Cantidad"
        ' An over-limit quantity only produces a warning. The value stays, and it still counts in
        ' the percentages below.
        If Nz(GridTratamientos.Value("Cantidad"), 0) > Nz(GridTratamientos.Value("Superficie"), 0) Then
          ExpertisApp.GenerateMessage("La cantidad ha sobrepasado la superficie.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        dtGrid = CType(GridTratamientos.DataSource, DataTable)
        If dtGrid.Rows.Count > 0 Then

          ' Null quantities count as 0. With quantities 3 and 1 the sum is 4, giving 75 and 25
          ' before xRound with 2 decimals. A zero sum leaves existing percentages untouched.
          Dim sum As Double = Nz(dtGrid.Compute("SUM (Cantidad)", Nothing), 0)
          If sum > 0 Then

            For Each dr As DataRow In dtGrid.Rows
              dr("Porcentaje") = xRound((Nz(dr("Cantidad"), 0) / sum) * 100, 2)
            Next

          End If

        End If
    End Select
  End Sub

  ''' <summary>
  ''' Applies the same share rule as the Cantidad edit to the whole table and returns it. For
  ''' example, three rows of 1 each give 33.33 each after xRound to 2 decimals.
  ''' </summary>
  Private Function calcularPorcentaje(ByVal dtGrid As DataTable) As DataTable
    If dtGrid.Rows.Count > 0 Then

      Dim sum As Double = Nz(dtGrid.Compute("SUM (Cantidad)", Nothing), 0)
      If sum > 0 Then
        For Each dr As DataRow In dtGrid.Rows
          dr("Porcentaje") = xRound((Nz(dr("Cantidad"), 0) / sum) * 100, 2)
        Next
      End If

    End If
    Return dtGrid
  End Function

#End Region

End Class
