' Lets the user pick fincas from a tree, variables and vintages from two grids, and a day-to-month
' interval. It then sends their combinations to BdgFinca.MatrizDatos and opens the returned
' DataSet in Excel, either as a new workbook with a chart or as a workbook built from an .xlt
' template. Loading runs ToolbarLayout, InicializarDatos, RefreshData and GridsLayout in that
' order. The tree's check events keep mFincasSeleccion in step with the checked nodes.
' Execute_Click expands that table into mMatrizSeleccion and empties it again after each run. With
' Option Compare Text, every string comparison in this file ignores case.
Option Compare Text

Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class AnalisisFinca

  Public Sub New()
    MyBase.New()

    'El Diseñador de Windows Forms requiere esta llamada.
    InitializeComponent()

    'Agregar cualquier inicialización después de la llamada a InitializeComponent()

  End Sub

#Region " Variables "

  ''' <summary>
  ''' Fixed year used whenever a day and month are turned into a Date. Because it is not a leap
  ''' year, February always offers 28 days (DaysInMonth(2007, 2) = 28), so 29 February can never be
  ''' picked.
  ''' </summary>
  Private Const cNotLeapYear As Integer = 2007
  Private mFincas As DataTable
  Private mVariables As DataTable
  ''' <summary>
  ''' Holds one row per checked tree node (IDFinca, plus IDFincaPadre for non-root nodes). Its
  ''' DefaultView is sorted on IDFinca so AfterCheck can use Find to avoid duplicates and to locate
  ''' rows to delete.
  ''' </summary>
  Private mFincasSeleccion As DataTable
  ''' <summary>
  ''' Holds the finca × variable × year rows built by Execute_Click for one run. It is cleared after
  ''' the task call and again in Finally, so rows never carry over to the next run.
  ''' </summary>
  Private mMatrizSeleccion As DataTable
  ''' <summary>
  ''' Set while AfterCheck cascades checks to parents and children. Check changes made by the
  ''' cascade then skip cascading again, but they still update mFincasSeleccion.
  ''' </summary>
  Private mCheckingNodes As Boolean
  ''' <summary>
  ''' Excel's templates folder, read once in InicializarDatos. It stays empty if Excel cannot be
  ''' started, and cmdXLTPath_Click then leaves the dialog's start folder alone.
  ''' </summary>
  Private mTemplatesPath As String

#End Region

#Region " Eventos de acceso a la interfaz de datos "

  ''' <summary>
  ''' InicializarDatos must run before RefreshData and GridsLayout. It creates mFincasSeleccion and
  ''' the grid data sources whose columns GridsLayout formats.
  ''' </summary>
  Private Sub AnalisisFinca_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ToolbarLayout()

    InicializarDatos()
    RefreshData()
    GridsLayout()

  End Sub

  ''' <summary>
  ''' Rebuilds the finca tree and the variable grid from the database. It discards the current finca
  ''' selection, because the checked nodes it mirrors are removed.
  ''' </summary>
  Protected Overrides Sub RefreshData(Optional ByVal Action As Engine.DataProviderActions = CType(6, Engine.DataProviderActions), Optional ByVal EnableEditEvents As Boolean = True)

    tvwFincas.Nodes.Clear()
    If Not mFincasSeleccion Is Nothing Then mFincasSeleccion.Clear()
    grdVariables.DataSource = Nothing

    mFincas = (New BdgFinca).Filter()
    ' Only variables whose TipoVariable is 0 are offered.
    mVariables = (New BdgVariable).Filter(New NumberFilterItem("TipoVariable", 0), , )

    Dim dv As New DataView(mFincas)
    ' Root level of the tree: fincas with no IDFincaPadre.
    dv.RowFilter = (New IsNullFilterItem("IDFincaPadre", True)).Compose(New AdoFilterComposer)
    CargarFincas(dv, tvwFincas.Nodes)

    CargarVariables(mVariables)

  End Sub

  ''' <summary>
  ''' Adds each row of dv as a node, ordered by CFinca, and stores IDFinca in Tag, which AfterCheck
  ''' later casts to Guid. It then recurses into the rows whose IDFincaPadre equals that ID, depth
  ''' first, building the whole hierarchy from the roots down.
  ''' </summary>
  Private Sub CargarFincas(ByVal dv As DataView, ByVal Nodes As TreeNodeCollection)
    dv.Sort = "CFinca"
    Dim drv As DataRowView
    For Each drv In dv
      Dim dtvFincaHijo As DataView
      Dim nodoFinca As New TreeNode
      nodoFinca.Tag = drv("IDFinca")
      nodoFinca.Text = drv("CFinca") & " - " & drv("DescFinca")
      Nodes.Add(nodoFinca)

      ' The child view is built over the full table rather than the filtered dv, so children are
      ' found at every depth.
      dtvFincaHijo = New DataView(dv.Table)
      dtvFincaHijo.RowFilter = (New GuidFilterItem("IDFincaPadre", drv("IDFinca"))).Compose(New AdoFilterComposer)
      If dtvFincaHijo.Count > 0 Then
        CargarFincas(dtvFincaHijo, nodoFinca.Nodes)
      End If
    Next

  End Sub

  ''' <summary>
  ''' Copies the variables into a new table that adds a Boolean Selector column, starting False, to
  ''' back the grid's tick column. Execute_Click reads this same table back through
  ''' grdVariables.DataSource.
  ''' </summary>
  Private Sub CargarVariables(ByVal dt As DataTable)
    Dim dtResult As New DataTable

    dtResult.Columns.Add("Selector", GetType(Boolean))
    dtResult.Columns.Add("IDVariable", GetType(String))
    dtResult.Columns.Add("DescVariable", GetType(String))
    dtResult.Columns.Add("Abreviatura", GetType(String))
    dtResult.Columns.Add("Maximo", GetType(Double))
    dtResult.Columns.Add("Minimo", GetType(Double))
    dtResult.Columns.Add("FactorEscala", GetType(Double))
    dtResult.Columns.Add("UdMedida", GetType(String))

    Dim dr, drN As DataRow
    For Each dr In dt.Rows
      drN = dtResult.NewRow
      drN("Selector") = False
      drN("IDVariable") = dr("IDVariable")
      drN("Abreviatura") = dr("Abreviatura")
      drN("DescVariable") = dr("DescVariable")
      drN("Maximo") = dr("Maximo")
      drN("Minimo") = dr("Minimo")
      drN("FactorEscala") = dr("FactorEscala")
      drN("UdMedida") = dr("UdMedida")

      dtResult.Rows.Add(drN)
    Next

    grdVariables.DataSource = dtResult

  End Sub

