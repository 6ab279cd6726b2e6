' Lets a user record and browse dated analyses and variable readings for one finca, laid out as a
' grid with one row per month (between two Bodega parameters) and one column per day. Load checks
' those months, registers two NeededData items (analysis headers and variable values), fills the
' combos and year list, and builds the empty month rows. OnQueryExecuting replaces the engine's
' own retrieval with a filter on finca, year range and optionally variable, loads both items
' through GotoRecord, and BuildGridData then copies the loaded rows into day cells. The Variables
' property switches between showing analysis names per day and showing one variable's values,
' which are written back by GrdDataColumnChanged and plotted by CreateGrafData. Clicking a day
' picks the date that BuildVariableGrdData uses to list, add or delete that day's rows in the side
' grid, and mRefreshData makes the next RecordUpdated requery.
Option Compare Text
Option Explicit On 

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.General.Contador
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Janus.Windows.GridEX

Partial Public Class BdgFincaAnalisis

    ''' <summary>
    ''' Shared query filter: OnQueryExecuting clears and refills it on every query and passes it to
    ''' the Filter property of the NeededData items.
    ''' </summary>
    Dim oFltr As New Filter

    ''' <summary>
    ''' Grid starts unbound, so nothing shows until Load builds the month rows; the Cancel toolbar
    ''' command is hooked here so cancelling drops a pending refresh.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Splitter
        Splitter1.BackColor = Settings.FlatBorderColor

        'Iniciar con el grid vacio.
        Grid.DataSource = Nothing

        'Inicializar los botones de Add/Delete
        AddBtn.Icon = Resources.AddIcon
        DelBtn.Icon = Resources.DeleteIcon

        'Establecer el grid que controla este mantenimiento
        Me.mGrid = Me.Grid

        'Enganchar el manejador del botón Cancel del toolbar
        AddHandler Me.UiCommandManager1.Commands("Cancel").Click, AddressOf CancelHandler
    End Sub

#Region "Constantes"

    ''' <summary>
    ''' Column names used by the grid table, by the oFincaAnalisis and oFincaVariable data, and by
    ''' the analysis and variable lookup tables.
    ''' </summary>
    Private Class c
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

    ''' <summary>
    ''' Prefix of the 31 day columns D1 to D31; the number after it is read back with Substring(1)
    ''' as the day of the month.
    ''' </summary>
    Private Const cDayPrfx As String = "D"

#End Region

#Region "Variables miembro"

    'Objetos de datos para recuperar los datos de los grid
    Private oFincaAnalisis As NeededData
    ''' <summary>
    ''' Both items get their Data filled by GotoRecord in OnQueryExecuting; Add and Delete change
    ''' only these in-memory tables.
    ''' </summary>
    Private oFincaVariable As NeededData

    'Registros actuales de finca y variable
    Private mVariable As DataRow
    ''' <summary>
    ''' Selected finca row; Nothing means no finca is chosen, and most actions then stop with a
    ''' message or do nothing.
    ''' </summary>
    Private mFinca As DataRow

    'Mes inicial y final para el análisis
    Private mMesInicial As Integer
    ''' <summary>
    ''' Load accepts them only within 1 to 12 with the start not after the end; grid row r is month
    ''' mMesInicial + r, so 3 and 10 give eight rows, March to October.
    ''' </summary>
    Private mMesFinal As Integer

    ''' <summary>
    ''' Image indexes for cmdVariables: in variable mode the button shows the analysis icon, in
    ''' analysis mode the variables icon.
    ''' </summary>
    Private Const cVariablesIconIndex As Integer = 0
    Private Const cAnalisisIconIndex As Integer = 1
    ''' <summary>
    ''' True in variable mode (one variable's values per day), False in analysis mode (analysis
    ''' names per day); set through the Variables property so the layout follows.
    ''' </summary>
    Private mVariables As Boolean

    'Datatables tipo para los combos de análisis y variable
    Private mAnalisisDt As DataTable
    ''' <summary>
    ''' Full variable table, looked up by IDVariable for type, list flag, limits and descriptions
    ''' when building grids, new rows and the graph.
    ''' </summary>
    Private mVariableDt As DataTable
    ''' <summary>
    ''' Allowed values per variable, used to fill the dropdowns of list-type variables in both
    ''' grids.
    ''' </summary>
    Private mVariableValorDt As DataTable

    'Flag para refrescar el grid al recibir el RecordUpdated del mto principal
    Private mRefreshData As Boolean

    'Mensaje para mostrar cuando determinados datos no tienen los valores esperados
    'y no es posible continuar.
    Private mError As String

#End Region

#Region "Propiedades"

    ''' <summary>
    ''' Changing the mode rearranges the panels and, when rows are already shown, reruns the query
    ''' so the loaded data and the grid match the new mode.
    ''' </summary>
    Private Property Variables() As Boolean
        Get
            Return mVariables
        End Get
        Set(ByVal Value As Boolean)
            mVariables = Value
            Me.advVariable.Enabled = mVariables

            ' Variable mode hides the analysis frame and its splitter and lets the filter panel
            ' fill the space.
            If mVariables Then
                cmdVariables.ImageIndex = cAnalisisIconIndex
                Me.AnalisisFrame.Visible = False
                Me.Splitter2.Visible = False
                Me.pnlLeftFC.Dock = DockStyle.Fill

            Else
                cmdVariables.ImageIndex = cVariablesIconIndex
                ' Analysis mode shrinks the filter panel to the splitter's minimum width before
                ' docking it left, leaving room for AnalisisFrame.
                Me.pnlLeftFC.Size = New Size(Me.Splitter2.MinSize, Me.FilterPanel.Height)
                Me.AnalisisFrame.Visible = True
                Me.Splitter2.Visible = True
                Me.pnlLeftFC.Dock = DockStyle.Left
            End If

            If Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.ShowingRows Then
                'Actualizar el grid
                Me.OnQueryExecuting(New Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs())
            End If
        End Set
    End Property

#End Region

#Region " Variables privadas "

    ''' <summary>
    ''' Handlers declared on mGrid fire for Grid because the constructor assigns Grid to this field.
    ''' </summary>
    Private WithEvents mGrid As Cyrinex.Expertis.Engine.UI.Grid

#End Region

