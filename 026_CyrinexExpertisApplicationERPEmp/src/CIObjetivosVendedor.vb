' Shows each salesperson's monthly objectives for one chosen year as a pivoted grid, one row per
' operator with twelve month columns and a total, and offers actions to distribute or copy those
' objectives. Running the query is intercepted: CargarDatos turns the view's rows into pivoted
' rows, and TratarVendedores then adds zero rows for salespeople who have no objectives yet. The
' shared mdtGrid table is built by ADDGridColumns and must exist before any load. The context-menu
' actions run CRMOperarioObjetivo.CrearNuevosObjetivos or open a distribution dialog, then call
' Execute again so the grid reloads.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI


Public Class CIObjetivosVendedor
    Inherits Engine.UI.CIMnto

    ''' <summary>
    ''' Unbound table behind the grid; its column names must match the grid column keys. It is
    ''' recreated on each ADDGridColumns call.
    ''' </summary>
    Private mdtGrid As DataTable

#Region " Inicialización "

    Private Sub LoadToolBarActions()
        ' The mass copy uses the year in the combo and applies to all operators, so it is not tied
        ' to the selected row.
        FormActions.Add("Copia Masiva de Objetivos del año anterior", AddressOf AccionMasivaCopiarObjetivosAñoAnterior, ExpertisApp.GetIcon("Copia de index_add.ico"))
    End Sub

    Private Sub LoadInitFilterCriteria()
        Me.cbxAños.Value = Date.Today.Year
    End Sub

    ''' <summary>
    ''' Params is read as a Hashtable with an "IDOperario" key; Execute then runs the query at once
    ''' for that operator.
    ''' </summary>
    Private Sub LoadParams()
        If Not Params Is Nothing Then
            Dim prms As Hashtable = Params
            Me.AdvIDOperario.Text = prms("IDOperario")
            Me.Execute()
        End If
    End Sub

