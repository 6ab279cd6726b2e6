' Maintains, for one company, a grid of evaluation factors against oficios, where each oficio
' shows a minimum, a maximum and a mean value. The grid's columns are built at run time. Each
' oficio that has EvalDesempeño set for the company in advIDEmpresa gets a set of three columns,
' and the unbound table mdtGrid gets matching columns. CargarDatos pivots the detail rows of
' ndValores (one per company, factor and oficio) into mdtGrid, one row per factor, grouped by
' Agrupacion. Editing a minimum or maximum recomputes the mean, then updates, inserts or deletes
' the matching detail row. Columns must be rebuilt before data is loaded, because row filling
' addresses the per-oficio columns by name.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class MntoEvalOficioEmpresa
    Inherits SimpleMnto

    ''' <summary>
    ''' Each suffix is four characters long, and Grid_UpdatingCell splits a column key with Right
    ''' and Left of length 4. For example, "7_Min" splits into "_Min" and "7", so a suffix of
    ''' another length would break that split.
    ''' </summary>
    Private Const cnMINIMO As String = "_Min"
    Private Const cnMAXIMO As String = "_Max"
    Private Const cnMEDIA As String = "_Med"
    ''' <summary>
    ''' Its Data table holds rows keyed by IDEmpresa, IDFactor and IDOficio with Minimo, Maximo and
    ''' Valor, and Grid_UpdatingCell edits that table directly.
    ''' </summary>
    Private ndValores As NeededData
    ''' <summary>
    ''' The grid is bound to this table, and its column names match the grid column keys;
    ''' ADDGridColumns recreates it from scratch.
    ''' </summary>
    Private mdtGrid As DataTable

    ''' <summary>
    ''' Both the column sets and the lookups in CargarDatos iterate this list, so they must see the
    ''' same rows or a lookup will address a column that does not exist.
    ''' </summary>
    Private mdtOficio As DataTable

#Region " Windows Form Designer generated code "


    ''' <summary>
    ''' The layout call runs before any columns are added, and the data item must be registered
    ''' before navigation loads data into it.
    ''' </summary>
    Private Sub MntoEvalOficioEmpresa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            DeleteGlobalLayout()
            LoadNeededData()
            LoadGrid()

        End If
    End Sub

#End Region

    Private Sub DeleteGlobalLayout()
        Dim bApp As New Expertis.Engine.BE.ApplicationService()
        bApp.DeleteGlobalLayout(Me.ProgramInfo.ProgramID, Me.Grid.Name)
    End Sub


    Private Sub LoadNeededData()
        Me.ndValores = New NeededData
        ndValores.Name = "RHEvalOficioEmpresa"

        ndValores.EntityName = "RHEvalOficioEmpresa"
        Dim strPrimaryDataFields As String() = {"IDEmpresa"} 'Campos a los que llamar desde AdvSearch
        ndValores.PrimaryDataFields = strPrimaryDataFields
        ndValores.SecondaryDataFields = strPrimaryDataFields
        ndValores.RelationMode = Expertis.Engine.RelationMode.Detail
        ndValores.ViewName = "tbRHEvalOficioEmpresa"

        Me.AddDataItem(ndValores)
    End Sub

    ''' <summary>
    ''' Fixed columns come first because ADDGridColumns also reloads the oficio list;
    ''' ADDGridColumnsSets then reads that list to add the per-oficio columns.
    ''' </summary>
    Private Sub LoadGrid()
        ConfigGrid()
        ADDGridColumns()
        ADDGridColumnsSets()
    End Sub

    Private Sub ConfigGrid()
        Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.Grid.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.False

        Me.Grid.AutomaticSort = False
        Me.Grid.GridLines = Janus.Windows.GridEX.GridLines.Both
        ' With column sets and one row per set, each oficio's three columns sit side by side under
        ' one shared caption.
        Me.Grid.RootTable.CellLayoutMode = Janus.Windows.GridEX.CellLayoutMode.UseColumnSets
        Me.Grid.RootTable.ColumnSetRowCount = 1
        Me.Grid.RootTable.HeaderLines = 1
        Me.Grid.RootTable.ColumnSetHeaderLines = 1
    End Sub

    Private Sub ADDGridColumns()
        ' Clearing the grid columns and replacing mdtGrid drops every per-oficio column left from
        ' a previous company, so ADDGridColumnsSets must run afterwards to add them back.
        Me.Grid.Columns.Clear()
        Me.mdtGrid = New DataTable

        'Se obtienen los oficios de evaluación del desempeño
        Dim comp As New Expertis.Engine.Filter
        ' The company is read from the advIDEmpresa box, so the oficio list follows whichever
        ' company is displayed when this runs.
        comp.Add(New StringFilterItem("IDEmpresa", Me.advIDEmpresa.Text))
        comp.Add(New BooleanFilterItem("EvalDesempeño", True))
        Me.mdtOficio = (New Lornezo.Business.General.Oficio).Filter(comp, Nothing, Nothing)

        Me.mdtGrid.Columns.Add("IDFactor", GetType(String))
        Me.Grid.Columns.Add("IDFactor", Janus.Windows.GridEX.ColumnType.Text)
        Me.Grid.Columns("IDFactor").EditType = Janus.Windows.GridEX.EditType.NoEdit
        ' IDFactor stays hidden but keys the edits in Grid_UpdatingCell, and the hidden Agrupacion
        ' column drives AgrupacionGrid.
        Me.Grid.Columns("IDFactor").Visible = False

        Me.mdtGrid.Columns.Add("Agrupacion", GetType(String))
        Me.Grid.Columns.Add("Agrupacion", Janus.Windows.GridEX.ColumnType.Text)
        Me.Grid.Columns("Agrupacion").Visible = False

        Me.mdtGrid.Columns.Add("DescFactor", GetType(String))
        Me.Grid.Columns.Add("DescFactor", Janus.Windows.GridEX.ColumnType.Text)
        Me.Grid.Columns("DescFactor").EditType = Janus.Windows.GridEX.EditType.NoEdit
        Me.Grid.Columns("DescFactor").Caption = "FACTORES"
        Me.Grid.Columns("DescFactor").Width = 250
        Me.Grid.Columns("DescFactor").CellStyle.BackColor = System.Drawing.Color.Gold
    End Sub


    Private Sub ADDGridColumnsSets()
        Me.Grid.RootTable.ColumnSets.Clear()
        Dim mColumnSet As Janus.Windows.GridEX.GridEXColumnSet = Me.Grid.RootTable.ColumnSets.Add
        mColumnSet.ColumnCount = 1
        mColumnSet.Caption = "OFICIOS"
        mColumnSet.HeaderAlignment = Janus.Windows.GridEX.TextAlignment.Center
        mColumnSet.Add(Me.Grid.Columns("DescFactor"), 0, 0)
        Me.Grid.Columns("DescFactor").Width = 250

        ' When the company has no oficios, only the fixed OFICIOS set is built and the totals
        ' settings are left as they were.
        If Not Me.mdtOficio Is Nothing AndAlso Me.mdtOficio.Rows.Count > 0 Then
            Dim dr As DataRow
            Dim strColMaximo, strColMinimo, strColMedio As String
            For Each dr In Me.mdtOficio.Rows
                ' For IDOficio 7 the keys are "7_Min", "7_Max" and "7_Med", and CargarDatos
                ' rebuilds the same names. Visual Basic's & turns a DBNull description into an
                ' empty tooltip rather than failing.
                strColMinimo = dr("IDOficio") & cnMINIMO

                Me.Grid.Columns.Add(strColMinimo, Janus.Windows.GridEX.ColumnType.Text)
                Me.mdtGrid.Columns.Add(strColMinimo, GetType(Double))
                Me.Grid.Columns(strColMinimo).HeaderAlignment = Janus.Windows.GridEX.TextAlignment.Center
                Me.Grid.Columns(strColMinimo).TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
                Me.Grid.Columns(strColMinimo).Caption = "Mínimo"
                Me.Grid.Columns(strColMinimo).CellToolTipText = CStr(dr("DescOficio") & String.Empty)


                strColMaximo = dr("IDOficio") & cnMAXIMO
                Me.Grid.Columns.Add(strColMaximo, Janus.Windows.GridEX.ColumnType.Text)
                Me.mdtGrid.Columns.Add(strColMaximo, GetType(Double))
                Me.Grid.Columns(strColMaximo).HeaderAlignment = Janus.Windows.GridEX.TextAlignment.Center
                Me.Grid.Columns(strColMaximo).TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
                Me.Grid.Columns(strColMaximo).Caption = "Máximo"
                Me.Grid.Columns(strColMaximo).CellToolTipText = CStr(dr("DescOficio") & String.Empty)

                strColMedio = dr("IDOficio") & cnMEDIA
                Me.Grid.Columns.Add(strColMedio, Janus.Windows.GridEX.ColumnType.Text)
                Me.mdtGrid.Columns.Add(strColMedio, GetType(Double))
                ' The mean is read-only here because it is computed from the minimum and maximum
                ' in Grid_UpdatingCell.
                Me.Grid.Columns(strColMedio).EditType = Janus.Windows.GridEX.EditType.NoEdit
                Me.Grid.Columns(strColMedio).HeaderAlignment = Janus.Windows.GridEX.TextAlignment.Center
                Me.Grid.Columns(strColMedio).TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
                Me.Grid.Columns(strColMedio).CellStyle.BackColor = Grid.FormatStyles("ValorMedioFormatStyle").BackColor
                ' Together with GroupTotals Always and TotalRow, this shows the sum of the means
                ' for each oficio per Agrupacion group and for the whole grid.
                Me.Grid.Columns(strColMedio).AggregateFunction = Janus.Windows.GridEX.AggregateFunction.Sum
                Me.Grid.Columns(strColMedio).Caption = "Media"
                Me.Grid.Columns(strColMedio).CellToolTipText = CStr(dr("DescOficio") & String.Empty)

                ADDGridColumnsSets(CStr(dr("Abreviatura") & String.Empty), CStr(dr("DescOficio") & String.Empty), strColMinimo, strColMaximo, strColMedio)
                ConfigGridColumns(strColMinimo, strColMaximo, strColMedio)
            Next
            Me.Grid.GroupTotals = Janus.Windows.GridEX.GroupTotals.Always
            Me.Grid.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        End If
    End Sub

    ''' <summary>
    ''' The three columns go into row 0 at positions 0, 1 and 2, so each set reads minimum, maximum
    ''' and mean from left to right.
    ''' </summary>
    Private Sub ADDGridColumnsSets(ByVal Caption As String, ByVal HeaderToolTip As String, ByVal Col1 As String, ByVal Col2 As String, ByVal Col3 As String)
        Dim mColumnSet As Janus.Windows.GridEX.GridEXColumnSet = Me.Grid.RootTable.ColumnSets.Add
        mColumnSet.ColumnCount = 3
        mColumnSet.Caption = Caption
        mColumnSet.HeaderAlignment = Janus.Windows.GridEX.TextAlignment.Center
        mColumnSet.Add(Me.Grid.Columns(Col1), 0, 0)
        mColumnSet.Add(Me.Grid.Columns(Col2), 0, 1)
        mColumnSet.Add(Me.Grid.Columns(Col3), 0, 2)
        mColumnSet.HeaderToolTip = HeaderToolTip
    End Sub


    Private Sub ConfigGridColumns(ByVal Col1 As String, ByVal Col2 As String, ByVal Col3 As String)
        Me.Grid.Columns(Col1).Width = 60
        Me.Grid.Columns(Col2).Width = 60
        Me.Grid.Columns(Col3).Width = 60
        Me.Grid.Columns(Col3).AllowSize = False
    End Sub

    ''' <summary>
    ''' The oficio list can differ between companies, so columns are rebuilt for the newly shown
    ''' company before the rows are refilled.
    ''' </summary>
    Private Sub MntoEvalOficioEmpresa_Navigated(ByVal sender As Object, ByVal e As Expertis.Engine.UI.NavigatedEventArgs) Handles MyBase.Navigated
        ADDGridColumns()
        ADDGridColumnsSets()
        CargarDatos()
    End Sub

    Private Sub MntoEvalOficioEmpresa_Navigating(ByVal sender As Object, ByVal e As Expertis.Engine.UI.NavigatingEventArgs) Handles MyBase.Navigating
        Select Case e.Action
            ' On load and reload the whole grid setup runs again before the data is pivoted into
            ' it.
            Case Expertis.Engine.DataProviderActions.load, Expertis.Engine.DataProviderActions.reload
                LoadGrid()
                CargarDatos()

        End Select
    End Sub

    ''' <summary>
    ''' Produces one mdtGrid row per factor from the company's factor view, filling each oficio's
    ''' three cells from the first matching detail row, or DBNull when none exists. If
    ''' ndValores.Data is Nothing, mdtGrid is left empty and the grid's data source is not
    ''' reassigned.
    ''' </summary>
    Private Sub CargarDatos()
        If Me.mdtGrid Is Nothing Then LoadGrid()

        Me.mdtGrid.Rows.Clear()
        If Not Me.ndValores.Data Is Nothing Then
            Dim dtFactor As DataTable
            Dim dvValores As DataView
            Dim fil As Expertis.Engine.Filter
            Dim dr As DataRow
            Dim drValores As DataRow
            Dim drOficio As DataRow

            fil = New Expertis.Engine.Filter
            fil.Add(New StringFilterItem("IDEmpresa", Me.CurrentRow.Item("IDEmpresa")))
            dtFactor = New Expertis.Engine.BE.DataEngine().Filter("vMntoEvalOficioEmpresaFactores", fil, Nothing, Nothing, False, False)

            ' The view reads a copy, so changing its filters never touches ndValores.Data, and
            ' edits made there later are not seen until the next load.
            dvValores = New DataView(Me.ndValores.Data.Copy())
            ' The view starts with the company-only filter, so the count check below skips the
            ' per-oficio lookups when the company has no detail rows at all.
            dvValores.RowFilter = fil.Compose(New Expertis.Engine.AdoFilterComposer())

            For Each dr In dtFactor.Rows
                drValores = Me.mdtGrid.NewRow()

                drValores("IDFactor") = dr("IDFactor")
                drValores("DescFactor") = dr("DescFactor")
                drValores("Agrupacion") = dr("Agrupacion")

                If dvValores.Count > 0 Then
                    Dim comp As Expertis.Engine.Filter
                    For Each drOficio In Me.mdtOficio.Rows
                        comp = New Expertis.Engine.Filter
                        comp.Add(fil)
                        comp.Add(New StringFilterItem("IDFactor", dr("IDFactor")))
                        comp.Add(New StringFilterItem("IDOficio", drOficio("IDOficio")))

                        ' This narrows the view to one company, factor and oficio; only the first
                        ' match is read, so any further duplicate rows are ignored.
                        dvValores.RowFilter = comp.Compose(New Expertis.Engine.AdoFilterComposer())
                        If dvValores.Count > 0 Then
                            ' Assigning by column name throws if mdtGrid lacks that column, which
                            ' is why the columns must be built from the same mdtOficio first.
                            drValores.Item(drOficio("IDOficio") & cnMINIMO) = dvValores.Item(0).Row("Minimo")
                            drValores.Item(drOficio("IDOficio") & cnMAXIMO) = dvValores.Item(0).Row("Maximo")
                            drValores.Item(drOficio("IDOficio") & cnMEDIA) = dvValores.Item(0).Row("Valor")
                        Else
                            drValores.Item(drOficio("IDOficio") & cnMINIMO) = DBNull.Value
                            drValores.Item(drOficio("IDOficio") & cnMAXIMO) = DBNull.Value
                            drValores.Item(drOficio("IDOficio") & cnMEDIA) = DBNull.Value
                        End If
                    Next
                End If
                ' Restoring the company-only filter makes the next factor's count check test the
                ' whole company rather than the last factor and oficio.
                dvValores.RowFilter = fil.Compose(New Expertis.Engine.AdoFilterComposer())

                Me.mdtGrid.Rows.Add(drValores)
            Next
            AgrupacionGrid()
            Me.Grid.DataSource = Me.mdtGrid
        End If
    End Sub

    ''' <summary>
    ''' Groups rows by the hidden Agrupacion column with an empty prefix, so each group header shows
    ''' only the grouping value.
    ''' </summary>
    Private Sub AgrupacionGrid()
        '-----------------------------------------------
        '        Agrupación por modelo de datos
        '------------------------------------------------
        Me.Grid.RootTable.Groups.Clear()
        ' Agregar una nueva agrupación para la columna actual.
        Dim grp As New Janus.Windows.GridEX.GridEXGroup
        grp.Column = Me.Grid.Columns("Agrupacion")
        grp.GroupPrefix = ""
        Me.Grid.RootTable.Groups.Add(grp)
    End Sub

    ''' <summary>
    ''' Runs when a cell edit is committed. It derives the mean from the pair of values and then
    ''' keeps ndValores.Data in step with the cell.
    ''' </summary>
    Private Sub Grid_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell
        Dim dbMedio, dbMinimo, dbMaximo As Double

        Dim fil As New Expertis.Engine.Filter
        fil.Add(New StringFilterItem("IDEmpresa", Me.CurrentRow.Item("IDEmpresa")))
        fil.Add(New StringFilterItem("IDFactor", Me.Grid.Value("IDFactor")))

        ' With Option Compare Text, the Select Case below compares these suffixes without regard
        ' to case.
        Dim MinMaxMed As String = Strings.Right(e.Column.Key, 4)

        Dim IDOficio As String = Strings.Left(e.Column.Key, Len(e.Column.Key) - 4)
        fil.Add(New StringFilterItem("IDOficio", IDOficio))

        ' A key ending in any other suffix matches no case, so both values stay 0 and the mean
        ' computes to 0.
        Select Case MinMaxMed

            Case cnMINIMO
                dbMinimo = CDbl(Expertis.Engine.Global.Nz(e.Value, 0))
                dbMaximo = CDbl(Expertis.Engine.Global.Nz(Grid.Value(String.Concat(IDOficio, cnMAXIMO)), 0))


            Case cnMAXIMO

                dbMinimo = CDbl(Expertis.Engine.Global.Nz(Grid.Value(String.Concat(IDOficio, cnMINIMO)), 0))
                dbMaximo = CDbl(Expertis.Engine.Global.Nz(e.Value, 0))

        End Select
        ' For example, minimum 2 and maximum 6 give a mean of 4, while minimum 8 and maximum 5
        ' give 0.
        If dbMinimo > dbMaximo Then
            dbMedio = 0
        Else
            dbMedio = (dbMinimo + dbMaximo) * 0.5
        End If
        Me.Grid.Value(String.Concat(IDOficio, cnMEDIA)) = dbMedio

        Dim dv As New DataView(Me.ndValores.Data)
        dv.RowFilter = fil.Compose(New Expertis.Engine.AdoFilterComposer())
        If dv.Count > 0 Then
            ' A pair is kept only when the minimum is 0 or more and the maximum is above 0. For
            ' example, clearing the maximum to 0 deletes the existing detail row.
            If dbMinimo >= 0 And dbMaximo > 0 Then
                dv(0).Row("Minimo") = dbMinimo
                dv(0).Row("Maximo") = dbMaximo
                dv(0).Row("Valor") = dbMedio
            Else
                dv(0).Row.Delete()
            End If
        Else
            ' No detail row is created until a valid pair exists, so a lone minimum entered first
            ' is not stored.
            If dbMinimo >= 0 And dbMaximo > 0 Then
                Dim dr As DataRow = Me.ndValores.Data.NewRow
                dr("IDEmpresa") = Me.CurrentRow.Item("IDEmpresa")
                dr("IDFactor") = Me.Grid.Value("IDFactor")
                dr("IDOficio") = IDOficio
                dr("Minimo") = dbMinimo
                dr("Maximo") = dbMaximo
                dr("Valor") = dbMedio

                Me.ndValores.Data.Rows.Add(dr)
            End If
        End If

    End Sub

End Class
