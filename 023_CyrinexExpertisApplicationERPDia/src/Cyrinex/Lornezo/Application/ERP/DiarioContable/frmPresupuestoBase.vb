' Edits the budget rows of one fiscal year for one of three budget types and hands the saving to a
' derived form. The caller sets TipoPresupuesto, Ejercicio and DescEjercicio before the form
' loads, because Load reads them. Load fills the period table, binds the grid through a business
' task and then configures columns, lookups and the analytic cost-centre editor for the chosen
' type. New rows are validated for required keys and for duplicates against the rows already
' bound. Any add, update or delete enables Apply, which calls the overridable
' ActualizarPresupuesto and closes. Option Compare Text makes every string comparison and Select
' Case on column keys or entity names in this class case-insensitive.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.Resources

#End Region

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
''' <summary>
''' Derived forms supply the actual save by overriding ActualizarPresupuesto, and they can change
''' what is loaded and shown by overriding EstablecerFiltroCargaGrid and ConfigurarGrid.
''' </summary>
Public Class frmPresupuestoBase

#Region " Constantes "

    'Niveles Analiticos
    Dim mNivelesAnalitica As Integer

#End Region

#Region "Declaraciones"

    ''' <summary>
    ''' One lookup per analytic level, created in LoadAdvSearchSettings. WithEvents attaches the
    ''' SelectionChanged and SetPredefinedFilter handlers below when each is assigned.
    ''' </summary>
    Private WithEvents sctIDAnalitica1 As AdvancedSearch
    Private WithEvents sctIDAnalitica2 As AdvancedSearch
    Private WithEvents sctIDAnalitica3 As AdvancedSearch
    Private WithEvents sctIDAnalitica4 As AdvancedSearch
    Private WithEvents sctIDAnalitica5 As AdvancedSearch
    ''' <summary>
    ''' Budget type chosen by the caller. It drives the caption, the visible columns, the lookups,
    ''' the validation rules and the duplicate messages.
    ''' </summary>
    Protected mintTipoPresupuesto As enumTipoPresup
    Protected mstrIDEjercicio As String
    Protected mstrDescEjercicio As String
    ''' <summary>
    ''' True while LoadGrid rebinds the grid, so that SelectionChanged hides the management-centre
    ''' description instead of reading a row mid-load.
    ''' </summary>
    Protected mblnCargandoDatos As Boolean
    ''' <summary>
    ''' Periods of the year that have a FechaDesde, ordered by Secuencia. ConfigurarGrid reads it to
    ''' caption the per-period columns, so it must be loaded before the grid.
    ''' </summary>
    Private mdtCierre As DataTable

#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Propiedades"

    ''' <summary>
    ''' Write-only. Must be set before Show, since Load and every later configuration step branch on
    ''' it.
    ''' </summary>
    Public WriteOnly Property TipoPresupuesto() As enumTipoPresup
        Set(ByVal Value As enumTipoPresup)
            mintTipoPresupuesto = Value
        End Set
    End Property

    ''' <summary>
    ''' Year ID. Load copies it into fwiEjercicio, which LoadGrid and CargarPeriodos read.
    ''' SettingsAdvSearchGrid reads this field directly.
    ''' </summary>
    Public WriteOnly Property Ejercicio() As String
        Set(ByVal Value As String)
            mstrIDEjercicio = Value
        End Set
    End Property

    Public WriteOnly Property DescEjercicio() As String
        Set(ByVal Value As String)
            mstrDescEjercicio = Value
        End Set
    End Property

#End Region