#End Region

    Private Sub LoadGrid()
        ConfigGrid()
        ADDGridColumns()
    End Sub

    Private Sub ConfigGrid()
        Grid.ImageList = ImageList1
        Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Grid.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        Grid.RootTable.CellLayoutMode = Janus.Windows.GridEX.CellLayoutMode.UseColumns
    End Sub

    Private Sub ADDGridColumns()
        Dim sCol As String

        'Limpio las columnas
        Grid.Columns.Clear()

        ' The button column "Repartir" is added to the grid only, so mdtGrid has no such column.
        mdtGrid = New DataTable

        'Introduzco las columnas
        mdtGrid.Columns.Add("IDOperario", GetType(String))
        Grid.Columns.Add("IDOperario")
        With Grid.Columns("IDOperario")
            .Visible = False
        End With

        mdtGrid.Columns.Add("DescOperario", GetType(String))
        Grid.Columns.Add("DescOperario")
        With Grid.Columns("DescOperario")
            .Width = 200
            .Caption = "Vendedor"
        End With

        mdtGrid.Columns.Add("Año", GetType(String))
        Grid.Columns.Add("Año")
        With Grid.Columns("Año")
            .Width = 40
        End With

        Grid.Columns.Add("Repartir", Janus.Windows.GridEX.ColumnType.Button)
        With Grid.Columns("Repartir")
            .AllowSize = False
            .HeaderImageIndex = 0
            .ImageIndex = 0
            .Width = 22
        End With

        ' Month columns are keyed "1" to "12" so CargarDatos can write each amount into the column
        ' named by its Mes value.
        For lngCont As Integer = 1 To 12
            sCol = CStr(lngCont)
            mdtGrid.Columns.Add(sCol, GetType(Double))
            Grid.Columns.Add(sCol)
            With Grid.Columns(sCol)
                .Caption = NumberToString.MesTexto(lngCont)
                .HeaderAlignment = Janus.Windows.GridEX.TextAlignment.Center
                .TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
                .AggregateFunction = Janus.Windows.GridEX.AggregateFunction.Sum

                .Width = 75
                ' lngCont - 1 is even for months 1, 3, 5, 7, 9 and 11, so those columns get the
                ' alternating row colour and the months alternate in shading.
                Select Case lngCont - 1
                    Case 0, 2, 4, 6, 8, 10
                        .CellStyle.BackColor = Grid.AlternatingRowFormatStyle.BackColor
                End Select
            End With
        Next

        mdtGrid.Columns.Add("Total", GetType(Double))
        Grid.Columns.Add("Total")
        With Grid.Columns("Total")
            .HeaderAlignment = Janus.Windows.GridEX.TextAlignment.Far
            .TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
            .AggregateFunction = Janus.Windows.GridEX.AggregateFunction.Sum
            .CellStyle.BackColor = Color.LightSteelBlue
            .Width = 85
        End With

        'Ordeno
        ADDGridOrderBy()

        'Visualización de la primera fila de totales
        ADDGridTotalRow()
    End Sub

    Private Sub ADDGridOrderBy()
        Grid.RootTable.SortKeys.Add("DescOperario", Janus.Windows.GridEX.SortOrder.Ascending)
    End Sub

    Private Sub ADDGridTotalRow()
        Grid.GroupTotals = Janus.Windows.GridEX.GroupTotals.Always
        Grid.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
    End Sub

    ''' <summary>
    ''' Copies from the previous year without amounts (CopiarImporte False), only for the operator
    ''' in the current row. For example, with 2024 in the combo, AñoCopia is 2023.
    ''' </summary>
    Private Sub AccionCrearObjetivosDesdeOtroAño()
        Dim oInfoTemp As New infoRepartirObjetivos
        oInfoTemp.Año = Me.cbxAños.Value
        oInfoTemp.AñoCopia = Me.cbxAños.Value - 1
        oInfoTemp.CopiarImporte = False

        oInfoTemp.IDOperario = Me.Grid.GetValue("IDOperario")

        ExpertisApp.ExecuteTask(Of infoRepartirObjetivos)(AddressOf CRMOperarioObjetivo.CrearNuevosObjetivos, oInfoTemp)

        Me.Execute()
    End Sub

    ''' <summary>
    ''' The only difference from AccionCopiarObjetivosAñoAnterior is that IDOperario is left unset,
    ''' so the request is not limited to one operator.
    ''' </summary>
    Private Sub AccionMasivaCopiarObjetivosAñoAnterior()
        If ExpertisApp.GenerateMessage("¿Desea copiar masivamente los objetivos del año anterior al actual de todos los operarios?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            Dim oInfoTemp As New infoRepartirObjetivos
            oInfoTemp.Año = Me.cbxAños.Value
            oInfoTemp.AñoCopia = Me.cbxAños.Value - 1
            oInfoTemp.CopiarImporte = True

            ExpertisApp.ExecuteTask(Of infoRepartirObjetivos)(AddressOf CRMOperarioObjetivo.CrearNuevosObjetivos, oInfoTemp)

            Me.Execute()
        End If
    End Sub

    Private Sub AccionCopiarObjetivosAñoAnterior()
        Dim oInfoTemp As New infoRepartirObjetivos
        oInfoTemp.Año = Me.cbxAños.Value
        oInfoTemp.AñoCopia = Me.cbxAños.Value - 1
        oInfoTemp.CopiarImporte = True
        oInfoTemp.IDOperario = Me.Grid.GetValue("IDOperario")

        ExpertisApp.ExecuteTask(Of infoRepartirObjetivos)(AddressOf CRMOperarioObjetivo.CrearNuevosObjetivos, oInfoTemp)

        Me.Execute()
    End Sub

    Private Sub AccionRepartirObjetivos()
        Dim bCancelar As Boolean = False

        ' A positive Total means the row already has objectives, so the user must confirm before
        ' recalculating; a null Total counts as 0 and skips the question.
        If Nz(Me.Grid.GetValue("Total"), 0) > 0 Then
            If ExpertisApp.GenerateMessage("Ya tiene repartidos unos objetivos. ¿Desea recalcularlos?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
                bCancelar = True
            End If
        End If

        If bCancelar = False Then
            Dim oInfoTemp As New infoRepartirObjetivos

            'Hay que pasar el operario y el año
            oInfoTemp.IDOperario = Me.Grid.GetValue("IDOperario")
            ' The year comes from the grid row, not from the combo, although both hold the same
            ' value after a load.
            oInfoTemp.Año = Me.Grid.GetValue("Año")

            Dim oFRO As New frmRepartirObjetivos
            oFRO.ConfigRepartirObjetivos = oInfoTemp
            oFRO.ShowDialog()

            'Refresco mi grid
            Me.Execute()
        End If
    End Sub

    ''' <summary>
    ''' Pivots the view rows into mdtGrid. The rows must arrive sorted by IDOperario and then Mes,
    ''' because a new grid row starts only when the operator changes. If they were not sorted, one
    ''' operator could get several rows.
    ''' </summary>
    Private Sub CargarDatos()
        ' If LoadGrid has not run yet, it runs here so that mdtGrid exists before the rows are
        ' cleared.
        If mdtGrid Is Nothing Then LoadGrid()

        mdtGrid.Rows.Clear()

        Dim oDE As New DataEngine
        Dim oFil As New Filter

        If Length(Me.AdvIDOperario.Text) > 0 Then
            oFil.Add(New StringFilterItem("IDOperario", AdvIDOperario.Text))
        End If
        oFil.Add(New NumberFilterItem("Año", Me.cbxAños.Value))

        Dim dt As DataTable
        ' The ordering "IDOperario,Mes" is what keeps each operator's months together for the
        ' grouping loop below.
        dt = oDE.Filter("vCIEmpresaOperarioObjetivo", oFil, , "IDOperario,Mes", , False)

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim dv As DataView = New DataView(dt)
            Dim oRowGrid As DataRow = Nothing
            Dim sIDCliente As String = String.Empty
            Dim sMes As String

            'Recorro el Datatable donde he cargado;
            For Each oRowTab As DataRow In dt.Rows
                ' Option Compare Text makes this comparison case-insensitive. sIDCliente starts
                ' empty, so the first record always opens a row.
                If sIDCliente <> oRowTab("IDOperario") Then
                    oRowGrid = mdtGrid.NewRow

                    'Lo primero que hago es Rellenar 1 fila con los datos principales del cliente
                    oRowGrid("IDOperario") = oRowTab("IDOperario")
                    oRowGrid("DescOperario") = oRowTab("DescOperario")
                    oRowGrid("Año") = oRowTab("Año")
                End If

                'Para poder insertar los datos, lo primero es averiguar el número de mes
                oFil.Clear()
                oFil.Add(New StringFilterItem("IDOperario", oRowTab("IDOperario")))
                oFil.Add(New NumberFilterItem("Mes", oRowTab("Mes")))

                dv.RowFilter = oFil.Compose(New AdoFilterComposer)

                If dv.Count > 0 Then
                    sMes = oRowTab("Mes")

                    ' Mes picks the month column. For example, rows (A, Mes 1, 100) and (A, Mes 2,
                    ' 50) give A's row "1"=100, "2"=50 and Total=150. Nz is needed because a new
                    ' row's Total starts as DBNull.
                    oRowGrid(sMes) = oRowTab("Importe")
                    oRowGrid("Total") = Nz(oRowGrid("Total"), 0) + oRowTab("Importe")
                End If

                'Añado el DataRow para que se añada al grid
                If sIDCliente <> oRowTab("IDOperario") Then
                    ' The row is added on its operator's first record. Later months update the
                    ' same DataRow object, which is already in the table.
                    mdtGrid.Rows.Add(oRowGrid)
                End If

                sIDCliente = oRowTab("IDOperario")
            Next
        End If

        Grid.DataSource = mdtGrid
    End Sub

    ''' <summary>
    ''' Only runs when no operator is filtered. Every operator marked Vendedor who has no row yet
    ''' gets a row of zeros for the selected year, so that objectives can be assigned to them.
    ''' </summary>
    Private Sub TratarVendedores()
        If Length(Me.AdvIDOperario.Value) = 0 Then
            Dim dt As DataTable = New Operario().Filter(New FilterItem("Vendedor", FilterOperator.Equal, True))
            Dim oRowTemp As DataRow
            Dim oRowTabAux() As DataRow
            Dim oRowGrid As DataRow

            ' dt.Select with no arguments returns all rows of the table.
            For Each oRowTab As DataRow In dt.Select
                oRowTemp = oRowTab
                oRowTabAux = mdtGrid.Select("IDOperario = '" & oRowTemp("IDOperario") & "'")
                If oRowTabAux.Length <= 0 Then
                    'No ha aparecido en el grid
                    oRowGrid = mdtGrid.NewRow
                    oRowGrid("IDOperario") = oRowTemp("IDOperario")
                    oRowGrid("DescOperario") = oRowTemp("DescOperario")
                    oRowGrid("Año") = cbxAños.Value
                    oRowGrid("1") = 0
                    oRowGrid("2") = 0
                    oRowGrid("3") = 0
                    oRowGrid("4") = 0
                    oRowGrid("5") = 0
                    oRowGrid("6") = 0
                    oRowGrid("7") = 0
                    oRowGrid("8") = 0
                    oRowGrid("9") = 0
                    oRowGrid("10") = 0
                    oRowGrid("11") = 0
                    oRowGrid("12") = 0
                    oRowGrid("Total") = 0

                    mdtGrid.Rows.Add(oRowGrid)
                End If
            Next

            ' Marking the records as Modified keeps the form treating the hand-built rows as
            ' loaded data.
            Me.RecordsState = RecordsState.Modified
            Grid.DataSource = mdtGrid
        End If
    End Sub

#Region " Form - Eventos "

    Private Sub CIObjetivosVendedor_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The year combo is filled first, so that LoadInitFilterCriteria can set the current year
        ' in it. LoadParams runs last because its Execute needs both the grid and the year.
        CommonMembers.RellenarComboAños(Me.cbxAños, 5, True, CommonMembers.enumTipoGeneracionAños.Atras)

        LoadGrid()
        LoadToolBarActions()
        LoadInitFilterCriteria()
        LoadParams()
    End Sub

    Private Sub CIObjetivosVendedor_QueryExecuting(sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' The engine's own query is cancelled; the data is built by CargarDatos and
        ' TratarVendedores instead.
        e.Cancel = True

        ' A year is required because the load filters on it and the new rows copy it.
        If Length(Me.cbxAños.Value) > 0 Then
            CargarDatos()
            TratarVendedores()

            Me.RecordsState = UI.RecordsState.Modified
        Else
            ExpertisApp.GenerateMessage("Debe de indicar un Año.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub CIObjetivosVendedor_FilterCleared(sender As Object, e As System.EventArgs) Handles MyBase.FilterCleared
        ' Clearing the filter puts the combo back on the current year rather than leaving it
        ' empty.
        LoadInitFilterCriteria()
    End Sub

#End Region

#Region " Grid - Eventos "

    Private Sub Grid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseDown
        With Me.Grid
            ' Only clicks on a cell in the "Repartir" button column open the options menu, at the
            ' mouse position.
            If .HitTest = Janus.Windows.GridEX.GridArea.Cell Then
                Dim oColumn As Janus.Windows.GridEX.GridEXColumn

                oColumn = .ColumnFromPoint()
                If Not oColumn Is Nothing Then
                    Select Case oColumn.Key
                        Case "Repartir"
                            CTxtOptions.Show(Me.Grid, e.X, e.Y)
                    End Select
                End If
            End If
        End With
    End Sub

#End Region

#Region " Adv - Eventos "

    Private Sub AdvIDOperario_SetPredefinedFilter(sender As Object, e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDOperario.SetPredefinedFilter
        ' Restricts the operator lookup to salespeople, which matches the operators
        ' TratarVendedores adds.
        e.Filter.Add(New BooleanFilterItem("Vendedor", True))
    End Sub

#End Region

#Region " CTxt - Eventos "

    Private Sub CTxtItmRepartirObjetivos_Click(sender As System.Object, e As System.EventArgs) Handles CTxtItmRepartirObjetivos.Click
        AccionRepartirObjetivos()
    End Sub

    Private Sub CTxtItmCopiarObjetivos_Click(sender As System.Object, e As System.EventArgs) Handles CTxtItmCopiarObjetivos.Click
        AccionCopiarObjetivosAñoAnterior()
    End Sub

    Private Sub CTxtItmCrearObjetivos_Click(sender As System.Object, e As System.EventArgs) Handles CTxtItmCrearObjetivos.Click
        AccionCrearObjetivosDesdeOtroAño()
    End Sub

#End Region

End Class
