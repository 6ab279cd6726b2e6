' A form that lets the user tick fincas in a tree, tick variables and vendimias in two grids, and
' choose a day/month interval, then builds one request row per finca, variable and vendimia
' combination. Those rows go to BdgFinca.MatrizDatos, and the returned DataSet is written to Excel
' as a dated table with a line chart. On load, InicializarDatos must create the selection tables
' before RefreshData clears and refills them. The tree's check handlers keep mFincasSeleccion in
' step with the ticked nodes, and Execute_Click turns that table into mMatrizSeleccion for each
' run. mMatrizSeleccion is emptied again after each run.
Option Compare Text

#Region "Imports"
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.BusinessEnum

Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Imports Excel = Microsoft.Office.Interop.Excel
#End Region

Public Class BdgAnalisisFinca

#Region "Constantes"

    ''' <summary>
    ''' 2007 is not a leap year, so every date and day count built from it gives February 28 days
    ''' and the day lists never offer 29 February; e.g. DaysInMonth(2007, 2) = 28.
    ''' </summary>
    Private Const cNotLeapYear As Integer = 2007

#End Region

#Region "Privadas"

    ''' <summary>
    ''' Every finca row loaded by RefreshData; CargarFincas builds filtered views over it to shape
    ''' the tree.
    ''' </summary>
    Private mFincas As DataTable
    ''' <summary>
    ''' Only variables with TipoVariable = 0; CargarVariables copies them into the grid's own table.
    ''' </summary>
    Private mVariables As DataTable

    ''' <summary>
    ''' One row per ticked tree node (IDFinca plus the tree parent's ID); its DefaultView is sorted
    ''' on IDFinca so AfterCheck can Find a node's row by its Guid.
    ''' </summary>
    Private mFincasSeleccion As DataTable
    ''' <summary>
    ''' Filled in Execute_Click with the finca × variable × vendimia combinations, handed to
    ''' MatrizDatos and cleared after every run.
    ''' </summary>
    Private mMatrizSeleccion As DataTable

    ''' <summary>
    ''' Re-entrancy guard: setting Checked inside the cascade raises AfterCheck again, and this flag
    ''' stops those nested events from cascading a second time.
    ''' </summary>
    Private mCheckingNodes As Boolean

    ''' <summary>
    ''' Excel's template folder, read once in InicializarDatos and used as the template dialog's
    ''' start folder; stays empty if Excel could not be started.
    ''' </summary>
    Private mTemplatesPath As String

#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Form Base Functions"

    ''' <summary>
    ''' Order matters: InicializarDatos creates mFincasSeleccion before RefreshData calls Clear on
    ''' it, and GridsLayout runs last because it addresses columns of the grid that RefreshData
    ''' binds.
    ''' </summary>
    Private Sub AnalisisFinca_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolbarLayout()

        InicializarDatos()

        Me.RefreshData(DataProviderActions.CurrentData, True)
        GridsLayout()

    End Sub

    ''' <summary>
    ''' The tree and mFincasSeleccion are cleared together so the selection never holds IDs of nodes
    ''' that no longer exist; rebinding the variables grid also resets every Selector tick to False.
    ''' </summary>
    Protected Overrides Sub RefreshData(Optional ByVal Action As DataProviderActions = DataProviderActions.CurrentData, Optional ByVal EnableEditEvents As Boolean = True)

        tvwFincas.Nodes.Clear()
        mFincasSeleccion.Clear()
        grdVariables.DataSource = Nothing

        mFincas = (New Cyrinex.Expertis.Business.Bodega.BdgFinca).Filter(Nothing, Nothing, Nothing)
        mVariables = (New Cyrinex.Expertis.Business.Bodega.BdgVariable).Filter(New NumberFilterItem("TipoVariable", 0), Nothing, Nothing)

        Dim DvFincasPadre As New DataView(mFincas)
        ' Top-level fincas are the rows with a null IDFincaPadre; each is the start of one
        ' recursive CargarFincas branch.
        DvFincasPadre.RowFilter = New IsNullFilterItem("IDFincaPadre", True).Compose(New AdoFilterComposer)

        CargarFincas(DvFincasPadre, tvwFincas.Nodes)

        CargarVariables(mVariables)

    End Sub

    ''' <summary>
    ''' Recursive: each row becomes a node, then a fresh view over the whole table filtered on
    ''' IDFincaPadre = that row's IDFinca supplies its children. A finca is shown only if its chain
    ''' of parents reaches a row with no parent.
    ''' </summary>
    Private Sub CargarFincas(ByVal dv As DataView, ByVal Nodes As TreeNodeCollection)
        ' Sorting here orders each level's siblings by CFinca, including the child views created
        ' in the loop, since they arrive as dv.
        dv.Sort = "CFinca"

        Dim dvHijas As DataView
        Dim drFinca As DataRowView
        Dim ftHijas As GuidFilterItem
        Dim tvnFinca As TreeNode

        For Each drFinca In dv
            tvnFinca = New TreeNode
            ' The Tag keeps the IDFinca Guid; AfterCheck casts it back to Guid to find and store
            ' selection rows.
            tvnFinca.Tag = drFinca("IDFinca")
            tvnFinca.Text = drFinca("CFinca") & " - " & drFinca("DescFinca")
            Nodes.Add(tvnFinca)

            dvHijas = New DataView(dv.Table)
            ftHijas = New GuidFilterItem("IDFincaPadre", drFinca("IDFinca"))
            dvHijas.RowFilter = ftHijas.Compose(New AdoFilterComposer)

            If dvHijas.Count > 0 Then
                CargarFincas(dvHijas, tvnFinca.Nodes)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Builds a separate table with an extra Selector column set to False. Ticks in the grid
    ''' therefore change only this copy, and Execute_Click reads the selected variables from it.
    ''' </summary>
    Private Sub CargarVariables(ByVal dt As DataTable)

        Dim dtGrid As New DataTable
        dtGrid.Columns.Add("Selector", GetType(Boolean))
        dtGrid.Columns.Add("IDVariable", GetType(String))
        dtGrid.Columns.Add("DescVariable", GetType(String))
        dtGrid.Columns.Add("Abreviatura", GetType(String))
        dtGrid.Columns.Add("Maximo", GetType(Double))
        dtGrid.Columns.Add("Minimo", GetType(Double))
        dtGrid.Columns.Add("FactorEscala", GetType(Double))
        dtGrid.Columns.Add("UdMedida", GetType(String))

        Dim drOrigen As DataRow
        Dim drFila As DataRow

        For Each drOrigen In dt.Rows
            drFila = dtGrid.NewRow
            drFila.Item("Selector") = False
            drFila.Item("IDVariable") = drOrigen.Item("IDVariable")
            drFila.Item("Abreviatura") = drOrigen.Item("Abreviatura")
            drFila.Item("DescVariable") = drOrigen.Item("DescVariable")
            drFila.Item("Maximo") = drOrigen.Item("Maximo")
            drFila.Item("Minimo") = drOrigen.Item("Minimo")
            drFila.Item("FactorEscala") = drOrigen.Item("FactorEscala")
            drFila.Item("UdMedida") = drOrigen.Item("UdMedida")

            dtGrid.Rows.Add(drFila)
        Next

        grdVariables.DataSource = dtGrid

    End Sub

    Private Sub InicializarDatos()

        'Inicializamos la tabla de fincas seleccionables
        mFincasSeleccion = New DataTable
        mFincasSeleccion.Columns.Add("IDFinca", GetType(Guid))
        mFincasSeleccion.Columns.Add("IDFincaPadre", GetType(Guid))

        ' The sort is what makes DefaultView.Find(Guid) in tvwFincas_AfterCheck work.
        mFincasSeleccion.DefaultView.Sort = "IDFinca"

        'Inicializamos la tabla que sirve de base para cargar la matriz de datos
        mMatrizSeleccion = New DataTable
        mMatrizSeleccion.Columns.Add("IDFinca", GetType(Guid))
        mMatrizSeleccion.Columns.Add("IDVariable", GetType(String))
        mMatrizSeleccion.Columns.Add("Vendimia", GetType(Integer))
        mMatrizSeleccion.Columns.Add("IDFincaPadre", GetType(Guid))

        'Combos Meses
        cboMes1.DataSource = New EnumData(GetType(enumcaMesAño))
        cboMes2.DataSource = New EnumData(GetType(enumcaMesAño))
        ' Defaults cover the whole year; the month ValueChanged handlers fill the day combos for
        ' these months.
        cboMes1.Value = 1 'Enero
        cboMes2.Value = 12 'Diciembre

        'Grid de Vendimias
        Dim dtVendimias As New DataTable
        dtVendimias.Columns.Add("Selector", GetType(Boolean)).DefaultValue = False
        dtVendimias.Columns.Add("Vendimia", GetType(String))
        dtVendimias.Columns.Add("Año", GetType(String))
        Dim dr As DataRow
        dr = dtVendimias.NewRow
        dr.Item("Selector") = True
        dr.Item("Año") = Today.Year
        dtVendimias.Rows.Add(dr)

        Dim dtVen As DataTable = (New Business.Bodega.BdgVendimia).Filter("Vendimia", Nothing, Nothing)

        If dtVen.Rows.Count > 0 Then

            dtVen.DefaultView.Sort = "Vendimia DESC"
            For Each drView As DataRowView In dtVen.DefaultView
                If CType(drView.Item("Vendimia"), Integer) = Today.Year Then
                    dtVendimias.Rows(0).Item("Vendimia") = drView.Item("Vendimia")
                Else
                    dr = dtVendimias.NewRow
                    dr.Item("Vendimia") = drView.Item("Vendimia")
                    dr.Item("Año") = drView.Item("Vendimia")
                    dtVendimias.Rows.Add(dr)
                End If
            Next
        End If

        grdVendimias.DataSource = dtVendimias

        'Opciones de Excel
        rdbPorDefecto.Checked = True
        ' Excel is created late-bound only to read TemplatesPath; if it fails, an error is shown
        ' and mTemplatesPath stays unset, so the template dialog opens without a start folder.
        Me.cmdXLTPath.Icon = Engine.UI.Resources.AdvSearchIcon
        Dim appExcel As Object
        Try
            appExcel = CreateObject("Excel.Application")
            mTemplatesPath = appExcel.TemplatesPath
        Catch ex As Exception
            ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            appExcel = Nothing
        End Try
    End Sub

    Private Sub GridsLayout()
        grdVariables.Columns("UdMedida").NullText = ExpertisApp.Traslate("Sin definir")
        ' Row 0 of the vendimias grid may have no Vendimia value, and "?" marks that.
        grdVendimias.Columns("Vendimia").NullText = "?"
    End Sub

#End Region

#Region "Barras de comandos"

    Private Sub ToolbarLayout()

        'Iconos
        RefreshView.Icon = Engine.UI.Resources.RefreshIcon
        Execute.Icon = Engine.UI.Resources.PlayIcon

        'Tooltips
        RefreshView.ToolTipText = ExpertisApp.Traslate(RefreshView.ToolTipText)
        Execute.ToolTipText = ExpertisApp.Traslate(Execute.ToolTipText)

    End Sub

    ''' <summary>
    ''' Checks run in order: fincas, then variables, then vendimias, each stopping with a message.
    ''' If the variables grid has no rows at all, nothing happens. The request is the full cross
    ''' product, e.g. 2 fincas × 3 variables × 2 vendimias = 12 rows in mMatrizSeleccion.
    ''' </summary>
    Private Sub Execute_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Execute.Click

        If mFincasSeleccion.Rows.Count = 0 Then
            ExpertisApp.GenerateMessage("No hay fincas seleccionadas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If grdVariables.RecordCount > 0 Then
            ' Commits the grid's pending cell edit so a checkbox just clicked is already in the
            ' Selector column before it is searched.
            grdVariables.UpdateData()

            Dim dtVariables As DataTable = grdVariables.DataSource
            Dim dvVariables As New DataView(dtVariables)
            ' Sorting on Selector lets FindRows(True) return exactly the ticked rows.
            dvVariables.Sort = "Selector"
            Dim drvVarSel() As DataRowView = dvVariables.FindRows(True)

            If drvVarSel.Length = 0 Then
                ExpertisApp.GenerateMessage("No hay variables seleccionadas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' The day/month range goes to MatrizDatos; ExportarExcel reads the same combos again
            ' for the date column.
            Dim vDia1 As Integer = cboDia1.Value
            Dim vMes1 As Integer = cboMes1.Value
            Dim vDia2 As Integer = cboDia2.Value
            Dim vMes2 As Integer = cboMes2.Value
            grdVendimias.UpdateData()

            Dim drvVenSel() As DataRowView = {}
            Dim dtVen As DataTable = grdVendimias.DataSource
            Dim dvVen As New DataView(dtVen)
            dvVen.Sort = "Selector"
            drvVenSel = dvVen.FindRows(True)

            If drvVenSel.Length = 0 Then
                ExpertisApp.GenerateMessage("Debe seleccionar al menos un período de vendimia o año.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            For Each drFin As DataRow In mFincasSeleccion.Rows

                For Each drvVar As DataRowView In drvVarSel

                    For Each drvVen As DataRowView In drvVenSel

                        Dim drNuevo As DataRow = mMatrizSeleccion.NewRow
                        drNuevo.Item("IDFinca") = drFin.Item("IDFinca")
                        drNuevo.Item("IDVariable") = drvVar.Item("IDVariable")
                        ' Año, not Vendimia, is sent, so the current-year row still gives a year
                        ' when no vendimia of that year exists.
                        drNuevo.Item("Vendimia") = drvVen.Item("Año")
                        ' Top-level fincas have no parent and leave IDFincaPadre null in the
                        ' request row.
                        If Not drFin.IsNull("IDFincaPadre") Then
                            drNuevo.Item("IDFincaPadre") = drFin.Item("IDFincaPadre")
                        End If
                        mMatrizSeleccion.Rows.Add(drNuevo)
                    Next

                Next

            Next

            'Lanzamos el BP que nos devuelve los datos para el gráfico
            Try
                Me.Cursor = Cursors.WaitCursor
                Dim oStMatrizDatos As New Business.Bodega.BdgFinca.StMatrizDatos(mMatrizSeleccion, vDia1, vMes1, vDia2, vMes2)
                ' The DataSet is consumed by ExportarExcel, which reads table 0 as one header row
                ' per output column and table 1 as the day-by-column values.
                Dim dsgrafico As DataSet = ExpertisApp.ExecuteTask(Of Business.Bodega.BdgFinca.StMatrizDatos, DataSet)(AddressOf Business.Bodega.BdgFinca.MatrizDatos, oStMatrizDatos)

                ' Cleared here and again in Finally, so the next run starts from an empty matrix
                ' even if the task throws.
                mMatrizSeleccion.Clear()

                Me.Cursor = Cursors.Default
                ' With neither option checked, no export is made; the template path is checked for
                ' existence inside ExportarExcel.
                If rdbPorDefecto.Checked Then
                    ExportarExcel(dsgrafico)
                ElseIf rdbPlantilla.Checked Then
                    ExportarExcel(dsgrafico, txtXLTPath.Text)
                End If

            Catch ex As Exception
                Me.Cursor = Cursors.Default
                ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                mMatrizSeleccion.Clear()
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Private Sub Refresh_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles RefreshView.Click
        Me.RefreshData(DataProviderActions.CurrentData, True)
    End Sub

#End Region

#Region "Select Fincas TreeView"

    ''' <summary>
    ''' The outer event cascades up and down the tree. The nested events raised by that cascade skip
    ''' the cascade but still reach the update below. That way every node whose state changed gets
    ''' its row added or removed, e.g. ticking a child adds rows for it, all its ancestors and all
    ''' its descendants.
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

        ' Find returns -1 when the Guid is absent; the checks below use it to avoid duplicate rows
        ' and to skip deleting rows that do not exist.
        Dim indice As Integer = mFincasSeleccion.DefaultView.Find(CType(e.Node.Tag, Guid))

        Dim drFinca As DataRow

        If e.Node.Checked Then
            If indice < 0 Then
                drFinca = mFincasSeleccion.NewRow
                drFinca.Item("IDFinca") = CType(e.Node.Tag, Guid)
                If Not IsNothing(e.Node.Parent) Then
                    drFinca.Item("IDFincaPadre") = CType(e.Node.Parent.Tag, Guid)
                End If
                mFincasSeleccion.Rows.Add(drFinca)
            End If
        Else
            If indice >= 0 Then
                ' Rows here are only added, never accepted, so Delete removes the row from the
                ' table and Rows.Count in Execute_Click drops with it.
                mFincasSeleccion.DefaultView.Item(indice).Delete()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Depth-first: ticks every descendant; the node count test only avoids recursing into leaves.
    ''' </summary>
    Private Sub CheckChildNodes(ByVal node As System.Windows.Forms.TreeNode)
        Dim SubNode As TreeNode

        For Each SubNode In node.Nodes
            SubNode.Checked = True

            If SubNode.GetNodeCount(False) > 0 Then
                CheckChildNodes(SubNode)
            End If
        Next SubNode
    End Sub

    Private Sub UncheckChildNodes(ByVal node As System.Windows.Forms.TreeNode)
        Dim SubNode As TreeNode

        For Each SubNode In node.Nodes
            SubNode.Checked = False

            If SubNode.GetNodeCount(False) > 0 Then
                UncheckChildNodes(SubNode)
            End If
        Next SubNode
    End Sub

    ''' <summary>
    ''' Walks up to the root, ticking every ancestor of the node.
    ''' </summary>
    Private Sub CheckParentNode(ByVal node As System.Windows.Forms.TreeNode)

        If Not IsNothing(node.Parent) Then
            node.Parent.Checked = True
            CheckParentNode(node.Parent)
        End If
    End Sub

    ''' <summary>
    ''' A parent is unticked only when none of its children is still ticked, and the climb stops at
    ''' the first parent that keeps a ticked child. E.g. with children A and B ticked, unticking A
    ''' leaves the parent ticked; unticking B then unticks the parent and continues upward.
    ''' </summary>
    Private Sub UncheckParentNode(ByVal node As System.Windows.Forms.TreeNode)
        If Not IsNothing(node.Parent) Then
            Dim n As TreeNode
            For Each n In node.Parent.Nodes
                If n.Checked Then
                    Exit Sub
                End If
            Next
            node.Parent.Checked = False
            UncheckParentNode(node.Parent)
        End If
    End Sub

#End Region

#Region "Exportar Datos"

    ''' <summary>
    ''' Builds the data sheet from two source tables: six header rows per column come from table 0,
    ''' with dates in column A from row 7 and table 1's values from B7. Header column i+2 is paired
    ''' with data column i, so table 0's row order must match table 1's column order. The chart goes
    ''' on the second sheet.
    ''' </summary>
    Private Sub ExportarExcel(ByVal data As DataSet, Optional ByVal strFileName As String = "")

        Const Formato As String = "dd-MMM"

        Dim Flag As Boolean = False

        If data IsNot Nothing AndAlso data.Tables.Count > 0 Then
            Dim dtDatos As DataTable = data.Tables(0)
            Dim dtVariables As DataTable = data.Tables(1)

            ' Start at the opposite extremes so the first qualifying column sets both bounds; Flag
            ' records whether any column had Maximo different from Minimo.
            Dim doubleMaxInicial As Double = Double.MinValue
            Dim doubleMinInicial As Double = Double.MaxValue

            Dim DatosOrigen(,) As Object

            Dim FormatoFecha As String = Formato

            'Comprobamos que la ruta especificada existe
            If Length(strFileName) > 0 Then
                If Not System.IO.File.Exists(strFileName) Then
                    ExpertisApp.GenerateMessage("La ruta o el fichero de plantilla especificados no existen.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If

            If dtDatos.Rows.Count > 0 AndAlso dtVariables.Rows.Count > 0 Then
                'cargamos la fecha inicio y fin en dos variables
                Dim FechaInicio As New Date(cNotLeapYear, CInt(cboMes1.Value), CInt(cboDia1.Value))
                Dim FechaFin As New Date(cNotLeapYear, CInt(cboMes2.Value), CInt(cboDia2.Value))

                'Obtenemos la diferencia de dias entre las dos fechas
                Dim DiferenciaDias As Integer = CType(FechaFin.Subtract(FechaInicio), TimeSpan).Days

                Dim appExcel As Excel.Application = Nothing
                Dim bookExcel As Excel.Workbook = Nothing
                Dim sheetDatos As Excel.Worksheet
                Dim sheetGrafico As Excel.Worksheet
                Dim oChartLayer As Excel.ChartObject

                'Lanzamos el Excel
                Try
                    appExcel = New Excel.Application

                    'Abrimos el libro (podria estar vacio o tener una plantilla ya cargada)
                    If Length(strFileName) > 0 Then
                        bookExcel = appExcel.Workbooks.Open(strFileName)
                    Else
                        bookExcel = appExcel.Workbooks.Add
                    End If

                    'Nos posicionamos en la hoja de Excel que vamos a modificar
                    'Primero forzamos a que existan la 1º y la 2ª (en caso de no haberlas)
                    If bookExcel.Worksheets.Count >= 1 Then
                        sheetDatos = CType(bookExcel.Worksheets.Item(1), Excel.Worksheet)
                    Else
                        sheetDatos = CType(bookExcel.Worksheets.Add, Excel.Worksheet)
                    End If
                    If bookExcel.Worksheets.Count >= 2 Then
                        sheetGrafico = CType(bookExcel.Worksheets.Item(2), Excel.Worksheet)
                    Else
                        sheetGrafico = CType(bookExcel.Worksheets.Add, Excel.Worksheet)
                    End If

                    'Rellenamos primero la 1ªcolumna con días desde la fecha inicio hasta la fecha fin
                    Dim dates(DiferenciaDias, 0) As Date
                    Dim fecha As Date = FechaInicio
                    For i As Integer = 0 To DiferenciaDias
                        dates(i, 0) = fecha
                        fecha = fecha.AddDays(1)
                    Next
                    sheetDatos.Range("A7").Resize(DiferenciaDias + 1, 1).Value = dates
                    ' The rows run from 7 to DiferenciaDias + 7, which is the same span of
                    ' DiferenciaDias + 1 cells written above, e.g. 364 gives A7:A371.
                    sheetDatos.Range("A7:A" & CType(DiferenciaDias + 7, String)).NumberFormat = FormatoFecha
                    sheetDatos.Range("A7:A" & CType(DiferenciaDias + 7, String)).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                    'Rellenamos las cabeceras (información de la variable)
                    For i As Integer = 0 To dtDatos.Rows.Count - 1
                        Dim dr As DataRow = dtDatos.Rows(i)
                        'Finca
                        sheetDatos.Cells(1, (i + 2)).Value = dr.Item("DescFinca")
                        'Abreviatura con ud. medida (sino tiene, solo la abreviatura)
                        If dr.IsNull("UdMedida") Then
                            sheetDatos.Cells(2, i + 2).Value = dr.Item("Abreviatura")
                        Else
                            sheetDatos.Cells(2, i + 2).Value = dr.Item("Abreviatura") & "(" & dr.Item("UdMedida") & ")"
                        End If
                        'Vendimia
                        sheetDatos.Cells(3, i + 2).Value = dr.Item("Vendimia")
                        'Máximo
                        sheetDatos.Cells(4, i + 2).Value = "M=" & Format(dr.Item("Maximo"), "#,0.00")
                        'Mínimo
                        sheetDatos.Cells(5, i + 2).Value = "m=" & Format(dr.Item("Minimo"), "#,0.00")
                        'FE
                        sheetDatos.Cells(6, i + 2).Value = "FE=" & Format(dr.Item("FactorEscala"), "#,0.0000")

                        'Calculamos el máximo y mínimo inicial
                        If dr.Item("Maximo") <> dr.Item("Minimo") Then
                            Flag = True
                            If dr.Item("Maximo") * dr.Item("FactorEscala") > doubleMaxInicial Then
                                doubleMaxInicial = dr.Item("Maximo") * dr.Item("FactorEscala")
                            End If
                            If dr.Item("Minimo") * dr.Item("FactorEscala") < doubleMinInicial Then
                                doubleMinInicial = dr.Item("Minimo") * dr.Item("FactorEscala")
                            End If
                        End If
                    Next

                    'Rellenamos los datos
                    ReDim DatosOrigen(dtVariables.Rows.Count - 1, dtVariables.Columns.Count - 1)
                    For i As Integer = 0 To dtVariables.Rows.Count - 1
                        For j As Integer = 0 To dtVariables.Columns.Count - 1
                            DatosOrigen(i, j) = dtVariables.Rows(i).Item(j)
                        Next j
                    Next i
                    sheetDatos.Range("B7").Resize(dtVariables.Rows.Count, dtVariables.Columns.Count).Value = DatosOrigen

                    'Añadir el grafico (posicion y dimensiones en Points)
                    oChartLayer = sheetGrafico.ChartObjects.Add(0, 0, 700, 400)

                    'Especifica el tipo de gráfico que se debe mostrar
                    oChartLayer.Chart.ChartType = Excel.XlChartType.xlLineMarkers 'Líneas

                    ' Interpolating blanks joins the line across days that have no value.
                    oChartLayer.Chart.DisplayBlanksAs = Excel.XlDisplayBlanksAs.xlInterpolated


                    'Especifica los datos de los que debe dibujar el gráfico
                    oChartLayer.Chart.SetSourceData(sheetDatos.Columns, Excel.XlRowCol.xlColumns)

                    'Mostrar leyenda a la derecha
                    oChartLayer.Chart.HasLegend = True
                    oChartLayer.Chart.Legend.Position = Excel.XlLegendPosition.xlLegendPositionRight


                    'Modificar Titulo
                    oChartLayer.Chart.HasTitle = False

                    'Cambiar titulo del eje X
                    oChartLayer.Chart.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary).HasTitle = True

                    'Cambiar etiquetas del eje X
                    oChartLayer.Chart.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary).AxisTitle.Characters.Text = ExpertisApp.Traslate("Intervalo") & "[" & Format(dates(0, 0), Formato) & " , " & Format(dates(DiferenciaDias, 0), Formato) & "]"

                    'Indicar que el eje X es de tipo Fecha
                    oChartLayer.Chart.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary).CategoryType = Excel.XlCategoryType.xlTimeScale

                    'Orientar las etiquetas del eje X
                    oChartLayer.Chart.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary).TickLabels.Orientation = Excel.XlOrientation.xlUpward

                    'Formatear las etiquetas del eje X
                    oChartLayer.Chart.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary).TickLabels.NumberFormat = Formato

                    'Situar las etiquetas del eje X
                    oChartLayer.Chart.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary).TickLabelPosition = Excel.XlTickLabelPosition.xlTickLabelPositionLow


                    'Quitar el titulo del eje Y 
                    oChartLayer.Chart.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary).HasTitle = False

                    ' When no column had Maximo different from Minimo, Excel's automatic value
                    ' scale is left in place.
                    If Flag Then
                        ' Establecer el rango que se desea imprimir
                        oChartLayer.Chart.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary).MaximumScale = doubleMaxInicial
                        oChartLayer.Chart.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary).MinimumScale = doubleMinInicial
                    End If

                    'Hacer Visible el Excel al usuario y liberar el control
                    appExcel.Visible = True
                    appExcel.UserControl = True

                Catch ex As Exception
                    ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    If Not bookExcel Is Nothing Then
                        bookExcel.Close(False)
                    End If
                    If Not appExcel Is Nothing Then
                        appExcel.Quit()
                    End If
                Finally
                    oChartLayer = Nothing

                    sheetGrafico = Nothing
                    sheetDatos = Nothing
                    bookExcel = Nothing
                    appExcel = Nothing
                End Try
            Else
                ExpertisApp.GenerateMessage("No hay datos.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            ExpertisApp.GenerateMessage("No hay datos.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

#Region "Combos de las fechas"

    ''' <summary>
    ''' Day choices follow the chosen month in the non-leap year (February gives 28), and the start
    ''' day resets to 1.
    ''' </summary>
    Private Sub cboDiaMes1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMes1.ValueChanged

        Dim DiasCbo1 As Integer = DateTime.DaysInMonth(cNotLeapYear, CInt(cboMes1.Value))

        'Cargar los días
        CargarDias(cboDia1, DiasCbo1)
        cboDia1.Value = 1

    End Sub

    ''' <summary>
    ''' The end day is set to the month's last day, e.g. April gives 30 and December 31, so the
    ''' default range ends at month end.
    ''' </summary>
    Private Sub cboDiaMes2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMes2.ValueChanged

        Dim DiasCbo2 As Integer = DateTime.DaysInMonth(cNotLeapYear, CInt(cboMes2.Value))

        'Cargar los días
        CargarDias(cboDia2, DiasCbo2)
        cboDia2.Value = DiasCbo2

    End Sub

    ''' <summary>
    ''' Replaces the combo's list with the days 1 to numDias; a zero or negative count leaves the
    ''' current list in place.
    ''' </summary>
    Private Sub CargarDias(ByVal cbo As Engine.UI.ComboBox, ByVal numDias As Integer)

        If numDias > 0 Then
            Dim dt As New DataTable
            dt.Columns.Add("Dia", GetType(Integer))

            For i As Integer = 1 To numDias
                dt.Rows.Add(New Object() {i})
            Next

            cbo.DataSource = dt

        End If

    End Sub

#End Region

#Region "Opciones Excel"

    ''' <summary>
    ''' Only .xlt templates are offered; the folder read from Excel at start-up is used when it is
    ''' known.
    ''' </summary>
    Private Sub cmdXLTPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXLTPath.Click
        Dim dlgOpen As New OpenFileDialog

        dlgOpen.Filter = "Plantillas de Excel (*.xlt)|*.xlt"
        dlgOpen.RestoreDirectory = True

        If Len(mTemplatesPath) > 0 Then
            dlgOpen.InitialDirectory = mTemplatesPath
        End If

        If dlgOpen.ShowDialog = DialogResult.OK Then
            txtXLTPath.Text = dlgOpen.FileName
        End If
    End Sub

    ''' <summary>
    ''' Together with rdbPlantilla_CheckedChanged, this keeps the browse button enabled only while
    ''' the template option is chosen.
    ''' </summary>
    Private Sub rdbPorDefecto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbPorDefecto.CheckedChanged
        cmdXLTPath.Enabled = Not rdbPorDefecto.Checked
    End Sub

    Private Sub rdbPlantilla_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbPlantilla.CheckedChanged
        cmdXLTPath.Enabled = rdbPlantilla.Checked
    End Sub

    ''' <summary>
    ''' The path box can be typed into only while browsing is possible, i.e. in template mode.
    ''' </summary>
    Private Sub cmdXLTPath_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdXLTPath.EnabledChanged
        txtXLTPath.ReadOnly = Not cmdXLTPath.Enabled
    End Sub

#End Region

#Region "Grid de variables"

    ''' <summary>
    ''' Only FactorEscala edits are handled: non-numeric input is refused. A numeric value is saved
    ''' straight to the BdgVariable row of the grid's current IDVariable. A failed save cancels the
    ''' edit so the grid keeps the stored value.
    ''' </summary>
    Private Sub grdVariables_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles grdVariables.UpdatingCell

        If e.Column.Key = "FactorEscala" Then
            If Not IsNumeric(e.Value) Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("El factor de escala debe ser numérico.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                Try
                    Dim oV As New Business.Bodega.BdgVariable
                    Dim dtV As DataTable = oV.SelOnPrimaryKey(grdVariables.Value("IDVariable"))
                    If Not dtV Is Nothing AndAlso dtV.Rows.Count > 0 Then
                        dtV.Rows(0).Item("FactorEscala") = CDbl(e.Value)
                        oV.Update(dtV)
                    End If

                Catch ex As Exception
                    e.Cancel = True
                    ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If

    End Sub

#End Region

#End Region

End Class
