' A form that shows, for the selected finca and year, a grid with one row per month in a
' configured month range and one column per day (D1 to D31). Each cell holds either the
' NFincaAnalisis recorded on that date or, in variables mode, the value of one chosen variable.
' Load validates the month parameters, registers two NeededData items, loads lookup tables and
' builds an empty grid. OnQueryExecuting builds a shared filter, retrieves both items through
' GotoRecord and calls BuildGridData. Day clicks set the date and analysis, which drive
' BuildVariableGrdData; AddBtn and DelBtn change the in-memory tables and set mRefreshData so the
' next RecordUpdated requeries.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Public Class BdgAnalisis_Old

#Region "Declaraciones generales"

    ''' <summary>
    ''' Filter built by OnQueryExecuting and cleared at the start of each query; the same object is
    ''' assigned to both NeededData items, so they always share its current contents.
    ''' </summary>
    Private oFltr As New Cyrinex.Expertis.Engine.Filter
    ''' <summary>
    ''' Data items created in Load only when the month parameters are valid. Until then they stay
    ''' Nothing. oFincaAnalisis.Data supplies NFincaAnalisis per date; oFincaVariable.Data holds the
    ''' variable values per date.
    ''' </summary>
    Private oFincaAnalisis As NeededData
    Private oFincaVariable As NeededData
    ''' <summary>
    ''' Rows picked in the advVariable and Finca search controls; Nothing means no selection, and
    ''' most handlers check these before doing any work.
    ''' </summary>
    Private mVariable As DataRow
    Private mFinca As DataRow

    ''' <summary>
    ''' Day columns are named with this prefix plus the day number, and several methods recover the
    ''' day with Substring(1), so the prefix must stay one character long.
    ''' </summary>
    Private Const cDayPrfx As String = "D"
    ''' <summary>
    ''' Month range read from parameters and checked in Load to lie in 1..12 with start &lt;= end.
    ''' Grid row index is month - mMesInicial; with months 3 to 10 the grid has 8 rows and row 0 is
    ''' month 3.
    ''' </summary>
    Private mMesInicial As Integer
    Private mMesFinal As Integer

    ''' <summary>
    ''' Image indices for cmdVariables; the button shows the icon of the mode it switches to, not
    ''' the current one.
    ''' </summary>
    Private Const cVariablesIconIndex As Integer = 0
    Private Const cAnalisisIconIndex As Integer = 1
    ''' <summary>
    ''' True when the grid shows one variable's values per day, false when it shows the analysis
    ''' numbers per day.
    ''' </summary>
    Private mVariables As Boolean

    Private mAnalisisDt As DataTable
    Private mVariableDt As DataTable
    Private mVariableValorDt As DataTable
    ''' <summary>
    ''' Set by AddBtn and DelBtn so that the next RecordUpdated reruns the query; cleared there and
    ''' by the Cancel command.
    ''' </summary>
    Private mRefreshData As Boolean
    ''' <summary>
    ''' Non-empty when the month parameters are invalid; it blocks every query and disables
    ''' MainPanel after Load.
    ''' </summary>
    Private mError As String
    ''' <summary>
    ''' WithEvents alias of Grid assigned in the constructor, so the Handles mGrid handlers receive
    ''' Grid's events.
    ''' </summary>
    Private WithEvents mGrid As Cyrinex.Expertis.Engine.UI.Grid

#End Region

#Region "Constructor"

    Public Sub New()
        MyBase.New()

        ' Llamada requerida por el Diseñador de Windows Forms.
        InitializeComponent()
        Me.Splitter1.BackColor = Cyrinex.Expertis.Engine.UI.Settings.FlatBorderColor

        ' cambio los comnandos por defecto.
        Me.UiCommandManager1.Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandManager1.Commands("Print").Visible = Janus.Windows.UI.InheritableBoolean.False

        'Añado las distintas fuentes de datos.
        'En el Designer no conecto con los datos.
        Me.Grid.DataSource = Nothing
        Me.AddBtn.Icon = Cyrinex.Expertis.Engine.UI.Resources.AddIcon
        Me.DelBtn.Icon = Cyrinex.Expertis.Engine.UI.Resources.DeleteIcon

        ' The alias must be set here, before the form loads, or the mGrid handlers would never be
        ' wired.
        Me.mGrid = Me.Grid

        ' Cancelling clears mRefreshData so a cancelled edit does not trigger a requery.
        AddHandler Me.UiCommandManager1.Commands.Item("Cancel").Click, AddressOf Me.CancelHandler
    End Sub

#End Region

#Region "Declaraciones privadas"

    ''' <summary>
    ''' Column names shared by the data tables, the grids and the filters built in this form.
    ''' </summary>
    Private Class c
        'nombres de campos.
        Public Const IDFinca As String = "IDFinca"
        Public Const IDVariable As String = "IDVariable"
        Public Const IDAnalisis As String = "IDAnalisis"
        Public Const NFincaAnalisis As String = "NFincaAnalisis"
        Public Const IdContador As String = "IdContador"

        Public Const DescAnalisis As String = "DescAnalisis"
        Public Const DescFinca As String = "DescFinca"
        Public Const DescVariable As String = "DescVariable"

        Public Const Valor As String = "Valor"
        Public Const ValorNumerico As String = "ValorNumerico"

        Public Const Lista As String = "Lista"

        Public Const TipoVariable As String = "TipoVariable"

        Public Const Fecha As String = "Fecha"
        Public Const UdMedida As String = "UdMedida"
        Public Const Abreviatura As String = "Abreviatura"

        Public Const Vendimia As String = "Vendimia"

        Public Const CodigoFossUva As String = "CodigoFossUva"

        Public Const Maximo As String = "Maximo"
        Public Const Minimo As String = "Minimo"

    End Class

#End Region

#Region "Propiedades"

    ''' <summary>
    ''' The setter switches the layout between analysis mode and variables mode. When data is
    ''' already loaded, it reruns the query so the grid is rebuilt with the value type and editors
    ''' of the new mode.
    ''' </summary>
    Private Property Variables() As Boolean
        Get
            Return mVariables
        End Get
        Set(ByVal Value As Boolean)
            mVariables = Value

            ' The variable search is usable only in variables mode; OnQueryExecuting requires a
            ' variable in that mode.
            Me.advVariable.Enabled = mVariables

            If mVariables Then

                Me.cmdVariables.ImageIndex = cAnalisisIconIndex

                Me.AnalisisFrame.Visible = False
                Me.Splitter2.Visible = False

                ' With the analysis frame and its splitter hidden, the left panel takes the whole
                ' area.
                Me.pnlLeftFC.Dock = DockStyle.Fill

            Else

                Me.cmdVariables.ImageIndex = cVariablesIconIndex

                ' The width is reset to the splitter's minimum before docking left again, so the
                ' analysis frame gets the remaining space.
                Me.pnlLeftFC.Size = New Size(Splitter2.MinSize, Me.FilterPanel.Height)

                Me.AnalisisFrame.Visible = True
                Me.Splitter2.Visible = True

                Me.pnlLeftFC.Dock = DockStyle.Left

            End If

            ' The query is only rerun when records were found; otherwise the grid waits for the
            ' user to query.
            If Me.RecordsState = RecordsState.DataFound Then
                Me.OnQueryExecuting(New QueryExecutingEventArgs)
            End If

        End Set
    End Property

