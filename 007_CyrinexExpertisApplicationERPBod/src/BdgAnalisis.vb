' Implements a form that lays out, for one origin (a farm or an observatory) and one year, the
' analyses found between the configured initial and final months in a month-by-day grid. Picking a
' day cell loads that analysis header's variable lines for viewing or editing. From an empty or
' chosen day a new analysis can be created from the variables of a template analysis, and a
' numeric variable can be charted over the whole month range. QueryData fills two shared tables:
' mDtGridMeses has one row per month, and mDtGridMesesDias lists days that hold more than one
' analysis. mIDAnalisisCab and the inherited RecordsState tie the grid selection to saving.
' ChangeModeAnalisis enables or locks controls so that pending edits must be saved or cancelled
' through the form's record events before the user can move to another analysis.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DatosGenerales
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Application.ERP.Bodega
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.Bodega.BusinessProcess.LineasAnalisis
Imports Cyrinex.Expertis.Application.ERP.BodegaCampo.BusinessProcess

Partial Public Class BdgAnalisis
    Inherits CIMntoBase

#Region "Declaraciones"

    ''' <summary>
    ''' Month bounds read from BdgParametro by CheckMeses; once it succeeds both lie in 1..12 and
    ''' mMesInicial is not greater than mMesFinal, so the range always stays inside a single
    ''' calendar year.
    ''' </summary>
    Dim mMesInicial As Integer = 0
    Dim mMesFinal As Integer = 0

    ''' <summary>
    ''' Raw rows of the last query against vCIBdgAnalisisGen, sorted by Fecha; QueryData rebuilds
    ''' both grid tables from it.
    ''' </summary>
    Dim mDtAnalisis As DataTable
    ''' <summary>
    ''' Backs GrdMeses with one row per month in the range, keyed by a sequential ID starting at 0;
    ''' each day has four columns: D (IDAnalisis), DNA (header name), DA (header Guid) and EA
    ''' (state).
    ''' </summary>
    Dim mDtGridMeses As DataTable
    ''' <summary>
    ''' One row per analysis on each day that has more than one analysis, linked to its month row
    ''' through IDRel; it feeds the per-day drop-down.
    ''' </summary>
    Dim mDtGridMesesDias As DataTable

    ''' <summary>
    ''' All list values of every variable, loaded once at startup and filtered per row when a
    ''' list-type Valor cell is edited.
    ''' </summary>
    Dim mListaValores As DataTable

    ''' <summary>
    ''' Header of the analysis whose variables are shown in GrdVariables; Guid.Empty when none is
    ''' loaded. UpdateVariables reads it to save state changes.
    ''' </summary>
    Dim mIDAnalisisCab As Guid = Guid.Empty

    ''' <summary>
    ''' UI modes applied by ChangeModeAnalisis; they only decide which controls are enabled or
    ''' editable and are never stored.
    ''' </summary>
    Private Enum enumModoAnalisis
        ModoExistente = 0
        ModoCrearNuevo = 1
        ModoNuevoCreado = 2
        ModoModificado = 3
        ModoRestablecer = 4
    End Enum

#End Region