#Region "Eventos del Formulario"

    Private Sub frmPresupuestoBase_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            ' Year ID and its description go into the header controls first, because the queries
            ' below filter on fwiEjercicio.Text.
            Me.fwiEjercicio.Text = mstrIDEjercicio
            Me.lblcfwiEjercicio.Text = mstrDescEjercicio

            'Cargar Periodos
            CargarPeriodos()

            ' Runs after CargarPeriodos, because ConfigurarGrid captions the period columns from
            ' mdtCierre.
            Me.LoadGrid()
            Me.LoadFormCaption()
            ' Apply stays disabled until a grid add, update or delete handler enables it.
            Me.cmdAplicar.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Any budget type other than the three listed leaves the designer caption unchanged.
    ''' </summary>
    Private Sub LoadFormCaption()
        Select Case Me.mintTipoPresupuesto
            Case enumTipoPresup.ByCuentaCentro
                Me.Text = "Presupuestos por Cuenta y Centro"
            Case enumTipoPresup.ByAgrupacionCentro
                Me.Text = "Presupuestos por Cuenta/Agrupación y Centro"
            Case enumTipoPresup.ByGrupo
                Me.Text = "Presupuestos por Agrupación y Centro"
        End Select
    End Sub

    Private Sub frmPresupuestoBase_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Not mdtCierre Is Nothing Then
            ' Empties the period table's rows when the form closes.
            mdtCierre.Clear()
        End If
    End Sub

    'Eventos Grid
    Protected Sub LoadGrid()
        ' Raised before the rebind and lowered only after ConfigurarGrid, so selection events
        ' fired during binding see the loading state.
        mblnCargandoDatos = True
        ' Task parameters are the year, the budget type and the filter from the overridable
        ' EstablecerFiltroCargaGrid.
        Dim objParams As New PresupuestoAnaliticoCont.DataGetPresupuestos(Me.fwiEjercicio.Text, mintTipoPresupuesto, Me.EstablecerFiltroCargaGrid)
        ' The business function ObtenerDataSourceDetallePresupuestos runs through
        ' ExpertisApp.ExecuteTask, and the DataTable it returns is bound directly as the grid
        ' source.
        jngPresupuesto.DataSource = ExpertisApp.ExecuteTask(Of PresupuestoAnaliticoCont.DataGetPresupuestos, DataTable)(AddressOf PresupuestoAnaliticoCont.ObtenerDataSourceDetallePresupuestos, objParams)

        ' Rebuilds the columns from the new source. Any earlier column settings are lost, so
        ' ConfigurarGrid must run after it on every load.
        jngPresupuesto.RetrieveStructure()

        'Establecer Columnas
        If Not jngPresupuesto.DataSource Is Nothing Then ConfigurarGrid()
        mblnCargandoDatos = False
    End Sub

    ''' <summary>
    ''' Default load filter: rows of the year shown in fwiEjercicio only. Overrides can return a
    ''' filter with more items.
    ''' </summary>
    Protected Overridable Function EstablecerFiltroCargaGrid() As Filter
        Dim flt As New Filter
        flt.Add(New StringFilterItem("IDEjercicio", Me.fwiEjercicio.Text))
        Return flt
    End Function

    ''' <summary>
    ''' Addresses columns by key. The data source must therefore contain every key used here for the
    ''' current budget type.
    ''' </summary>
    Protected Overridable Sub ConfigurarGrid()
        With jngPresupuesto
            ' Keeps the first column visible while the period columns scroll horizontally.
            .FrozenColumns = 1
            .ForeColor = Color.DarkBlue
            .AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
            ' The year column is hidden, but its default value stamps the year onto new rows.
            ' ValidarRegistro rejects a row without it.
            .Columns("IDEjercicio").Visible = False
            .Columns("IDEjercicio").DefaultValue = Me.fwiEjercicio.Text

            Select Case Me.mintTipoPresupuesto
                Case enumTipoPresup.ByAgrupacionCentro
                    .Columns("IdCContable").Width = 100
                    .Columns("DescCContable").Visible = False
                    .Columns("IDAgrupacion").Width = 60
                    .Columns("IDAgrupacion").Caption = "Agrupación"
                    .Columns("DescAgrupacion").Visible = False

                    .Columns("IdCentroCoste").Visible = False
                    .Columns("DescCentroCoste").Visible = False
                Case enumTipoPresup.ByCuentaCentro
                    .Columns("IdCentroCoste").Width = 100
                    .Columns("DescCentroCoste").Visible = False

                    .Columns("IdCContable").Visible = False
                    .Columns("DescCContable").Visible = False
                Case enumTipoPresup.ByGrupo
                    .Columns("IdCentroCoste").Width = 100
                    .Columns("DescCentroCoste").Visible = False

                    .Columns("IDAgrupacion").Visible = False
                    .Columns("IDAgrupacion").Caption = "Agrupación"
                    .Columns("DescAgrupacion").Visible = False
            End Select
            .Columns("IdCentroGestion").Width = 100
            .Columns("DescCentroGestion").Visible = False

            ' Under ByAgrupacionCentro each row chooses between account and grouping, so
            ' TipoPresupuesto is shown at position 1 and defaults to ByCuentaCentro. For the other
            ' types it is fixed to the form's type and hidden.
            If Not mintTipoPresupuesto = enumTipoPresup.ByAgrupacionCentro Then
                .Columns("TipoPresupuesto").DefaultValue = Me.mintTipoPresupuesto
                .Columns("TipoPresupuesto").Visible = False
            Else
                .Columns("TipoPresupuesto").DefaultValue = enumTipoPresup.ByCuentaCentro
                .Columns("TipoPresupuesto").Visible = True
                .Columns("TipoPresupuesto").Caption = "Tipo Presupuesto"
                .Columns("TipoPresupuesto").Position = 1
            End If

            ' The period ID is hidden and the user edits its description instead. The Cierre
            ' lookup set up in SettingsAdvSearchGrid writes the matching IDMesCierre back into
            ' MesAAnular.
            .Columns("MesAAnular").Visible = False
            .Columns("DescMesAAnular").Width = 100
            .Columns("DescMesAAnular").EditType = Janus.Windows.GridEX.EditType.TextBox
            .Columns("DescMesAAnular").Caption = "Mes a Anular"

            .Columns("Presupuesto").Width = 100
            ' New rows start with an amount of 0.
            .Columns("Presupuesto").DefaultValue = 0
            .Columns("Presupuesto").HeaderAlignment = Janus.Windows.GridEX.TextAlignment.Far
            .Columns("Presupuesto").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
            .Columns("Presupuesto").FormatString = Settings.NumericFormat

            'Calcular Anchura ColumnasEstudio
            Dim ncolumnas As Integer = Math.Max(.Columns.Count - .Columns("Presupuesto").Index - 1, 1)

            ' Every column after Presupuesto is treated as a per-period column. ncolumnas is
            ' floored at 1 so the division cannot be by zero. Example: 20 columns with Presupuesto
            ' at index 11 gives 20 - 11 - 1 = 8.
            Dim ancho As Integer
            Dim sumaanchonocolestudio As Integer
            ' Sums the widths of the fixed columns, including the hidden MesAAnular. ByGrupo has
            ' no case here, so its sum stays 0.
            Select Case Me.mintTipoPresupuesto
                Case enumTipoPresup.ByAgrupacionCentro
                    sumaanchonocolestudio = .Columns("IdCContable").Width + .Columns("IdCentroGestion").Width + .Columns("MesAAnular").Width + .Columns("Presupuesto").Width
                Case enumTipoPresup.ByCuentaCentro
                    sumaanchonocolestudio = .Columns("IdCentroCoste").Width + .Columns("IdCentroGestion").Width + .Columns("MesAAnular").Width + .Columns("Presupuesto").Width
            End Select

            ' Example: grid width 1500 with fixed columns summing to 400 gives 1500 - 100 - 400 =
            ' 1000, and 1000 / 8 = 125 per period column. The / operator divides as Double, and
            ' the assignment to Integer rounds to the nearest even value, so 62.5 becomes 62.
            Dim anchocoltotal As Integer = .Width - 100 - sumaanchonocolestudio
            ancho = anchocoltotal / ncolumnas
            ' Each period column is at least 100 wide, however narrow the grid is.
            If ancho < 100 Then ancho = 100
            Dim Y As Integer
            Dim indicedesde As Integer = .Columns("Presupuesto").Index + 1
            Dim indicehasta As Integer = .Columns.Count - 1
            For Y = indicedesde To indicehasta
                .Columns(Y).Width = ancho
                .Columns(Y).HeaderAlignment = Janus.Windows.GridEX.TextAlignment.Far
                .Columns(Y).TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
                .Columns(Y).FormatString = Settings.NumericFormat
                ' Only numeric keys are treated as period IDs. A matching period in mdtCierre
                ' supplies the caption from DescMesCierre. Non-numeric keys, or IDs with no match,
                ' keep the caption built by RetrieveStructure.
                If IsNumeric(.Columns(Y).Key) Then
                    Dim flt As New Filter
                    flt.Add(New NumberFilterItem("IDMesCierre", .Columns(Y).Key))
                    If Not mdtCierre Is Nothing Then
                        ' The filter is composed into an ADO expression so that DataTable.Select
                        ' can run it in memory.
                        Dim dr() As DataRow = mdtCierre.Select(flt.Compose(New AdoFilterComposer))
                        If Not dr Is Nothing AndAlso dr.Length > 0 Then
                            .Columns(Y).Caption = dr(0).Item("DescMesCierre")
                        End If
                    End If
                End If
            Next

            ' Must run before the hiding loop below, because it calls LoadColumns, which sets
            ' mNivelesAnalitica for the cost-centre budget types.
            Call Me.SettingsAdvSearchGrid(jngPresupuesto)

            'Ocultar todas las columnas de analitica
            Dim intcont As Integer
            ' Hides IDAnalitica1..n in the main grid where such columns exist. Their values are
            ' edited through the SubGrid editor on IDCentroCoste.
            For intcont = 1 To Me.mNivelesAnalitica
                If .Columns.Contains("IDAnalitica" & intcont) Then
                    .Columns("IDAnalitica" & intcont).Visible = False
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Clears the lookup list first, so a repeated LoadGrid does not add the same lookups twice.
    ''' </summary>
    Private Sub SettingsAdvSearchGrid(ByRef jngGrid As Grid)
        jngGrid.AdvSearchColumns.Clear()

        jngGrid.AdvSearchColumns.Add("CentroGestion", "IDCentroGestion")
        jngGrid.Columns("IDCentroGestion").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Image
        jngGrid.Columns("IDCentroGestion").ButtonImage = Me.ImageList1.Images(0)

        Dim oASDesc As AdvSearchColumn
        Dim oFilter As Filter
        Dim oASSelCol As ASSelectedColumn
        Dim oASSelColumns As ASSelectedColumns

        oFilter = New Filter
        ' Same criteria as CargarPeriodos, so the lookup offers exactly the periods that caption
        ' the columns.
        oFilter.Add(New StringFilterItem("IDEjercicio", Me.mstrIDEjercicio))
        oFilter.Add(New IsNullFilterItem("FechaDesde", False))

        ' Period lookup on the Cierre entity: the chosen DescMesCierre fills the visible cell and
        ' IDMesCierre is copied into the hidden MesAAnular column.
        oASDesc = New AdvSearchColumn
        oASDesc.EntityName = "Cierre"
        oASDesc.Key = "DescMesAAnular"
        oASDesc.SelectedField = "DescMesCierre"
        oASDesc.Filter = oFilter
        oASDesc.SelectedColumns.Clear()
        oASSelColumns = New ASSelectedColumns()
        oASSelCol = New ASSelectedColumn
        oASSelCol.GridColumn = "MesAAnular"
        oASSelCol.SelectedColumn = "IDMesCierre"
        oASSelColumns.Add(oASSelCol)
        oASDesc.SelectedColumns.Add(oASSelCol)
        jngGrid.AdvSearchColumns.Add(oASDesc)
        jngGrid.Columns("DescMesAAnular").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Image
        jngGrid.Columns("DescMesAAnular").ButtonImage = Me.ImageList1.Images(0)

        Select Case mintTipoPresupuesto
            Case enumTipoPresup.ByAgrupacionCentro
                'CuentaContable Solo los Imputables
                oFilter = New Filter
                ' Account lookup limited to accounts of the current year.
                oFilter.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, Me.mstrIDEjercicio))
                jngGrid.AdvSearchColumns.Add("CuentaPresupuestaria", "IDCContable", , oFilter)
                jngGrid.Columns("IDCContable").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Image
                jngGrid.Columns("IDCContable").ButtonImage = Me.ImageList1.Images(0)
                'Agrupacion
                jngGrid.AdvSearchColumns.Add("Agrupacion", "IDAgrupacion")
                jngGrid.Columns("IDAgrupacion").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Image
                jngGrid.Columns("IDAgrupacion").ButtonImage = Me.ImageList1.Images(0)
            Case enumTipoPresup.ByCuentaCentro, enumTipoPresup.ByGrupo
                ' LoadColumns must run first: it sets mNivelesAnalitica, and LoadAdvSearchSettings
                ' does nothing while that count is 0.
                If mintTipoPresupuesto <> enumTipoPresup.ByAgrupacionCentro Then
                    'Carga la Columna Definida en los Niveles Analiticos
                    LoadColumns()
                    'Carga Tratamiento de Busqueda Avanzada de la Columna Analitica
                    LoadAdvSearchSettings()
                End If
        End Select
    End Sub

    Private Sub CargarPeriodos()
        Dim flt As New Filter
        flt.Add(New StringFilterItem("IDEjercicio", Me.fwiEjercicio.Text))
        flt.Add(New IsNullFilterItem("FechaDesde", False))

        ' Sorted by Secuencia. The rows are later only searched by IDMesCierre.
        Me.mdtCierre = New Cierre().Filter(flt, "Secuencia")
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' Saves only when Apply is enabled, that is, when some add, update or delete has happened
        ' since the last load or apply. The form then closes either way.
        If cmdAplicar.Enabled Then
            Me.AccionAplicar()
        End If

        Me.Close()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' Closes without calling ActualizarPresupuesto.
        Me.Close()
    End Sub

    Private Sub cmdAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAplicar.Click
        Me.AccionAplicar()
    End Sub

    ''' <summary>
    ''' Shows the wait cursor, runs the overridable save, disables Apply and closes the form. The
    ''' whole sequence runs as one synchronous call.
    ''' </summary>
    Private Sub AccionAplicar()
        Cursor.Current = Cursors.WaitCursor
        'Ejecutar el Método del Presupuesto
        Me.ActualizarPresupuesto()
        Me.cmdAplicar.Enabled = False
        Me.Close()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Empty in this class, so applying saves nothing unless a derived form overrides it.
    ''' </summary>
    Protected Overridable Sub ActualizarPresupuesto()
    End Sub

    Private Sub jngPresupuesto_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngPresupuesto.SelectionChanged
        With jngPresupuesto
            ' Nothing changes when the source is missing or empty.
            If Not .DataSource Is Nothing AndAlso .DataSource.Rows.Count > 0 Then
                ' While loading, or when no row is current (-1), the description box is hidden and
                ' cleared.
                If Not mblnCargandoDatos AndAlso .Row <> -1 Then
                    Me.fwiDescCentroGestion.Visible = True
                    ' Appending String.Empty turns a DBNull cell into an empty string before
                    ' assignment.
                    Me.fwiDescCentroGestion.Text = .Value(.Columns("DescCentroGestion").Index) & String.Empty
                Else
                    Me.fwiDescCentroGestion.Visible = False
                    Me.fwiDescCentroGestion.Text = String.Empty
                End If
            End If
        End With
    End Sub

    'Propios Grid
    Private Sub jngPresupuesto_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles jngPresupuesto.MouseDown
        ' Key columns are reset on every mouse-down: IdCentroGestion gets an ellipsis editor and
        ' TipoPresupuesto a drop-down. They are then locked again whenever the grid's current row
        ' is not -1, so these keys are editable only while Row is -1.
        With jngPresupuesto
            Dim jCol As Janus.Windows.GridEX.GridEXColumn
            jCol = .ColumnFromPoint()
            If Not jCol Is Nothing Then
                ' Option Compare Text lets the key "IdCentroGestion" match the column keyed
                ' IDCentroGestion.
                Select Case jCol.Key
                    Case "IdCentroGestion"
                        jCol.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                        jCol.EditType = Janus.Windows.GridEX.EditType.TextBox
                    Case "TipoPresupuesto"
                        jCol.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                        jCol.EditType = Janus.Windows.GridEX.EditType.DropDownList
                End Select

                If .Row <> -1 Then
                    Select Case jCol.Key
                        Case "IdCentroGestion", "TipoPresupuesto"
                            jCol.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                            jCol.EditType = Janus.Windows.GridEX.EditType.NoEdit
                    End Select
                End If
            End If
        End With
    End Sub

    Private Sub jngPresupuesto_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles jngPresupuesto.AddingRecord
        ' e.Cancel is passed ByRef, so a failed validation stops the grid from adding the record.
        Me.ValidarRegistro(e.Cancel)
    End Sub

    ''' <summary>
    ''' Checks run in order: year, management centre, cost centre, then the field the budget type
    ''' requires, then duplicates. The first failure shows a single warning and sets blnCancel.
    ''' Appending String.Empty makes null cells compare as empty.
    ''' </summary>
    Private Sub ValidarRegistro(ByRef blnCancel As Boolean)
        With jngPresupuesto
            If .Value(.Columns("IdEjercicio").Index) & String.Empty = String.Empty Then
                ExpertisApp.GenerateMessage("Debe seleccionar un ejercicio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                blnCancel = True
            ElseIf .Value(.Columns("IdCentroGestion").Index) & String.Empty = String.Empty Then
                ExpertisApp.GenerateMessage("El Centro de Gestión es obligatorio", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                blnCancel = True
            ElseIf .Value(.Columns("IdCentroCoste").Index) & String.Empty = String.Empty Then
                ExpertisApp.GenerateMessage("Debe seleccionar un Centro de Coste.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                blnCancel = True
            Else
                Select Case Me.mintTipoPresupuesto
                    Case enumTipoPresup.ByGrupo
                        If .Value(.Columns("IDAgrupacion").Index) & String.Empty = String.Empty Then
                            ExpertisApp.GenerateMessage("El Código de Agrupación es Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            blnCancel = True
                        End If
                    Case enumTipoPresup.ByAgrupacionCentro
                        ' Here the row's own TipoPresupuesto decides the requirement: ByGrupo rows
                        ' need a grouping, and any other value needs an account.
                        If .Value(.Columns("TipoPresupuesto").Index) = enumTipoPresup.ByGrupo Then
                            If .Value(.Columns("IDAgrupacion").Index) & String.Empty = String.Empty Then
                                ExpertisApp.GenerateMessage("El Código de Agrupación es Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                blnCancel = True
                            End If
                        Else
                            If .Value(.Columns("IdCContable").Index) & String.Empty = String.Empty Then
                                ExpertisApp.GenerateMessage("La Cuenta Contable es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                blnCancel = True
                            End If
                        End If
                    Case enumTipoPresup.ByCuentaCentro
                        If .Value(.Columns("IdCContable").Index) & String.Empty = String.Empty Then
                            ExpertisApp.GenerateMessage("La Cuenta Contable es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            blnCancel = True
                        End If
                End Select

                ' The duplicate check runs only when the required fields passed. Its key is the
                ' account for ByCuentaCentro, the grouping for ByGrupo, and, under
                ' ByAgrupacionCentro, whichever of the two the row's type requires.
                If Not blnCancel Then
                    Dim strIDCContable As String = String.Empty
                    Dim strIDAgrupacion As String = String.Empty
                    Select Case Me.mintTipoPresupuesto
                        Case enumTipoPresup.ByCuentaCentro
                            strIDCContable = .Value(.Columns("IDCContable").Index) & String.Empty
                        Case enumTipoPresup.ByAgrupacionCentro
                            If .Value(.Columns("TipoPresupuesto").Index) = enumTipoPresup.ByGrupo Then
                                strIDAgrupacion = .Value(.Columns("IDAgrupacion").Index)
                            Else
                                strIDCContable = .Value(.Columns("IDCContable").Index)
                            End If
                        Case enumTipoPresup.ByGrupo
                            strIDAgrupacion = .Value(.Columns("IDAgrupacion").Index) & String.Empty
                    End Select
                    ' A repeated key becomes the cancel flag. The keys are year, management centre
                    ' and cost centre, plus the account or grouping.
                    blnCancel = Me.ComprobarPresupuestosRepetidos(.Value(.Columns("IdEjercicio").Index), .Value(.Columns("IdCentroGestion").Index), .Value(.Columns("IdCentroCoste").Index), strIDCContable, strIDAgrupacion)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Searches only the rows already bound to the grid. The account takes precedence over the
    ''' grouping, and if both are empty only year and the two centres are compared. Example: year 2,
    ''' centres G1/C1 and account 600 already bound gives True, and the type's warning is shown.
    ''' </summary>
    Private Function ComprobarPresupuestosRepetidos(ByVal strIDEjercicio As String, ByVal strIDCentroGestion As String, ByVal strIDCentroCoste As String, Optional ByVal strIDCContable As String = "", Optional ByVal strIDAgrupacion As String = "") As Boolean
        Dim blnRepetido As Boolean = False

        'Comprobar que no haya presupuestos con los mismos datos
        Dim flt As New Filter
        flt.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, strIDEjercicio))
        flt.Add(New StringFilterItem("IdCentroGestion", FilterOperator.Equal, strIDCentroGestion))
        flt.Add(New StringFilterItem("IdCentroCoste", FilterOperator.Equal, strIDCentroCoste))
        If strIDCContable.Length <> 0 Then
            flt.Add(New StringFilterItem("IdCContable", FilterOperator.Equal, strIDCContable))
        Else
            If strIDAgrupacion.Length <> 0 Then
                flt.Add(New StringFilterItem("IDAgrupacion", FilterOperator.Equal, strIDAgrupacion))
            End If
        End If
        ' DataViewRowState.CurrentRows covers the added, modified and unchanged rows and skips
        ' deleted ones, so a key deleted in this session can be entered again.
        Dim dv As DataView = New DataView(jngPresupuesto.DataSource, flt.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)
        If Not dv Is Nothing AndAlso dv.Count > 0 Then
            blnRepetido = True
            Select Case mintTipoPresupuesto
                Case enumTipoPresup.ByCuentaCentro
                    ExpertisApp.GenerateMessage("El Centro de Coste y el Centro de Gestión ya existen en el desglose", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case enumTipoPresup.ByAgrupacionCentro
                    ExpertisApp.GenerateMessage("La Cuenta Contable ya esta asociada a este Centro Coste.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case enumTipoPresup.ByGrupo
                    ExpertisApp.GenerateMessage("La Agrupación ya esta asociada a este Centro Coste.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Select
        End If
        Return blnRepetido
    End Function

    Private Sub jngPresupuesto_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngPresupuesto.RecordAdded
        ' Any committed change makes Apply, and the save on OK, available.
        cmdAplicar.Enabled = True
    End Sub

    Private Sub jngPresupuesto_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngPresupuesto.RecordUpdated
        cmdAplicar.Enabled = True
    End Sub

    Private Sub jngPresupuesto_RecordsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngPresupuesto.RecordsDeleted
        cmdAplicar.Enabled = True
    End Sub

    ''' <summary>
    ''' With levels configured, IDCentroCoste is edited through SubGrid, one 3-character segment per
    ''' level, and unused levels are hidden. With no levels, it becomes a plain text cell with a
    ''' lookup on CentroCosteAnalitica.
    ''' </summary>
    Protected Sub LoadColumns()
        'Al cargar el formulario se comprueba el número de columnas para configurarlas
        '0 Ninguna Columana de analitica
        '1 Una Columana de analitica
        '2 Dos Columanas de analitica
        '3 Tres Columanas de analitica
        '4 Cuatro Columanas de analitica
        '5 Cinco Columanas de analitica

        'Recuperar la cantidad de niveles de analitica
        mNivelesAnalitica = New Parametro().NivelesDeAnalitica

        ' The level count comes from Parametro.NivelesDeAnalitica and is stored for the editor
        ' handlers that follow.
        If mNivelesAnalitica <> 0 Then
            jngPresupuesto.Columns("IDCentroCoste").EditType = Janus.Windows.GridEX.EditType.Custom

            'Formatear los controles del subgrid
            SubGrid.Columns("IDAnalitica1").MaxLength = 3
            ' Every segment is limited to exactly three characters. InitCustomEdit splits the
            ' stored ID and CalcularIDCoste joins it on that fixed width.
            SubGrid.Columns("IDAnalitica1").InputMask = New String("A", 3)
            SubGrid.Columns("IDAnalitica2").MaxLength = 3
            SubGrid.Columns("IDAnalitica2").InputMask = New String("A", 3)
            SubGrid.Columns("IDAnalitica3").MaxLength = 3
            SubGrid.Columns("IDAnalitica3").InputMask = New String("A", 3)
            SubGrid.Columns("IDAnalitica4").MaxLength = 3
            SubGrid.Columns("IDAnalitica4").InputMask = New String("A", 3)
            SubGrid.Columns("IDAnalitica5").MaxLength = 3
            SubGrid.Columns("IDAnalitica5").InputMask = New String("A", 3)

            ' Levels above the count are hidden, locked and stripped of their button. A count of
            ' 5, or any value outside 1 to 4, leaves all five visible.
            Select Case mNivelesAnalitica
                Case 1
                    SubGrid.Columns("IDAnalitica2").Visible = False
                    SubGrid.Columns("IDAnalitica2").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    SubGrid.Columns("IDAnalitica2").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    SubGrid.Columns("IDAnalitica3").Visible = False
                    SubGrid.Columns("IDAnalitica3").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    SubGrid.Columns("IDAnalitica3").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    SubGrid.Columns("IDAnalitica4").Visible = False
                    SubGrid.Columns("IDAnalitica4").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    SubGrid.Columns("IDAnalitica4").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    SubGrid.Columns("IDAnalitica5").Visible = False
                    SubGrid.Columns("IDAnalitica5").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    SubGrid.Columns("IDAnalitica5").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                Case 2
                    SubGrid.Columns("IDAnalitica3").Visible = False
                    SubGrid.Columns("IDAnalitica3").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    SubGrid.Columns("IDAnalitica3").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    SubGrid.Columns("IDAnalitica4").Visible = False
                    SubGrid.Columns("IDAnalitica4").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    SubGrid.Columns("IDAnalitica4").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    SubGrid.Columns("IDAnalitica5").Visible = False
                    SubGrid.Columns("IDAnalitica5").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    SubGrid.Columns("IDAnalitica5").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                Case 3
                    SubGrid.Columns("IDAnalitica4").Visible = False
                    SubGrid.Columns("IDAnalitica4").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    SubGrid.Columns("IDAnalitica4").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    SubGrid.Columns("IDAnalitica5").Visible = False
                    SubGrid.Columns("IDAnalitica5").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    SubGrid.Columns("IDAnalitica5").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                Case 4
                    SubGrid.Columns("IDAnalitica5").Visible = False
                    SubGrid.Columns("IDAnalitica5").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    SubGrid.Columns("IDAnalitica5").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
            End Select

            'Ajustar tamaño de la columna en función del numero de analiticas
            jngPresupuesto.Columns("IDCentroCoste").Width = mNivelesAnalitica * 80

        Else
            ' With no analytic levels the cost centre is typed directly, or picked from
            ' CentroCosteAnalitica.
            jngPresupuesto.Columns("IDCentroCoste").EditType = Janus.Windows.GridEX.EditType.TextBox

            'Carga Tratamiento de Busqueda Avanzada de la Columna Centro de Coste
            jngPresupuesto.AdvSearchColumns.Add("CentroCosteAnalitica", "IDCentroCoste", "IDCentroCoste")
            Dim oAS As ASSelectedColumn
            oAS = New ASSelectedColumn("DescCentroCoste", "DescCentroCoste")
            ' The description selection is attached to the lookup just added, which is taken to be
            ' the last entry in AdvSearchColumns.
            jngPresupuesto.AdvSearchColumns(jngPresupuesto.AdvSearchColumns.Count - 1).SelectedColumns.Add(oAS)

            Dim ico As System.Drawing.Icon
            ' Builds a 16x16 icon from the shared lookup resource and uses its bitmap as the cell
            ' button.
            ico = New System.Drawing.Icon(Resources.AdvSearchIcon, 16, 16)
            jngPresupuesto.Columns("IDCentroCoste").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Image
            jngPresupuesto.Columns("IDCentroCoste").ButtonImage = ico.ToBitmap
            jngPresupuesto.Columns("IDCentroCoste").Width = 100
        End If
    End Sub

    'Para calcular el cod Analitica en el grid
    Private Function CalcularIDCoste() As String
        ' Joins the segments of levels 1..n into one cost-centre ID. When every segment is empty,
        ' the result is an empty string. Otherwise each empty segment is written back into SubGrid
        ' as "@@@" and joined with the others. Example with 3 levels: "A01", "" and "C03" give
        ' "A01@@@C03".
        Dim strIDCoste As String = String.Empty
        'contador de columnas vacias
        Dim intNumNulls As Integer = 0
        Dim intCont As Integer

        'Contar columas vacias
        For intCont = 1 To Me.mNivelesAnalitica
            If [Global].Length(Me.SubGrid.GetValue("IDAnalitica" & intCont)) = 0 Then
                intNumNulls = intNumNulls + 1
            End If
        Next

        'Si todas las columnas son vacias se error
        If intNumNulls = Me.mNivelesAnalitica Then
            ' An empty result makes EndCustomEdit keep the cell's previous value.
            strIDCoste = String.Empty
        Else
            For intCont = 1 To Me.mNivelesAnalitica
                If [Global].Length(Me.SubGrid.GetValue("IDAnalitica" & intCont)) = 0 Then
                    ' The padding is stored in the editor as well, so CrearIDCoste saves "@@@" for
                    ' that level too.
                    Me.SubGrid.SetValue("IDAnalitica" & intCont, New String("@"c, 3))
                End If

                strIDCoste = strIDCoste & Me.SubGrid.GetValue("IDAnalitica" & intCont)
            Next
        End If

        Return strIDCoste
    End Function

    ''' <summary>
    ''' Level 1 always looks up AnaliticaNivel1. For levels 2 to 5, a relation table with at least
    ''' one row (R12, R23, R34, R45) switches the lookup to that relation entity and view,
    ''' restricting codes to allowed pairs with the previous level. An empty relation table leaves
    ''' the plain level entity. All five lookups are created whatever the level count.
    ''' </summary>
    Protected Sub LoadAdvSearchSettings()
        If Me.mNivelesAnalitica <> 0 Then
            Dim ico As System.Drawing.Icon
            Dim dtAnaliticaCombinada1 As DataTable
            Dim dtAnaliticaCombinada2 As DataTable
            Dim dtAnaliticaCombinada3 As DataTable
            Dim dtAnaliticaCombinada4 As DataTable
            Dim flt As Filter

            ico = New System.Drawing.Icon(Resources.AdvSearchIcon, 16, 16)
            Me.sctIDAnalitica1 = New AdvancedSearch
            Me.sctIDAnalitica1.EntityName = "AnaliticaNivel1"
            Me.SubGrid.Columns("IDAnalitica1").ButtonImage = ico.ToBitmap

            'Mira si tiene combinaciones permitidas en R12
            Me.sctIDAnalitica2 = New AdvancedSearch
            ' "TOP 1 *" only probes whether the relation table has any row at all.
            dtAnaliticaCombinada1 = New AnaliticaR12().Filter(flt, , "TOP 1 *")
            If dtAnaliticaCombinada1.Rows.Count > 0 Then
                Me.sctIDAnalitica2.EntityName = "AnaliticaR12"
                Me.sctIDAnalitica2.ViewName = "vFrmAnaliticaR12"
            Else
                Me.sctIDAnalitica2.EntityName = "AnaliticaNivel2"
            End If
            Me.SubGrid.Columns("IDAnalitica2").ButtonImage = ico.ToBitmap

            'Mira si tiene combinaciones permitidas en R23
            Me.sctIDAnalitica3 = New AdvancedSearch
            dtAnaliticaCombinada2 = New AnaliticaR23().Filter(flt, , "TOP 1 *")
            If dtAnaliticaCombinada2.Rows.Count > 0 Then
                Me.sctIDAnalitica3.EntityName = "AnaliticaR23"
                Me.sctIDAnalitica3.ViewName = "vFrmAnaliticaR23"
            Else
                Me.sctIDAnalitica3.EntityName = "AnaliticaNivel3"
            End If
            Me.SubGrid.Columns("IDAnalitica3").ButtonImage = ico.ToBitmap

            'Mira si tiene combinaciones permitidas en R34
            Me.sctIDAnalitica4 = New AdvancedSearch
            dtAnaliticaCombinada3 = New AnaliticaR34().Filter(flt, , "TOP 1 *")
            If dtAnaliticaCombinada3.Rows.Count > 0 Then
                Me.sctIDAnalitica4.EntityName = "AnaliticaR34"
                Me.sctIDAnalitica4.ViewName = "vFrmAnaliticaR34"
            Else
                Me.sctIDAnalitica4.EntityName = "AnaliticaNivel4"
            End If
            Me.SubGrid.Columns("IDAnalitica4").ButtonImage = ico.ToBitmap

            'Mira si tiene combinaciones permitidas en R45
            Me.sctIDAnalitica5 = New AdvancedSearch
            dtAnaliticaCombinada4 = New AnaliticaR45().Filter(flt, , "TOP 1 *")
            If dtAnaliticaCombinada4.Rows.Count > 0 Then
                Me.sctIDAnalitica5.EntityName = "AnaliticaR45"
                Me.sctIDAnalitica5.ViewName = "vFrmAnaliticaR45"
            Else
                Me.sctIDAnalitica5.EntityName = "AnaliticaNivel5"
            End If
            Me.SubGrid.Columns("IDAnalitica5").ButtonImage = ico.ToBitmap
        End If
    End Sub

    ''' <summary>
    ''' Makes sure a CentroCosteAnalitica record exists for the composed ID. When SelOnPrimaryKey
    ''' finds none, a new row with a generic description and the five segments is built on a clone
    ''' of the returned schema and saved through Update. An existing ID is left untouched.
    ''' </summary>
    Private Sub CrearIDCoste(ByVal StrIDCoste As String)
        Dim dtSource As DataTable
        Dim dtTarget As DataTable
        Dim drTarget As DataRow
        Dim objCC As New CentroCosteAnalitica()
        dtSource = objCC.SelOnPrimaryKey(StrIDCoste)
        If dtSource.Rows.Count = 0 Then
            ' Clone copies only the structure, so the new table holds just the one row added
            ' below.
            dtTarget = dtSource.Clone()
            drTarget = dtTarget.NewRow()
            drTarget("IDCentroCoste") = StrIDCoste
            drTarget("DescCentroCoste") = "Centro Coste Analitico"
            drTarget("IDAnalitica1") = Me.SubGrid.GetValue("IDAnalitica1")
            drTarget("IDAnalitica2") = Me.SubGrid.GetValue("IDAnalitica2")
            drTarget("IDAnalitica3") = Me.SubGrid.GetValue("IDAnalitica3")
            drTarget("IDAnalitica4") = Me.SubGrid.GetValue("IDAnalitica4")
            drTarget("IDAnalitica5") = Me.SubGrid.GetValue("IDAnalitica5")
            dtTarget.Rows.Add(drTarget)
            objCC.Update(dtTarget)
        End If
    End Sub

    ''' <summary>
    ''' Validates one segment in two stages. The code must first exist in its level table. For
    ''' levels 2 to 5, the pair of previous and current code must then appear in the relation view,
    ''' but only if that view has any rows at all. On failure it warns, clears the segment and
    ''' returns False. Level 1 is checked only against its table.
    ''' </summary>
    Private Function ComprobarIDAnalitica(ByVal IntLevel As Integer) As Boolean
        Dim objBizSel As BusinessHelper
        Dim dtResult As DataTable

        Select Case IntLevel
            Case 1
                objBizSel = New AnaliticaNivel1()
            Case 2
                objBizSel = New AnaliticaNivel2()
            Case 3
                objBizSel = New AnaliticaNivel3()
            Case 4
                objBizSel = New AnaliticaNivel4()
            Case 5
                objBizSel = New AnaliticaNivel5()
        End Select
        dtResult = objBizSel.SelOnPrimaryKey(Me.SubGrid.GetValue("IDAnalitica" & IntLevel))
        If dtResult.Rows.Count = 0 Then
            ExpertisApp.GenerateMessage("El Código introducido no existe.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.SubGrid.SetValue("IDAnalitica" & IntLevel, String.Empty)
            Return False
        Else
            Dim flt As New Filter
            Dim objBizFil As New DataEngine
            Select Case IntLevel
                Case 2
                    flt.Add("IDAnalitica1", FilterOperator.Equal, Me.SubGrid.GetValue("IDAnalitica1"))
                    flt.Add("IDAnalitica2", FilterOperator.Equal, Me.SubGrid.GetValue("IDAnalitica2"))
                    dtResult = objBizFil.Filter("vFrmAnaliticaR12", flt, , , False, False)
                    If dtResult.Rows.Count = 0 Then
                        ' The unfiltered query tells whether any restriction is configured. An
                        ' empty relation view means every pair is allowed.
                        dtResult = objBizFil.Filter("vFrmAnaliticaR12", New Filter, , , False, False)
                        If dtResult.Rows.Count > 0 Then
                            ExpertisApp.GenerateMessage("El Código introducido no existe.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Me.SubGrid.SetValue("IDAnalitica" & IntLevel, String.Empty)
                            Return False
                        End If
                    End If
                Case 3
                    flt.Add("IDAnalitica2", FilterOperator.Equal, Me.SubGrid.GetValue("IDAnalitica2"))
                    flt.Add("IDAnalitica3", FilterOperator.Equal, Me.SubGrid.GetValue("IDAnalitica3"))
                    dtResult = objBizFil.Filter("vFrmAnaliticaR23", flt, , , False, False)
                    If dtResult.Rows.Count = 0 Then
                        dtResult = objBizFil.Filter("vFrmAnaliticaR23", New Filter, , , False, False)
                        If dtResult.Rows.Count > 0 Then
                            ExpertisApp.GenerateMessage("El Código introducido no existe.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Me.SubGrid.SetValue("IDAnalitica" & IntLevel, String.Empty)
                            Return False
                        End If
                    End If
                Case 4
                    flt.Add("IDAnalitica3", FilterOperator.Equal, Me.SubGrid.GetValue("IDAnalitica3"))
                    flt.Add("IDAnalitica4", FilterOperator.Equal, Me.SubGrid.GetValue("IDAnalitica4"))
                    dtResult = objBizFil.Filter("vFrmAnaliticaR34", flt, , , False, False)
                    If dtResult.Rows.Count = 0 Then
                        dtResult = objBizFil.Filter("vFrmAnaliticaR34", New Filter, , , False, False)
                        If dtResult.Rows.Count > 0 Then
                            ExpertisApp.GenerateMessage("El Código introducido no existe.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Me.SubGrid.SetValue("IDAnalitica" & IntLevel, String.Empty)
                            Return False
                        End If
                    End If
                Case 5
                    flt.Add("IDAnalitica4", FilterOperator.Equal, Me.SubGrid.GetValue("IDAnalitica4"))
                    flt.Add("IDAnalitica5", FilterOperator.Equal, Me.SubGrid.GetValue("IDAnalitica5"))
                    dtResult = objBizFil.Filter("vFrmAnaliticaR45", flt, , , False, False)
                    If dtResult.Rows.Count = 0 Then
                        dtResult = objBizFil.Filter("vFrmAnaliticaR45", New Filter, , , False, False)
                        If dtResult.Rows.Count > 0 Then
                            ExpertisApp.GenerateMessage("El Código introducido no existe.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Me.SubGrid.SetValue("IDAnalitica" & IntLevel, String.Empty)
                            Return False
                        End If
                    End If
            End Select
            Return True
        End If
    End Function

    ''' <summary>
    ''' Clears segments from IntLevelDesde through the configured count. A start beyond the count
    ''' clears nothing.
    ''' </summary>
    Private Sub LimpiarIDAnaliticas(ByVal IntLevelDesde As Integer)
        Dim Cont As Integer
        For Cont = IntLevelDesde To Me.mNivelesAnalitica
            Me.SubGrid.SetValue("IDAnalitica" & Cont, String.Empty)
        Next
    End Sub

    Private Sub jngPresupuesto_InitCustomEdit(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.InitCustomEditEventArgs) Handles jngPresupuesto.InitCustomEdit
        ' A fresh five-column string table is bound on every edit, so no segments carry over from
        ' the previous cell.
        Dim dtAux As New DataTable
        dtAux.Columns.Add("IDAnalitica1", GetType(System.String))
        dtAux.Columns.Add("IDAnalitica2", GetType(System.String))
        dtAux.Columns.Add("IDAnalitica3", GetType(System.String))
        dtAux.Columns.Add("IDAnalitica4", GetType(System.String))
        dtAux.Columns.Add("IDAnalitica5", GetType(System.String))
        SubGrid.DataSource = dtAux

        'Carga el control sobre la celda y pasa al modelo de Multicolumna
        e.EditControl = SubGrid
        SubGrid.Row = -1

        'Carga el contenido de la anatitica en las columnas
        Dim StrAuxIDCCste As String
        ' Nz turns a null cell into an empty string, so an empty cost centre opens with every
        ' segment blank.
        StrAuxIDCCste = Nz(e.Value, String.Empty)
        If [Global].Length(StrAuxIDCCste) > 0 Then
            ' Longitud ends as 3 times the level count (for 1 to 5). Example: 3 levels give 9.
            Dim Longitud As Integer
            Longitud = 0
            If (Me.mNivelesAnalitica >= 1) Then
                Longitud = Longitud + 3
            End If
            If (Me.mNivelesAnalitica >= 2) Then
                Longitud = Longitud + 3
            End If
            If (Me.mNivelesAnalitica >= 3) Then
                Longitud = Longitud + 3
            End If
            If (Me.mNivelesAnalitica >= 4) Then
                Longitud = Longitud + 3
            End If
            If (Me.mNivelesAnalitica = 5) Then
                Longitud = Longitud + 3
            End If
            ' Only an ID of exactly that length is split. Example with 2 levels: "A01B02" gives
            ' "A01" and "B02". An ID of any other length opens with empty segments.
            If Len(StrAuxIDCCste) = Longitud Then
                If (Me.mNivelesAnalitica >= 1) Then
                    Me.SubGrid.SetValue("IDAnalitica1", StrAuxIDCCste.Substring(0, 3))
                End If
                If (Me.mNivelesAnalitica >= 2) Then
                    Me.SubGrid.SetValue("IDAnalitica2", StrAuxIDCCste.Substring(3, 3))
                End If
                If (Me.mNivelesAnalitica >= 3) Then
                    Me.SubGrid.SetValue("IDAnalitica3", StrAuxIDCCste.Substring(6, 3))
                End If
                If (Me.mNivelesAnalitica >= 4) Then
                    Me.SubGrid.SetValue("IDAnalitica4", StrAuxIDCCste.Substring(9, 3))
                End If
                If (Me.mNivelesAnalitica >= 5) Then
                    Me.SubGrid.SetValue("IDAnalitica5", StrAuxIDCCste.Substring(12, 3))
                End If
            End If
        End If
    End Sub

    Private Sub jngPresupuesto_EndCustomEdit(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EndCustomEditEventArgs) Handles jngPresupuesto.EndCustomEdit
        Dim strNewIDCentroCoste As String
        ' Joins the edited segments back into one ID. An empty result leaves the cell value
        ' unchanged.
        strNewIDCentroCoste = Me.CalcularIDCoste()
        If Len(strNewIDCentroCoste) > 0 Then
            e.Value = strNewIDCentroCoste
            ' A non-empty ID is written to the cell and then saved as a cost-centre record if it
            ' does not already exist.
            Me.CrearIDCoste(e.Value)
        End If
    End Sub

    ''' <summary>
    ''' Column index i holds level i + 1. Levels 1 to 4 are validated as soon as the segment reaches
    ''' three characters. On success, later segments are cleared because their combination may no
    ''' longer hold, and focus moves to the next segment, or back to main-grid column 1 after the
    ''' last configured level. On failure, later segments are cleared as well.
    ''' </summary>
    Private Sub SubGrid_CellValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles SubGrid.CellValueChanged
        If e.Column.Index + 1 >= 0 AndAlso e.Column.Index + 1 <= 4 Then
            If Len(CStr(Me.SubGrid.GetValue("IDAnalitica" & e.Column.Index + 1))) = 3 Then
                If Me.ComprobarIDAnalitica(e.Column.Index + 1) = True Then
                    Me.LimpiarIDAnaliticas(e.Column.Index + 2)
                    If e.Column.Index + 1 = Me.mNivelesAnalitica Then
                        jngPresupuesto.Col = 1
                    Else
                        Me.SubGrid.Col = Me.SubGrid.Col + 1
                    End If
                Else
                    'Error en IDAnalitica
                    Me.LimpiarIDAnaliticas(e.Column.Index + 2)
                End If
            End If
        Else
            'Si es la IDanalitica5. Comprobamos si está en las permitidas AnaliticaR45
            If Len(CStr(Me.SubGrid.GetValue("IDAnalitica5"))) = 3 Then
                Me.ComprobarIDAnalitica(e.Column.Index + 1)
                jngPresupuesto.Col = 1
            End If
        End If
    End Sub

    Private Sub SubGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SubGrid.Click
        With Me.SubGrid
            ' The hit test limits the lookup to clicks on a cell, not on headers or empty grid
            ' area.
            Dim ht As Janus.Windows.GridEX.GridArea = .HitTest()
            If ht = Janus.Windows.GridEX.GridArea.Cell Then
                Dim jCol As Janus.Windows.GridEX.GridEXColumn
                ' The clicked column's key picks which level's lookup opens.
                jCol = .ColumnFromPoint()
                If Not jCol Is Nothing Then
                    Select Case jCol.Key
                        Case "IDAnalitica1"
                            Me.sctIDAnalitica1.Open()
                        Case "IDAnalitica2"
                            Me.sctIDAnalitica2.Open()
                        Case "IDAnalitica3"
                            Me.sctIDAnalitica3.Open()
                        Case "IDAnalitica4"
                            Me.sctIDAnalitica4.Open()
                        Case "IDAnalitica5"
                            Me.sctIDAnalitica5.Open()
                    End Select
                End If
            End If
        End With
    End Sub

    Private Sub SubGrid_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SubGrid.KeyUp
        ' F4 opens the lookup for the level of the current column, the keyboard counterpart of
        ' SubGrid_Click.
        If e.KeyCode = Keys.F4 Then
            Select Case Me.SubGrid.Col
                Case Me.SubGrid.Columns("IDAnalitica1").Index
                    Me.sctIDAnalitica1.Open()
                Case Me.SubGrid.Columns("IDAnalitica2").Index
                    Me.sctIDAnalitica2.Open()
                Case Me.SubGrid.Columns("IDAnalitica3").Index
                    Me.sctIDAnalitica3.Open()
                Case Me.SubGrid.Columns("IDAnalitica4").Index
                    Me.sctIDAnalitica4.Open()
                Case Me.SubGrid.Columns("IDAnalitica5").Index
                    Me.sctIDAnalitica5.Open()
            End Select
        End If
    End Sub

    Private Sub SubGrid_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SubGrid.AddingRecord
        ' Every attempt to add a record to the editor is cancelled, so dtAux never gains rows. The
        ' segments are read and written only through GetValue and SetValue.
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Copies the level code from the first selected row. The other four handlers do the same for
    ''' their own level, and the R12 to R45 views carry the same IDAnalitica column names.
    ''' </summary>
    Private Sub sctIDAnalitica1_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles sctIDAnalitica1.SelectionChanged
        Me.SubGrid.SetValue("IDAnalitica1", e.Selected.Rows(0).Item("IDAnalitica1"))
    End Sub

    Private Sub sctIDAnalitica2_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles sctIDAnalitica2.SelectionChanged
        Me.SubGrid.SetValue("IDAnalitica2", e.Selected.Rows(0).Item("IDAnalitica2"))
    End Sub

    Private Sub sctIDAnalitica3_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles sctIDAnalitica3.SelectionChanged
        Me.SubGrid.SetValue("IDAnalitica3", e.Selected.Rows(0).Item("IDAnalitica3"))
    End Sub

    Private Sub sctIDAnalitica4_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles sctIDAnalitica4.SelectionChanged
        Me.SubGrid.SetValue("IDAnalitica4", e.Selected.Rows(0).Item("IDAnalitica4"))
    End Sub

    Private Sub sctIDAnalitica5_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles sctIDAnalitica5.SelectionChanged
        Me.SubGrid.SetValue("IDAnalitica5", e.Selected.Rows(0).Item("IDAnalitica5"))
    End Sub

    ''' <summary>
    ''' Narrows the lookup only when it uses the relation entity and the previous segment is filled.
    ''' It then offers just the codes paired with that previous code. Otherwise the full level list
    ''' is shown.
    ''' </summary>
    Private Sub sctIDAnalitica2_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles sctIDAnalitica2.SetPredefinedFilter
        If sctIDAnalitica2.EntityName = GetType(AnaliticaR12).Name Then
            If [Global].Length(Me.SubGrid.GetValue("IDAnalitica1")) > 0 Then
                e.Filter.Add("IDAnalitica1", FilterOperator.Equal, Me.SubGrid.GetValue("IDAnalitica1"))
            End If
        End If
    End Sub

    Private Sub sctIDAnalitica3_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles sctIDAnalitica3.SetPredefinedFilter
        ' Same rule for level 3: only the R23 pairs that match the level 2 code.
        If sctIDAnalitica3.EntityName = GetType(AnaliticaR23).Name Then
            If [Global].Length(Me.SubGrid.GetValue("IDAnalitica2")) > 0 Then
                e.Filter.Add("IDAnalitica2", FilterOperator.Equal, Me.SubGrid.GetValue("IDAnalitica2"))
            End If
        End If
    End Sub

    Private Sub sctIDAnalitica4_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles sctIDAnalitica4.SetPredefinedFilter
        ' Same rule for level 4: only the R34 pairs that match the level 3 code.
        If sctIDAnalitica4.EntityName = GetType(AnaliticaR34).Name Then
            If [Global].Length(Me.SubGrid.GetValue("IDAnalitica3")) > 0 Then
                e.Filter.Add("IDAnalitica3", FilterOperator.Equal, Me.SubGrid.GetValue("IDAnalitica3"))
            End If
        End If
    End Sub

    Private Sub sctIDAnalitica5_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles sctIDAnalitica5.SetPredefinedFilter
        ' Same rule for level 5: only the R45 pairs that match the level 4 code.
        If sctIDAnalitica5.EntityName = GetType(AnaliticaR45).Name Then
            If [Global].Length(Me.SubGrid.GetValue("IDAnalitica4")) > 0 Then
                e.Filter.Add("IDAnalitica4", FilterOperator.Equal, Me.SubGrid.GetValue("IDAnalitica4"))
            End If
        End If
    End Sub

#End Region

End Class
End Namespace