#End Region

#Region " Métodos "

  ''' <summary>
  ''' Builds the empty selection tables, the month and day pickers, the vintage grid and the
  ''' templates path. Assigning the month values raises the ValueChanged handlers, which fill the
  ''' day lists. The default interval is therefore 1 January to 31 December.
  ''' </summary>
  Private Sub InicializarDatos()
    mFincasSeleccion = New DataTable
    mFincasSeleccion.Columns.Add("IDFinca", GetType(System.Guid))
    mFincasSeleccion.Columns.Add("IDFincaPadre", GetType(System.Guid))
    mFincasSeleccion.DefaultView.Sort = "IDFinca"

    mMatrizSeleccion = New DataTable
    mMatrizSeleccion.Columns.Add("IDFinca", GetType(System.Guid))
    mMatrizSeleccion.Columns.Add("IDVariable", GetType(String))
    mMatrizSeleccion.Columns.Add("Vendimia", GetType(Integer))
    mMatrizSeleccion.Columns.Add("IDFincaPadre", GetType(System.Guid))

    cboMes1.DataSource = New EnumData(GetType(enumcaMesAño))
    cboMes2.DataSource = New EnumData(GetType(enumcaMesAño))
    cboMes1.Value = 1
    cboMes2.Value = 12

    Dim dtVendimias As New DataTable
    ' DefaultValue False lets vintage rows added below leave Selector unset and still read as
    ' unticked.
    dtVendimias.Columns.Add("Selector", GetType(Boolean)).DefaultValue = False
    dtVendimias.Columns.Add("Vendimia", GetType(String))
    dtVendimias.Columns.Add("Año", GetType(String))
    ' Row 0 is always the current calendar year, pre-ticked. Its Vendimia stays null (shown as
    ' "?") unless a stored vintage equals this year. In that case the vintage is merged into row 0
    ' instead of being added a second time.
    Dim drA As DataRow = dtVendimias.NewRow
    drA("Selector") = True
    drA("Año") = Today.Year
    dtVendimias.Rows.Add(drA)
    Dim dtTmp As DataTable = (New BdgVendimia).Filter("Vendimia")
    If dtTmp.Rows.Count > 0 Then
      ' Newest vintages are listed first, under the current-year row.
      dtTmp.DefaultView.Sort = "Vendimia DESC"
      Dim drv As DataRowView
      For Each drv In dtTmp.DefaultView
        If CInt(drv("Vendimia")) = Today.Year Then
          dtVendimias.Rows(0)("Vendimia") = drv("Vendimia")
        Else
          drA = dtVendimias.NewRow
          drA("Vendimia") = drv("Vendimia")
          ' Año repeats the vintage because Execute_Click reads Año, not Vendimia, when building
          ' the matrix.
          drA("Año") = drv("Vendimia")
          dtVendimias.Rows.Add(drA)
        End If
      Next
    End If
    grdVendimias.DataSource = dtVendimias
    rdbPorDefecto.Checked = True

    cmdXLTPath.Icon = Engine.UI.Resources.AdvSearchIcon

    ' Excel is started only to read TemplatesPath and is quit in Finally. A failure is reported,
    ' and the template dialog then opens without a start folder.
    Dim dynWord As Object
    Try
      dynWord = CreateObject("Excel.Application")
      mTemplatesPath = dynWord.TemplatesPath
    Catch exWord As Exception
      ExpertisApp.GenerateMessage(exWord.Message, MessageBoxButtons.OK, MessageBoxIcon.Stop)
    Finally
      If Not dynWord Is Nothing Then dynWord.Quit()
      dynWord = Nothing
    End Try
  End Sub

  ''' <summary>
  ''' Must run after InicializarDatos and RefreshData, because both column lookups need their data
  ''' sources already bound.
  ''' </summary>
  Private Sub GridsLayout()
    grdVariables.Columns("UdMedida").NullText = ExpertisApp.Traslate("Sin definir")
    grdVendimias.Columns("Vendimia").NullText = "?"
  End Sub

  Private Sub ToolbarLayout()
    RefreshView.Icon = Engine.UI.Resources.RefreshIcon
    Execute.Icon = Engine.UI.Resources.PlayIcon

    RefreshView.ToolTipText = ExpertisApp.Traslate(RefreshView.ToolTipText)
    Execute.ToolTipText = ExpertisApp.Traslate(Execute.ToolTipText)
  End Sub

  ''' <summary>
  ''' Checks, in order, that there are selected fincas, ticked variables and ticked years, and shows
  ''' a separate message for each missing one. It then builds one matrix row per combination. For
  ''' example, 2 fincas × 3 variables × 2 years give 12 rows. Finally it runs MatrizDatos and
  ''' exports the result by the chosen mode.
  ''' </summary>
  Private Sub Execute_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Execute.Click
    If mFincasSeleccion.Rows.Count = 0 Then
      ExpertisApp.GenerateMessage("No hay fincas seleccionadas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    Else
      'Las variables las leemos del datasource ya que es donde debe estar actualizada su información.
      If grdVariables.RecordCount > 0 Then
        ' Pushes any pending grid edit, such as a tick just clicked, into the table before
        ' Selector is read.
        grdVariables.UpdateData()

        Dim dtVars As DataTable = CType(grdVariables.DataSource, DataTable)
        Dim dvVars As New DataView(dtVars)
        ' Sorting on Selector is what lets FindRows(True) return every ticked row.
        dvVars.Sort = "Selector"

        Dim adrVariables() As DataRowView = dvVars.FindRows(True)
        If adrVariables.Length = 0 Then
          ExpertisApp.GenerateMessage("No hay variables seleccionadas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
          ' The interval is passed to the task as plain day and month numbers. ExportarExcel
          ' rebuilds the same dates from the combos for the sheet's date column.
          Dim DiaD As Integer = CType(cboDia1.Value, Integer)
          Dim MesD As Integer = CType(cboMes1.Value, Integer)
          Dim DiaH As Integer = CType(cboDia2.Value, Integer)
          Dim MesH As Integer = CType(cboMes2.Value, Integer)

          grdVendimias.UpdateData()
          Dim dtVend As DataTable = CType(grdVendimias.DataSource, DataTable)
          Dim dvVend As New DataView(dtVend)
          dvVend.Sort = "Selector"

          Dim adrVendimias() As DataRowView = {}
          adrVendimias = dvVend.FindRows(True)
          If adrVendimias.Length = 0 Then
            ExpertisApp.GenerateMessage("Debe seleccionar al menos un período de vendimia o año.", MessageBoxButtons.OK, MessageBoxIcon.Information)
          Else
            Dim drFinca, drVariable As DataRow
            Dim j, n As Integer
            For Each drFinca In mFincasSeleccion.Rows
              For j = 0 To adrVariables.Length - 1
                drVariable = adrVariables(j).Row
                For n = 0 To adrVendimias.Length - 1
                  Dim drV As DataRowView = adrVendimias(n)
                  Dim dr As DataRow = mMatrizSeleccion.NewRow
                  dr("IDFinca") = drFinca.Item("IDFinca")
                  dr("IDVariable") = drVariable.Item("IDVariable")
                  dr("Vendimia") = drV("Año")
                  ' Root fincas leave IDFincaPadre null in the matrix row.
                  If Not drFinca.IsNull("IDFincaPadre") Then
                    dr("IDFincaPadre") = drFinca.Item("IDFincaPadre")
                  End If
                  mMatrizSeleccion.Rows.Add(dr)
                Next
              Next
            Next

            Try
              Cursor = Cursors.WaitCursor
              Dim ds As DataSet
              ' MatrizDatos receives the matrix and interval through ExecuteTask. The DataSet it
              ' returns is read by ExportarExcel as a header table (Tables(0)) and a value table
              ' (Tables(1)).
              Dim stDatos As New BdgFinca.StMatrizDatos(mMatrizSeleccion, DiaD, MesD, DiaH, MesH)
              ds = ExpertisApp.ExecuteTask(Of BdgFinca.StMatrizDatos, DataSet)(AddressOf BdgFinca.MatrizDatos, stDatos)
              mMatrizSeleccion.Clear()
              Cursor = Cursors.Default
              ' If neither radio button is checked, the data is fetched but not exported.
              If rdbPorDefecto.Checked Then
                ExportarExcel(ds)
              ElseIf rdbPlantilla.Checked Then
                ExportarExcel(txtXLTPath.Text, ds)
              End If
            Catch ex As Exception
              Cursor = Cursors.Default
              ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
              Cursor = Cursors.Default
              mMatrizSeleccion.Clear()
            End Try
          End If
        End If
      End If
    End If
  End Sub

  Private Sub Refresh_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles RefreshView.Click
    RefreshData()
  End Sub

  ''' <summary>
  ''' Cascades the check state once per user action, guarded by mCheckingNodes. Checking a node also
  ''' checks all its ancestors and descendants. Unchecking a node clears its descendants, and clears
  ''' each ancestor that no longer has a checked child. The code after the guard runs for every node
  ''' whose check changes, so mFincasSeleccion follows the tree.
  ''' </summary>
  Private Sub tvwFincas_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvwFincas.AfterCheck
    If Not mCheckingNodes Then
      mCheckingNodes = True
      If e.Node.Checked Then
        CheckParentNode(e.Node)
        CheckChildNodes(e.Node)
      Else
        UncheckParentNode(e.Node)
        UncheckChildNodes(e.Node)
      End If
      mCheckingNodes = False
    End If

    Dim pos As Integer
    ' Find returns the row index in the IDFinca-sorted view, or -1 if the finca is not yet listed.
    pos = mFincasSeleccion.DefaultView.Find(CType(e.Node.Tag, Guid))
    If e.Node.Checked Then
      If pos < 0 Then
        Dim dr As DataRow = mFincasSeleccion.NewRow
        dr("IDFinca") = CType(e.Node.Tag, Guid)
        If Not IsNothing(e.Node.Parent) Then
          dr("IDFincaPadre") = CType(e.Node.Parent.Tag, Guid)
        End If
        mFincasSeleccion.Rows.Add(dr)
      End If
    ElseIf pos >= 0 Then
      ' These rows were only ever added, never accepted, so Delete removes them from the table
      ' outright. Rows.Count in Execute_Click then counts only checked nodes.
      mFincasSeleccion.DefaultView.Item(pos).Delete()
    End If

  End Sub

  'Marca los nodos hijo del nodo seleccionado
  Private Sub CheckChildNodes(ByVal node As TreeNode)

    Dim nodoHijo As TreeNode
    For Each nodoHijo In node.Nodes
      nodoHijo.Checked = True

      If nodoHijo.GetNodeCount(False) > 0 Then
        CheckChildNodes(nodoHijo)
      End If

    Next

  End Sub

  ''' <summary>
  ''' Recursively clears every descendant. Each change raises AfterCheck, which removes that finca
  ''' from the selection.
  ''' </summary>
  Private Sub UncheckChildNodes(ByVal node As TreeNode)
    Dim nodoHijo As TreeNode
    For Each nodoHijo In node.Nodes
      nodoHijo.Checked = False

      If (nodoHijo.GetNodeCount(False) > 0) Then
        UncheckChildNodes(nodoHijo)
      End If

    Next

  End Sub

  'Marca los nodos padre del nodo seleccionado
  Private Sub CheckParentNode(ByVal node As TreeNode)

    ' Walks up to the root and checks every ancestor, so a checked node never has an unchecked
    ' parent.
    If Not IsNothing(node.Parent) Then
      node.Parent.Checked = True
      CheckParentNode(node.Parent)
    End If

  End Sub

  ''' <summary>
  ''' Clears the parent only when none of its children is still checked. The loop includes the node
  ''' itself, which is already unchecked. The same rule is then applied one level up. Example: with
  ''' children A and B checked, unchecking A keeps the parent checked; unchecking B as well clears
  ''' the parent.
  ''' </summary>
  Private Sub UncheckParentNode(ByVal node As TreeNode)

    Dim nodoHermano As TreeNode
    If Not IsNothing(node.Parent) Then
      For Each nodoHermano In node.Parent.Nodes
        'si existe un hermano del nodo que esta siendo desmarcado
        If nodoHermano.Checked Then
          Exit Sub
        End If
      Next
      'para que el nodo que esta siendo desmarcada sea el unico..
      node.Parent.Checked = False
      UncheckParentNode(node.Parent)
    End If

  End Sub

  ''' <summary>
  ''' Writes a new workbook: data on sheet 1 and a chart of the whole data sheet on sheet 2. Rows
  ''' 1–6 of column B+i hold the header for row i of Tables(0). Column A from row 7 holds one date
  ''' per day of the interval. The value table is pasted from B7, so value row k lines up with date
  ''' row 7+k.
  ''' </summary>
  Private Sub ExportarExcel(ByVal data As DataSet)
    '       | D F | H A | Min-Max  Min-Max  Min-Max  Min-Max  Min-Max  Min-max  |
    ' - - - | - - - | - - - -  - - - -  - - - -  - - - -  - - - -  - - - - - - |
    ' D C   | M E | A D |   Max    Max    Max    Max    Max    Max     Max    |
    ' Escala       | r á |  ***   ***    ***    ***    ***    ***    ***     |
    ' escala       | i n |
    '
    ' Intervalo    1-1 1-2 1-3 1-4 ... ... ...  ...
    ' Finca1      10  20  30  40
    ' Finca2      60  40  20  30


    Dim xlApp, xlBook, xlSheetD, xlSheetG, xlChartObj, xlChart, xlRange As Object
    Dim hayMax As Boolean
    Dim maximo, minimo As Double
    Dim dtResult, dtValues As DataTable
    Dim strFormat As String
    Dim Matrix(,) As Object
    Dim d As Date
    Dim d2(,) As Date
    Dim dF1, dF2 As Date
    Dim NumDias As Integer
    Try

      If Not data Is Nothing AndAlso data.Tables.Count > 0 Then
        dtResult = data.Tables(0)
        dtValues = data.Tables(1)

        ' Starting at the opposite extremes lets the first row with a real range set both bounds.
        maximo = Double.MinValue
        minimo = Double.MaxValue

        strFormat = "dd-MMM"

        If dtResult.Rows.Count > 0 AndAlso dtValues.Rows.Count > 0 Then
          dF1 = New Date(cNotLeapYear, CType(cboMes1.Value, Integer), CType(cboDia1.Value, Integer))
          dF2 = New Date(cNotLeapYear, CType(cboMes2.Value, Integer), CType(cboDia2.Value, Integer))
          ' For 1 January to 31 December, NumDias is 364, so 365 dates fill A7:A371. This matches
          ' the A7:A(NumDias+7) range formatted below.
          NumDias = dF2.Subtract(dF1).Days

          xlApp = CreateObject("Excel.Application")
          xlBook = xlApp.Workbooks.Add
          xlSheetD = xlBook.Worksheets(1)
          xlSheetG = xlBook.Worksheets(2)

          ' A two-dimensional array with one column makes a single Range.Value assignment fill a
          ' vertical block.
          ReDim d2(NumDias, 0)
          d = dF1
          For iDia As Integer = 0 To NumDias
            d2(iDia, 0) = d
            d = d.AddDays(1)
          Next

          'Rellenamos las fechas
          xlSheetD.Range("A7").Resize(NumDias + 1, 1).Value = d2
          xlSheetD.Range("A7:A" & NumDias + 7).NumberFormat = strFormat
          xlSheetD.Range("A7:A" & NumDias + 7).HorizontalAlignment = -4108

          Dim i As Integer
          Dim rv As DataRow
          For i = 0 To dtResult.Rows.Count - 1
            rv = dtResult.Rows(i)

            xlSheetD.Cells(1, i + 2).Value = rv("DescFinca")
            If rv.IsNull("UdMedida") Then
              xlSheetD.Cells(2, i + 2).Value = rv("Abreviatura")
            Else
              xlSheetD.Cells(2, i + 2).Value = rv("Abreviatura") & "(" & rv("UdMedida") & ")"
            End If

            xlSheetD.Cells(3, i + 2).Value = rv("Vendimia")
            xlSheetD.Cells(4, i + 2).Value = "M=" & Format(rv("Maximo"), "#,0.00")
            xlSheetD.Cells(5, i + 2).Value = "m=" & Format(rv("Minimo"), "#,0.00")
            xlSheetD.Cells(6, i + 2).Value = "FE=" & Format(rv("FactorEscala"), "#,0.0000")

            ' Only variables whose Maximo differs from Minimo widen the value-axis bounds, scaled
            ' by FactorEscala. Example: Max 14, Min 10, FE 0.5 gives 7 and 5; a second variable
            ' with Max 200, Min 0, FE 0.1 gives 20 and 0. The axis then runs from 0 to 20.
            If rv("Maximo") <> rv("Minimo") Then
              hayMax = True

              If rv("Maximo") * rv("FactorEscala") > maximo Then
                maximo = rv("Maximo") * rv("FactorEscala")
              End If
              If rv("Minimo") * rv("FactorEscala") < minimo Then
                minimo = rv("Minimo") * rv("FactorEscala")
              End If

            End If

          Next

          ' Copies the value table into an object array so it can be written to the sheet in one
          ' assignment instead of cell by cell.
          ReDim Matrix(dtValues.Rows.Count - 1, dtValues.Columns.Count - 1)
          Dim j As Integer
          For i = 0 To dtValues.Rows.Count - 1
            For j = 0 To dtValues.Columns.Count - 1
              Matrix(i, j) = dtValues.Rows(i)(j)
            Next
          Next

          xlSheetD.Range("B7").Resize(dtValues.Rows.Count, dtValues.Columns.Count).Value = Matrix

          ' The chart's source is every column of the data sheet, so the date column and header
          ' rows fall inside its range.
          xlRange = xlSheetD.Columns
          xlChartObj = xlSheetG.ChartObjects.Add(0, 0, 700, 400)
          xlChart = xlChartObj.Chart
          Try
            ' Failure to set this option is ignored so the rest of the chart is still built.
            xlChart.DisplayBlanksAs = 3
          Catch ex As Exception
          End Try
          xlChart.ChartType = 65
          xlChart.PlotBy = 2
          xlChart.SetSourceData(xlRange)
          xlSheetG.Select()
          xlChart.HasLegend = True
          xlChart.Legend.Position = -4152
          xlChart.HasTitle = False
          xlChart.Axes(1, 1).HasTitle = True
          ' The axis title shows the first and last dates of the interval in dd-MMM format.
          xlChart.Axes(1, 1).AxisTitle.Characters.Text = ExpertisApp.Traslate("Intervalo") & "[" & Format(d2(0, 0), strFormat) & " , " & Format(d2(NumDias, 0), strFormat) & "]"
          xlChart.Axes(1, 1).CategoryType = 3
          xlChart.Axes(1, 1).TickLabels.Orientation = -4171
          xlChart.Axes(1, 1).TickLabels.NumberFormat = strFormat
          xlChart.Axes(1, 1).TickLabelPosition = -4134
          xlChart.Axes(2, 1).HasTitle = False
          ' If no variable had Maximo different from Minimo, Excel's automatic axis scale is kept.
          If hayMax Then
            xlChart.Axes(2, 1).MaximumScale = maximo
            xlChart.Axes(2, 1).MinimumScale = minimo
          End If

          ' Excel is left open and under the user's control. Finally only drops the references and
          ' does not quit.
          xlApp.Visible = True
          xlApp.UserControl = True
        Else
          ExpertisApp.GenerateMessage("No hay datos.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
      Else
        ExpertisApp.GenerateMessage("No hay datos.", MessageBoxButtons.OK, MessageBoxIcon.Error)
      End If

    Catch ex As Exception
      ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
      ' With alerts off, Quit closes the partly built workbook without asking to save it.
      If Not xlApp Is Nothing Then
        xlApp.DisplayAlerts = False
        xlApp.Quit()
      End If
    Finally
      xlChartObj = Nothing : xlChart = Nothing : xlRange = Nothing : xlSheetG = Nothing : xlSheetD = Nothing : xlBook = Nothing : xlApp = Nothing
    End Try

  End Sub

  ''' <summary>
  ''' Same layout as the other ExportarExcel, but written to the second sheet of a workbook created
  ''' from the chosen template, and no chart is built here. A missing template file only shows a
  ''' message.
  ''' </summary>
  Private Sub ExportarExcel(ByVal fileName As String, ByVal data As DataSet)
    '       | D F | H A | Min-Max  Min-Max  Min-Max  Min-Max  Min-Max  Min-max  |
    ' - - - | - - - | - - - -  - - - -  - - - -  - - - -  - - - -  - - - - - - |
    ' D C   | M E | A D |   Max    Max    Max    Max    Max    Max     Max    |
    ' Escala       | r á |  ***   ***    ***    ***    ***    ***    ***     |
    ' escala       | i n |
    '
    ' Intervalo    1-1 1-2 1-3 1-4 ... ... ...  ...
    ' Finca1      10  20  30  40
    ' Finca2      60  40  20  30


    Dim xlApp, xlBook, xlSheetD As Object
    Dim hayMax As Boolean
    Dim maximo, minimo As Double
    Dim dtResult, dtValues As DataTable
    Dim strFormat As String
    Dim Matrix(,) As Object
    Dim d As Date
    Dim d2(,) As Date
    Dim dF1, dF2 As Date
    Dim NumDias As Integer
    Try

      If Not IO.File.Exists(fileName) Then
        ExpertisApp.GenerateMessage("La ruta o el fichero de plantilla especificados no existen.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      ElseIf Not data Is Nothing AndAlso data.Tables.Count > 0 Then

        dtResult = data.Tables(0)
        dtValues = data.Tables(1)

        maximo = Double.MinValue
        minimo = Double.MaxValue

        strFormat = "dd-MMM"

        If dtResult.Rows.Count > 0 AndAlso dtValues.Rows.Count > 0 Then
          dF1 = New Date(cNotLeapYear, CType(cboMes1.Value, Integer), CType(cboDia1.Value, Integer))
          dF2 = New Date(cNotLeapYear, CType(cboMes2.Value, Integer), CType(cboDia2.Value, Integer))
          NumDias = dF2.Subtract(dF1).Days

          xlApp = CreateObject("Excel.Application")
          ' Passing the template path to Workbooks.Add creates a new workbook based on it instead
          ' of opening the template file itself.
          xlBook = xlApp.Workbooks.Add(fileName)
          xlSheetD = xlBook.Worksheets(2)

          ReDim d2(NumDias, 0)
          d = dF1
          For iDia As Integer = 0 To NumDias
            d2(iDia, 0) = d
            d = d.AddDays(1)
          Next

          'Rellenamos las fechas
          xlSheetD.Range("A7").Resize(NumDias + 1, 1).Value = d2
          xlSheetD.Range("A7:A" & NumDias + 7).NumberFormat = strFormat
          xlSheetD.Range("A7:A" & NumDias + 7).HorizontalAlignment = -4108

          Dim i As Integer
          Dim rv As DataRow
          For i = 0 To dtResult.Rows.Count - 1
            rv = dtResult.Rows(i)

            xlSheetD.Cells(1, i + 2).Value = rv("DescFinca")
            If rv.IsNull("UdMedida") Then
              xlSheetD.Cells(2, i + 2).Value = rv("Abreviatura")
            Else
              xlSheetD.Cells(2, i + 2).Value = rv("Abreviatura") & "(" & rv("UdMedida") & ")"
            End If

            xlSheetD.Cells(3, i + 2).Value = rv("Vendimia")
            xlSheetD.Cells(4, i + 2).Value = "M=" & Format(rv("Maximo"), "#,0.00")
            xlSheetD.Cells(5, i + 2).Value = "m=" & Format(rv("Minimo"), "#,0.00")
            xlSheetD.Cells(6, i + 2).Value = "FE=" & Format(rv("FactorEscala"), "#,0.0000")

            If rv("Maximo") <> rv("Minimo") Then
              hayMax = True

              If rv("Maximo") * rv("FactorEscala") > maximo Then
                maximo = rv("Maximo") * rv("FactorEscala")
              End If
              If rv("Minimo") * rv("FactorEscala") < minimo Then
                minimo = rv("Minimo") * rv("FactorEscala")
              End If

            End If

          Next

          ReDim Matrix(dtValues.Rows.Count - 1, dtValues.Columns.Count - 1)
          Dim j As Integer
          For i = 0 To dtValues.Rows.Count - 1
            For j = 0 To dtValues.Columns.Count - 1
              Matrix(i, j) = dtValues.Rows(i)(j)
            Next
          Next

          xlSheetD.Range("B7").Resize(dtValues.Rows.Count, dtValues.Columns.Count).Value = Matrix

          xlSheetD.Select()

          xlApp.Visible = True
          xlApp.UserControl = True
        Else
          ExpertisApp.GenerateMessage("No hay datos.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
      Else
        ExpertisApp.GenerateMessage("No hay datos.", MessageBoxButtons.OK, MessageBoxIcon.Error)
      End If

    Catch ex As Exception
      ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
      If Not xlApp Is Nothing Then
        xlApp.DisplayAlerts = False
        xlApp.Quit()
      End If
    Finally
      xlSheetD = Nothing : xlBook = Nothing : xlApp = Nothing
    End Try

  End Sub

#End Region

  ''' <summary>
  ''' Reloads the start-day list for the new month (in the fixed non-leap year) and resets the start
  ''' day to 1.
  ''' </summary>
  Private Sub cboDiaMes1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMes1.ValueChanged
    Dim numDias As Integer
    numDias = Date.DaysInMonth(cNotLeapYear, CType(cboMes1.Value, Integer))
    CargarDias(cboDia1, numDias)
    cboDia1.Value = 1
  End Sub

  Private Sub cboDiaMes2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMes2.ValueChanged
    Dim numDias As Integer
    numDias = Date.DaysInMonth(cNotLeapYear, CType(cboMes2.Value, Integer))
    CargarDias(cboDia2, numDias)
    ' The end day resets to the month's last day. For example, choosing month 2 sets it to 28.
    cboDia2.Value = numDias
  End Sub

  ''' <summary>
  ''' Replaces the combo's list with the days 1 to numDias. A count of zero or less leaves the
  ''' previous list in place.
  ''' </summary>
  Private Sub CargarDias(ByVal cbo As Engine.UI.ComboBox, ByVal numDias As Integer)
    If numDias > 0 Then
      Dim dtDias As New DataTable
      dtDias.Columns.Add("Dia", GetType(Integer))

      For i As Integer = 1 To numDias
        dtDias.Rows.Add(New Object() {i})
      Next

      cbo.DataSource = dtDias
    End If

  End Sub

  ''' <summary>
  ''' Only .xlt files are offered. The dialog starts in Excel's templates folder when
  ''' InicializarDatos managed to read it.
  ''' </summary>
  Private Sub cmdXLTPath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdXLTPath.Click
    Dim dgOpenFile As New System.Windows.Forms.OpenFileDialog

    dgOpenFile.Filter = "Plantillas de Excel (*.xlt)|*.xlt"
    dgOpenFile.RestoreDirectory = True
    If Len(mTemplatesPath) > 0 Then
      dgOpenFile.InitialDirectory = mTemplatesPath
    End If

    If dgOpenFile.ShowDialog = DialogResult.OK Then
      txtXLTPath.Text = dgOpenFile.FileName
    End If
  End Sub

  ''' <summary>
  ''' Together with rdbPlantilla_CheckedChanged and cmdXLTPath_EnabledChanged, this keeps the browse
  ''' button enabled and the path box editable only in template mode.
  ''' </summary>
  Private Sub rdbPorDefecto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbPorDefecto.CheckedChanged
    cmdXLTPath.Enabled = Not CType(rdbPorDefecto.Checked, Boolean)
  End Sub

  Private Sub rdbPlantilla_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbPlantilla.CheckedChanged
    cmdXLTPath.Enabled = CType(rdbPlantilla.Checked, Boolean)
  End Sub

  Private Sub cmdXLTPath_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdXLTPath.EnabledChanged
    txtXLTPath.ReadOnly = Not cmdXLTPath.Enabled
  End Sub

  ''' <summary>
  ''' FactorEscala edits are written to the database at once through BdgVariable, using the
  ''' IDVariable of the grid's current row. A non-numeric value, or a failed save, cancels the edit.
  ''' Other columns are not saved here.
  ''' </summary>
  Private Sub grdVariables_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles grdVariables.UpdatingCell
    If e.Column.Key = "FactorEscala" Then
      If Not IsNumeric(e.Value) Then
        e.Cancel = True
        ExpertisApp.GenerateMessage("El factor de escala debe ser numérico.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      Else
        Try
          Dim BE As New BdgVariable
          Dim dt As DataTable = BE.SelOnPrimaryKey(CType(grdVariables.Value("IDVariable"), String))
          If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            dt.Rows(0)("FactorEscala") = CType(e.Value, Double)
            BE.Update(dt)
          End If
        Catch ex As Exception
          e.Cancel = True
          ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

      End If
    End If

  End Sub

End Class