#Region "Form"

    ''' <summary>
    ''' Reads the month range parameters and rejects values outside 1..12 or a reversed range; for
    ''' example, initial 9 with final 3 is refused because the range cannot wrap past December. On
    ''' failure the main panel is disabled and the form Load handler skips all other setup.
    ''' </summary>
    Private Function CheckMeses() As Boolean
        'comprobar parámetros necesarios
        Dim BdgParam As New BdgParametro
        mMesInicial = BdgParam.MesInicialAnalisisFinca
        mMesFinal = BdgParam.MesFinalAnalisisFinca
        'comprobar parámetros necesarios
        If mMesInicial < 1 Or mMesInicial > 12 Then
            Me.MainPanel.Enabled = False
            ExpertisApp.GenerateMessage("El parámetro 'Mes Inicial' para el análisis de fincas no tiene un valor válido y no es posible representar los datos correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        If mMesFinal < 1 Or mMesFinal > 12 Then
            Me.MainPanel.Enabled = False
            ExpertisApp.GenerateMessage("El parámetro 'Mes Final' para el análisis de fincas no tiene un valor válido y no es posible representar los datos correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        ' Each check above returns before this one, so both months are known to be valid here and
        ' only their order remains to be tested.
        If mMesFinal < mMesInicial Then
            Me.MainPanel.Enabled = False
            ExpertisApp.GenerateMessage("El parámetro 'Mes Inicial' para el análisis de fincas es mayor que el parámetro 'Mes Final'. No es posible representar los datos correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Hides the generic toolbar commands this form does not use and fills the lookup combos; it
    ''' must run before the grid is queried.
    ''' </summary>
    Private Sub LoadData()
        Me.UiCommandManager1.Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandManager1.Commands("Print").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandManager1.Commands("Export").Visible = Janus.Windows.UI.InheritableBoolean.False

        Me.CmbOrigen.DataSource = EnumData.EnumView("enumBdgTipoAnalisisCabGen")
        ' Starts on origin type 0, which ChangeOrigen maps to farms (BdgFinca).
        Me.CmbOrigen.Value = CType(0, enumBdgTipoAnalisisCabGen)

        Me.CmbEstado.DataSource = EnumData.EnumView("enumBdgEstadoAnalisisGen")
        Me.CmbEstadoNew.DataSource = EnumData.EnumView("enumBdgEstadoAnalisisGen")

        Dim DtVendimias As DataTable = New Cyrinex.Expertis.Business.Bodega.BdgVendimia().Filter("Vendimia")
        ' Adds the current year when no vintage exists for it yet, so the year can still be
        ' picked; the one-item array fills only the first column of the new row.
        If DtVendimias.Select("Vendimia = " & Today.Date.Year).Length <= 0 Then
            DtVendimias.Rows.Add(New Object() {Today.Date.Year})
        End If

        Me.CmbAno.DataSource = DtVendimias

        Me.CmbAnalisisNew.DataSource = New Cyrinex.Expertis.Business.Bodega.BdgAnalisis().Filter()

        ' Cached for the whole life of the form, so list values added elsewhere show only after
        ' the form is reopened.
        mListaValores = New BdgVariableValor().Filter()
    End Sub

    ''' <summary>
    ''' Creates the GrdMeses columns in code: hidden ID and MNum columns, a bold month name, then
    ''' four bound columns for each day 1 to 31, of which only the DNA column is shown.
    ''' </summary>
    Private Sub ConfigureGrid()
        Dim ColId As New Janus.Windows.GridEX.GridEXColumn
        ColId.DataMember = "ID"
        ColId.BoundMode = Janus.Windows.GridEX.ColumnBoundMode.Bound
        ColId.Selectable = False
        ColId.Key = "ID"
        ColId.EditType = Janus.Windows.GridEX.EditType.NoEdit
        ColId.Visible = False
        Me.GrdMeses.Columns.Add(ColId)

        Dim ColM As New Janus.Windows.GridEX.GridEXColumn
        ColM.DataMember = "M"
        ColM.BoundMode = Janus.Windows.GridEX.ColumnBoundMode.Bound
        ColM.Selectable = False
        ColM.Key = "M"
        ColM.Caption = "Mes"
        ColM.CellStyle.FontBold = Janus.Windows.GridEX.TriState.True
        ColM.EditType = Janus.Windows.GridEX.EditType.NoEdit
        ColM.Visible = True
        Me.GrdMeses.Columns.Add(ColM)

        Dim ColMNum As New Janus.Windows.GridEX.GridEXColumn
        ColMNum.DataMember = "MNum"
        ColMNum.BoundMode = Janus.Windows.GridEX.ColumnBoundMode.Bound
        ColMNum.Selectable = False
        ColMNum.Key = "MNum"
        ColMNum.EditType = Janus.Windows.GridEX.EditType.NoEdit
        ColMNum.Visible = False
        Me.GrdMeses.Columns.Add(ColMNum)

        For I As Integer = 1 To 31
            Dim ColD As New Janus.Windows.GridEX.GridEXColumn
            ColD.DataMember = "D" & I.ToString
            ColD.BoundMode = Janus.Windows.GridEX.ColumnBoundMode.Bound
            ColD.Key = "D" & I.ToString
            ColD.Caption = "D" & I.ToString
            ColD.Width = 50
            ColD.Visible = False
            ColD.EditType = Janus.Windows.GridEX.EditType.NoEdit
            Me.GrdMeses.Columns.Add(ColD)

            Dim ColDA As New Janus.Windows.GridEX.GridEXColumn
            ColDA.DataMember = "DA" & I.ToString
            ColDA.BoundMode = Janus.Windows.GridEX.ColumnBoundMode.Bound
            ColDA.Key = "DA" & I.ToString
            ColDA.Caption = "DA" & I.ToString
            ColDA.Width = 50
            ColDA.Visible = False
            ColDA.EditType = Janus.Windows.GridEX.EditType.NoEdit
            Me.GrdMeses.Columns.Add(ColDA)

            ' The visible day column's caption is the bare day number; other methods read
            ' CurrentColumn.Caption both as the day (CInt) and as the suffix that builds the D, DA
            ' and EA keys of the same day.
            Dim ColDNA As New Janus.Windows.GridEX.GridEXColumn
            ColDNA.DataMember = "DNA" & I.ToString
            ColDNA.BoundMode = Janus.Windows.GridEX.ColumnBoundMode.Bound
            ColDNA.Key = "DNA" & I.ToString
            ColDNA.Caption = I.ToString
            ColDNA.Width = 50
            ColDNA.Visible = True
            ColDNA.EditType = Janus.Windows.GridEX.EditType.TextBox
            ColDNA.HeaderStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
            Me.GrdMeses.Columns.Add(ColDNA)

            Dim ColEA As New Janus.Windows.GridEX.GridEXColumn
            ColEA.DataMember = "EA" & I.ToString
            ColEA.BoundMode = Janus.Windows.GridEX.ColumnBoundMode.Bound
            ColEA.Key = "EA" & I.ToString
            ColEA.Caption = "EA" & I.ToString
            ColEA.Width = 50
            ColEA.Visible = False
            ColEA.EditType = Janus.Windows.GridEX.EditType.NoEdit
            Me.GrdMeses.Columns.Add(ColEA)
        Next

    End Sub

    ''' <summary>
    ''' Builds the empty schemas of both grid tables; it must run before QueryData or
    ''' ChangeModeAnalisis clears rows. The column names match the DataMember values set in
    ''' ConfigureGrid, which is how the grid binds them.
    ''' </summary>
    Private Sub BuilDatatablesStructure()
        'Estructuras Datatable
        mDtGridMeses = New DataTable
        mDtGridMeses.Columns.Add("ID", GetType(Integer))
        mDtGridMeses.Columns.Add("M", GetType(String))
        mDtGridMeses.Columns.Add("MNum", GetType(Integer))
        For I As Integer = 1 To 31
            mDtGridMeses.Columns.Add("D" & I.ToString, GetType(String))
            mDtGridMeses.Columns.Add("DNA" & I.ToString, GetType(String))
            mDtGridMeses.Columns.Add("DA" & I.ToString, GetType(Guid))
            mDtGridMeses.Columns.Add("EA" & I.ToString, GetType(Integer))
        Next
        mDtGridMeses.PrimaryKey = New DataColumn() {mDtGridMeses.Columns("ID")}

        ' ID is a running number across all days; IDRel holds the ID of the mDtGridMeses row for
        ' the same month.
        mDtGridMesesDias = New DataTable
        mDtGridMesesDias.Columns.Add("ID", GetType(Integer))
        mDtGridMesesDias.Columns.Add("IDRel", GetType(Integer))
        mDtGridMesesDias.Columns.Add("M", GetType(String))
        mDtGridMesesDias.Columns.Add("D", GetType(Integer))
        mDtGridMesesDias.Columns.Add("IDAnalisis", GetType(String))
        mDtGridMesesDias.Columns.Add("NAnalisisCabecera", GetType(String))
        mDtGridMesesDias.Columns.Add("IDAnalisisCabecera", GetType(Guid))
        mDtGridMesesDias.Columns.Add("EstadoAnalisis", GetType(Integer))
        mDtGridMesesDias.PrimaryKey = New DataColumn() {mDtGridMesesDias.Columns("ID")}
    End Sub

    ''' <summary>
    ''' Opens the form on a given farm and date when Params is a Hashtable holding IDFinca and
    ''' Fecha. It selects the year, queries, moves to the month and day of Fecha and loads that
    ''' day's analysis. The month lookup compares the stored upper-case month name with the plain
    ''' one, which matches because Option Compare Text makes the comparison case-insensitive;
    ''' idxNumMes(0) throws if no grid row matches the month.
    ''' </summary>
    Private Sub LoadParams()
        If Me.Params IsNot Nothing AndAlso TypeOf Me.Params Is Hashtable Then

            Dim hash As Hashtable = CType(Me.Params, Hashtable)

            With hash
                If hash.ContainsKey("IDFinca") Then
                    Me.AdvOrigen.Value = .Item("IDFinca")

                    ' Only the year of Fecha is used for the query; its month and day select the
                    ' grid cell further down.
                    Me.CmbAno.Value = CDate(.Item("Fecha")).Year
                    Me.Execute()

                    'Al ejecutar vemos la cantidad de meses que generan lineas de datos
                    Dim idxNumMes As Integer() = (From GrdRow As Janus.Windows.GridEX.GridEXRow In Me.GrdMeses.GetRows() _
                                                 Where GrdRow.Cells("M").Value = Globalization.DateTimeFormatInfo.CurrentInfo.MonthNames(CDate(.Item("Fecha")).Month - 1) _
                                                  Select GrdRow.RowIndex()).ToList.ToArray

                    'Nos posicionarnos en el mes del parametro
                    Me.GrdMeses.Row = idxNumMes(0)
                    ' Moves to the column of the Fecha day so that CurrentColumn.Caption yields
                    ' the suffix used in the call below.
                    Me.GrdMeses.Col = Me.GrdMeses.Columns("D" & CDate(.Item("Fecha")).Day.ToString()).Index

                    ' The returned Boolean is ignored here; it only matters when the method
                    ' decides whether a cell may enter edit mode.
                    Me.LoadLineasAnalisis(CStr(Nz(Me.GrdMeses.GetValue("D" & Me.GrdMeses.CurrentColumn.Caption), String.Empty)) _
                                          , CType(Nz(Me.GrdMeses.GetValue("DA" & Me.GrdMeses.CurrentColumn.Caption), Guid.Empty), Guid) _
                                          , CInt(Me.GrdMeses.CurrentColumn.Caption))

                End If
            End With
        End If
    End Sub

    'Check if is possible query data
    Private Function CheckFilters() As Boolean

        ' Both an origin and a year are required because QueryData builds its date bounds from
        ' CmbAno and filters on AdvOrigen.
        If Length(Me.AdvOrigen.Value) = 0 Then
            'No se ha seleccionado un origen para mostrar datos.
            ExpertisApp.GenerateMessage("No se ha seleccionado un origen para mostrar datos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        If Length(Me.CmbAno.Value) = 0 Then
            'No se ha seleccionado un año para mostrar datos.
            ExpertisApp.GenerateMessage("No se ha seleccionado un año para mostrar datos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        Return True

    End Function

    'Carga todos los análisis y datos rellenando la rejilla, se debe llamar cada vez que se modifique un filtro.
    Private Sub QueryData()
        'Adicionalmente conviene limpiar estructuras de datos en caso de volver a consultar datos
        Me.GrdVariables.DataSource = Nothing
        ' Forgets the loaded header, so a save in Modified state cannot reach an analysis from the
        ' previous query.
        mIDAnalisisCab = Guid.Empty

        mDtGridMeses.Rows.Clear()
        mDtGridMesesDias.Rows.Clear()
        If mDtAnalisis IsNot Nothing Then
            mDtAnalisis.Rows.Clear()
        End If

        'Creamos el filtro
        Dim Fil As New Filter
        'Filtro 1
        Fil.Add("TipoAnalisis", FilterOperator.Equal, Me.CmbOrigen.Value)
        'Filtro 2
        Fil.Add("Valor", FilterOperator.Equal, Me.AdvOrigen.Value)
        'Filtro 3
        Fil.Add("Fecha", FilterOperator.MoreThanOrEqual, New Date(CInt(Me.CmbAno.Value), Me.mMesInicial, 1))
        'Filtro 4
        Fil.Add("Fecha", FilterOperator.LessThanOrEqual, New Date(CInt(Me.CmbAno.Value), Me.mMesFinal, Date.DaysInMonth(CInt(Me.CmbAno.Value), Me.mMesFinal)))
        ' The state filter is optional; without it, analyses in every state are listed.
        If Length(Me.CmbEstado.Value) > 0 Then
            'Filtro 5
            Fil.Add("Estado", FilterOperator.Equal, Me.CmbEstado.Value)
        End If

        Dim DenAnalisis As New DataEngine
        ' Sorting by Fecha is required by the month loop, which detects a new day only when
        ' consecutive rows change day.
        mDtAnalisis = DenAnalisis.Filter("vCIBdgAnalisisGen", Fil, , "Fecha", , )

        Dim mIDAnalisis As Integer = 0
        Dim mIDDia As Integer = 0
        If mDtAnalisis IsNot Nothing AndAlso mDtAnalisis.Rows.Count > 0 Then
            ' Produces exactly one grid row per month from mMesInicial to mMesFinal, with or
            ' without analyses, so the month row ID equals m minus mMesInicial; with months 4 to
            ' 10, June gets ID 2.
            For m As Integer = mMesInicial To mMesFinal
                ' Narrows the query result to month m by comparing Fecha with the first and last
                ' day of that month, written as short date strings.
                Dim RowsAnalisis As DataRow() = mDtAnalisis.Select("Fecha >= '" & New Date(CInt(Me.CmbAno.Value), m, 1).ToShortDateString & "' AND " & _
                                                                   "Fecha <= '" & New Date(CInt(Me.CmbAno.Value), m, Date.DaysInMonth(CInt(Me.CmbAno.Value), m)).ToShortDateString & "'")
                If RowsAnalisis.Length > 0 Then
                    Dim RowDia As Integer = 0
                    Dim NewRowMeses As DataRow = mDtGridMeses.NewRow
                    NewRowMeses("ID") = mIDAnalisis
                    NewRowMeses("M") = Globalization.DateTimeFormatInfo.CurrentInfo.MonthNames(m - 1).ToUpper
                    NewRowMeses("MNum") = m
                    For Each RowAnalisis As DataRow In RowsAnalisis
                        ' On a day with several analyses only the first in Fecha order goes into
                        ' the month row's day cells; the rest of that day's rows are skipped here.
                        If RowDia <> CDate(RowAnalisis("Fecha")).Day Then
                            RowDia = CDate(RowAnalisis("Fecha")).Day
                            NewRowMeses("D" & RowDia.ToString) = RowAnalisis("IDAnalisis")
                            NewRowMeses("DA" & RowDia.ToString) = RowAnalisis("IDAnalisisCabecera")
                            NewRowMeses("DNA" & RowDia.ToString) = RowAnalisis("NAnalisisCabecera")
                            NewRowMeses("EA" & RowDia.ToString) = RowAnalisis("Estado")
                            'Comprobar si hay validos para el mismo dia para una validacion en el grid dia
                            Dim RowsAnalisisDia As DataRow() = mDtAnalisis.Select("Fecha = '" & New Date(CInt(Me.CmbAno.Value), m, RowDia).ToShortDateString & "'")
                            ' Only days with two or more analyses go into mDtGridMesesDias, and
                            ' every analysis of that day is included, even the one already shown
                            ' in the month row.
                            If RowsAnalisisDia.Length > 1 Then
                                For Each RowAnalisisDia As DataRow In RowsAnalisisDia
                                    Dim NewRowMesesDia As DataRow = mDtGridMesesDias.NewRow
                                    NewRowMesesDia("ID") = mIDDia
                                    NewRowMesesDia("IDRel") = mIDAnalisis
                                    NewRowMesesDia("M") = Globalization.DateTimeFormatInfo.CurrentInfo.MonthNames(m - 1).ToUpper
                                    NewRowMesesDia("D") = RowDia
                                    NewRowMesesDia("IDAnalisis") = RowAnalisisDia("IDAnalisis")
                                    NewRowMesesDia("NAnalisisCabecera") = RowAnalisisDia("NAnalisisCabecera")
                                    NewRowMesesDia("IDAnalisisCabecera") = RowAnalisisDia("IDAnalisisCabecera")
                                    NewRowMesesDia("EstadoAnalisis") = RowAnalisisDia("Estado")
                                    mDtGridMesesDias.Rows.Add(NewRowMesesDia)
                                    mIDDia += 1
                                Next
                            End If
                        End If
                    Next
                    ' The row is added only after all its day cells are set, so the primary key ID
                    ' is assigned once per month.
                    mDtGridMeses.Rows.Add(NewRowMeses)
                    mIDAnalisis += 1
                Else
                    'Mes sin análisis
                    Dim NewRowMeses As DataRow = mDtGridMeses.NewRow
                    ' A month without analyses still gets a row with empty day cells, so new
                    ' analyses can be created on any of its days.
                    NewRowMeses("ID") = mIDAnalisis
                    NewRowMeses("M") = Globalization.DateTimeFormatInfo.CurrentInfo.MonthNames(m - 1).ToUpper
                    NewRowMeses("MNum") = m
                    mDtGridMeses.Rows.Add(NewRowMeses)
                    mIDAnalisis += 1
                End If
            Next
        Else
            'Vacio para analisis nuevos
            Dim mIDAnalisis2 As Integer = 0
            ' With no analyses at all the grid still lists every month in the range, each with
            ' empty day cells.
            For m2 As Integer = mMesInicial To mMesFinal
                Dim NewRowMeses As DataRow = mDtGridMeses.NewRow
                NewRowMeses("ID") = mIDAnalisis2
                NewRowMeses("M") = Globalization.DateTimeFormatInfo.CurrentInfo.MonthNames(m2 - 1).ToUpper
                NewRowMeses("MNum") = m2
                mDtGridMeses.Rows.Add(NewRowMeses)
                mIDAnalisis2 += 1
            Next
        End If

        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.GrdMeses.DataSource = mDtGridMeses
        Me.FrmAnalisisSel.Enabled = True
        Me.BdgGrafVar.Enabled = True

        ' Row 0 always exists because each path above adds one row per month and the range holds
        ' at least one month.
        Me.GrdMeses.Row = 0
        Me.GrdMeses.Col = 3
        ' Uses the caption of the current column as the day of the month, so the new-analysis date
        ' starts at the selected cell.
        Me.ClbFechaAnalisis.Value = New Date(CInt(Me.CmbAno.Value), CInt(Me.GrdMeses.GetValue("MNum")), CInt(Me.GrdMeses.CurrentColumn.Caption))

        ' A fresh query starts with no analysis selected, ready to create a new one on the
        ' selected day.
        Me.ChangeModeAnalisis(enumModoAnalisis.ModoCrearNuevo)
    End Sub

    ''' <summary>
    ''' Resets the filter inputs and the selected analysis; the grid tables themselves are not
    ''' cleared here.
    ''' </summary>
    Private Sub ClearData()
        Me.AdvOrigen.Text = String.Empty
        Me.AdvOrigen.Value = Nothing
        Me.CmbAno.Text = String.Empty
        Me.CmbAno.Value = Nothing
        Me.CmbEstado.Text = String.Empty
        Me.CmbEstado.Value = Nothing
        Me.TxtIDAnalisis.Text = String.Empty
        Me.ClbFechaAnalisis.Text = String.Empty
        Me.ClbFechaAnalisis.Value = Nothing
        Me.GrdVariables.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Shows the analysis stored in a day cell and returns the value used as e.Cancel in
    ''' GrdMeses_EditingCell. True (one analysis, or an empty day) stops the cell from entering edit
    ''' mode. False (several analyses that day) lets the cell open as a drop-down to choose among
    ''' them. An empty header Guid prepares a new analysis on that day instead.
    ''' </summary>
    Private Function LoadLineasAnalisis(ByVal IDAnalisis As String, ByVal IDAnalisisCab As Guid, ByVal Dia As Integer) As Boolean
        If Length(IDAnalisisCab) > 0 AndAlso IDAnalisisCab <> Guid.Empty Then
            'Check two anlysis same due con dia
            Dim mDtGridMesesDiaView As New Data.DataView(mDtGridMesesDias)
            ' Matches the day's entries in mDtGridMesesDias by day number, month name and the
            ' month row ID in IDRel, so days with the same number in other months are excluded.
            mDtGridMesesDiaView.RowFilter = "D = " & Dia.ToString & " AND M = '" & Me.GrdMeses.GetValue("M") & "'" & " AND IDRel = " & Me.GrdMeses.GetValue("ID")
            If mDtGridMesesDiaView.Count > 0 Then
                ' The drop-down editor is set on the day column only when the day has several
                ' analyses; for such a cell, returning False lets the edit start.
                Me.GrdMeses.Columns("DNA" & Dia.ToString).EditType = Janus.Windows.GridEX.EditType.MultiColumnDropDown
                Me.GrdMeses.Columns("DNA" & Dia.ToString).DropDown = Me.GrdMeses.DropDowns("DrpAnalisisDia")
                Me.GrdMeses.Columns("DNA" & Dia.ToString).DropDown.SetDataBinding(mDtGridMesesDiaView, Nothing)

                Me.LoadAnalisisVariables(IDAnalisis, IDAnalisisCab)
                Me.ClbFechaAnalisis.Value = New Date(CInt(Me.CmbAno.Value), CInt(Me.GrdMeses.GetValue("MNum")), CInt(Me.GrdMeses.CurrentColumn.Caption))
                Me.CmbEstadoNew.Value = Me.GrdMeses.GetValue("EA" & Me.GrdMeses.CurrentColumn.Caption)
                ' Tag keeps the state as loaded, so CmbEstadoNew_Validated can tell a real change
                ' from a repeated validation.
                Me.CmbEstadoNew.Tag = Me.GrdMeses.GetValue("EA" & Me.GrdMeses.CurrentColumn.Caption)
                Me.FrmAnalisisSel.Text = "Análisis Seleccionado: " & Me.GrdMeses.GetValue("DNA" & Me.GrdMeses.CurrentColumn.Caption)
                Me.ChangeModeAnalisis(enumModoAnalisis.ModoExistente)
                ' False lets the cell open for editing, which shows the drop-down with that day's
                ' analyses.
                Return False
            Else
                Me.LoadAnalisisVariables(IDAnalisis, IDAnalisisCab)
                Me.ClbFechaAnalisis.Value = New Date(CInt(Me.CmbAno.Value), CInt(Me.GrdMeses.GetValue("MNum")), CInt(Me.GrdMeses.CurrentColumn.Caption))
                Me.CmbEstadoNew.Value = Me.GrdMeses.GetValue("EA" & Me.GrdMeses.CurrentColumn.Caption)
                Me.CmbEstadoNew.Tag = Me.GrdMeses.GetValue("EA" & Me.GrdMeses.CurrentColumn.Caption)
                Me.FrmAnalisisSel.Text = "Análisis Seleccionado: " & Me.GrdMeses.GetValue("DNA" & Me.GrdMeses.CurrentColumn.Caption)
                Me.ChangeModeAnalisis(enumModoAnalisis.ModoExistente)
                Return True
            End If
        Else
            ' Empty day: clears the variables and sets the date to this cell for a new analysis,
            ' whose state starts at 0.
            Me.GrdVariables.DataSource = Nothing
            mIDAnalisisCab = Guid.Empty
            Me.ClbFechaAnalisis.Value = New Date(CInt(Me.CmbAno.Value), CInt(Me.GrdMeses.GetValue("MNum")), CInt(Me.GrdMeses.CurrentColumn.Caption))
            Me.FrmAnalisisSel.Text = "Análisis Seleccionado: "
            Me.CmbEstadoNew.Value = CType(0, enumBdgEstadoAnalisisGen)
            Me.CmbEstadoNew.Tag = CType(0, enumBdgEstadoAnalisisGen)
            Me.ChangeModeAnalisis(enumModoAnalisis.ModoCrearNuevo)
            Return True
        End If
    End Function

    ''' <summary>
    ''' Runs after a value is picked in a day cell's drop-down; the DNA cell is expected to hold the
    ''' chosen header's IDAnalisisCabecera at this point.
    ''' </summary>
    Private Sub LoadAnalisisCombo()
        Dim RowsAnalisis As DataRow() = _
            mDtGridMesesDias.Select("IDAnalisisCabecera = '" & ((Me.GrdMeses.GetValue("DNA" & Me.GrdMeses.CurrentColumn.Caption))).ToString & "'")
        ' When a match is found, all four day cells are overwritten with that analysis and its
        ' variables are loaded; when there is no match nothing changes.
        If RowsAnalisis.Length > 0 Then
            Me.GrdMeses.SetValue("D" & Me.GrdMeses.CurrentColumn.Caption, RowsAnalisis(0)("IDAnalisis"))
            Me.GrdMeses.SetValue("DNA" & Me.GrdMeses.CurrentColumn.Caption, RowsAnalisis(0)("NAnalisisCabecera"))
            Me.GrdMeses.SetValue("DA" & Me.GrdMeses.CurrentColumn.Caption, RowsAnalisis(0)("IDAnalisisCabecera"))
            Me.GrdMeses.SetValue("EA" & Me.GrdMeses.CurrentColumn.Caption, RowsAnalisis(0)("EstadoAnalisis"))
            Me.LoadLineasAnalisis(CStr(Nz(Me.GrdMeses.GetValue("D" & Me.GrdMeses.CurrentColumn.Caption), String.Empty)) _
                                      , CType(Nz(Me.GrdMeses.GetValue("DA" & Me.GrdMeses.CurrentColumn.Caption), Guid.Empty), Guid) _
                                      , CInt(Me.GrdMeses.CurrentColumn.Caption))
        End If
    End Sub

    ''' <summary>
    ''' Loads the variable lines of one header from vCIBdgAnalisisVariablesGen and records that
    ''' header in mIDAnalisisCab, which a later save in Modified state updates.
    ''' </summary>
    Private Sub LoadAnalisisVariables(ByVal IDAnalisis As String, ByVal IDAnalisisCab As Guid)
        Me.TxtIDAnalisis.Text = IDAnalisis
        mIDAnalisisCab = IDAnalisisCab
        Dim DenAnalisisLineas As New DataEngine
        Dim FilAnalisisVar As New GuidFilterItem("IDAnalisisCabecera", IDAnalisisCab)
        Dim DtAnalisisLin As DataTable = DenAnalisisLineas.Filter("vCIBdgAnalisisVariablesGen", FilAnalisisVar)
        Me.GrdVariables.DataSource = DtAnalisisLin
    End Sub

    ''' <summary>
    ''' Points the origin search at farms (0) or observatories (1) and clears the previous
    ''' selection, because an origin key is only meaningful for its own entity.
    ''' </summary>
    Private Sub ChangeOrigen()
        If Length(Me.CmbOrigen.Value) > 0 Then
            Select Case Me.CmbOrigen.Value
                Case CType(0, enumBdgTipoAnalisisCabGen) 'Finca
                    Me.LblOrigen.Text = "Finca"
                    Me.AdvOrigen.EntityName = "BdgFinca"
                    Me.AdvOrigen.DisplayField = "CFinca"
                    Me.AdvOrigen.SecondaryDataFields = "IDFinca"
                    Me.AdvOrigen.ASSelectedFields.Clear()
                    Me.AdvOrigen.ASSelectedFields.Add("DescFinca", Me.ULblDescOrigen)
                    Me.AdvOrigen.Value = Nothing
                    Me.AdvOrigen.Text = String.Empty
                    Me.ULblDescOrigen.Text = String.Empty
                Case CType(1, enumBdgTipoAnalisisCabGen) 'Observatorio
                    Me.LblOrigen.Text = "Observatorio"
                    Me.AdvOrigen.EntityName = "BdgObservatorio"
                    Me.AdvOrigen.DisplayField = String.Empty
                    Me.AdvOrigen.SecondaryDataFields = "IDObservatorio"
                    Me.AdvOrigen.ASSelectedFields.Clear()
                    Me.AdvOrigen.ASSelectedFields.Add("DescObservatorio", Me.ULblDescOrigen)
                    Me.AdvOrigen.Value = Nothing
                    Me.AdvOrigen.Text = String.Empty
                    Me.ULblDescOrigen.Text = String.Empty
            End Select
            ' Changing the origin type throws away the grid, which belonged to the previous
            ' origin.
            Me.ChangeModeAnalisis(enumModoAnalisis.ModoRestablecer)
        End If
    End Sub

#End Region

#Region "Cambios de modos o estados"

    ''' <summary>
    ''' The single place that enables or locks controls for each mode. The existing and create-new
    ''' modes let the user browse the grid. The new-created and modified modes lock the grid, the
    ''' date, the template combo and the buttons until the form saves or cancels.
    ''' </summary>
    Private Sub ChangeModeAnalisis(ByVal Modo As enumModoAnalisis)
        Select Case Modo
            Case enumModoAnalisis.ModoExistente
                Me.CmbAnalisisNew.Enabled = True
                Me.ClbFechaAnalisis.Enabled = True
                Me.CmbEstadoNew.Enabled = True
                Me.BtnNuevo.Enabled = True
                Me.BtnBorrar.Enabled = True
                Me.GrdMeses.Enabled = True
                ' The variable lines can be edited only while the analysis state is 0; other
                ' states leave the lines read-only.
                If Me.CmbEstadoNew.Value = CType(0, enumBdgEstadoAnalisisGen) Then
                    Me.GrdVariables.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
                    Me.GrdVariables.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
                    Me.GrdVariables.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
                Else
                    Me.GrdVariables.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
                    Me.GrdVariables.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
                    Me.GrdVariables.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
                End If
                Me.FrmCriteriosGraf.Enabled = True
            Case enumModoAnalisis.ModoCrearNuevo
                Me.CmbAnalisisNew.Enabled = True
                Me.ClbFechaAnalisis.Enabled = True
                Me.CmbEstado.Enabled = True
                Me.BtnNuevo.Enabled = True
                Me.BtnBorrar.Enabled = False
                Me.TxtIDAnalisis.Text = String.Empty
                Me.CmbAnalisisNew.Text = String.Empty
                Me.CmbAnalisisNew.Value = Nothing
                Me.GrdMeses.Enabled = True
                Me.FrmCriteriosGraf.Enabled = True
                If Me.CmbEstadoNew.Value = CType(0, enumBdgEstadoAnalisisGen) Then
                    Me.GrdVariables.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
                    Me.GrdVariables.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
                    Me.GrdVariables.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
                Else
                    Me.GrdVariables.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
                    Me.GrdVariables.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
                    Me.GrdVariables.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
                End If
            ' After template variables are loaded for a new analysis, its state starts at 0 and
            ' the lines are editable while everything that would move away from them is disabled.
            Case enumModoAnalisis.ModoNuevoCreado
                Me.CmbAnalisisNew.Enabled = False
                Me.ClbFechaAnalisis.Enabled = False
                Me.CmbEstadoNew.Enabled = True
                Me.CmbEstadoNew.Value = CType(0, enumBdgEstadoAnalisisGen)
                Me.CmbEstadoNew.Tag = CType(0, enumBdgEstadoAnalisisGen)
                Me.BtnNuevo.Enabled = False
                Me.BtnBorrar.Enabled = False
                Me.GrdMeses.Enabled = False
                Me.FrmCriteriosGraf.Enabled = False
                Me.GrdVariables.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
                Me.GrdVariables.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
                Me.GrdVariables.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
            ' The same lock as for a new analysis, but the state combo keeps its current value.
            Case enumModoAnalisis.ModoModificado
                Me.CmbAnalisisNew.Enabled = False
                Me.ClbFechaAnalisis.Enabled = False
                Me.CmbEstadoNew.Enabled = True
                Me.BtnNuevo.Enabled = False
                Me.BtnBorrar.Enabled = False
                Me.GrdMeses.Enabled = False
                Me.FrmCriteriosGraf.Enabled = False
                Me.GrdVariables.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
                Me.GrdVariables.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
                Me.GrdVariables.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
            Case enumModoAnalisis.ModoRestablecer
                ' Does nothing before BuilDatatablesStructure has run or while the grid is empty,
                ' which keeps the early ValueChanged events fired during LoadData harmless.
                If mDtGridMeses IsNot Nothing AndAlso mDtGridMeses.Rows.Count > 0 Then
                    Me.ClbFechaAnalisis.Value = Nothing
                    Me.ClbFechaAnalisis.Text = String.Empty
                    Me.TxtIDAnalisis.Text = String.Empty
                    Me.CmbEstadoNew.Value = Nothing
                    Me.CmbEstadoNew.Text = String.Empty
                    Me.CmbEstadoNew.Tag = Nothing
                    Me.GrdVariables.DataSource = Nothing
                    Me.ClbFechaAnalisis.Enabled = False
                    Me.BtnNuevo.Enabled = False
                    Me.BtnBorrar.Enabled = False
                    Me.CmbAnalisisNew.Enabled = False
                    Me.CmbEstadoNew.Enabled = False
                    Me.FrmCriteriosGraf.Enabled = True
                    mDtGridMesesDias.Rows.Clear()
                    mDtGridMeses.Rows.Clear()
                    Me.GrdVariables.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
                    Me.GrdVariables.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
                    Me.GrdVariables.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
                End If
        End Select
    End Sub

