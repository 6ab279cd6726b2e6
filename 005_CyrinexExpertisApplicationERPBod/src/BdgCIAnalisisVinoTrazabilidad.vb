' A query form that lists wine analyses with their traceability and fills its grid itself instead
' of running the base query. The user picks a template analysis (preset from a parameter at load)
' and sets criteria. QueryExecuting cancels the inherited query and passes those criteria to
' BdgVinoAnalisis.getAnalisisTrazabilidad through ExpertisApp.ExecuteTask. It then adds the
' returned columns to the grid and narrows the rows with a client-side DataView filter. The shared
' Cargando flag decides whether the grid layout is saved before a query and restored after it.
' Grid actions open the selected analysis or a traceability query built from the row's previous
' article and lot.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Janus.Windows.GridEX

Partial Public Class BdgCIAnalisisVinoTrazabilidad
    Inherits CIMnto

#Region " Declaración de variables "

    ''' <summary>
    ''' This caption is also the command key that Grid_MouseUp shows or hides, so it must match the
    ''' text passed to Grid.Actions.Add.
    ''' </summary>
    Private Const cnVERANALISISVINO As String = "Ver Análisis Vino"
    ''' <summary>
    ''' Protected so that subclasses overriding AccionAbrirTrazabilidad can refer to the same action
    ''' caption.
    ''' </summary>
    Protected Const cnCONSULTA_TRAZABILIDAD As String = "Abrir Trazabilidad"

    ''' <summary>
    ''' Result of the last traceability task. Its columns were added to the grid dynamically and are
    ''' removed from the grid before the next query, because a different template can return a
    ''' different set of columns.
    ''' </summary>
    Private dtResult As DataTable
    ''' <summary>
    ''' Variable rows of the current template analysis. ConfiguracionGrid reloads them to hide each
    ''' variable's "_N" column; the Validating handler and CargarComboBoxs also refresh them.
    ''' </summary>
    Private mVariables As DataTable
    ''' <summary>
    ''' While True, a query neither captures the current grid layout nor reloads it afterwards. It
    ''' is set at construction, when the template changes, and when the grid has no columns, and it
    ''' is cleared at the end of every query.
    ''' </summary>
    Dim Cargando As Boolean

#End Region

#Region " Funciones Públicas "

    Public Sub New()
        MyBase.New()
        ' Set before InitializeComponent so the first query runs with a fresh layout instead of
        ' one taken from a still-empty grid.
        Me.Cargando = True
        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
        ' The eight range boxes start as DBNull so that no variable range is applied until the
        ' user types a bound; ClearCriteriosVariables restores the same state.
        txtValorVariableDesde1.Value = DBNull.Value
        txtValorVariableDesde2.Value = DBNull.Value
        txtValorVariableDesde3.Value = DBNull.Value
        txtValorVariableDesde4.Value = DBNull.Value
        txtValorVariableHasta1.Value = DBNull.Value
        txtValorVariableHasta2.Value = DBNull.Value
        txtValorVariableHasta3.Value = DBNull.Value
        txtValorVariableHasta4.Value = DBNull.Value
        ' The inherited Search command is hidden here through the command manager and again in
        ' LoadConfigToolbar through the toolbar.
        Me.UiCommandManager1.Commands("Search").Visible = Janus.Windows.UI.InheritableBoolean.False

    End Sub

#End Region