#End Region

#Region "Eventos"

    ''' <summary>
    ''' Runs LoadDatos on every activation, not only on Load, so the position passed in Params is
    ''' reapplied each time the form is activated.
    ''' </summary>
    Private Sub BdgAnalisis_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        LoadDatos()
    End Sub

    ''' <summary>
    ''' Load stops all setup when a month parameter is invalid: the data items, combos and grid are
    ''' then left unbuilt, and mError is shown at the end.
    ''' </summary>
    Private Sub BdgFincaAnalisis_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim parametro As New Cyrinex.Expertis.Business.Bodega.BdgParametro
        mMesInicial = parametro.MesInicialAnalisisFinca()
        mMesFinal = parametro.MesFinalAnalisisFinca()
        ' The checks run in order and the first failure sets mError; for example start 9 with end
        ' 5 passes the first two checks and fails the third.
        If mMesInicial < 1 Or mMesInicial > 12 Then
            mError = "El parámetro 'Mes Inicial' para el análisis de fincas no tiene un valor válido y no es posible representar los datos correctamente."
        ElseIf mMesFinal < 1 Or mMesFinal > 12 Then
            mError = "El parámetro 'Mes Final' para el análisis de fincas no tiene un valor válido y no es posible representar los datos correctamente."
        ElseIf (mMesFinal < mMesInicial) Then
            mError = "El parámetro 'Mes Inicial' para el análisis de fincas es mayor que el parámetro 'Mes Final'. No es posible representar los datos correctamente."
        Else
            ' Clearing mError here is what allows OnQueryExecuting and LoadDatos to proceed later.
            mError = Nothing

            'Añadimos los ASSelectedFields de la MDL
            Me.Finca.ASSelectedFields.Add(New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescFinca", Me.DescFinca))
            Me.advVariable.ASSelectedFields.Add(New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescVariable", Me.DescVariable))

            'Las necesidades de datos.
            oFincaAnalisis = New Cyrinex.Expertis.Engine.UI.NeededData
            oFincaAnalisis.Name = "FincaAnalisis"
            oFincaAnalisis.ViewName = "tbBdgFincaAnalisis"
            oFincaAnalisis.EntityName = "BdgFincaAnalisis"

            oFincaVariable = New Cyrinex.Expertis.Engine.UI.NeededData
            oFincaVariable.Name = "FincaVariable"
            oFincaVariable.ViewName = "frmBdgFincaVariable"
            oFincaVariable.EntityName = "BdgFincaVariable"

            ' Registering both items lets GotoRecord in OnQueryExecuting fill their Data tables.
            Me.AddDataItem(oFincaAnalisis)
            Me.AddDataItem(oFincaVariable)

            'Traemos todos los datos de los analisis
            mAnalisisDt = New Cyrinex.Expertis.Business.Bodega.BdgAnalisis().Filter(Nothing, Nothing, Nothing)

            ' The combo lists every analysis; its Value is the IDAnalisis used by AddBtn, DelBtn
            ' and BuildVariableGrdData.
            Me.AnalisisCmb.DataSource = mAnalisisDt
            Me.AnalisisCmb.DisplayMember = c.DescAnalisis
            Me.AnalisisCmb.ValueMember = c.IDAnalisis

            'Nos traemos el analisis activo y lo seleccionamos por defecto
            Dim oAnalisis As New Cyrinex.Expertis.Business.Bodega.BdgAnalisis
            Dim dAnalisis As DataTable
            Dim Rows() As DataRow
            Dim filtro As Filter
            ' The list is fetched again to check that the default analysis from the general
            ' parameter exists before selecting it.
            dAnalisis = oAnalisis.Filter(Nothing, Nothing, Nothing)

            Dim oParametros As New Cyrinex.Expertis.Business.General.Parametro
            Dim vAnalisisPredeterminado As String = oParametros.AnalisiPredeterminadoFinca

            filtro = New Filter
            ' When the default analysis is missing, only a message is shown and Load continues
            ' with no analysis selected.
            filtro.Add("IdAnalisis", FilterOperator.Equal, vAnalisisPredeterminado)
            Rows = dAnalisis.Select(filtro.Compose(New AdoFilterComposer))
            If Not Rows Is Nothing AndAlso Rows.Length > 0 Then
                Me.AnalisisCmb.Text = vAnalisisPredeterminado
                Me.AnalisisCmb.Value = vAnalisisPredeterminado
            Else
                ExpertisApp.GenerateMessage("El Analisis Predetermindo que esta definido en El Parametro (ANALISIFIN) no esta dado de alta en el Mantenimiento de Analisis")
            End If

            'no cacheamos por si alguien actualiza
            mVariableDt = New Cyrinex.Expertis.Business.Bodega.BdgVariable().Filter(Nothing, Nothing, Nothing)
            ' Variable definitions and their list values are read once here; they back the
            ' editors, the new variable rows and the graph.
            mVariableValorDt = New Cyrinex.Expertis.Business.Bodega.BdgVariableValor().Filter(Nothing, Nothing, Nothing)

            'cargamos los datos del Year
            Dim dt As New DataTable

            ' Year list: the current year first, then the vendimia years in descending order,
            ' skipping the current year so it is not listed twice. With current year Y and
            ' vendimias Y and Y-1, the list is Y, Y-1.
            dt.Columns.Add().DataType = GetType(Integer)
            dt.Rows.Add(New Object() {Date.Today.Year})

            Dim vendimiaT As DataTable = New Cyrinex.Expertis.Business.Bodega.BdgVendimia().Filter("Vendimia", Nothing, Nothing)
            If vendimiaT.Rows.Count > 0 Then
                vendimiaT.DefaultView.Sort = "Vendimia DESC"
                For Each drv As DataRowView In vendimiaT.DefaultView
                    If CType(drv.Item(c.Vendimia), Integer) <> Date.Today.Year Then
                        dt.Rows.Add(New Object() {CType(drv.Item(c.Vendimia), Integer)})
                    End If
                Next
            End If

            Me.Year.DataSource = dt

            ' Row 0 is always the current year, so it is the default.
            Me.Year.Value = dt.Rows(0).Item(0)

            ' Starts in analysis mode and builds the month rows with no finca selected, so the
            ' grid shows empty days until a query runs.
            Me.Variables = False

            ' Construimos los datos iniciales del grid.
            Me.BuildGridData()

            'Si el rango de meses es vario entonces cojo el grid un poco más alto y aumentamos el tamaño de los filtros
            If mMesFinal - mMesInicial > 4 Then
                ' Only for ranges wider than 4 months, the panel height is RowHeight * (mMesFinal
                ' - mMesInicial) + 75; months 3 to 10 give 7 row heights plus 75.
                Me.CIMntoGridPanel.Height = Grid.RootTable.RowHeight * (mMesFinal - mMesInicial) + 75
            End If
        End If

        ' LoadDatos also runs when mError is set; the message and the disabled panel follow it.
        LoadDatos()

        If Len(mError) > 0 Then
            Me.MainPanel.Enabled = False
            ExpertisApp.GenerateMessage(mError, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    ''' <summary>
    ''' Applies an incoming position from Params. It needs all four keys: finca code, year, month
    ''' and day. With them it sets the finca and year, runs the query, selects the matching cell and
    ''' then fills date, analysis number, analysis and CodigoFossUva the same way mGrid_Click does.
    ''' Without them it does nothing.
    ''' </summary>
    Private Sub LoadDatos()

        If Not Params Is Nothing AndAlso TypeOf Params Is Hashtable Then

            ' And evaluates every ContainsKey, so all four keys are needed; a missing key skips
            ' the whole block.
            If Params.ContainsKey("CFinca") And Params.ContainsKey("anyo") And Params.ContainsKey("mes") And Params.ContainsKey("dia") Then

                Finca.Text = CType(Params("CFinca"), String)
                Dim lYear As Integer = CType(Params("anyo"), Integer)
                Dim lMes As Integer = CType(Params("mes"), Integer)
                Dim lDia As Integer = CType(Params("dia"), Integer)

                Me.Year.Value = lYear
                Execute()

                Dim lMeses() As String
                ' Filtramos los meses a mostrar.
                ReDim lMeses(mMesFinal - mMesInicial)
                ' Only the number of entries in lMeses matters below; the loop walks the months
                ' from mMesInicial to mMesFinal.
                Array.Copy(System.Globalization.DateTimeFormatInfo.CurrentInfo.MonthNames, mMesInicial - 1, lMeses, 0, mMesFinal - mMesInicial + 1)

                ' Finds the 1-based position of the requested month; with start 3 and mes 5,
                ' lMesIdx is 3 and the selected row is 2. A month outside the range leaves lMesIdx
                ' at 0.
                Dim i As Integer = mMesInicial
                Dim lMesIdx As Integer
                For Each lMes2 As String In lMeses
                    If i = lMes Then
                        lMesIdx = i - mMesInicial + 1
                    End If
                    i += 1
                Next

                ' The day used for the date is read back from the selected column's key below, not
                ' from lDia itself.
                Me.Grid.Col = lDia
                Me.Grid.Row = lMesIdx - 1

                ' Col > 0 and the prefix test keep the i and mes columns from being parsed as
                ' days.
                If Me.Grid.Col > 0 AndAlso Me.Grid.Columns(Me.Grid.Col).Key.StartsWith(cDayPrfx) Then
                    Dim lDay As Integer = CInt(Me.Grid.Columns(Me.Grid.Col).Key.Substring(1))
                    Dim lRowMonth As Integer = Me.Grid.Row + mMesInicial
                    ' A day past the end of the row's month, such as D31 in a 30-day month, leaves
                    ' the date combo unchanged.
                    If lDay <= System.DateTime.DaysInMonth(CInt(Year.Value), lRowMonth) Then
                        Dim lFecha As New Date(CInt(Year.Value), lRowMonth, lDay)
                        Me.FechaAnalisisCmb.Value = lFecha
                    End If

                    If Length(Me.Grid.Value(Me.Grid.Col)) Then

                        Me.ctbFincaAnalisis.Text = CType(Me.Grid.Value(Me.Grid.Col), String)
                        ' The cell text is looked up as NFincaAnalisis in the retrieved analyses;
                        ' the first match sets the analysis combo and CodigoFossUva.
                        If Me.oFincaAnalisis.Data IsNot Nothing AndAlso Me.oFincaAnalisis.Data.Rows.Count > 0 Then

                            Dim dv As New System.Data.DataView(Me.oFincaAnalisis.Data)
                            Dim fltAnalisis As New Filter

                            fltAnalisis.Add(New StringFilterItem(c.NFincaAnalisis, ctbFincaAnalisis.Text))
                            dv.RowFilter = fltAnalisis.Compose(New AdoFilterComposer)

                            If dv.Count > 0 Then
                                Me.AnalisisCmb.Value = dv(0).Item(c.IDAnalisis)
                                Me.txtCodigoFossUva.Text = dv(0).Item(c.CodigoFossUva) & String.Empty
                            End If
                        End If    'If Me.oFincaAnalisis.Data IsNot Nothing AndAlso Me.oFincaAnalisis.Data.Rows.Count > 0 Then
                    End If    'If Length(Me.Grid.Value(Me.Grid.Col)) Then
                End If    ' If grid.col....
            End If
        End If

    End Sub

    ''' <summary>
    ''' After a save that followed Add or Delete, the query is rerun so the grid shows the stored
    ''' data; the flag is then cleared so ordinary saves do not requery.
    ''' </summary>
    Private Sub BdgAnalisis_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated

        If Me.mRefreshData Then
            Me.OnQueryExecuting(New QueryExecutingEventArgs)
            Me.mRefreshData = False
        End If

    End Sub

    ''' <summary>
    ''' A new finca selection resets the detail fields and empties every day cell, keeping the month
    ''' rows.
    ''' </summary>
    Private Sub Finca_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles Finca.SelectionChanged
        If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
            Me.mFinca = e.Selected.Rows(0)
            ctbFincaAnalisis.Text = String.Empty
            Me.FechaAnalisisCmb.Value = DBNull.Value
            Me.AnalisisCmb.Text = String.Empty
            Me.txtCodigoFossUva.Text = String.Empty
            Me.VariableGrd.DataSource = Nothing
            'Eliminamos los datos del grid
            Dim dt As DataTable = CType(Grid.DataSource, DataTable)
            ' The change handler is detached while clearing, so GrdDataColumnChanged does not turn
            ' each cleared cell into a deletion of variable rows; it is reattached after the loop.
            RemoveHandler dt.ColumnChanged, AddressOf Me.GrdDataColumnChanged
            For Each dr As DataRow In dt.Rows
                ' Indices 2 to 32 are the D1 to D31 columns, since BuildGridData adds i and mes
                ' first.
                For lColIndex As Integer = 2 To 32
                    dr.Item(lColIndex) = DBNull.Value
                Next
            Next
            AddHandler dt.ColumnChanged, AddressOf Me.GrdDataColumnChanged
        End If
    End Sub

    ' Generates a message about the Occurrence.
    Private Sub Finca_NotInList(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NotInListEventArgs) Handles Finca.NotInList
        ' mFinca is cleared before the day cells are emptied, so the still-attached
        ' GrdDataColumnChanged skips these changes through its finca check.
        Me.mFinca = Nothing
        e.Cancel = True
        Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("El código de la finca no existe.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ctbFincaAnalisis.Text = String.Empty
        Me.FechaAnalisisCmb.Value = DBNull.Value
        Me.AnalisisCmb.Text = String.Empty
        Me.txtCodigoFossUva.Text = String.Empty
        Me.VariableGrd.DataSource = Nothing
        'Eliminamos los datos del grid
        Dim dt As DataTable = CType(Grid.DataSource, DataTable)
        For Each dr As DataRow In dt.Rows
            For lColIndex As Integer = 2 To 32
                dr.Item(lColIndex) = Nothing
            Next
        Next

    End Sub

    Private Sub Finca_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Finca.TextChanged
        ' On an emptied finca, BuildGridData first rebuilds a grid without data and then the cells
        ' are cleared; mFinca is already Nothing, so nothing is written back.
        If Len(Me.Finca.Text) = 0 Then
            Me.mFinca = Nothing
            BuildGridData()
            ctbFincaAnalisis.Text = String.Empty
            Me.FechaAnalisisCmb.Value = DBNull.Value
            Me.AnalisisCmb.Text = String.Empty
            Me.txtCodigoFossUva.Text = String.Empty
            Me.VariableGrd.DataSource = Nothing
            'Eliminamos los datos del grid
            Dim dt As DataTable = CType(Grid.DataSource, DataTable)
            For Each dr As DataRow In dt.Rows
                For lColIndex As Integer = 2 To 32
                    dr.Item(lColIndex) = Nothing
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Setting the date from code, as mGrid_Click does, also refreshes the variable grid through
    ''' this handler.
    ''' </summary>
    Private Sub FechaAnalisisCmb_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FechaAnalisisCmb.ValueChanged
        ' Construir los datos del grid.
        Me.BuildVariableGrdData()
    End Sub

    ' Occurs when the value of the MultiColumnCombo selected index changes.
    ' Construimos los datos del grid.
    Private Sub AnalisisCmb_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AnalisisCmb.ValueChanged
        ' Setting the analysis value from code also triggers this rebuild, so a day click may
        ' rebuild VariableGrd twice.
        Me.BuildVariableGrdData()
    End Sub

#Region "  Eventos del Grid  "

    ' Occurs immediately before an editing control becomes visible.
    Private Sub VariableGrd_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles VariableGrd.EditingCell
        ' For the Valor column the editor is chosen per row: a dropdown of the variable's values
        ' from mVariableValorDt when Lista is set and values exist, otherwise a text box. A list
        ' variable without values keeps whatever editor the column had before.
        If e.Column.Key = c.Valor Then
            Dim lIdVariable As String = CType(VariableGrd.Value(c.IDVariable), String)
            Dim lLista As Boolean = CType(VariableGrd.Value(c.Lista), Boolean)
            If lLista Then
                If Not mVariableValorDt Is Nothing AndAlso mVariableValorDt.Rows.Count > 0 Then
                    Dim dv As DataView = New DataView(Me.mVariableValorDt, AdoFilterComposer.ComposeStringFilter(c.IDVariable, FilterOperator.Equal, lIdVariable), Nothing, DataViewRowState.CurrentRows)
                    If dv.Count > 0 Then
                        e.Column.HasValueList = True
                        e.Column.EditType = Janus.Windows.GridEX.EditType.DropDownList
                        e.Column.ValueList.PopulateValueList(dv, c.Valor, c.Valor)
                    End If
                End If
            Else
                e.Column.HasValueList = False
                e.Column.EditType = Janus.Windows.GridEX.EditType.TextBox
            End If
        End If
    End Sub    ' VariableGrd_EditingCell

    ' Occurs before the cell is updated.
    Private Sub VariablesGrd_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles VariableGrd.UpdatingCell
        ' Only numeric variables are checked; a non-numeric value or a value outside
        ' Minimo..Maximo cancels the edit. With Minimo 0 and Maximo 14, entering 15 is cancelled.
        ' An accepted value is copied into ValorNumerico.
        If e.Column.Key = c.Valor AndAlso CType(VariableGrd.Value(c.TipoVariable), Integer) = Cyrinex.Expertis.Business.Bodega.BdgTipoVariable.Numerica Then
            If Not IsNumeric(e.Value) Then
                e.Cancel = True
                ' The variable's quoted abbreviation is passed as an extra argument of the
                ' message.
                Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("La variable | es de tipo numérico.", MessageBoxButtons.OK, MessageBoxIcon.Stop, Quoted(CType(VariableGrd.Value(c.Abreviatura), String)))
                Exit Sub
            ElseIf e.Value < VariableGrd.Value(c.Minimo) OrElse e.Value > VariableGrd.Value(c.Maximo) Then
                e.Cancel = True
                Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("El valor no se encuentra dentro del rango definido para esa variable.", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Sub
            Else
                VariableGrd.Value(c.ValorNumerico) = e.Value
            End If
        End If
    End Sub      ' VariablesGrd_UpdatingCell

#End Region 'Eventos del Grid

#Region "  Eventos de los botones  "

    ''' <summary>
    ''' Adds a new analysis for the selected finca, analysis and date. It takes the next counter
    ''' value as NFincaAnalisis and adds a header row to oFincaAnalisis.Data when none exists. It
    ''' then adds one oFincaVariable row per variable of the analysis, copying the definition from
    ''' mVariableDt and the order from tbBdgAnalisisVariable. The rows stay in memory until the form
    ''' saves them.
    ''' </summary>
    Private Sub AddBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddBtn.Click
        Dim lIDAnalisis As String = String.Empty
        If IsNothing(Me.mFinca) Then
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("La finca es obligatoria.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Else
            ' Appending String.Empty turns a Nothing or DBNull value into a string, so an
            ' unselected analysis fails the length check.
            lIDAnalisis = Me.AnalisisCmb.Value & String.Empty
            If Len(lIDAnalisis) = 0 Then
                Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("El análisis es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If IsNothing(Me.FechaAnalisisCmb.Value) OrElse IsDBNull(Me.FechaAnalisisCmb.Value) Then
                Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("La fecha es obligatoria.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If

        'Buscamos la tabla de condiciones correspondiente
        Dim lCounter As Cyrinex.Expertis.Business.General.Contador.DefaultCounter = ExpertisApp.ExecuteTask(Of String, Cyrinex.Expertis.Business.General.Contador.DefaultCounter)(AddressOf Cyrinex.Expertis.Business.General.Contador.GetDefaultCounterValue, "BdgFincaAnalisis")
        ' If the counter task returns Nothing, both the counter id and NFincaAnalisis stay empty
        ' strings.
        Dim lCounterId As String = String.Empty
        Dim oNFincaAnalisis As String = String.Empty
        If Not lCounter Is Nothing Then
            lCounterId = lCounter.CounterID
            oNFincaAnalisis = lCounter.CounterValue
        End If
        ctbFincaAnalisis.Text = oNFincaAnalisis

        ' DelBtn is disabled only when BuildVariableGrdData found no analysis row and no variable
        ' rows for this date and analysis, so the header row is added only then; the variable rows
        ' are added in either case.
        If Not Me.DelBtn.Enabled Then

            Dim dr As DataRow = Me.oFincaAnalisis.Data.NewRow
            dr.Item(c.NFincaAnalisis) = oNFincaAnalisis
            dr.Item(c.IdContador) = lCounterId
            dr.Item(c.IDFinca) = Me.mFinca.Item(c.IDFinca)
            dr.Item(c.Fecha) = Me.FechaAnalisisCmb.Value
            dr.Item(c.IDAnalisis) = lIDAnalisis
            Me.oFincaAnalisis.Data.Rows.Add(dr)

        End If

        Dim bdrManager As New BE.DataEngine
        Dim dtVariables As DataTable

        dtVariables = bdrManager.RetrieveData("tbBdgAnalisisVariable", Nothing, New StringFilterItem(c.IDAnalisis, FilterOperator.Equal, lIDAnalisis), Nothing, False)

        Dim dvVar As System.Data.DataView = New DataView(Me.mVariableDt)

        ' Sorting by IDVariable is required for Find; variables of the analysis that Find cannot
        ' locate in mVariableDt return -1 and are skipped.
        dvVar.Sort = c.IDVariable
        Dim rowVar As DataRow
        Dim rowFincaVariable As DataRow
        Dim rowAnalisisVariable As DataRow
        Dim rowIdx As Integer
        Dim row As DataRow
        For Each rowAnalisisVariable In dtVariables.Rows
            rowIdx = dvVar.Find(rowAnalisisVariable.Item(c.IDVariable))
            If rowIdx >= 0 Then
                rowVar = dvVar.Item(rowIdx).Row

                rowFincaVariable = Me.oFincaVariable.Data.NewRow()

                rowFincaVariable.Item(c.IDFinca) = Me.mFinca.Item(c.IDFinca)
                rowFincaVariable.Item(c.IDVariable) = rowVar.Item(c.IDVariable)
                rowFincaVariable.Item(c.Fecha) = Me.FechaAnalisisCmb.Value
                rowFincaVariable.Item(c.IDAnalisis) = lIDAnalisis
                rowFincaVariable.Item(c.DescVariable) = rowVar.Item(c.DescVariable)
                rowFincaVariable.Item(c.TipoVariable) = rowVar.Item(c.TipoVariable)
                rowFincaVariable.Item(c.UdMedida) = rowVar.Item(c.UdMedida)
                rowFincaVariable.Item(c.Lista) = rowVar.Item(c.Lista)
                rowFincaVariable.Item(c.Abreviatura) = rowVar.Item(c.Abreviatura)

                rowFincaVariable.Item(c.Maximo) = rowVar.Item(c.Maximo)
                rowFincaVariable.Item(c.Minimo) = rowVar.Item(c.Minimo)

                ' Copies Orden from the analysis-variable row with the same IDVariable; if several
                ' match, the last one wins.
                For Each row In dtVariables.Rows
                    If row.Item(c.IDVariable) = rowVar.Item(c.IDVariable) Then
                        rowFincaVariable.Item("Orden") = row.Item("Orden")
                    End If
                Next

                ' The new row is added only after every field is filled.
                Me.oFincaVariable.Data.Rows.Add(rowFincaVariable)
            End If
        Next

        ' Construir los datos del grid.
        Me.BuildVariableGrdData()

        ' Rebuilding VariableGrd shows the new rows and, since rows now exist, disables AddBtn;
        ' the flag makes the next save trigger a requery.
        Me.mRefreshData = True

    End Sub

    Private Sub AddBtn_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddBtn.EnabledChanged

        ' CodigoFossUva is editable only while AddBtn is enabled, that is while no variable rows
        ' exist for the current date and analysis.
        If Me.AddBtn.Enabled Then
            Me.txtCodigoFossUva.Enabled = True
        Else
            Me.txtCodigoFossUva.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Marks as deleted every analysis row and every variable row for the selected date and, when
    ''' one is chosen, the selected analysis. With no analysis selected, everything on that date is
    ''' deleted. The deletions are stored when the form saves, after which the grid is requeried.
    ''' </summary>
    Private Sub DelBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DelBtn.Click
        Dim flt As New Filter

        flt.Add(New DateFilterItem(c.Fecha, FilterOperator.Equal, CDate(Me.FechaAnalisisCmb.Value)))

        Dim lIDAnalisis As String = String.Empty
        lIDAnalisis = Me.AnalisisCmb.Value & String.Empty
        ' A non-zero length converts to True, so the analysis condition is added only when an
        ' analysis is selected.
        If Len(lIDAnalisis) Then
            flt.Add(New StringFilterItem(c.IDAnalisis, FilterOperator.Equal, lIDAnalisis))
        End If

        Dim drFincaAnalisis As System.Data.DataRow
        ' The same filter text is applied to both tables; Delete only marks rows, and the DataView
        ' in BuildVariableGrdData then hides them.
        For Each drFincaAnalisis In Me.oFincaAnalisis.Data.Select(flt.Compose(New AdoFilterComposer))
            drFincaAnalisis.Delete()
        Next

        Dim drFincaVariable As System.Data.DataRow
        For Each drFincaVariable In Me.oFincaVariable.Data.Select(flt.Compose(New AdoFilterComposer))
            drFincaVariable.Delete()
        Next

        ' Construir los datos del grid.
        Me.BuildVariableGrdData()

        Me.mRefreshData = True

    End Sub

    Private Sub cmdVariables_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVariables.Click
        ' The property setter does the layout switch and the requery.
        Variables = Not mVariables
    End Sub

#Region "AdvSearch"

    Private Sub advVariable_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advVariable.SelectionChanged
        ' Only the first selected row is kept.
        If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
            Me.mVariable = e.Selected.Rows(0)
        End If
    End Sub

    ' Generates a message about the Occurrence.
    Private Sub advVariable_NotInList(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NotInListEventArgs) Handles advVariable.NotInList
        ' Cancelling keeps the unknown code from being accepted; the stored variable is cleared
        ' first.
        Me.mVariable = Nothing
        e.Cancel = True
        Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("La variable no existe.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    Private Sub advVariable_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles advVariable.TextChanged
        ' Emptying the search text drops the selected variable, so variables-mode queries ask for
        ' one again.
        If Len(Me.advVariable.Text) = 0 Then
            Me.mVariable = Nothing
        End If
    End Sub

#End Region 'AdvSearch

#End Region 'Eventos de los botones

#Region "Grid"

    Private Sub mGrid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles mGrid.EditingCell
        ' The day comes from the column key after the prefix, and the month from the row index
        ' plus mMesInicial.
        Dim lColDay As Integer = CInt(CType(Me.Grid.Columns(Me.Grid.Col).Key, String).Substring(1))
        Dim lRowMonth As Integer = Me.Grid.Row + Me.mMesInicial
        ' Editing is cancelled for days the month does not have; in a non-leap year the February
        ' row rejects D29 to D31.
        e.Cancel = lColDay > System.DateTime.DaysInMonth(CInt(Year.Value), lRowMonth)
    End Sub

    Private Sub mGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mGrid.Click
        ' Acts only in analysis mode, with records found and a finca selected; And evaluates all
        ' three conditions.
        If Me.RecordsState = RecordsState.DataFound And Not Variables And Not IsNothing(Me.mFinca) Then
            If Me.Grid.Col > 0 AndAlso Me.Grid.Columns(Me.Grid.Col).Key.StartsWith(cDayPrfx) Then
                Dim lDay As Integer = CInt(Me.Grid.Columns(Me.Grid.Col).Key.Substring(1))
                Dim lRowMonth As Integer = Me.Grid.Row + Me.mMesInicial
                ' Setting the date fires FechaAnalisisCmb_ValueChanged, which rebuilds VariableGrd
                ' for that date.
                If lDay <= System.DateTime.DaysInMonth(CInt(Year.Value), lRowMonth) Then
                    Dim lFecha As New Date(CInt(Year.Value), lRowMonth, lDay)
                    Me.FechaAnalisisCmb.Value = lFecha
                End If

                If Length(Me.Grid.Value(Me.Grid.Col)) Then

                    Me.ctbFincaAnalisis.Text = CType(Me.Grid.Value(Me.Grid.Col), String)
                    If Me.oFincaAnalisis.Data IsNot Nothing AndAlso Me.oFincaAnalisis.Data.Rows.Count > 0 Then

                        Dim dv As New System.Data.DataView(Me.oFincaAnalisis.Data)
                        Dim fltAnalisis As New Filter

                        fltAnalisis.Add(New StringFilterItem(c.NFincaAnalisis, ctbFincaAnalisis.Text))
                        dv.RowFilter = fltAnalisis.Compose(New AdoFilterComposer)

                        If dv.Count > 0 Then
                            ' Setting the analysis also rebuilds VariableGrd, now for the analysis
                            ' found in the clicked cell.
                            Me.AnalisisCmb.Value = dv(0).Item(c.IDAnalisis)
                            Me.txtCodigoFossUva.Text = dv(0).Item(c.CodigoFossUva) & String.Empty
                        End If
                    End If    'If Me.oFincaAnalisis.Data IsNot Nothing AndAlso Me.oFincaAnalisis.Data.Rows.Count > 0 Then
                End If    'If Length(Me.Grid.Value(Me.Grid.Col)) Then
            End If
        End If    'If Me.RecordsState = RecordsState.DataFound And Not Variables And Not IsNothing(Me.mFinca) Then
    End Sub

#End Region

#Region "Métodos privados"

    ''' <summary>
    ''' Replaces the default query: e.Cancel is set first, so every early exit also suppresses it.
    ''' The method builds a filter from finca, date range and, in variables mode, variable,
    ''' retrieves through GotoRecord and rebuilds the grid.
    ''' </summary>
    Protected Overrides Sub OnQueryExecuting(ByVal e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs)

        ' Sale del método si no es necesario ejecutar la acción por defecto.
        e.Cancel = True

        ' The shared filter is emptied first, so conditions from the previous query never carry
        ' over.
        oFltr.Clear()

        If Len(mError) > 0 Then
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage(mError, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If Not Me.CIPrimaryObject Is Nothing Then Me.SetCIPrimaryObject(Nothing, False)
        ' The grid is not requeried by the engine; BuildGridData supplies its data below.
        Me.Grid.RequeryManually = True

        If IsNothing(Me.mFinca) Then
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Seleccione una finca para filtrar los datos.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The finca condition is added first; without a finca the query stops with a message.
        oFltr.Add(New GuidFilterItem(c.IDFinca, FilterOperator.Equal, Me.mFinca.Item(c.IDFinca)))

        ' In variables mode a variable must be both typed and resolved; either missing stops the
        ' query.
        If Me.Variables And (Len(Me.advVariable.Text) = 0 Or IsNothing(Me.mVariable)) Then
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Seleccione una variable para filtrar los datos.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The range covers every configured month of the selected year; for months 3 to 10 it runs
        ' from 1 March to 31 October, both ends included.
        Dim lYear As Integer = CInt(Year.Value)
        Dim lStartDate As New Date(lYear, mMesInicial, 1)
        Dim lEndDate As New Date(lYear, mMesFinal, Date.DaysInMonth(lYear, mMesFinal))
        oFltr.Add(New BetweenFilterItem(c.Fecha, lStartDate, lEndDate, FilterType.Inclusive))
        ' FIN INTERVAL DATE

        If Me.Variables Then
            ' In variables mode analyses are not retrieved and only variable rows of the chosen
            ' variable are requested; oFincaAnalisis keeps its previous filter.
            If Not IsNothing(Me.mVariable) Then
                Me.oFincaVariable.ViewName = "frmBdgFincaVariable"
                Me.oFincaAnalisis.Retrieve = False

                oFltr.Add(New StringFilterItem(c.IDVariable, FilterOperator.Equal, mVariable.Item(c.IDVariable)))
            End If
        Else
            ' In analysis mode both items are retrieved with the same finca and date filter.
            Me.oFincaVariable.ViewName = "frmBdgFincaVariable"
            Me.oFincaAnalisis.Retrieve = True
            Me.oFincaAnalisis.Filter = oFltr
        End If

        ' Asignamos el filtro.
        Me.oFincaVariable.Filter = oFltr

        ' FilterBy makes the engine fill the Data tables of the registered items using their
        ' filters.
        Me.GotoRecord(Cyrinex.Expertis.Engine.DataProviderActions.FilterBy, Nothing, Nothing)

        ' The grid is built from the freshly retrieved Data tables.
        BuildGridData()

    End Sub

    ' Construimos los datos del grid.
    Private Sub BuildGridData()

        ' Members.
        Dim lColEditType As Janus.Windows.GridEX.EditType = Janus.Windows.GridEX.EditType.NoEdit
        ' BuildGridData builds a new table each call: columns i and mes, then D1 to D31 typed
        ' Double for a numeric variable in variables mode and String otherwise. It adds one row
        ' per month in range and copies each retrieved row's value into the cell for its date. It
        ' then sets the day columns' editors, rebinds the grid and, in variables mode with data
        ' found, draws the graph.
        Dim lTextAlignment As Janus.Windows.GridEX.TextAlignment = Janus.Windows.GridEX.TextAlignment.Empty
        Dim lIsList As Boolean = False

        Dim lMeses() As String
        Dim lValueList As Janus.Windows.GridEX.GridEXValueListItemCollection = Nothing
        Dim lColType As Type = GetType(String)
        Dim lColFormat As String = Nothing
        Dim lValueProp As String = String.Empty
        Dim dtGrid As New DataTable

        If Not mFinca Is Nothing Then
            If Me.Variables And Not mVariable Is Nothing Then
                ' The variable's definition row in mVariableDt, not the selected row, decides the
                ' value type, alignment, format and editor.
                Dim drVariable As DataRow = Me.mVariableDt.Select(AdoFilterComposer.ComposeStringFilter(c.IDVariable, FilterOperator.Equal, CType(mVariable.Item(c.IDVariable), String)))(0)
                If drVariable.Item(c.TipoVariable) = Cyrinex.Expertis.Business.Bodega.BdgTipoVariable.Numerica Then
                    lTextAlignment = Janus.Windows.GridEX.TextAlignment.Far
                    lColType = GetType(Double)
                    lColFormat = Cyrinex.Expertis.Engine.UI.Settings.NumericFormat
                Else
                    lColType = GetType(String)
                    lTextAlignment = Janus.Windows.GridEX.TextAlignment.Empty
                    lColFormat = Nothing
                End If

                ' In variables mode cells show Valor; otherwise they show NFincaAnalisis. With no
                ' finca, lValueProp stays empty and no data is copied.
                lValueProp = c.Valor
                ' List variables get a dropdown filled from mVariableValorDt; other variables use
                ' a text box.
                If CType(drVariable.Item(c.Lista), Boolean) Then
                    lIsList = True
                    lColEditType = Janus.Windows.GridEX.EditType.DropDownList
                    Dim dv As New DataView(mVariableValorDt, AdoFilterComposer.ComposeStringFilter(c.IDVariable, FilterOperator.Equal, CType(Me.mVariable.Item(c.IDVariable), String)), Nothing, DataViewRowState.CurrentRows)
                    lValueList = New Janus.Windows.GridEX.GridEXValueListItemCollection
                    lValueList.PopulateValueList(dv, lValueProp, lValueProp)
                Else
                    lColEditType = Janus.Windows.GridEX.EditType.TextBox
                End If

            Else
                lValueProp = c.NFincaAnalisis
            End If
        End If

        RemoveHandler dtGrid.ColumnChanged, AddressOf Me.GrdDataColumnChanged
        Grid.DataSource = Nothing

        dtGrid.Columns.Add("i", GetType(Integer))
        dtGrid.Columns.Add("mes")

        ' D1 to D31 get the type chosen above, so a numeric variable's cells hold Double values.
        For lCol As Integer = 1 To 31
            dtGrid.Columns.Add(cDayPrfx & lCol, lColType)
        Next
        If dtGrid.Rows.Count <> 0 Then dtGrid.Rows.Clear()

        ' Filtramos los meses a mostrar.
        ReDim lMeses(mMesFinal - mMesInicial)
        ' The month names from mMesInicial to mMesFinal, in the current culture, become the row
        ' labels.
        Array.Copy(System.Globalization.DateTimeFormatInfo.CurrentInfo.MonthNames, mMesInicial - 1, lMeses, 0, mMesFinal - mMesInicial + 1)

        Dim i As Integer = mMesInicial
        For Each lMes As String In lMeses
            ' Empty names are skipped, but i is still advanced so column i keeps the real month
            ' number.
            If Len(lMes) > 0 Then
                ' Column i stores the month number that GrdDataColumnChanged reads back to build a
                ' date.
                dtGrid.Rows.Add(New Object() {i, lMes.ToUpper})
            End If
            i += 1
        Next

        If Not mFinca Is Nothing Then
            Dim lData As DataTable = Nothing
            If Me.Variables Then
                lData = Me.oFincaVariable.Data
            Else
                lData = Me.oFincaAnalisis.Data
            End If
            If Not lData Is Nothing Then
                For Each drSrc As DataRow In lData.Rows
                    Dim lDate As Date = CDate(drSrc.Item(c.Fecha))
                    ' The row index is the month minus mMesInicial; a date in month 5 with start 3
                    ' goes to row 2, column D plus its day.
                    Dim dr As DataRow = dtGrid.Rows(lDate.Month - mMesInicial)
                    Dim lDay As Integer = lDate.Day
                    ' When several rows share a date, the one read last fills the cell.
                    dr.Item(cDayPrfx & lDay) = drSrc.Item(lValueProp)
                Next
            End If
            Dim lColIndex As Integer
            Dim lColumn As Janus.Windows.GridEX.GridEXColumn

            ' The editor settings are applied only when a finca is selected; they match the mode
            ' chosen above.
            For lColIndex = 1 To 31

                lColumn = Grid.Columns(cDayPrfx & lColIndex)

                lColumn.EditType = lColEditType
                lColumn.TextAlignment = lTextAlignment
                lColumn.FormatString = lColFormat
                lColumn.EditTarget = Janus.Windows.GridEX.EditTarget.Cell

                lColumn.HasValueList = lIsList
                If lIsList Then
                    lColumn.EditValueList = lValueList
                End If

            Next
        End If

        ' The handler is attached only after the cells are filled, so loading data never writes
        ' back into oFincaVariable.
        Grid.DataSource = dtGrid
        AddHandler dtGrid.ColumnChanged, AddressOf Me.GrdDataColumnChanged

        ' The graph is drawn only in variables mode and only after a query found records.
        If Me.RecordsState = RecordsState.DataFound And Me.Variables Then
            CreateGrafData()
        End If

    End Sub

    ''' <summary>
    ''' Binds VariableGrd to the oFincaVariable rows for the selected date and analysis. AddBtn is
    ''' enabled only when there are none; DelBtn is enabled when matching analysis rows or variable
    ''' rows exist. Without a finca or variable data both buttons are disabled and the grid is
    ''' cleared.
    ''' </summary>
    Private Sub BuildVariableGrdData()
        Dim dtFrom As Date
        If Not Me.mFinca Is Nothing And Not Me.oFincaVariable.Data Is Nothing Then
            Dim crit As New Filter

            ' When no date is set, dtFrom keeps the default Date value and the filter uses it.
            If Not IsDBNull(FechaAnalisisCmb.Value) Then
                dtFrom = CDate(FechaAnalisisCmb.Value)
            End If

            crit.Add(New DateFilterItem(c.Fecha, FilterOperator.Equal, dtFrom))
            crit.Add(New StringFilterItem(c.IDAnalisis, FilterOperator.Equal, AnalisisCmb.Value))

            ' CurrentRows leaves out rows marked deleted, so DelBtn's deletions disappear from the
            ' view at once.
            Me.VariableGrd.DataSource = New DataView(Me.oFincaVariable.Data, crit.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)

            Me.AddBtn.Enabled = Me.VariableGrd.RowCount = 0

            If Me.VariableGrd.RowCount = 0 Then
                Me.ctbFincaAnalisis.Text = String.Empty
            End If

            If Not Me.oFincaAnalisis.Data Is Nothing Then
                ' Or evaluates both sides; either a matching analysis row or a visible variable
                ' row enables deletion.
                Me.DelBtn.Enabled = (Me.oFincaAnalisis.Data.Select(crit.Compose(New AdoFilterComposer)).Length <> 0) Or Me.VariableGrd.RowCount <> 0
            Else
                Me.DelBtn.Enabled = False
            End If

        Else

            Me.VariableGrd.DataSource = Nothing
            Me.AddBtn.Enabled = False
            Me.DelBtn.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Writes an edited day cell back into oFincaVariable.Data. Both a variable and a finca must be
    ''' selected, or the edit stays only in the grid. It finds the row for the cell's date or
    ''' creates one, deletes it when the cell is cleared, and otherwise stores Valor and, for
    ''' numeric variables, ValorNumerico.
    ''' </summary>
    Private Sub GrdDataColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)

        ' Guardamos en oFincaVariable el valor introducito en el Grid.

        If Not IsNothing(mVariable) And Not IsNothing(mFinca) Then

            ' The date comes from the column name, the row's i column and the Year combo; column
            ' D14 on the row with i = 6 gives day 14 of month 6 of the selected year.
            Dim lDay As Integer = CInt(e.Column.ColumnName.Substring(1))

            Dim lMonth As Integer = CInt(e.Row.Item("i"))

            Dim lFecha As New Date(CInt(Year.Value), lMonth, lDay)

            Dim dtVariablesDet As DataTable
            dtVariablesDet = Me.oFincaVariable.Data

            Dim drVariables As DataRow
            ' Rows are matched by date only; the first match is updated.
            Dim rows As DataRow() = dtVariablesDet.Select(AdoFilterComposer.ComposeDateFilter(c.Fecha, FilterOperator.Equal, lFecha))

            If rows.Length <> 0 Then
                drVariables = rows(0)
            Else
                ' A new row is added to the table before its fields are set, and gets finca,
                ' variable and date from the current selections.
                drVariables = dtVariablesDet.NewRow
                dtVariablesDet.Rows.Add(drVariables)
                drVariables.Item(c.IDFinca) = mFinca.Item(c.IDFinca)
                drVariables.Item(c.IDVariable) = mVariable.Item(c.IDVariable)
                drVariables.Item(c.Fecha) = lFecha
            End If

            ' Clearing a cell deletes the matching row; a row created just above for that cell is
            ' removed again.
            If TypeOf e.ProposedValue Is DBNull Then
                drVariables.Delete()
            Else
                drVariables.Item(c.Valor) = e.ProposedValue

                If CType(mVariable.Item(c.TipoVariable), Integer) = Cyrinex.Expertis.Business.Bodega.BdgTipoVariable.Numerica Then
                    ' For non-numeric input on a numeric variable, Valor has already been written,
                    ' a message is shown and ValorNumerico is left unchanged.
                    If Not IsNumeric(e.ProposedValue) Then
                        Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("La variable | es de tipo numérico.", MessageBoxButtons.OK, MessageBoxIcon.Stop, Quoted(CType(mVariable.Item(c.Abreviatura), String)))
                        Exit Sub
                    Else
                        drVariables.Item(c.ValorNumerico) = CDbl(e.ProposedValue)
                    End If
                End If

            End If

        End If

    End Sub

    Private Sub CreateGrafData()
        ' Mostrar grafico.
        If Not mVariable Is Nothing Then
            ' Builds the points for BdgGraf1 over the full date range of the query. Only numeric
            ' variables with data are plotted; otherwise a message is shown.
            Dim lYear As Integer = CInt(Year.Value)
            Dim lStartDate As New Date(lYear, mMesInicial, 1)
            Dim lEndDate As New Date(lYear, mMesFinal, Date.DaysInMonth(lYear, mMesFinal))
            ' Days is the difference from the first to the last day. The array declared with that
            ' bound has one more slot, so it covers both ends: 1 March to 31 March gives 30 and 31
            ' slots.
            Dim lNumDays As Integer = lEndDate.Subtract(lStartDate).Days

            ' The graph is cleared first, so a run that plots nothing leaves it empty rather than
            ' showing the previous variable.
            Me.BdgGraf1.Variable = Nothing
            Me.BdgGraf1.Image = Nothing
            Me.BdgGraf1.Text = Nothing
            Me.BdgGraf1.RangoMax = 0
            Me.BdgGraf1.RangoMin = 0
            Me.BdgGraf1.Data = Nothing

            Dim lEnabled As Boolean = True
            If lNumDays > 0 Then

                Dim oGraphicPoints(lNumDays) As Cyrinex.Expertis.Application.ERP.Bodega.GraphicPoint
                Dim drvTpVariable() As DataRow
                drvTpVariable = Me.mVariableDt.Select(AdoFilterComposer.ComposeStringFilter(c.IDVariable, FilterOperator.Equal, CType(mVariable.Item(c.IDVariable), String)))

                ' The variable's type is taken from mVariableDt; a non-numeric variable or an
                ' empty table leaves lEnabled True.
                If drvTpVariable.Length > 0 AndAlso drvTpVariable(0).Item(c.TipoVariable) = Cyrinex.Expertis.Business.Bodega.BdgTipoVariable.Numerica AndAlso Not Me.oFincaVariable.Data Is Nothing AndAlso Me.oFincaVariable.Data.Rows.Count > 0 Then
                    For Each dr As DataRow In Me.oFincaVariable.Data.Rows
                        Dim lFechaActual As Date = CDate(dr.Item(c.Fecha))
                        ' Each row goes to the slot for its offset from the start date; 3 March
                        ' with a 1 March start lands in slot 2.
                        Dim lIndex As Integer = lFechaActual.Subtract(lStartDate).Days
                        oGraphicPoints(lIndex) = New Cyrinex.Expertis.Application.ERP.Bodega.GraphicPoint(CType(dr.Item(c.ValorNumerico), Double), CDate(dr.Item(c.Fecha)))
                    Next

                    Dim a As Integer
                    ' Days without data get a default point, so every slot of the array holds an
                    ' object.
                    For a = 0 To oGraphicPoints.Length - 1
                        If oGraphicPoints(a) Is Nothing Then _
                            oGraphicPoints(a) = New Cyrinex.Expertis.Application.ERP.Bodega.GraphicPoint
                    Next

                    Me.BdgGraf1.Variable = CType(mVariable.Item(c.Abreviatura), String)

                    Dim lMesInicial As String = System.Globalization.DateTimeFormatInfo.CurrentInfo.MonthNames(mMesInicial - 1)
                    Dim lMesFinal As String = System.Globalization.DateTimeFormatInfo.CurrentInfo.MonthNames(mMesFinal - 1)

                    Me.BdgGraf1.Text = ExpertisApp.Traslate("Período") & " : " & lMesInicial & " - " & lMesFinal
                    ' The range limits are taken from the first data row.
                    Me.BdgGraf1.RangoMax = CDbl(Me.oFincaVariable.Data.Rows(0)(c.Maximo))
                    Me.BdgGraf1.RangoMin = CDbl(Me.oFincaVariable.Data.Rows(0)(c.Minimo))

                    Me.BdgGraf1.Data = oGraphicPoints

                    ' Marks that data was plotted, which suppresses the no-data message.
                    lEnabled = False
                End If
            End If
            If lEnabled Then
                Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("No hay datos para mostrar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs for the Cancel command registered in the constructor; it only clears the refresh flag.
    ''' </summary>
    Private Sub CancelHandler(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        ' Si cancelamos el Grid, no queremos que recargue.
        Me.mRefreshData = False
    End Sub

#End Region 'Métodos privados

#End Region 'Eventos

End Class