#End Region

#Region "Insertar/Validar/Actualizar análisis"

    ''' <summary>
    ''' Starts a new analysis by copying the variables configured for the template chosen in
    ''' CmbAnalisisNew into an unsaved line table. Success is signalled only by RecordsState
    ''' becoming NewRecord, which BtnNuevo_Click checks.
    ''' </summary>
    Private Sub InsertVariables()
        Dim DenVariable As New DataEngine
        Dim FilVariable As New FilterItem("IDAnalisis", FilterOperator.Equal, CmbAnalisisNew.Value)
        Dim dtVariable As DataTable = DenVariable.Filter("vCIBdgVariablesGen", FilVariable)
        If Not dtVariable Is Nothing AndAlso dtVariable.Rows.Count > 0 Then
            ' NoRowsFilterItem returns just the column layout of the lines view, used as an empty
            ' table for the new lines.
            Dim dtVariableLineas As DataTable = DenVariable.Filter("vCIBdgAnalisisVariablesGen", New NoRowsFilterItem)

            For Each RowVar As DataRow In dtVariable.Select
                Dim RowVarLin As DataRow = dtVariableLineas.NewRow
                ' Copies only the columns that exist in both views and matches them by name; other
                ' line columns stay at their defaults.
                For Each Col As DataColumn In dtVariableLineas.Columns
                    If dtVariable.Columns.Contains(Col.ColumnName) Then
                        RowVarLin.Item(Col.ColumnName) = RowVar.Item(Col.ColumnName)
                    End If
                Next
                dtVariableLineas.Rows.Add(RowVarLin)
            Next

            Me.TxtIDAnalisis.Text = CStr(CmbAnalisisNew.Value)
            Me.GrdVariables.DataSource = dtVariableLineas
            ' When no variables are configured the state is not set here, so BtnNuevo_Click does
            ' not switch the mode.
            Me.RecordsState = Engine.UI.RecordsState.NewRecord
        Else
            'Actualmente el análisis debe existir previamente en sistema
            ExpertisApp.GenerateMessage("No hay configuradas variables para el Análisis seleccionado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Saves what RecordsState says is pending. NewRecord inserts a header and all its lines.
    ''' Modified writes the header state and only the changed lines. Any other state does nothing.
    ''' An exception from Validate or Update leaves RecordsState unchanged.
    ''' </summary>
    Private Sub UpdateVariables()
        Select Case Me.RecordsState
            Case Engine.UI.RecordsState.NewRecord

                Dim BusAnalisis As New BdgAnalisisCabecera

                Dim BusAnalisisValores As New BdgAnalisisLineaValor

                ' AddNewForm gives a one-row header table; its IDAnalisisCabecera is read below
                ' and copied into every line.
                Dim dtMaster As DataTable = BusAnalisis.AddNewForm

                Dim RowVar As DataRow
                Dim dtValores As DataTable = CType(Me.GrdVariables.DataSource, DataTable)
                ' Named after the line entity; the header is written before the lines so the lines
                ' refer to a header that already exists.
                dtValores.TableName = "BdgAnalisisLineaValor"
                dtMaster.Rows(0).Item("Estado") = Me.CmbEstadoNew.Value
                dtMaster.Rows(0).Item("Fecha") = Me.ClbFechaAnalisis.Value
                dtMaster.Rows(0).Item("IDAnalisis") = Me.TxtIDAnalisis.Text
                dtMaster.Rows(0).Item("TipoAnalisis") = Me.CmbOrigen.Value
                dtMaster.Rows(0).Item("Valor") = Me.AdvOrigen.Value

                For Each RowVar In dtValores.Select
                    ' Every line is tied to the new header before anything is saved.
                    RowVar.Item("IDAnalisisCabecera") = dtMaster.Rows(0).Item("IDAnalisisCabecera")
                Next

                ' The header is validated and written before the lines are validated at all.
                BusAnalisis.Validate(dtMaster)
                BusAnalisis.Update(dtMaster)

                BusAnalisisValores.Validate(dtValores)
                BusAnalisisValores.Update(dtValores)

                ' Marks the lines as unchanged, so a later save in Modified state sends only edits
                ' made after this point.
                dtValores.AcceptChanges()

                Me.GrdVariables.DataSource = dtValores
                mIDAnalisisCab = CType(dtMaster.Rows(0).Item("IDAnalisisCabecera"), Guid)

                Me.RecordsState = Engine.UI.RecordsState.Saved

            Case Engine.UI.RecordsState.Modified

                Dim BusAnalisisCab As New BdgAnalisisCabecera
                ' The header is the one whose variables are shown, kept when they are loaded or
                ' when a new analysis is saved.
                Dim dtAnalisis As DataTable = BusAnalisisCab.SelOnPrimaryKey(mIDAnalisisCab)
                ' Only the header state is copied from the form; the date, origin and template of
                ' an existing header are not changed here.
                dtAnalisis.Rows(0).Item("Estado") = Me.CmbEstadoNew.Value
                BusAnalisisCab.Update(dtAnalisis)

                Dim BusAnalisisValores As New BdgAnalisisLineaValor
                Dim dtValores As DataTable = CType(Me.GrdVariables.DataSource, DataTable)
                ' Deleted rows are sent first and separately, because Delete takes them while
                ' Validate and Update handle new and edited rows.
                Dim dtDeleted As DataTable = dtValores.GetChanges(DataRowState.Deleted)
                If Not dtDeleted Is Nothing AndAlso dtDeleted.Rows.Count > 0 Then
                    BusAnalisisValores.Delete(dtDeleted)
                End If

                ' The flags are combined, so rows that were added and rows that were edited are
                ' validated and saved in one call.
                Dim dtModified As DataTable = dtValores.GetChanges(DataRowState.Added Or DataRowState.Modified)
                If Not dtModified Is Nothing AndAlso dtModified.Rows.Count > 0 Then
                    BusAnalisisValores.Validate(dtModified)
                    BusAnalisisValores.Update(dtModified)
                End If

                ' Resets the change tracking so the next save starts from this point.
                dtValores.AcceptChanges()
                Me.GrdVariables.DataSource = dtValores

                Me.RecordsState = Engine.UI.RecordsState.Saved

        End Select

    End Sub

    ''' <summary>
    ''' Sets the default Orden for a new line to one more than the largest present, for example 6
    ''' when the lines hold 1, 2 and 5, or 1 when there are none.
    ''' </summary>
    Private Sub CheckVariablesOrden()
        If Me.GrdVariables.RecordCount > 0 Then
            Me.GrdVariables.Columns("Orden").DefaultValue = _
                CType(Me.GrdVariables.DataSource, DataTable).Select(String.Empty, "Orden DESC")(0).Item("Orden") + 1
        Else
            Me.GrdVariables.Columns("Orden").DefaultValue = 1
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, deletes every shown line and then their header, and re-queries so the
    ''' grid drops the analysis.
    ''' </summary>
    Private Sub DeleteVariables()
        If ExpertisApp.GenerateMessage("¿Desea borrar el análisis actual?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Dim BusAnalisisCab As New BdgAnalisisCabecera
            Dim BusAnalisisValores As New BdgAnalisisLineaValor
            Dim dtValores As DataTable = CType(Me.GrdVariables.DataSource, DataTable)
            ' The header key is taken from the first line, so at least one line must be loaded.
            Dim dtAnalisis As DataTable = BusAnalisisCab.SelOnPrimaryKey(dtValores.Rows(0).Item("IDAnalisisCabecera"))
            BusAnalisisValores.Delete(dtValores)
            BusAnalisisCab.Delete(dtAnalisis)
            ' The re-query also resets mIDAnalisisCab and the mode to create-new.
            Me.QueryData()
        End If
    End Sub

#End Region

#Region "Graficos"

    ''' <summary>
    ''' Charts the values of the selected numeric variable for the current origin across the month
    ''' range, placing one point per calendar day. It uses today's year when no year is chosen. The
    ''' message at the end is shown when the variable is not numeric or has no values in the range.
    ''' </summary>
    Private Sub CreateGrafData()
        'Limpiar el gráfico
        Dim Anno As Integer = Date.Today.Year
        If Length(Me.CmbAno.Value) > 0 Then
            Anno = CInt(Me.CmbAno.Value)
        End If
        Dim DesdeFecha As New Date(Anno, mMesInicial, 1)
        Dim HastaFecha As New Date(Anno, mMesFinal, Date.DaysInMonth(Anno, mMesFinal))

        ' Day span between the first day of the initial month and the last day of the final one;
        ' months 3 to 10 of 2024 give 244, from March 1 to October 31.
        Dim DiasRango As Integer = CInt(New TimeSpan(HastaFecha.Ticks - DesdeFecha.Ticks).Days)

        Me.BdgGrafVar.Variable = Nothing
        Me.BdgGrafVar.Image = Nothing
        Me.BdgGrafVar.Text = Nothing
        Me.BdgGrafVar.RangoMax = 0
        Me.BdgGrafVar.RangoMin = 0
        Me.BdgGrafVar.Data = Nothing

        Dim SinDatos As Boolean = True

        If DiasRango > 0 Then
            ' In Visual Basic the bound is the upper index, so the array has DiasRango + 1 slots:
            ' 245 in the example above, one for each day.
            Dim Grafica(DiasRango) As GraphicPoint

            'Comprobamos si tenemos todos los datos para generar la gráfica
            If Me.AdvVariable.SelectedRow() IsNot Nothing AndAlso Me.AdvVariable.SelectedRow()("TipoVariable") = CType(0, BdgTipoVariable) Then

                ' Only numeric variables (type 0) are charted; the filter matches the origin
                ' through ValorOrigen rather than Valor.
                Dim Fil As New Filter
                'Filtro TipoAnalisis
                Fil.Add("TipoAnalisis", FilterOperator.Equal, Me.CmbOrigen.Value)
                'Filtro ValorOrigen
                Fil.Add("ValorOrigen", FilterOperator.Equal, Nz(Me.AdvOrigen.Value, String.Empty).ToString)
                'Filtro Fecha1
                Fil.Add("Fecha", FilterOperator.MoreThanOrEqual, DesdeFecha)
                'Filtro Fecha2
                Fil.Add("Fecha", FilterOperator.LessThanOrEqual, HastaFecha)

                ' IDVariable narrows the query to the single variable selected in AdvVariable.
                Fil.Add("IDVariable", FilterOperator.Equal, Me.AdvVariable.Value)

                Dim mDtVariableValores As DataTable = New DataEngine().Filter("vCIBdgAnalisisVariablesGenGraf", Fil, , "Fecha")
                If Not mDtVariableValores Is Nothing AndAlso mDtVariableValores.Rows.Count > 0 Then

                    For Each mRowVal As DataRow In mDtVariableValores.Select

                        ' The slot is the day offset from DesdeFecha, so March 3 goes to slot 2;
                        ' when a day has several values, the last in Fecha order overwrites the
                        ' others.
                        Dim PosMedicion As Integer = CDate(mRowVal("Fecha")).Subtract(DesdeFecha).Days
                        Grafica(PosMedicion) = _
                           New Cyrinex.Expertis.Application.ERP.Bodega.GraphicPoint(CDbl(mRowVal("ValorNumerico")), CDate(mRowVal("Fecha")))

                    Next

                    'Rellenamos el resto de la gráfica con objetos GraphicPoint vacíos
                    For J As Integer = 0 To Grafica.Length - 1
                        If Grafica(J) Is Nothing Then
                            Grafica(J) = New Cyrinex.Expertis.Application.ERP.Bodega.GraphicPoint
                        End If
                    Next

                    Me.BdgGrafVar.Variable = CStr(Me.AdvVariable.SelectedRow()("Abreviatura"))

                    Dim StrMonthInitial As String = Globalization.DateTimeFormatInfo.CurrentInfo.MonthNames(Me.mMesInicial - 1)
                    Dim StrMonthFinal As String = Globalization.DateTimeFormatInfo.CurrentInfo.MonthNames(Me.mMesFinal - 1)

                    Me.BdgGrafVar.Text = ExpertisApp.Traslate("Período") & " : " & StrMonthInitial & " - " & StrMonthFinal
                    ' The variable's configured Maximo and Minimo become the chart's value range.
                    Me.BdgGrafVar.RangoMax = CDbl(Me.AdvVariable.SelectedRow()("Maximo"))
                    Me.BdgGrafVar.RangoMin = CDbl(Me.AdvVariable.SelectedRow()("Minimo"))
                    Me.BdgGrafVar.Data = Grafica
                    SinDatos = False
                End If
            End If
        End If
        ' SinDatos is cleared only after a chart has been filled.
        If SinDatos Then
            ExpertisApp.GenerateMessage("No hay datos para mostrar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

#End Region

#Region "Eventos de Grid"

#Region "Meses"

    ''' <summary>
    ''' A value picked in a day cell's drop-down ends here and replaces the day cells with the
    ''' chosen analysis.
    ''' </summary>
    Private Sub GrdMeses_CellValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GrdMeses.CellValueChanged
        Me.LoadAnalisisCombo()
    End Sub

    ''' <summary>
    ''' Every attempt to edit a day cell first loads that day's analysis; editing is allowed only on
    ''' days listing several analyses.
    ''' </summary>
    Private Sub GrdMeses_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GrdMeses.EditingCell
        e.Cancel = Me.LoadLineasAnalisis(CStr(Nz(Me.GrdMeses.GetValue("D" & e.Column.Caption), String.Empty)) _
                                      , CType(Nz(Me.GrdMeses.GetValue("DA" & e.Column.Caption), Guid.Empty), Guid) _
                                      , CInt(e.Column.Caption))
    End Sub

    ''' <summary>
    ''' Adds the analysis name as a tooltip on each day cell that holds one.
    ''' </summary>
    Private Sub GrdMeses_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GrdMeses.FormattingRow
        For I As Integer = 1 To 31
            If Length(e.Row.Cells("DNA" & I.ToString).Value) > 0 Then
                e.Row.Cells("DNA" & I.ToString).ToolTipText = "Análisis: " & e.Row.Cells("DNA" & I.ToString).Value
            End If
        Next
    End Sub

#End Region

#Region "Variables"

    ''' <summary>
    ''' The first edit after a save switches to Modified and locks navigation; edits made to a new
    ''' record keep NewRecord. A numeric Valor is copied to ValorNumerico, which the chart reads.
    ''' </summary>
    Private Sub GrdVariables_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GrdVariables.CellUpdated
        If Me.RecordsState = Engine.UI.RecordsState.Saved Then
            Me.RecordsState = Engine.UI.RecordsState.Modified
            Me.ChangeModeAnalisis(enumModoAnalisis.ModoModificado)
        End If
        Select Case e.Column.Key
            Case "Valor"
                ' Non-numeric text never reaches this point for numeric variables, because
                ' GrdVariables_UpdatingCell cancels it.
                If Me.GrdVariables.GetValue("TipoVariable") = CType(0, BdgTipoVariable) AndAlso IsNumeric(Me.GrdVariables.GetValue("Valor")) Then
                    Me.GrdVariables.SetValue("ValorNumerico", Me.GrdVariables.GetValue("Valor"))
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Rejects non-numeric text for numeric variables but allows an empty value.
    ''' </summary>
    Private Sub GrdVariables_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GrdVariables.UpdatingCell
        Select Case e.Column.Key
            Case "Valor"
                'Se debe comprobar que el valor introducido sea numerico y si se tienen que controlar los rangos
                If Me.GrdVariables.GetValue("TipoVariable") = CType(0, BdgTipoVariable) AndAlso Length(e.Value) > 0 AndAlso Not IsNumeric(e.Value) Then
                    ExpertisApp.GenerateMessage("Valor no admitido para la variable: |.", MessageBoxButtons.OK, MessageBoxIcon.Information, Me.GrdVariables.GetValue("IDVariable"))
                    e.Cancel = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Colours rows that have a value: a numeric value outside Minimo..Maximo gets FMTFueraRango,
    ''' and any other value gets FMTHayValor; rows with no value keep the default style.
    ''' </summary>
    Private Sub GrdVariables_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GrdVariables.FormattingRow
        If Length(e.Row.Cells("Valor").Value) > 0 Then
            If e.Row.Cells("TipoVariable").Value = CType(0, BdgTipoVariable) Then
                ' The comparison is made between the cell values as they are stored, without
                ' conversion.
                If e.Row.Cells("Valor").Value < e.Row.Cells("Minimo").Value OrElse e.Row.Cells("Valor").Value > e.Row.Cells("Maximo").Value Then
                    e.Row.RowStyle = Me.GrdVariables.FormatStyles("FMTFueraRango")
                Else
                    e.Row.RowStyle = Me.GrdVariables.FormatStyles("FMTHayValor")
                End If
            Else
                e.Row.RowStyle = Me.GrdVariables.FormatStyles("FMTHayValor")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the default Orden each time the grid is entered, so rows added after focus
    ''' changes still get the next number.
    ''' </summary>
    Private Sub GrdVariables_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles GrdVariables.GotFocus
        Me.CheckVariablesOrden()
    End Sub

    Private Sub GrdVariables_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdVariables.RecordAdded
        Me.CheckVariablesOrden()
    End Sub

    ''' <summary>
    ''' Deleting rows from a saved analysis marks it Modified and locks navigation like an edit
    ''' does.
    ''' </summary>
    Private Sub GrdVariables_RecordsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdVariables.RecordsDeleted
        If Me.RecordsState = Engine.UI.RecordsState.Saved Then
            Me.RecordsState = Engine.UI.RecordsState.Modified
            Me.ChangeModeAnalisis(enumModoAnalisis.ModoModificado)
            Me.CheckVariablesOrden()
        End If
    End Sub

    ''' <summary>
    ''' The Valor column is shared by all rows, so its editor is set again for each row being
    ''' edited: a drop-down of that variable's values for list variables, and a text box otherwise.
    ''' </summary>
    Private Sub GrdVariables_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GrdVariables.EditingCell
        If e.Column.Key = "Valor" Then
            Dim IDVariable As String = CType(Me.GrdVariables.GetValue("IDVariable"), String)
            Dim IsList As Boolean = CType(Me.GrdVariables.GetValue("Lista"), Boolean)

            If IsList Then
                If mListaValores IsNot Nothing AndAlso mListaValores.Rows.Count > 0 Then
                    Dim dvListaValores As New DataView(mListaValores, AdoFilterComposer.ComposeStringFilter("IDVariable", FilterOperator.Equal, IDVariable), Nothing, DataViewRowState.CurrentRows)
                    If dvListaValores.Count > 0 Then
                        e.Column.HasValueList = True
                        e.Column.EditType = Janus.Windows.GridEX.EditType.DropDownList
                        e.Column.ValueList.PopulateValueList(dvListaValores, "Valor", "Valor")
                    End If
                End If
            Else
                ' Resetting is needed because a list variable edited earlier leaves the shared
                ' column in drop-down mode.
                e.Column.HasValueList = False
                e.Column.EditType = Janus.Windows.GridEX.EditType.TextBox
            End If
        End If
    End Sub

#End Region

#End Region

#Region "Eventos Controles"

    ''' <summary>
    ''' A new origin makes the shown grid stale, so the grid is cleared until the next query.
    ''' </summary>
    Private Sub AdvOrigen_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvOrigen.SelectionChanged
        Me.ChangeModeAnalisis(enumModoAnalisis.ModoRestablecer)
    End Sub

    ''' <summary>
    ''' The chart is rebuilt only when a variable row is actually selected.
    ''' </summary>
    Private Sub AdvVariable_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvVariable.SelectionChanged
        If e.Selected IsNot Nothing AndAlso e.Selected.Rows.Count > 0 Then
            Me.CreateGrafData()
        End If
    End Sub

    ''' <summary>
    ''' Handles ValueChanged despite its name; a different year also discards the grid.
    ''' </summary>
    Private Sub CmbAno_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAno.ValueChanged
        Me.ChangeModeAnalisis(enumModoAnalisis.ModoRestablecer)
    End Sub

    ''' <summary>
    ''' Handles ValueChanged despite its name.
    ''' </summary>
    Private Sub CmbOrigen_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbOrigen.ValueChanged
        Me.ChangeOrigen()

    End Sub

    ''' <summary>
    ''' A state change on a saved analysis marks it Modified; Tag is updated so validating again
    ''' with the same value does not trigger this again.
    ''' </summary>
    Private Sub CmbEstadoNew_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbEstadoNew.Validated
        If Me.RecordsState = Engine.UI.RecordsState.Saved AndAlso Me.CmbEstadoNew.Value <> Me.CmbEstadoNew.Tag Then
            Me.RecordsState = Engine.UI.RecordsState.Modified
            Me.ChangeModeAnalisis(enumModoAnalisis.ModoModificado)
            Me.CmbEstadoNew.Tag = Me.CmbEstadoNew.Value
        End If
    End Sub

    ''' <summary>
    ''' Toggles between choosing a variable for the chart and showing the filter panel, and swaps
    ''' the button icon to match.
    ''' </summary>
    Private Sub BtnVariables_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVariables.Click
        Select Case Me.AdvVariable.Enabled
            Case False
                Me.AdvVariable.Enabled = True
                Me.SplFiltrosAnalisis.Panel2Collapsed = True
                Me.BtnVariables.Icon = ExpertisApp.GetIcon("potion_red.ico")
            Case True
                Me.AdvVariable.Enabled = False
                Me.SplFiltrosAnalisis.Panel2Collapsed = False
                Me.BtnVariables.Icon = ExpertisApp.GetIcon("calendar_up.ico")
        End Select
    End Sub

    ''' <summary>
    ''' Creating a new analysis is allowed only with nothing pending and a template chosen.
    ''' </summary>
    Private Sub BtnNuevo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNuevo.Click
        If Me.RecordsState = Engine.UI.RecordsState.Saved Then
            If Length(Me.CmbAnalisisNew.Value) > 0 Then
                InsertVariables()
                ' InsertVariables sets NewRecord only when the template has variables, so the lock
                ' is applied only in that case.
                If Me.RecordsState = Engine.UI.RecordsState.NewRecord Then
                    Me.ChangeModeAnalisis(enumModoAnalisis.ModoNuevoCreado)
                End If
            Else
                ExpertisApp.GenerateMessage("Debe seleccionar un Análisis para crear sus variables.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            ExpertisApp.GenerateMessage("Existen cambios previos pendientes.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Deleting is refused while changes are pending, since the re-query that follows would discard
    ''' them.
    ''' </summary>
    Private Sub BtnBorrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnBorrar.Click
        If Me.RecordsState = Engine.UI.RecordsState.Saved Then
            DeleteVariables()
        Else
            ExpertisApp.GenerateMessage("Existen cambios previos pendientes.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

#End Region

#Region "Eventos Form"

    ''' <summary>
    ''' The order matters: nothing runs if the month parameters are invalid, and LoadParams needs
    ''' the grid columns, the table schemas and the Saved state before it queries.
    ''' </summary>
    Private Sub BdgAnalisis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.CheckMeses Then
            Me.LoadData()
            Me.ConfigureGrid()
            Me.BuilDatatablesStructure()
            Me.RecordsState = Engine.UI.RecordsState.Saved
            Me.LoadParams()
        End If
    End Sub

    ''' <summary>
    ''' Replaces the base query with QueryData and asks before discarding pending changes.
    ''' </summary>
    Private Sub BdgAnalisis_QueryExecuting(ByVal sender As System.Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        If Me.CheckFilters Then
            If Me.RecordsState <> Engine.UI.RecordsState.Saved AndAlso ExpertisApp.GenerateMessage("Existen cambios pendientes.¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
                Exit Sub
            Else
                Me.QueryData()
            End If
            ' Always cancelled after QueryData, because the grid was filled by this form rather
            ' than by the base query.
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Clearing the filter only resets the inputs; the grid remains until the next query or a
    ''' Restablecer.
    ''' </summary>
    Private Sub BdgAnalisis_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        Me.ClearData()
    End Sub

    ''' <summary>
    ''' The save goes through UpdateVariables, after which the form returns to browsing the saved
    ''' analysis.
    ''' </summary>
    Private Sub BdgAnalisis_RecordUpdating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordUpdating
        e.Cancel = True 'Hay que cancelar siempre debido al DataTable que no representa el maestro/detalle que necesita cad acambio de datos
        Me.UpdateVariables()
        Me.ChangeModeAnalisis(enumModoAnalisis.ModoExistente)
    End Sub

    ''' <summary>
    ''' Cancelling re-queries from the database to throw away unsaved lines and marks the form
    ''' Saved.
    ''' </summary>
    Private Sub BdgAnalisis_RecordCanceling(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordCanceling
        e.Cancel = True  'Hay que cancelar siempre debido al DataTable que no representa el maestro/detalle que necesita cad acambio de datos
        Me.QueryData()
        Me.RecordsState = Engine.UI.RecordsState.Saved
    End Sub

#End Region
End Class