#Region " Funciones Privadas "

    Private Sub BdgCIAnalisiVinoDetallada_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The combos are loaded before the grid actions, so the default template is already
        ' selected when the user can first query.
        LoadConfigToolbar()
        CargarComboBoxs()
        LoadGridActions()
    End Sub

    Private Sub LoadConfigToolbar()
        Me.Toolbar.Commands("Search").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub


    Private Sub LoadGridActions()
        ' Both actions act on the grid's current row; the first is shown or hidden on right-click
        ' by Grid_MouseUp.
        Me.Grid.Actions.Add(cnVERANALISISVINO, AddressOf Me.CargarAnalisis, ExpertisApp.GetIcon("potion_red.ico"))
        Me.Grid.Actions.Add(cnCONSULTA_TRAZABILIDAD, AddressOf Me.AccionAbrirTrazabilidad, ExpertisApp.GetIcon("xConsultaMovim.ico"))
    End Sub

    ''' <summary>
    ''' Rows without an analysis carry DBNull in IdVinoAnalisis and open nothing. For other rows,
    ''' the "BDGVA" form opens filtered to that single analysis GUID.
    ''' </summary>
    Private Sub CargarAnalisis()
        If Not IsDBNull(Me.Grid.GetValue("IdVinoAnalisis")) Then
            ExpertisApp.OpenForm("BDGVA", New GuidFilterItem("IdVinoAnalisis", FilterOperator.Equal, Me.Grid.GetValue("IdVinoAnalisis")))
        End If
    End Sub

    ''' <summary>
    ''' Builds the traceability parameters from the row's "Anterior" columns, so the query starts
    ''' from the previous article and lot, flagged as a product query.
    ''' </summary>
    Protected Overridable Sub AccionAbrirTrazabilidad()

        Dim hstParameters As New Hashtable

        hstParameters.Add("IDArticulo", Me.Grid.GetValue("IDArticuloAnterior"))
        hstParameters.Add("Lote", Me.Grid.GetValue("LoteAnterior"))
        hstParameters.Add("Producto", True)

        ' IDVinos is added only for a real child wine: the value must not be Nothing, DBNull or
        ' Guid.Empty. It is then passed as a one-element Guid array.
        If Not Me.Grid.GetValue("IDVinoHijo") Is Nothing AndAlso _
                Not IsDBNull(Me.Grid.GetValue("IDVinoHijo")) AndAlso _
                Not Me.Grid.GetValue("IDVinoHijo").Equals(Guid.Empty) Then
            hstParameters.Add("IDVinos", New Guid() {CType(Me.Grid.GetValue("IDVinoHijo"), Guid)})

        End If

        General.AbrirConsultaTrazabilidad(hstParameters)

    End Sub

    Private Sub CargarComboBoxs()
        ' The tank-type combo lists the TipoDeposito enum. The last-analysis combo starts at 1,
        ' the same value that FilterClearing restores.
        cbxTipoDep.DataSource = New EnumData(GetType(TipoDeposito))
        cbxUltimoAnalisis.DataSource = New EnumData("EsUltimoAnalisis")
        cbxUltimoAnalisis.Value = 1

        Dim bo As New Business.Bodega.BdgAnalisis
        ' All analyses are read once. The default one is then looked up in memory with an ADO
        ' expression built from the same Filter later reused for the variables.
        Dim dtTemp As DataTable = bo.Filter()
        If dtTemp IsNot Nothing AndAlso dtTemp.Rows.Count > 0 Then
            Dim rows() As DataRow
            Dim filtro As Filter
            'Guardo el analisis predeterminado
            Dim bd As New Parametro
            Dim idemp As String
            ' The default analysis ID comes from the Parametro business object; if it has no
            ' matching analysis row, a warning is shown and no template is preselected.
            idemp = bd.AnalisiPredeterminadoVino()
            filtro = New Filter()
            filtro.Add(New StringFilterItem("IDAnalisis", idemp))
            rows = dtTemp.Select(filtro.Compose(New AdoFilterComposer))

            ' Both combos bind to the same DataTable, so they offer identical analysis lists.
            cbxAnalisisPlantilla.DataSource = dtTemp
            cbxAnalisis.DataSource = dtTemp
            If rows IsNot Nothing AndAlso rows.Length > 0 Then

                'Pongo el analisis predeterminado
                cbxAnalisisPlantilla.Value = idemp
                cbxAnalisisPlantilla.Text = idemp

                ' The IDAnalisis = default filter is reused to load that template's variables into
                ' mVariables.
                mVariables = New BdgAnalisisVariable().Filter(CType(filtro, IFilter))
            Else
                ExpertisApp.GenerateMessage("El Análisis Predetermindo que está definido en el Parámetro (ANALISIPRE) no está dado de alta en el Mantenimiento de Análisis.", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Narrows the family lookup to the type already chosen, so families of other types are not
    ''' offered.
    ''' </summary>
    Private Sub advIDFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDFamilia.SetPredefinedFilter
        If [Global].Length(Me.advIDTipo.Text) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, Me.advIDTipo.Text)
        End If
    End Sub

    ''' <summary>
    ''' Cascades the type and family choices into the subfamily lookup; each condition is added only
    ''' when its box has a value.
    ''' </summary>
    Private Sub advIDSubfamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDSubfamilia.SetPredefinedFilter
        If [Global].Length(advIDTipo.Value) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, advIDTipo.Value)
        End If
        If [Global].Length(advIDFamilia.Value) > 0 Then
            e.Filter.Add("IdFamilia", FilterOperator.Equal, advIDFamilia.Value)
        End If
    End Sub

    ''' <summary>
    ''' When an analysis number is typed, the code lookup only offers codes of that analysis.
    ''' </summary>
    Private Sub advCodigoFoss_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advCodigoFoss.SetPredefinedFilter
        If [Global].Length(advIDVinoAnalisis.Text) <> 0 Then
            e.Filter.Add("NVinoAnalisis", FilterOperator.Equal, advIDVinoAnalisis.Text)
        End If
    End Sub

    ''' <summary>
    ''' When a current tank is chosen, the article lookup is limited to the articles stored in it.
    ''' For example, view rows for tank D1 with articles A, A and B give InList(A, B). If the tank
    ''' has no rows, no restriction is added and every article is offered.
    ''' </summary>
    Private Sub advArticuloActual_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advArticuloActual.SetPredefinedFilter
        Dim bo As New BdgFossVino
        If [Global].Length(advDepositoActual.Value) > 0 Then
            Dim rows As DataTable
            Dim fil As Filter
            Dim list As List(Of Object)
            fil = New Filter()
            fil.Add(New StringFilterItem("IDDeposito", advDepositoActual.Value))
            rows = GetBdgDepositoArticulo(fil)
            list = (From row As DataRow In rows Select CType(row.Item("IDArticulo"), Object)).Distinct.ToList()
            If list IsNot Nothing AndAlso list.Count > 0 Then
                e.Filter.Add(New InListFilterItem("IDArticulo", list.ToArray, FilterType.String))
            End If
        End If


    End Sub

    ''' <summary>
    ''' Mirror of the article lookup: when a current article is chosen, the tank lookup is limited
    ''' to the distinct tanks holding it, and nothing is restricted if none are found.
    ''' </summary>
    Private Sub advDepositoActual_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advDepositoActual.SetPredefinedFilter
        Dim bo As New BdgFossVino
        If [Global].Length(advArticuloActual.Value) > 0 Then
            Dim rows As DataTable
            Dim fil As Filter
            Dim list As List(Of Object)
            fil = New Filter()
            fil.Add(New StringFilterItem("IDArticulo", advArticuloActual.Value))
            rows = GetBdgDepositoArticulo(fil)
            list = (From row As DataRow In rows Select CType(row.Item("IDDeposito"), Object)).Distinct.ToList()
            If list IsNot Nothing AndAlso list.Count > 0 Then
                e.Filter.Add(New InListFilterItem("IDDeposito", list.ToArray, FilterType.String))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Overridable source of the tank/article pairs, read from the "negBdgDepositoArticulo" view
    ''' through DataEngine; both lookup handlers depend on its IDDeposito and IDArticulo columns.
    ''' </summary>
    Protected Overridable Function GetBdgDepositoArticulo(ByVal f As Filter) As DataTable
        Dim dc As New DataEngine
        Return dc.Filter("negBdgDepositoArticulo", f)
    End Function

    Private Sub BdgCIAnalisiVinoDetallada_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' A template analysis is required because it defines the variable columns of the result;
        ' without one the query is cancelled with a message.
        If [Global].Length(Me.cbxAnalisisPlantilla.Text) = 0 Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("Debe especificar un análisis de plantilla.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            ' These criteria go into e.Filter, whose inner filter is handed to the traceability
            ' task below.
            e.Filter.Add("NVinoAnalisis", FilterOperator.Equal, Me.advIDVinoAnalisis.Text, FilterType.String)
            e.Filter.Add("IDAnalisis", FilterOperator.Equal, Me.cbxAnalisis.Value, FilterType.String)

            If [Global].Length(Me.clbFechaAnalisisDesde.Value) > 0 Then
                e.Filter.Add("FechaAnalisis", FilterOperator.GreaterThanOrEqual, Me.clbFechaAnalisisDesde.Value, FilterType.Date)
            End If
            If [Global].Length(Me.clbFechaAnalisisHasta.Value) > 0 Then
                e.Filter.Add("FechaAnalisis", FilterOperator.LessThanOrEqual, Me.clbFechaAnalisisHasta.Value, FilterType.Date)
            End If
            e.Filter.Add("CodigoFoss", FilterOperator.Equal, Me.advCodigoFoss.Text, FilterType.String)

            ' Only the "Sí" choice adds the last-analysis condition; any other choice lists every
            ' analysis.
            If Me.cbxUltimoAnalisis.Value = EsUltimoAnalisis.Si Then
                e.Filter.Add("EsUltimoAnalisisDepArt", FilterOperator.Equal, Me.cbxUltimoAnalisis.Value, FilterType.Numeric)
            End If

            ' The base query is always cancelled here, because this handler loads the grid itself.
            e.Cancel = True
            Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Filtering

            Dim c1 As Date = Now
            Dim layout As New Janus.Windows.GridEX.GridEXLayout
            ' A layout is captured only when a previous result is shown; otherwise an empty
            ' GridEXLayout is kept and never applied.
            If Not Me.Cargando Then
                layout = Me.Grid.GetLayout()
            End If

            ' The grid is detached before its columns are changed, so removing and adding columns
            ' happens on an unbound grid.
            Me.Grid.DataSource = Nothing

            Dim h As New Business.Bodega.BdgVinoAnalisis

            If [Global].Length(Me.cbxAnalisisPlantilla.Text) > 0 Then
                ' If the grid already has columns, those added for the previous result are
                ' removed. If it has none, Cargando is set so that no saved layout is applied to a
                ' grid that had nothing to save.
                If Me.Grid.Columns.Count > 0 Then
                    If Me.dtResult Is Nothing OrElse Me.dtResult.Rows.Count <= 0 Then
                        'No tengo nada que eliminar
                    Else
                        For Each cl As DataColumn In Me.dtResult.Columns
                            Me.Grid.Columns.Remove(Me.Grid.Columns(cl.ColumnName))
                        Next
                    End If
                Else
                    Me.Cargando = True
                End If

                ' The task receives the template, the composed filter and the remaining criteria.
                ' Empty vine dates are passed as DateTime.MinValue and an empty tank type as -1,
                ' so the task receives a value for every argument.
                Dim task As New Business.Bodega.BdgVinoAnalisis.StGetAnalisisTraza(Me.cbxAnalisisPlantilla.Text, e.Filter.InnerFilter, Me.advArticuloActual.Text, Me.advDepositoActual.Text, _
                                                                    IIf(Me.cbxUltimoAnalisis.Value = EsUltimoAnalisis.Si, True, False), _
                                                                    CType([Global].Nz(Me.clbFechaVinoDesde.Value, DateTime.MinValue), Date), _
                                                                    CType([Global].Nz(Me.clbFechaVinoHasta.Value, DateTime.MinValue), Date), _
                                                                    Me.advIDEstadoVino.Text, _
                                                                    CType([Global].Nz(Me.cbxTipoDep.Value, -1), Integer), _
                                                                    Me.advIDNave.Text, _
                                                                    Me.advIDBarrica.Text, _
                                                                    Me.advIDMadera.Text, _
                                                                    Me.advIDTipo.Text, _
                                                                    Me.advIDFamilia.Text, _
                                                                    Me.advIDSubfamilia.Text, _
                                                                    Me.txtLote.Text)

                dtResult = ExpertisApp.ExecuteTask(Of Business.Bodega.BdgVinoAnalisis.StGetAnalisisTraza, DataTable)(AddressOf Business.Bodega.BdgVinoAnalisis.getAnalisisTrazabilidad, task)

                ' Columns and the filtered view are set up only when the task returned rows and
                ' columns; otherwise the grid stays unbound.
                If Me.dtResult IsNot Nothing AndAlso _
                        Me.dtResult.Rows.Count > 0 AndAlso _
                        Me.dtResult.Columns.Count > 0 Then
                    For Each c As DataColumn In Me.dtResult.Columns
                        If Not Me.Grid.Columns.Contains(c.ColumnName) Then
                            ' Columns returned by the task that the grid lacks are added as
                            ' read-only text columns.
                            Me.Grid.Columns.Add(c.ColumnName, Janus.Windows.GridEX.ColumnType.Text, Janus.Windows.GridEX.EditType.NoEdit)
                        End If
                    Next
                    ' The view wraps a copy, so its RowFilter never touches dtResult, which is
                    ' kept to remove the columns on the next query.
                    Dim myDv As New DataView(dtResult.Copy)
                    'Aplica un filtro a las variables de analisis del GRID
                    Dim myFilter As New Filter
                    ' Each chosen variable filters its numeric "<IDVariable>_N" column by the
                    ' optional lower and upper bounds. For example, a variable V1 with bounds 3.5
                    ' and 4 gives "V1_N >= 3.5 AND V1_N <= 4"; a variable with no bounds adds
                    ' nothing.
                    If [Global].Length(Me.AdvIdVariable1.Value) > 0 Or [Global].Length(Me.AdvIdVariable2.Value) > 0 Or [Global].Length(Me.AdvIdVariable3.Value) > 0 Or [Global].Length(Me.AdvIdVariable4.Value) > 0 Then
                        If [Global].Length(Me.AdvIdVariable1.Value) > 0 Then
                            If [Global].Length(Me.txtValorVariableDesde1.Value) > 0 Then
                                myFilter.Add(New NumberFilterItem(CStr(Me.AdvIdVariable1.Value) & "_N", FilterOperator.GreaterThanOrEqual, Me.txtValorVariableDesde1.Value))
                            End If
                            If [Global].Length(Me.txtValorVariableHasta1.Value) > 0 Then
                                myFilter.Add(New NumberFilterItem(CStr(Me.AdvIdVariable1.Value) & "_N", FilterOperator.LessThanOrEqual, Me.txtValorVariableHasta1.Value))
                            End If
                        End If
                        If [Global].Length(Me.AdvIdVariable2.Value) > 0 Then
                            If [Global].Length(Me.txtValorVariableDesde2.Value) > 0 Then
                                myFilter.Add(New NumberFilterItem(CStr(Me.AdvIdVariable2.Value) & "_N", FilterOperator.GreaterThanOrEqual, Me.txtValorVariableDesde2.Value))
                            End If
                            If [Global].Length(Me.txtValorVariableHasta2.Value) > 0 Then
                                myFilter.Add(New NumberFilterItem(CStr(Me.AdvIdVariable2.Value) & "_N", FilterOperator.LessThanOrEqual, Me.txtValorVariableHasta2.Value))
                            End If
                        End If
                        If [Global].Length(Me.AdvIdVariable3.Value) > 0 Then
                            If [Global].Length(Me.txtValorVariableDesde3.Value) > 0 Then
                                myFilter.Add(New NumberFilterItem(CStr(Me.AdvIdVariable3.Value) & "_N", FilterOperator.GreaterThanOrEqual, Me.txtValorVariableDesde3.Value))
                            End If
                            If [Global].Length(Me.txtValorVariableHasta3.Value) > 0 Then
                                myFilter.Add(New NumberFilterItem(CStr(Me.AdvIdVariable3.Value) & "_N", FilterOperator.LessThanOrEqual, Me.txtValorVariableHasta3.Value))
                            End If
                        End If
                        If [Global].Length(Me.AdvIdVariable4.Value) > 0 Then
                            If [Global].Length(Me.txtValorVariableDesde4.Value) > 0 Then
                                myFilter.Add(New NumberFilterItem(CStr(Me.AdvIdVariable4.Value) & "_N", FilterOperator.GreaterThanOrEqual, Me.txtValorVariableDesde4.Value))
                            End If
                            If [Global].Length(Me.txtValorVariableHasta4.Value) > 0 Then
                                myFilter.Add(New NumberFilterItem(CStr(Me.AdvIdVariable4.Value) & "_N", FilterOperator.LessThanOrEqual, Me.txtValorVariableHasta4.Value))
                            End If
                        End If

                    End If

                    ' The analysis criteria are applied again on the client side, but here each
                    ' one is added only when its box has a value.
                    If [Global].Length(Me.advIDVinoAnalisis.Text) > 0 Then
                        myFilter.Add("NVinoAnalisis", FilterOperator.Equal, Me.advIDVinoAnalisis.Text, FilterType.String)
                    End If
                    If [Global].Length(Me.cbxAnalisis.Text) > 0 Then
                        myFilter.Add("IDAnalisis", FilterOperator.Equal, Me.cbxAnalisis.Value, FilterType.String)
                    End If
                    If [Global].Length(Me.clbFechaAnalisisDesde.Value) > 0 Then
                        myFilter.Add("FechaAnalisis", FilterOperator.GreaterThanOrEqual, Me.clbFechaAnalisisDesde.Value, FilterType.Date)
                    End If
                    If [Global].Length(Me.clbFechaAnalisisHasta.Value) > 0 Then
                        myFilter.Add("FechaAnalisis", FilterOperator.LessThanOrEqual, Me.clbFechaAnalisisHasta.Value, FilterType.Date)
                    End If

                    If [Global].Length(Me.advCodigoFoss.Text) > 0 Then
                        myFilter.Add("CodigoFoss", FilterOperator.Equal, Me.advCodigoFoss.Text, FilterType.String)
                    End If

                    ' The whole filter is composed as an ADO expression for DataView.RowFilter;
                    ' all items are combined into that single expression.
                    myDv.RowFilter = myFilter.Compose(New AdoFilterComposer)
                    Me.Grid.DataSource = myDv
                    ' Converts the numeric tank type in TipoDepositoActual into enum captions
                    ' through a value list.
                    EnumData.PopulateValueList(GetType(TipoDeposito), Me.Grid.Columns("TipoDepositoActual"))
                    Me.ConfiguracionGrid()
                Else
                    If Not Me.Grid.DataSource Is Nothing Then
                        DirectCast(Me.Grid.DataSource, DataTable).Clear()
                    End If
                End If
            End If

            ' Restores the layout captured before the query, so user column settings survive a
            ' refresh with the same template.
            If Not Me.Cargando Then
                Me.Grid.LoadLayout(layout)
            End If
            ' Cleared after every completed query, so the next query with the same template keeps
            ' the layout.
            Me.Cargando = False
            Dim c2 As Date = Date.Now()
            Dim tSpan As TimeSpan = c2.Subtract(c1)
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Hides technical and "Anterior" columns and sets captions, widths and date formats. It relies
    ''' on the task returning these named columns; only the IdVino columns are checked with
    ''' Contains.
    ''' </summary>
    Private Sub ConfiguracionGrid()
        If Grid.Columns.Contains("IdVinoAnalisis") Then
            Grid.Columns("IdVinoAnalisis").Visible = False
            Grid.Columns("IdVinoHijo").Visible = False
            Grid.Columns("IdVinoPadre").Visible = False
        End If
        If Grid.Columns.Contains("IdVinoPadre") Then Grid.Columns("IdVinoPadre").Visible = False
        If Grid.Columns.Contains("IdVinoHijo") Then Grid.Columns("IdVinoHijo").Visible = False
        Grid.Columns("NVinoAnalisis").Visible = False
        Grid.Columns("IDAnalisis").Visible = False
        Grid.Columns("CodigoFoss").Visible = False
        Grid.Columns("EsUltimoAnalisisDepArt").Visible = False
        Grid.Columns("ObservacionesAnalisis").Visible = False
        Grid.Columns("TipoDepositoActual").Visible = False
        Grid.Columns("IDNaveActual").Visible = False
        Grid.Columns("IDTipoActual").Visible = False
        Grid.Columns("DescTipoActual").Visible = False
        Grid.Columns("IDFamiliaActual").Visible = False
        Grid.Columns("DescFamiliaActual").Visible = False
        Grid.Columns("IDSubFamiliaActual").Visible = False
        Grid.Columns("DescSubFamiliaActual").Visible = False
        Grid.Columns("IDBarricaActual").Visible = False
        Grid.Columns("DescBarricaActual").Visible = False
        Grid.Columns("IDMaderaActual").Visible = False
        Grid.Columns("OcupacionActual").Visible = False
        Grid.Columns("IDEstadoVinoActual").Visible = False
        Grid.Columns("Nivel").Visible = False
        'ANTERIOR
        Grid.Columns("IDArticuloAnterior").Visible = False
        Grid.Columns("DescArticuloAnterior").Visible = False
        Grid.Columns("LoteAnterior").Visible = False
        Grid.Columns("FechaVinoAnterior").Visible = False
        Grid.Columns("IDFamiliaAnterior").Visible = False
        Grid.Columns("IDNaveAnterior").Visible = False
        Grid.Columns("TipoDepositoAnterior").Visible = False
        Grid.Columns("IDNaveAnterior").Visible = False
        Grid.Columns("IDTipoAnterior").Visible = False
        Grid.Columns("DescTipoAnterior").Visible = False
        Grid.Columns("IDFamiliaActual").Visible = False
        Grid.Columns("DescFamiliaAnterior").Visible = False
        Grid.Columns("IDSubFamiliaAnterior").Visible = False
        Grid.Columns("DescSubFamiliaAnterior").Visible = False
        Grid.Columns("IDBarricaAnterior").Visible = False
        Grid.Columns("DescBarricaAnterior").Visible = False
        Grid.Columns("IDMaderaAnterior").Visible = False
        Grid.Columns("OcupacionAnterior").Visible = False

        Grid.Columns("IDArticuloActual").Caption = "Vino Actual"
        Grid.Columns("DescArticuloActual").Caption = "Desc. Vino Actual"
        Grid.Columns("DescArticuloActual").Width = 160
        Grid.Columns("IDDepositoActual").Caption = "Depósito Actual"
        Grid.Columns("FechaAnalisis").Caption = "Fecha Análisis"
        Grid.Columns("FechaAnalisis").FormatString = "dd/MM/yyyy HH:mm:ss"
        Grid.Columns("FechaAnalisis").Width = 80
        Grid.Columns("FechaVinoActual").Caption = "Fecha Vino Actual"
        Grid.Columns("FechaVinoActual").Width = 80
        Grid.Columns("FechaVinoActual").FormatString = "dd/MM/yyyy HH:mm:ss"
        Grid.Columns("LoteActual").Caption = "Lote Actual"
        Grid.Columns("LoteActual").Width = 60
        Grid.Columns("IDDepositoAnterior").Caption = "Depósito Anterior"
        Grid.Columns("IDEstadoVinoAnterior").Caption = "Estado Vino Anterior"
        Grid.Columns("IDEstadoVinoAnterior").Width = 80
        Grid.Columns("Nivel").Width = 50

        ' The template's variables are reloaded here, so mVariables matches the template used for
        ' this result.
        Me.mVariables = New BdgAnalisisVariable().Filter(New StringFilterItem("IDAnalisis", Me.cbxAnalisisPlantilla.Value))

        ' Each variable's numeric "_N" column is hidden; it still serves as the target of the
        ' variable range filter built in QueryExecuting.
        For Each variable As DataRow In Me.mVariables.Rows
            Grid.Columns(variable.Item("IDVariable") & "_N").Visible = False
        Next


    End Sub

#End Region

    ''' <summary>
    ''' Resets every criterion and the last-analysis choice to 1. The template combo is not cleared,
    ''' so the template stays selected after clearing.
    ''' </summary>
    Private Sub BdgCIAnalisiVinoDetallada_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterClearing
        clbFechaAnalisisDesde.TextBox.Text = String.Empty
        clbFechaAnalisisHasta.TextBox.Text = String.Empty
        advIDVinoAnalisis.Text = String.Empty
        cbxAnalisis.TextBox.Text = String.Empty
        advCodigoFoss.Text = String.Empty
        advDepositoActual.Text = String.Empty
        advIDNave.Text = String.Empty
        cbxTipoDep.TextBox.Text = String.Empty
        advIDEstadoVino.Text = String.Empty
        clbFechaVinoDesde.TextBox.Text = String.Empty
        clbFechaVinoHasta.TextBox.Text = String.Empty
        advArticuloActual.Text = String.Empty
        txtLote.TextBox.Text = String.Empty
        advIDTipo.Text = String.Empty
        advIDFamilia.Text = String.Empty
        advIDSubfamilia.Text = String.Empty
        advIDBarrica.Text = String.Empty
        advIDMadera.Text = String.Empty
        cbxUltimoAnalisis.Value = 1

        ClearCriteriosVariables()

    End Sub

    ''' <summary>
    ''' Each variable lookup is emptied and its bounds set back to DBNull, matching the state set in
    ''' the constructor.
    ''' </summary>
    Private Sub ClearCriteriosVariables()
        AdvIdVariable1.TextBox.Clear()
        txtValorVariableDesde1.Value = DBNull.Value
        txtValorVariableHasta1.Value = DBNull.Value

        AdvIdVariable2.TextBox.Clear()
        txtValorVariableDesde2.Value = DBNull.Value
        txtValorVariableHasta2.Value = DBNull.Value

        AdvIdVariable3.TextBox.Clear()
        txtValorVariableDesde3.Value = DBNull.Value
        txtValorVariableHasta3.Value = DBNull.Value

        AdvIdVariable4.TextBox.Clear()
        txtValorVariableDesde4.Value = DBNull.Value
        txtValorVariableHasta4.Value = DBNull.Value
    End Sub

    ''' <summary>
    ''' Rows whose parent and child wine are the same get the "Padre" style. Such a row with no
    ''' analysis number but with a date is given "PadreSinFechaAnalisis" instead.
    ''' </summary>
    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        If e.Row.Cells("IDVinoPadre").Text = e.Row.Cells("IDVinoHijo").Text Then
            e.Row.RowStyle = Grid.FormatStyles("Padre")
            If [Global].Length(e.Row.Cells("NVinoAnalisis").Text) = 0 AndAlso [Global].Length(e.Row.Cells("FechaAnalisis").Text) > 0 Then
                e.Row.RowStyle = Grid.FormatStyles("PadreSinFechaAnalisis")
            End If
        End If
    End Sub

    ''' <summary>
    ''' On right-click, the "Ver Análisis Vino" command is shown only when the current row has an
    ''' analysis, the same condition CargarAnalisis checks.
    ''' </summary>
    Private Sub Grid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseUp
        If e.Button = MouseButtons.Right Then
            If Not IsNothing(Me.Grid) AndAlso Me.Grid.RowCount > 0 Then
                If IsDBNull(Me.Grid.GetValue("IdVinoAnalisis")) Then
                    Grid.UiCommandManager1.Commands(cnVERANALISISVINO).Visible = Janus.Windows.UI.InheritableBoolean.False
                Else
                    Grid.UiCommandManager1.Commands(cnVERANALISISVINO).Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Changing the template resets the grid to the "Diseño Inicial" layout and sets Cargando, so
    ''' the next query does not reload a layout saved for the old template's columns.
    ''' </summary>
    Private Sub cbxAnalisis_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxAnalisisPlantilla.ValueChanged
        Me.Grid.mLayout.CurrentLayout = "Diseño Inicial"
        Me.Grid.mLayout.DefaultLayout = "Diseño Inicial"
        Me.Cargando = True
    End Sub

    ''' <summary>
    ''' All four variable lookups share this handler. They offer only the variables of the chosen
    ''' template and return no rows when no template is chosen.
    ''' </summary>
    Private Sub AdvIdVariables_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) _
                                                     Handles AdvIdVariable4.SetPredefinedFilter, AdvIdVariable3.SetPredefinedFilter, AdvIdVariable2.SetPredefinedFilter, AdvIdVariable1.SetPredefinedFilter
        If [Global].Length(Me.cbxAnalisisPlantilla.Text) > 0 Then
            e.Filter.Add(New StringFilterItem("IDAnalisis", Me.cbxAnalisisPlantilla.Text))
        Else
            e.Filter.Add(New NoRowsFilterItem())
        End If
    End Sub

    ''' <summary>
    ''' Refreshes mVariables from the template value when the combo is left. It becomes Nothing when
    ''' the combo is empty; ConfiguracionGrid reloads it before use.
    ''' </summary>
    Private Sub cbxAnalisisPlantilla_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxAnalisisPlantilla.Validating
        If [Global].Length(Me.cbxAnalisisPlantilla.Value) > 0 Then
            Me.mVariables = New BdgAnalisisVariable().Filter(New StringFilterItem("IDAnalisis", Me.cbxAnalisisPlantilla.Value))
        Else
            Me.mVariables = Nothing
        End If
    End Sub

End Class