#Region "Metodos generados por VS"
    ''' <summary>
    ''' LoadDatos runs on each activation, so a form opened with Params goes to the requested day
    ''' again whenever it is activated.
    ''' </summary>
    Private Sub BdgFincaAnalisis_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.LoadDatos()
    End Sub

    ''' <summary>
    ''' Order matters: the months are read and checked first, and everything else in this branch
    ''' runs only when they are valid; otherwise mError is set, the data items and combos stay
    ''' unset, and the main panel is disabled at the end.
    ''' </summary>
    Private Sub BdgFincaAnalisis_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Recuperar el mes inicial y final del análisis
        Dim oBdgParametro As New Cyrinex.Expertis.Business.Bodega.BdgParametro
        mMesInicial = oBdgParametro.MesInicialAnalisisFinca
        mMesFinal = oBdgParametro.MesFinalAnalisisFinca

        'Validar el mes inicial y final del análisis
        If mMesInicial < 1 Or mMesInicial > 12 Then
            mError = "El parámetro 'Mes Inicial' para el análisis de fincas no tiene un valor válido " & _
                "y no es posible representar los datos correctamente."
        ElseIf mMesFinal < 1 Or mMesFinal > 12 Then
            mError = "El parámetro 'Mes Final' para el análisis de fincas no tiene un valor válido " & _
                "y no es posible representar los datos correctamente."
        ElseIf mMesFinal < mMesInicial Then
            mError = "El parámetro 'Mes Inicial' para el análisis de fincas es mayor que el parámetro " & _
                "'Mes Final'. No es posible representar los datos correctamente."
        Else
            ' An empty mError is what lets OnQueryExecuting run queries later.
            mError = Nothing

            'Selected fields de las búsquedas
            Me.Finca.ASSelectedFields.Add(New Cyrinex.Expertis.Engine.UI.ASSelectedField(c.DescFinca, Me.DescFinca))
            Me.advVariable.ASSelectedFields.Add(New Cyrinex.Expertis.Engine.UI.ASSelectedField(c.DescVariable, Me.DescVariable))

            'Inicializar los objetos neededData que almacenan los valores de finca y variable
            oFincaAnalisis = New NeededData
            oFincaAnalisis.Name = "FincaAnalisis"
            oFincaAnalisis.ViewName = "tbBdgFincaAnalisis"
            oFincaAnalisis.EntityName = "BdgFincaAnalisis"

            oFincaVariable = New NeededData
            oFincaVariable.Name = "FincaVariable"
            oFincaVariable.ViewName = "frmBdgFincaVariable"
            oFincaVariable.EntityName = "BdgFincaVariable"

            ' Registering both items lets GotoRecord in OnQueryExecuting load them with the
            ' filters set there.
            Me.AddDataItem(oFincaAnalisis)
            Me.AddDataItem(oFincaVariable)

            'Inicializar el combo de análisis
            mAnalisisDt = New Cyrinex.Expertis.Business.Bodega.BdgAnalisis().Filter()
            Me.AnalisisCmb.DataSource = mAnalisisDt
            Me.AnalisisCmb.DisplayMember = c.DescAnalisis
            Me.AnalisisCmb.ValueMember = c.IDAnalisis

            'Recuperar el análisis por defecto
            Dim oBdgAnalisis As New Cyrinex.Expertis.Business.Bodega.BdgAnalisis
            Dim dt As DataTable
            Dim drs() As DataRow

            dt = oBdgAnalisis.Filter

            Dim prmFincAnalSP As String
            Dim oParam As New Cyrinex.Expertis.Business.General.Parametro
            prmFincAnalSP = oParam.AnalisiPredeterminadoFinca

            Dim flt As New Cyrinex.Expertis.Engine.Filter

            'Establecer el valor por defecto en el combobox de análisis
            flt.Add("IdAnalisis", FilterOperator.Equal, prmFincAnalSP)
            ' The default analysis from the general parameters is checked against the analysis
            ' list before it goes into the combo, so an unknown code only produces a message.
            drs = dt.Select(flt.Compose(New Cyrinex.Expertis.Engine.AdoFilterComposer))

            If Not drs Is Nothing AndAlso drs.Length > 0 Then
                Me.AnalisisCmb.Text = prmFincAnalSP
                Me.AnalisisCmb.Value = prmFincAnalSP
            Else
                ExpertisApp.GenerateMessage("El Analisis Predetermindo que esta definido en El Parametro (ANALISIFIN) no esta dado de alta en el Mantenimiento de Analisis")
            End If

            'Inicializar los combos de selección de input
            mVariableDt = New Cyrinex.Expertis.Business.Bodega.BdgVariable().Filter()
            mVariableValorDt = New BdgVariableValor().Filter()

            ' Year choices: the current year comes first, then each vintage from BdgVendimia in
            ' descending order, skipping the current year so it is not listed twice.
            Dim vendimias As DataTable = New DataTable()
            vendimias.Columns.Add().DataType = GetType(Integer)
            vendimias.Rows.Add(New Object() {Date.Today.Year})

            Dim oVendimia As New Cyrinex.Expertis.Business.Bodega.BdgVendimia()
            Dim dtVendimias As DataTable = oVendimia.Filter(c.Vendimia)

            If dtVendimias.Rows.Count > 0 Then
                dtVendimias.DefaultView.Sort = "Vendimia DESC"
                Dim drvVendimia As DataRowView
                For Each drvVendimia In dtVendimias.DefaultView
                    If CType(drvVendimia(c.Vendimia), Integer) <> Date.Today.Year Then
                        vendimias.Rows.Add(New Object() {CType(drvVendimia(c.Vendimia), Integer)})
                    End If
                Next
            End If
            Me.Year.DataSource = vendimias
            ' The first row is the current year, so the form opens on it.
            Me.Year.Value = vendimias.Rows(0).Item(0)

            'Actualizar el grid automáticamente
            Me.Variables = False

            'Inicializar el grid
            Me.BuildGridData()

            'Ajustar el grid a los meses que tiene que mostrar
            If CInt(mMesFinal - mMesInicial) > 4 Then
                ' Grows the grid panel when more than four months follow the first: with months 3
                ' to 10 the difference is 7, giving seven row heights plus 75.
                Me.CIMntoGridPanel.Height = (Me.Grid.RootTable.RowHeight * CInt(mMesFinal - mMesInicial)) + 75
            End If
        End If
        'Carga los parametros si los hubiera
        LoadDatos()

        'Si ha ocurrido un error, avisar al usuario. 
        If Len(mError) > 0 Then
            ' Any month-parameter error disables the whole main panel, so the form only shows the
            ' message.
            Me.MainPanel.Enabled = False
            ExpertisApp.GenerateMessage(mError, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Opens the form at a given day when Params is a Hashtable holding CFinca, anyo, mes and dia:
    ''' it sets the finca and year, runs the query, moves the grid to the month row and day column,
    ''' and then selects the date and analysis just as a click on the grid does. Nothing happens
    ''' unless all four keys are present.
    ''' </summary>
    Private Sub LoadDatos()
        If Not Me.Params Is Nothing Then
            If TypeOf (Me.Params) Is Hashtable Then
                If Me.Params.ContainsKey("CFinca") _
                And Me.Params.ContainsKey("anyo") _
                And Me.Params.ContainsKey("mes") _
               And Me.Params.ContainsKey("dia") Then
                    Me.Finca.Text = Me.Params("CFinca")
                    Dim anyo As Integer = Me.Params("anyo")
                    Dim mes As Integer = Me.Params("mes")
                    Dim dia As Integer = Me.Params("dia")
                    Me.Year.Value = anyo
                    ' The grid is positioned only after Execute, so the cell value read below
                    ' comes from the grid as it stands after that call.
                    Me.Execute()
                    Dim meses() As String
                    ReDim meses(mMesFinal - mMesInicial)
                    Array.Copy(System.Globalization.DateTimeFormatInfo.CurrentInfo.MonthNames, _
                       mMesInicial - 1, meses, 0, mMesFinal - mMesInicial + 1)
                    Dim indice As Integer
                    Dim Column As Integer

                    ' The loop finds mes among the shown months, giving indice = mes - mMesInicial
                    ' + 1; with mMesInicial 3 and mes 5, indice is 3 and the grid row is 2. A mes
                    ' outside the range leaves indice at 0.
                    Dim cnt As Integer = mMesInicial
                    Dim m As String

                    For Each m In meses
                        If cnt = mes Then
                            indice = cnt - mMesInicial + 1
                        End If
                        cnt += 1
                    Next

                    Me.Grid.Col = dia
                    Me.Grid.Row = indice - 1

                    If Me.Grid.Col > 0 Then
                        ' The day is taken from the column key, not from dia: key D15 gives day
                        ' 15, and the month is the row index plus mMesInicial.
                        If Me.Grid.Columns(Me.Grid.Col).Key.StartsWith(cDayPrfx) Then
                            Column = CInt(Me.Grid.Columns(Me.Grid.Col).Key.Substring(1))
                            Dim grdMonth As Integer = Me.Grid.Row + mMesInicial
                            ' A day past the month's length, such as D31 in a 30-day month, leaves
                            ' the analysis date as it was.
                            If Column <= DateTime.DaysInMonth(Me.Year.Value, grdMonth) Then
                                Dim FechaDate As New Date(Me.Year.Value, grdMonth, Column)
                                Me.FechaAnalisisCmb.Value = FechaDate
                            End If
                            ' A non-empty cell holds an analysis name; it is matched against
                            ' NFincaAnalisis to restore that analysis and its CodigoFossUva code.
                            If Not Cyrinex.Expertis.Engine.Global.Length(Me.Grid.Value(Me.Grid.Col)) = 0 Then
                                Me.ctbFincaAnalisis.Text = Me.Grid.Value(Me.Grid.Col)

                                If Not Me.oFincaAnalisis.Data Is Nothing AndAlso Me.oFincaAnalisis.Data.Rows.Count > 0 Then

                                    Dim dv As DataView = New DataView(Me.oFincaAnalisis.Data)
                                    Dim flt As New Filter
                                    flt.Add(New StringFilterItem(c.NFincaAnalisis, ctbFincaAnalisis.Text))
                                    dv.RowFilter = flt.Compose(New AdoFilterComposer)
                                    If dv.Count > 0 Then
                                        Me.AnalisisCmb.Value = dv(0)(c.IDAnalisis)
                                        Me.txtCodigoFossUva.Text = dv(0)("CodigoFossUva") & String.Empty
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requeries once after a record update, only when an add or delete set mRefreshData; clearing
    ''' the flag keeps later updates from requerying.
    ''' </summary>
    Private Sub BdgFincaAnalisis_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated
        If Me.mRefreshData Then
            'Actualizar el grid
            Me.OnQueryExecuting(New Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs())
            Me.mRefreshData = False
        End If
    End Sub

    ''' <summary>
    ''' A new finca invalidates the current selection, so the date, analysis and side grid are
    ''' cleared and every day cell is emptied while the month rows stay.
    ''' </summary>
    Private Sub Finca_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles Finca.SelectionChanged
        If Not e.Selected Is Nothing AndAlso _
            e.Selected.Rows.Count > 0 Then

            Me.mFinca = e.Selected.Rows(0)
            Me.ctbFincaAnalisis.Text = String.Empty
            'Resetear la fecha de análisis y variable
            Me.FechaAnalisisCmb.Value = DBNull.Value
            Me.AnalisisCmb.Text = String.Empty
            Me.txtCodigoFossUva.Text = String.Empty

            'Resetear el grid de variables
            Me.VariableGrd.DataSource = Nothing
            'Resetear el grid
            Dim dt As DataTable = CType(Me.Grid.DataSource, DataTable)

            'Detener el evento para optimizar el borrado
            RemoveHandler dt.ColumnChanged, AddressOf Me.GrdDataColumnChanged

            ' Indexes 2 to 32 are D1 to D31; columns 0 and 1 hold the month number and name. With
            ' the handler detached, these clears do not reach GrdDataColumnChanged, which would
            ' otherwise delete the matching oFincaVariable rows.
            Dim dr As DataRow
            For Each dr In dt.Rows
                For i As Integer = 2 To 32
                    dr(i) = DBNull.Value
                Next
            Next

            'Enganchar de nuevo el evento
            AddHandler dt.ColumnChanged, AddressOf Me.GrdDataColumnChanged

        End If
    End Sub

    ''' <summary>
    ''' Rejects an unknown finca code: mFinca is cleared, the search keeps the text from being
    ''' accepted, and the selection and day cells are cleared as when a finca is selected.
    ''' </summary>
    Private Sub Finca_NotInList(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NotInListEventArgs) Handles Finca.NotInList
        Me.mFinca = Nothing
        e.Cancel = True
        ExpertisApp.GenerateMessage("El código de la finca no existe.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Me.ctbFincaAnalisis.Text = String.Empty
        'Resetear la fecha de análisis y variable
        Me.FechaAnalisisCmb.Value = DBNull.Value
        Me.AnalisisCmb.Text = String.Empty
        Me.txtCodigoFossUva.Text = String.Empty

        'Resetear el grid de variables
        Me.VariableGrd.DataSource = Nothing

        'Resetear el grid
        Dim dt As DataTable = CType(Me.Grid.DataSource, DataTable)

        ' The handler stays attached here, but GrdDataColumnChanged returns at once for each
        ' cleared cell because mFinca is already Nothing.
        Dim dr As DataRow
        For Each dr In dt.Rows
            For i As Integer = 2 To 32
                dr(i) = DBNull.Value
            Next
        Next
    End Sub

    ''' <summary>
    ''' Clearing the text rebuilds the grid with mFinca Nothing, giving empty month rows; the loop
    ''' below then clears that new table, where GrdDataColumnChanged does nothing because mFinca is
    ''' Nothing.
    ''' </summary>
    Private Sub Finca_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Finca.TextChanged
        'Si el usuario borra el contenido del advSearch, resetear la selección de finca y el grid
        If Len(Me.Finca.Text) = 0 Then
            mFinca = Nothing

            Me.BuildGridData()
            Me.ctbFincaAnalisis.Text = String.Empty
            'Resetear la fecha de análisis y variable
            Me.FechaAnalisisCmb.Value = DBNull.Value
            Me.AnalisisCmb.Text = String.Empty
            Me.txtCodigoFossUva.Text = String.Empty
            'Resetear el grid de variables
            Me.VariableGrd.DataSource = Nothing

            'Resetear el grid
            Dim dt As DataTable = CType(Me.Grid.DataSource, DataTable)
            Dim dr As DataRow
            For Each dr In dt.Rows
                For i As Integer = 2 To 32
                    dr(i) = DBNull.Value
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Both the date and the analysis choose what the side grid lists, so a change to either
    ''' refilters it and resets the Add and Delete buttons.
    ''' </summary>
    Private Sub FechaAnalisisCmb_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FechaAnalisisCmb.ValueChanged
        Me.BuildVariableGrdData()
    End Sub

    Private Sub AnalisisCmb_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AnalisisCmb.ValueChanged
        Me.BuildVariableGrdData()
    End Sub

    ''' <summary>
    ''' Per-row editor for the Valor column: list-type variables get a dropdown of their allowed
    ''' values from mVariableValorDt, others a plain text box. The column is reconfigured each time
    ''' a cell starts editing, so each row gets the editor of its own variable.
    ''' </summary>
    Private Sub VariableGrd_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles VariableGrd.EditingCell

        If e.Column.Key = c.Valor Then
            Dim idVariable As String = Me.VariableGrd.Value(c.IDVariable)
            Dim lista As Boolean = Me.VariableGrd.Value(c.Lista)

            If lista Then
                If Not Me.mVariableValorDt Is Nothing AndAlso Me.mVariableValorDt.Rows.Count > 0 Then
                    Dim drv As DataView = New DataView(Me.mVariableValorDt, AdoFilterComposer.ComposeStringFilter(c.IDVariable, FilterOperator.Equal, idVariable), Nothing, DataViewRowState.CurrentRows)
                    If drv.Count > 0 Then
                        e.Column.HasValueList = True
                        e.Column.EditType = Janus.Windows.GridEX.EditType.DropDownList
                        e.Column.ValueList.PopulateValueList(drv, c.Valor, c.Valor)
                    End If
                End If
            Else
                e.Column.HasValueList = False
                e.Column.EditType = Janus.Windows.GridEX.EditType.TextBox
            End If
        End If
    End Sub

    ''' <summary>
    ''' For numeric variables a non-empty value must be numeric and lie between the row's Minimo and
    ''' Maximo, otherwise the edit is cancelled with a message; an accepted value is also copied
    ''' into ValorNumerico. Empty values and non-numeric variables pass unchecked.
    ''' </summary>
    Private Sub VariablesGrd_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles VariableGrd.UpdatingCell
        If e.Column.Key = c.Valor Then
            If CInt(Me.VariableGrd.Value(c.TipoVariable)) = Cyrinex.Expertis.Business.Bodega.BdgTipoVariable.Numero Then
                If Cyrinex.Expertis.Engine.Global.Length(e.Value) <> 0 Then
                    If Not IsNumeric(e.Value) Then
                        e.Cancel = True
                        Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage( _
                            "La variable | es de tipo numérico.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, _
                            Cyrinex.Expertis.Engine.Global.Quoted(CStr(Me.VariableGrd.Value(c.Abreviatura))))
                    ElseIf e.Value < Me.VariableGrd.Value(c.Minimo) _
                        OrElse e.Value > Me.VariableGrd.Value(c.Maximo) Then
                        e.Cancel = True
                        Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage( _
                            "El valor no se encuentra dentro del rango definido para esa variable.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                    Else
                        Me.VariableGrd.Value(c.ValorNumerico) = e.Value
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Creates a new analysis for the chosen finca, analysis and date: a header row in
    ''' oFincaAnalisis named by the BdgFincaAnalisis counter, plus one oFincaVariable row for each
    ''' variable that tbBdgAnalisisVariable lists for that analysis.
    ''' </summary>
    Private Sub AddBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddBtn.Click
        If IsNothing(mFinca) Then
            Engine.UI.ExpertisApp.GenerateMessage("La finca es obligatoria.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            'Añadir un nuevo elemento al analisis de finca
            Dim idAnalisis As String = String.Empty
            ' Appending String.Empty turns a Nothing value into text so Len can test it.
            idAnalisis = AnalisisCmb.Value & String.Empty
            If Len(idAnalisis) = 0 Then
                Engine.UI.ExpertisApp.GenerateMessage("El análisis es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf Me.FechaAnalisisCmb.Value Is Nothing OrElse IsDBNull(Me.FechaAnalisisCmb.Value) Then
                Engine.UI.ExpertisApp.GenerateMessage("La fecha es obligatoria.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                'Obtener un nuevo nombre de análisis utilizando el contador
                Dim cntr As DefaultCounter = ExpertisApp.ExecuteTask(Of String, DefaultCounter) _
                    (AddressOf Contador.GetDefaultCounterValue, "BdgFincaAnalisis")

                Dim nContador As String = String.Empty
                Dim nNombreAnalisis As String = String.Empty

                ' With no counter returned, the analysis name and counter ID stay empty.
                If Not cntr Is Nothing Then
                    nContador = cntr.CounterID
                    nNombreAnalisis = cntr.CounterValue
                End If

                Me.ctbFincaAnalisis.Text = nNombreAnalisis

                ' A header row is added only while DelBtn is disabled, that is while
                ' BuildVariableGrdData found no header or variable row for this date and analysis.
                If Not Me.DelBtn.Enabled Then
                    Dim dr As DataRow = Me.oFincaAnalisis.Data.NewRow
                    dr(c.NFincaAnalisis) = nNombreAnalisis
                    dr(c.IdContador) = nContador
                    dr(c.IDFinca) = Me.mFinca(c.IDFinca)
                    dr(c.Fecha) = Me.FechaAnalisisCmb.Value
                    dr(c.IDAnalisis) = idAnalisis

                    Me.oFincaAnalisis.Data.Rows.Add(dr)
                End If

                'Crear la variable asociada a ese análisis de finca
                Dim oBh As New DataEngine
                Dim dtAnalisisVariable As DataTable
                Dim Rowindex As Integer
                ' The variable list comes from the analysis definition in the database; each ID is
                ' resolved in mVariableDt sorted by IDVariable, and an ID not found there is
                ' skipped.
                dtAnalisisVariable = oBh.RetrieveData("tbBdgAnalisisVariable", _
                    , New StringFilterItem("IDAnalisis", FilterOperator.Equal, idAnalisis), , False)
                Dim dvVariable As New DataView(Me.mVariableDt)
                dvVariable.Sort = c.IDVariable

                Dim dr_aux, dr_aux2, dr_aux3 As DataRow

                For Each dr_aux In dtAnalisisVariable.Rows
                    'Obtener el nombre de la variable
                    Rowindex = dvVariable.Find(dr_aux(c.IDVariable))
                    If Rowindex >= 0 Then
                        dr_aux2 = dvVariable(Rowindex).Row

                        'Crear el nuevo elemento dentro de los valores de finca
                        dr_aux3 = Me.oFincaVariable.Data.NewRow

                        dr_aux3(c.IDFinca) = Me.mFinca(c.IDFinca)
                        dr_aux3(c.IDVariable) = dr_aux2(c.IDVariable)
                        dr_aux3(c.Fecha) = Me.FechaAnalisisCmb.Value
                        dr_aux3(c.IDAnalisis) = idAnalisis
                        dr_aux3(c.DescVariable) = dr_aux2(c.DescVariable)
                        dr_aux3(c.TipoVariable) = dr_aux2(c.TipoVariable)
                        dr_aux3(c.UdMedida) = dr_aux2(c.UdMedida)
                        dr_aux3(c.Lista) = dr_aux2(c.Lista)
                        dr_aux3(c.Abreviatura) = dr_aux2(c.Abreviatura)
                        dr_aux3(c.Maximo) = dr_aux2(c.Maximo)
                        dr_aux3(c.Minimo) = dr_aux2(c.Minimo)

                        ' Orden is copied from the definition row with the same IDVariable; if
                        ' several rows match, the last one wins.
                        For Each dr_aux1 As DataRow In dtAnalisisVariable.Rows
                            If dr_aux1(c.IDVariable) = dr_aux2(c.IDVariable) Then
                                dr_aux3("Orden") = dr_aux1("Orden")
                            End If
                        Next

                        Me.oFincaVariable.Data.Rows.Add(dr_aux3)
                    End If
                Next

                'Actualizar el datagrid de variables
                Me.BuildVariableGrdData()

                ' Asks BdgFincaAnalisis_RecordUpdated to requery after the next record update so
                ' the grid shows the new analysis name.
                Me.mRefreshData = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The CodigoFossUva text box is editable exactly when adding is possible.
    ''' </summary>
    Private Sub AddBtn_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddBtn.EnabledChanged
        If AddBtn.Enabled = True Then
            Me.txtCodigoFossUva.Enabled = True
        Else
            Me.txtCodigoFossUva.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Deletes every header and variable row on the chosen date, narrowed to the chosen analysis
    ''' when one is set; with no analysis selected, all analyses on that date go. Rows are marked
    ''' deleted, so the CurrentRows view of the side grid no longer shows them.
    ''' </summary>
    Private Sub DelBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DelBtn.Click
        'Crear el filtro compuesto utilizando la fecha de análisis
        'y el análisis seleccionado

        Dim flt As New Filter
        flt.Add(New DateFilterItem(c.Fecha, FilterOperator.Equal, CDate(FechaAnalisisCmb.Value)))

        Dim idAnalisis As String = AnalisisCmb.Value & String.Empty
        If Len(idAnalisis) <> 0 Then

            flt.Add(New StringFilterItem(c.IDAnalisis, FilterOperator.Equal, idAnalisis))

        End If

        Dim dra, drv As DataRow
        For Each dra In Me.oFincaAnalisis.Data.Select(flt.Compose(New AdoFilterComposer))
            dra.Delete()
        Next

        ' The same filter fits both tables because rows in each carry Fecha and IDAnalisis.
        For Each drv In Me.oFincaVariable.Data.Select(flt.Compose(New AdoFilterComposer))
            drv.Delete()
        Next

        Me.BuildVariableGrdData()
        Me.mRefreshData = True


    End Sub

    Private Sub cmdVariables_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVariables.Click
        'Alternar la selección de Variables. 
        Me.Variables = Not Me.mVariables
    End Sub

    ''' <summary>
    ''' Keeps the chosen variable row for OnQueryExecuting, BuildGridData, GrdDataColumnChanged and
    ''' the graph; choosing it does not requery by itself.
    ''' </summary>
    Private Sub advVariable_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advVariable.SelectionChanged
        If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
            mVariable = e.Selected.Rows(0)
        End If
    End Sub

    ''' <summary>
    ''' An unknown variable code clears mVariable and is rejected, so the next query in variable
    ''' mode asks for a variable.
    ''' </summary>
    Private Sub advVariable_NotInList(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NotInListEventArgs) Handles advVariable.NotInList
        mVariable = Nothing
        e.Cancel = True

        Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("La variable no existe.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    Private Sub advVariable_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles advVariable.TextChanged
        'Si el usuario borra el contenido del advSearch, resetear la selección de variable
        If Len(Me.advVariable.Text) = 0 Then
            mVariable = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Blocks editing of day cells that do not exist in the row's month: in a February row of a
    ''' non-leap year, D29 to D31 are read-only. The month is the row index plus mMesInicial.
    ''' </summary>
    Private Sub mGrid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles mGrid.EditingCell
        Dim Column As Integer = CInt(Me.Grid.Columns(Me.Grid.Col).Key.Substring(1))
        Dim grdMonth As Integer = Me.Grid.Row + mMesInicial
        e.Cancel = (Column > DateTime.DaysInMonth(Me.Year.Value, grdMonth))
    End Sub

    ''' <summary>
    ''' A click on a day cell in analysis mode, with rows shown and a finca chosen, sets the
    ''' analysis date to that day; if the cell holds an analysis name, the matching header row
    ''' restores the analysis combo and CodigoFossUva, and those changes refilter the side grid.
    ''' </summary>
    Private Sub mGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mGrid.Click
        If Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.ShowingRows And Not Me.mVariables And Not IsNothing(mFinca) Then
            If Me.Grid.Col > 0 Then

                If Me.Grid.Columns(Me.Grid.Col).Key.StartsWith(cDayPrfx) Then
                    Dim Column As Integer = CInt(Me.Grid.Columns(Me.Grid.Col).Key.Substring(1))
                    Dim grdMonth As Integer = Me.Grid.Row + mMesInicial

                    If Column <= DateTime.DaysInMonth(Me.Year.Value, grdMonth) Then
                        Dim FechaDate As New Date(Me.Year.Value, grdMonth, Column)
                        Me.FechaAnalisisCmb.Value = FechaDate
                    End If
                    If Not Cyrinex.Expertis.Engine.Global.Length(Me.Grid.Value(Me.Grid.Col)) = 0 Then
                        Me.ctbFincaAnalisis.Text = Me.Grid.Value(Me.Grid.Col)

                        If Not Me.oFincaAnalisis.Data Is Nothing AndAlso Me.oFincaAnalisis.Data.Rows.Count > 0 Then

                            Dim dv As DataView = New DataView(Me.oFincaAnalisis.Data)
                            Dim flt As New Filter
                            flt.Add(New StringFilterItem(c.NFincaAnalisis, ctbFincaAnalisis.Text))
                            dv.RowFilter = flt.Compose(New AdoFilterComposer)
                            If dv.Count > 0 Then
                                Me.AnalisisCmb.Value = dv(0)(c.IDAnalisis)
                                Me.txtCodigoFossUva.Text = dv(0)("CodigoFossUva") & String.Empty
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

#End Region

#Region "Métodos para la inicialización de los datagrids"

    ''' <summary>
    ''' Replaces the engine's retrieval: e.Cancel stops the default load, the shared filter is
    ''' rebuilt from the finca, the year's month range and, in variable mode, the variable, and the
    ''' data items are loaded through GotoRecord before the grid is rebuilt. A missing finca or
    ''' variable ends with a message and no load.
    ''' </summary>
    Protected Overrides Sub OnQueryExecuting(ByVal e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs)
        'Volver a reconstruir el grid
        'anular el retrieve automático
        e.Cancel = True

        'Limpiar el filtro vigente
        Me.oFltr.Clear()

        ' Invalid month parameters block every query.
        If Len(mError) > 0 Then
            Engine.UI.ExpertisApp.GenerateMessage(mError, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)

            Exit Sub
        End If

        If Not Me.CIPrimaryObject Is Nothing Then Me.SetCIPrimaryObject(Nothing, False)

        Me.Grid.RequeryManually = True

        If Me.mFinca Is Nothing Then
            Engine.UI.ExpertisApp.GenerateMessage("Seleccione una finca para filtrar los datos.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' The finca is matched on its Guid IDFinca.
            Me.oFltr.Add(New GuidFilterItem(c.IDFinca, FilterOperator.Equal, Me.mFinca(c.IDFinca)))

            If Me.mVariables And (Len(Me.advVariable.Text) = 0 Or IsNothing(Me.mVariable)) Then
                Engine.UI.ExpertisApp.GenerateMessage("Seleccione una variable para filtrar los datos.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' The range covers whole months of the chosen year: with months 3 to 10 it runs
                ' from 1 March to 31 October.
                Dim fYear As Integer = CType(Me.Year.Value, Integer)
                Dim date1 As New Date(fYear, mMesInicial, 1)
                Dim date2 As New Date(fYear, mMesFinal, DateTime.DaysInMonth(fYear, mMesFinal))
                Me.oFltr.Add(New BetweenFilterItem(c.Fecha, date1, date2, FilterType.DateTime))

                ' Variable mode loads only oFincaVariable, narrowed to the variable; analysis mode
                ' also loads oFincaAnalisis with the same finca and date filter.
                If Me.mVariables Then
                    If Not IsNothing(Me.mVariable) Then
                        Me.oFincaVariable.ViewName = "frmBdgFincaVariable"
                        Me.oFincaAnalisis.Retrieve = False
                        Me.oFltr.Add(New StringFilterItem(c.IDVariable, FilterOperator.Equal, Me.mVariable(c.IDVariable)))
                    End If
                Else
                    Me.oFincaVariable.ViewName = "frmBdgFincaVariable"
                    Me.oFincaAnalisis.Retrieve = True
                    Me.oFincaAnalisis.Filter = Me.oFltr
                End If


                Me.oFincaVariable.Filter = Me.oFltr

                'Cargar los datos en los DataGrids utilizando el DataProvider
                Me.GotoRecord(DataProviderActions.Current, Nothing, Nothing)

                'Actualizar el grid
                BuildGridData()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the grid table from scratch: an integer month number i, the month name, and 31 day
    ''' columns whose type follows the mode. Without a finca only the empty month rows are built.
    ''' With one, each loaded record goes into the cell for its month and day, and the day columns
    ''' get the editor, alignment, format and value list to match.
    ''' </summary>
    Private Sub BuildGridData()

        Dim EditType As Janus.Windows.GridEX.EditType = Nothing
        Dim TextAlignment As Janus.Windows.GridEX.TextAlignment = Nothing
        Dim HasValueList As Boolean = False
        Dim ValueList As Janus.Windows.GridEX.GridEXValueListItemCollection
        Dim i As Integer
        Dim meses() As String
        Dim Format As String = Nothing
        Dim DataType As Type = GetType(String)
        Dim Valuefield As String = String.Empty

        Dim oDv As DataView
        Dim mDt As New DataTable
        If Not Me.mFinca Is Nothing Then
            Dim dr As DataRow


            ' Numeric variables get Double day columns, right alignment and the numeric format;
            ' other types stay String.
            If Me.mVariables And Not Me.mVariable Is Nothing Then
                dr = Me.mVariableDt.Select(AdoFilterComposer.ComposeStringFilter(c.IDVariable, FilterOperator.Equal, Me.mVariable(c.IDVariable)))(0)

                If dr(c.TipoVariable) = BdgTipoVariable.Numero Then
                    TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
                    DataType = GetType(Double)
                    Format = Engine.UI.Settings.NumericFormat
                Else
                    TextAlignment = Janus.Windows.GridEX.TextAlignment.Empty
                    DataType = GetType(String)
                    Format = Nothing
                End If

                Valuefield = c.Valor

                If dr(c.Lista) Then
                    HasValueList = True
                    EditType = Janus.Windows.GridEX.EditType.DropDownList
                    oDv = New DataView(Me.mVariableValorDt, AdoFilterComposer.ComposeStringFilter(c.IDVariable, FilterOperator.Equal, Me.mVariable(c.IDVariable)), Nothing, DataViewRowState.CurrentRows)
                    ValueList = New Janus.Windows.GridEX.GridEXValueListItemCollection
                    ValueList.PopulateValueList(oDv, Valuefield, Valuefield)
                Else
                    EditType = Janus.Windows.GridEX.EditType.TextBox
                End If
            Else
                ' Reached in analysis mode and also in variable mode while no variable is
                ' selected; cells then take the NFincaAnalisis value.
                Valuefield = c.NFincaAnalisis
            End If
        End If

        'Crear la estructura el datatable
        RemoveHandler mDt.ColumnChanged, AddressOf Me.GrdDataColumnChanged
        ' The new table gets the ColumnChanged handler only after it is filled, so filling cells
        ' below writes nothing back to oFincaVariable.
        Me.Grid.DataSource = Nothing
        mDt.Columns.Add("i", GetType(Integer))
        mDt.Columns.Add("mes")
        For i = 1 To 31
            mDt.Columns.Add("D" & i, DataType)
        Next

        'Vaciar el grid actual
        If Not mDt.Rows.Count = 0 Then
            mDt.Rows.Clear()
        End If

        'Obtener los meses activados en el análisis
        ReDim meses(mMesFinal - mMesInicial)

        ' MonthNames is zero-based, so month m sits at m - 1; with months 3 to 10, eight names are
        ' copied from index 2. Empty names are skipped when rows are added.
        Array.Copy(System.Globalization.DateTimeFormatInfo.CurrentInfo.MonthNames, _
                    mMesInicial - 1, meses, 0, mMesFinal - mMesInicial + 1)

        'Añadir las filas de los meses activados
        i = mMesInicial
        For Each str As String In meses
            If Len(str) > 0 Then mDt.Rows.Add(New Object() {i, str.ToUpper()})
            i += 1
        Next

        If Not Me.mFinca Is Nothing Then
            Dim mDtVariables As DataTable = Nothing
            If Me.mVariables Then
                mDtVariables = Me.oFincaVariable.Data
            Else
                mDtVariables = Me.oFincaAnalisis.Data
            End If
            If Not mDtVariables Is Nothing Then
                '-----------------------------------
                'Rellenar las casillas de control
                '-----------------------------------
                Dim Column As DataRow
                Dim LineDate As Date
                Dim Line As DataRow
                For Each Column In mDtVariables.Rows
                    LineDate = CDate(Column(c.Fecha))
                    ' The row index is the record's month minus mMesInicial; two records on the
                    ' same day leave the last one in the cell.
                    Line = mDt.Rows(LineDate.Month - mMesInicial)
                    Line(cDayPrfx & LineDate.Day) = Column(Valuefield)

                Next
            End If
            For i = 1 To 31
                With Me.Grid.Columns(cDayPrfx & i)
                    .EditType = EditType
                    .TextAlignment = TextAlignment
                    .FormatString = Format
                    .EditTarget = Janus.Windows.GridEX.EditTarget.EditText
                    .HasValueList = HasValueList
                    If HasValueList Then .EditValueList = ValueList
                End With
            Next
        End If
        Me.Grid.DataSource = mDt
        AddHandler mDt.ColumnChanged, AddressOf Me.GrdDataColumnChanged

        ' The graph is refreshed only in variable mode while rows are shown.
        If Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.ShowingRows And Me.mVariables Then
            Me.CreateGrafData()
        End If
    End Sub

    ''' <summary>
    ''' Filters oFincaVariable by the chosen date and analysis into the side grid. Adding is allowed
    ''' only when that pair has no variable rows yet, and deleting when it has a header row or a
    ''' variable row. Without a finca or loaded variable data, both buttons are disabled and the
    ''' side grid is emptied.
    ''' </summary>
    Private Sub BuildVariableGrdData()
        'Actualizar el mini-grid de variables
        If Not Me.mFinca Is Nothing And Not Me.oFincaVariable.Data Is Nothing Then
            Dim flt As New Filter

            Dim mFchAnalisis As Date
            ' With no date chosen, mFchAnalisis keeps the default Date value and the filter uses
            ' that.
            If Not IsDBNull(Me.FechaAnalisisCmb.Value) Then mFchAnalisis = CDate(Me.FechaAnalisisCmb.Value)
            flt.Add(New DateFilterItem(c.Fecha, FilterOperator.Equal, mFchAnalisis))
            flt.Add(New StringFilterItem(c.IDAnalisis, FilterOperator.Equal, Me.AnalisisCmb.Value))

            Me.VariableGrd.DataSource = New DataView(Me.oFincaVariable.Data, flt.Compose(New AdoFilterComposer()), Nothing, DataViewRowState.CurrentRows)
            Me.AddBtn.Enabled = (Me.VariableGrd.RowCount = 0)

            ' An empty side grid also clears the analysis name shown.
            If Me.VariableGrd.RowCount = 0 Then
                Me.ctbFincaAnalisis.Text = String.Empty
            End If
            If Not Me.oFincaAnalisis.Data Is Nothing Then
                Me.DelBtn.Enabled = (Me.oFincaAnalisis.Data.Select(flt.Compose(New AdoFilterComposer())).Length <> 0) Or Me.VariableGrd.RowCount <> 0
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
    ''' Writes an edited day cell back to oFincaVariable, only when both a variable and a finca are
    ''' chosen: the row for that date is updated, or a new one is created with finca, variable and
    ''' date. Clearing a cell deletes the row. Rows are matched on date alone; in variable mode the
    ''' query has already narrowed the data to this finca and variable.
    ''' </summary>
    Private Sub GrdDataColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        If Not Me.mVariable Is Nothing And Not Me.mFinca Is Nothing Then
            Dim mdtVariables As System.Data.DataTable

            ' Column D12 in the row whose i is 5 gives day 12 of month 5 of the chosen year.
            Dim Column As Integer = CInt(e.Column.ColumnName.Substring(1))
            Dim grdMonth As Integer = CInt(e.Row("i"))
            Dim fecha As Date = New Date(Me.Year.Value, grdMonth, Column)

            mdtVariables = Me.oFincaVariable.Data

            Dim dr As DataRow
            Dim dra() As DataRow = mdtVariables.Select(AdoFilterComposer.ComposeDateFilter(c.Fecha, FilterOperator.Equal, fecha))
            If Not dra.Length = 0 Then
                dr = dra(0)
            Else
                dr = mdtVariables.NewRow
                mdtVariables.Rows.Add(dr)
                'Establecer los valores de finca y variable
                dr(c.IDFinca) = mFinca(c.IDFinca)
                dr(c.IDVariable) = mVariable(c.IDVariable)
                dr(c.Fecha) = fecha
            End If
            ' A DBNull proposed value deletes the row, including one just added for a date that
            ' had none.
            If TypeOf (e.ProposedValue) Is DBNull Then
                dr.Delete()
            Else
                ' Valor is set before the numeric check; for a numeric variable a non-numeric
                ' entry shows a message and leaves ValorNumerico unchanged.
                dr(c.Valor) = e.ProposedValue
                'Actualizamos también el valor numérico si el valor es númerico
                If CInt(mVariable(c.TipoVariable)) = Cyrinex.Expertis.Business.Bodega.BdgTipoVariable.Numero Then
                    If Not IsNumeric(e.ProposedValue) Then
                        Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage( _
                            "La variable | es de tipo numérico.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, _
                            Cyrinex.Expertis.Engine.Global.Quoted(CStr(mVariable(c.Abreviatura))))

                        Exit Sub
                    Else
                        dr(c.ValorNumerico) = CDbl(e.ProposedValue)
                    End If
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds one point per day from the first day of mMesInicial to the last day of mMesFinal of
    ''' the chosen year, puts each loaded reading at its day offset, fills gaps with empty points
    ''' and hands the array, period text and range to BdgGraf1. The graph is cleared first, and a
    ''' message is shown when the variable is not numeric or nothing is loaded.
    ''' </summary>
    Private Sub CreateGrafData()
        Dim mPuntos() As GraphicPoint
        Dim i As Integer
        Dim i1 As Integer
        Dim mFch1 As DateTime
        Dim mFch2 As DateTime
        Dim mText1 As String
        Dim mText2 As String

        If Not Me.mVariable Is Nothing Then
            i1 = CType(Me.Year.Value, Integer)
            mFch1 = New DateTime(i1, mMesInicial, 1)
            mFch2 = New DateTime(i1, mMesFinal, DateTime.DaysInMonth(i1, Me.mMesFinal))
            ' i is the day span: from 1 March to 31 October it is 244, so ReDim gives 245 slots,
            ' with index 0 being 1 March.
            i = mFch2.Subtract(mFch1).Days

            Me.BdgGraf1.Variable = Nothing
            Me.BdgGraf1.Image = Nothing
            Me.BdgGraf1.Text = Nothing
            Me.BdgGraf1.RangoMax = Nothing
            Me.BdgGraf1.RangoMin = Nothing
            Me.BdgGraf1.Data = Nothing

            Dim NoHayDatos As Boolean = True

            If i > 0 Then
                ReDim mPuntos(i)

                Dim mDR() As DataRow

                mDR = Me.mVariableDt.Select(AdoFilterComposer.ComposeStringFilter(c.IDVariable, FilterOperator.Equal, Me.mVariable(c.IDVariable)))
                If mDR.Length > 0 Then
                    If mDR(0)(c.TipoVariable) = BdgTipoVariable.Numero Then
                        'Que el tipo de la variable sea Número 
                        If Not Me.oFincaVariable.Data Is Nothing AndAlso Me.oFincaVariable.Data.Rows.Count > 0 Then
                            Dim dr As DataRow
                            Dim dt As Date
                            Dim ts As TimeSpan
                            Dim j As Integer
                            For Each dr In Me.oFincaVariable.Data.Rows
                                dt = CDate(dr(c.Fecha))
                                ts = dt.Subtract(mFch1)
                                j = ts.Days
                                ' Offset in days from the period start; in variable mode the query
                                ' limits the loaded rows to this same date range.
                                mPuntos(j) = New GraphicPoint( _
                                    CDbl(dr(c.ValorNumerico)), _
                                    CDate(dr(c.Fecha)))
                            Next

                            'Rellenar los huecos que falten con puntos vacíos
                            For i = 0 To mPuntos.Length - 1
                                If mPuntos(i) Is Nothing Then mPuntos(i) = New GraphicPoint()
                            Next

                            Me.BdgGraf1.Variable = CType(Me.mVariable(c.Abreviatura), String)


                            mText1 = System.Globalization.DateTimeFormatInfo.CurrentInfo.MonthNames(mMesInicial - 1)
                            mText2 = System.Globalization.DateTimeFormatInfo.CurrentInfo.MonthNames(mMesFinal - 1)
                            Me.BdgGraf1.Text = Cyrinex.Expertis.Engine.UI.ExpertisApp.Traslate("Período") & " : " & mText1 & " - " & mText2
                            ' The range limits are read from the first loaded row only.
                            Me.BdgGraf1.RangoMax = CDbl(Me.oFincaVariable.Data.Rows(0).Item(c.Maximo))
                            Me.BdgGraf1.RangoMin = CDbl(Me.oFincaVariable.Data.Rows(0).Item(c.Minimo))
                            Me.BdgGraf1.Data = mPuntos
                            NoHayDatos = False
                        End If
                    End If
                End If
            End If
            ' Shown whenever nothing was plotted, including when the variable is not numeric.
            If NoHayDatos Then
                Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("No hay datos para mostrar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cancelling drops the pending refresh request, so the next RecordUpdated does not requery.
    ''' </summary>
    Private Sub CancelHandler(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        mRefreshData = False
    End Sub
#End Region

End Class
