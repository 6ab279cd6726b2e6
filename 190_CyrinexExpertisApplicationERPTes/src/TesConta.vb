' Compares, for each customer or supplier account, its accounting balance with its portfolio
' balance over one or more fiscal years, which are typed as a semicolon-separated list. Load picks
' the mode from the program alias, sets default criteria and pre-fills the years. QueryExecuting
' requires a year and adds the account filters. QueryExecuted then merges portfolio balances into
' the grid rows, has RecuperarSaldo rebuild the table, and filters its view by the difference
' choice. With Option Compare Text, string comparisons such as the alias Select Case and the
' account match are case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class TesConta
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

#Region "Definiciones"
    ''' <summary>
    ''' Separator used by Join, Split and InStr on the year box. It is a field, not a constant, so
    ''' it can be reassigned.
    ''' </summary>
    Protected cnCHAR_SEPARADOR_EJERCICIOS As String = ";"
    Protected Const cnNUMERIC_FORMAT As String = "#,##0.00"
    ''' <summary>
    ''' Set only by CheckOrigen. Diario means customer mode; any other value switches the form to
    ''' supplier mode.
    ''' </summary>
    Protected mintPadre As enumOrigenDetalle

    ''' <summary>
    ''' Semicolon-joined list of years that have accounting balances. It stays Nothing when the
    ''' business call returns no years.
    ''' </summary>
    Protected srtEjerActual As String
    ''' <summary>
    ''' Working filter that each query event rebuilds and overwrites.
    ''' </summary>
    Protected objFilter As Filter
#End Region

#Region "Funciones Auxiliares"

    ''' <summary>
    ''' If the alias matches neither case, mintPadre keeps its current value.
    ''' </summary>
    Protected Overridable Sub CheckOrigen()
        Select Case ProgramInfo.Alias
            Case "CONSALDOC"
                mintPadre = enumOrigenDetalle.Diario
            Case "CONSALDOP"
                mintPadre = enumOrigenDetalle.Libro
        End Select
    End Sub

    Protected Overridable Sub LoadEnums()
        CmbResul0.DataSource = EnumData.EnumView("enumBoolean")
        CmbEspecial.DataSource = EnumData.EnumView("enumBoolean")
    End Sub

    Protected Overridable Sub LoadInitFilterCriteria()
        ' Defaults are to show only rows with a difference, with special years not restricted.
        ' FilterCleared restores them.
        CmbResul0.Value = enumBoolean.Yes
        CmbEspecial.Value = enumBoolean.All
    End Sub

    ''' <summary>
    ''' The list of years that have balances is joined into one string. For example, {"2023","2024"}
    ''' becomes "2023;2024". The year box is overwritten only when the result is non-empty.
    ''' </summary>
    Protected Sub SettingEjerciciosSaldosContables()
        Dim srtEjerPredet As String = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf Business.Financiero.EjercicioContable.Predeterminado, Date.MinValue)
        Dim srtEjerPredetB As String = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf Business.Financiero.EjercicioContable.PredeterminadoB, Date.MinValue)

        Dim lstEjerciciosSaldosContables As List(Of String) = ExpertisApp.ExecuteTask(Of Filter, List(Of String))(AddressOf Business.Financiero.EjercicioContable.GetEjerciciosSaldosContables, Nothing)
        If Not lstEjerciciosSaldosContables Is Nothing AndAlso lstEjerciciosSaldosContables.Count > 0 Then
            srtEjerActual = Join(lstEjerciciosSaldosContables.ToArray, cnCHAR_SEPARADOR_EJERCICIOS)
        End If
        If Length(srtEjerActual) > 0 Then FwIEjercicio.Text = srtEjerActual
    End Sub

    ''' <summary>
    ''' Builds AIva = flag AND (IDEjercicio = y1 OR y2 ...) from the chosen special flag and the
    ''' listed years. If any fiscal year row matches, it shows the message. When the combo is All,
    ''' no item is added, Count stays 0 and nothing is queried.
    ''' </summary>
    Private Sub ValidarEjerciciosEspeciales()
        If (Length(FwIEjercicio.Text) = 0) Then
            Exit Sub
        End If

        ' A trailing separator, as in "2024;", splits into {"2024",""}, so an empty year item is
        ' also added to the OR group.
        Dim arrEjercicios() As String = Split(FwIEjercicio.Text, cnCHAR_SEPARADOR_EJERCICIOS, , vbTextCompare)
        Dim filEspecial As New Filter
        Dim filUnion As New Filter(FilterUnionOperator.Or)
        Dim strEjercicio As String
        Dim strMensaje As String
        Select Case CmbEspecial.Value
            Case enumBoolean.No
                Call filEspecial.Add(New BooleanFilterItem("AIva", False))
                Call filEspecial.Add(filUnion)
                For Each strEjercicio In arrEjercicios
                    Call filUnion.Add(New StringFilterItem("IDEjercicio", strEjercicio))
                Next
                strMensaje = "Los Ejercicios deben ser No Especiales."
            Case enumBoolean.Yes
                Call filEspecial.Add(New BooleanFilterItem("AIva", True))
                Call filEspecial.Add(filUnion)
                For Each strEjercicio In arrEjercicios
                    Call filUnion.Add(New StringFilterItem("IDEjercicio", strEjercicio))
                Next
                strMensaje = "Los Ejercicios deben ser Especiales."
        End Select

        If filEspecial.Count > 0 Then
            Dim dt As DataTable = New Business.Financiero.EjercicioContable().Filter(filEspecial, Nothing, Nothing)
            If dt.Rows.Count > 0 Then
                ExpertisApp.GenerateMessage(strMensaje, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Filter for the grid query, using the view's combined column names. A blank box adds no item,
    ''' so blank criteria leave the filter empty.
    ''' </summary>
    Protected Overridable Function ConstruirFiltroConsulta() As Filter
        Dim fltAux As New Filter

        If mintPadre = enumOrigenDetalle.Diario Then
            If Length(FwICliente.Text) > 0 Then _
                Call fltAux.Add("IDClienteProveedor", FilterOperator.Equal, FwICliente.Text, FilterType.String)
        Else
            If Length(FwIProveedor.Text) > 0 Then _
                Call fltAux.Add("IDClienteProveedor", FilterOperator.Equal, FwIProveedor.Text, FilterType.String)
        End If

        If Length(FwIContable.Text) > 0 Then _
            Call fltAux.Add("CCClienteProveedor", FilterOperator.Equal, FwIContable.Text, FilterType.String)

        If Length(FwITitulo.Text) > 0 Then _
            Call fltAux.Add(New LikeFilterItem("Titulo", FwITitulo.Text))

        Return fltAux
    End Function

    ''' <summary>
    ''' Mirrors ConstruirFiltroConsulta but uses the column names that SaldoCartera expects:
    ''' IDCliente or IDProveedor, and CContable.
    ''' </summary>
    Protected Overridable Function ConstruirFiltroSaldoCartera() As Filter
        Dim fltAux As New Filter

        If mintPadre = enumOrigenDetalle.Diario Then
            If Length(FwICliente.Text) > 0 Then _
                Call fltAux.Add("IDCliente", FilterOperator.Equal, FwICliente.Text, FilterType.String)
        Else
            If Length(FwIProveedor.Text) > 0 Then _
                Call fltAux.Add("IDProveedor", FilterOperator.Equal, FwIProveedor.Text, FilterType.String)
        End If

        If Length(FwIContable.Text) > 0 Then _
            Call fltAux.Add("CContable", FilterOperator.Equal, FwIContable.Text, FilterType.String)

        If Length(FwITitulo.Text) > 0 Then _
            Call fltAux.Add(New LikeFilterItem("Titulo", FwITitulo.Text))

        Return fltAux
    End Function

    ''' <summary>
    ''' Yes keeps rows with a non-zero difference and No keeps zero differences. All or an unset
    ''' combo (Nz) adds nothing.
    ''' </summary>
    Protected Overridable Function ConstruirFiltroDiferencia() As Filter
        Dim fltAux As New Filter
        If (Nz(CmbResul0.Value, enumBoolean.All) <> enumBoolean.All) Then
            If CmbResul0.Value = enumBoolean.Yes Then
                Call fltAux.Add("DiferenciaCarteraConta", FilterOperator.Unequal, 0, FilterType.Numeric)
            ElseIf CmbResul0.Value = enumBoolean.No Then
                Call fltAux.Add("DiferenciaCarteraConta", FilterOperator.Equal, 0, FilterType.Numeric)
            End If
        End If

        Return fltAux
    End Function

#End Region

#Region "Eventos del Objeto (UI)"

    ''' <summary>
    ''' CheckOrigen must run first, because mintPadre decides the grid view and which fields are
    ''' shown here, and it drives every later query. The DesignMode guard keeps the designer from
    ''' calling business tasks.
    ''' </summary>
    Private Sub TesConta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            CheckOrigen()
            LoadEnums()
            LoadInitFilterCriteria()

            Call SettingEjerciciosSaldosContables()

            ' Supplier mode switches the entity and view, swaps the customer field for the
            ' supplier field, relabels the columns and hides the two collection columns.
            If mintPadre <> enumOrigenDetalle.Diario Then
                Grid.EntityName = "Pago"
                Grid.ViewName = "vCtlCIComparacionSaldoPago"

                FwICliente.Visible = False
                lblFwiIDCliente.Visible = False
                FwIProveedor.Visible = True
                lblFwiIDProveedor.Visible = True
                FwIProveedor.Focus()

                Grid.Columns("ClienteProveedor").Caption = "Proveedor"
                Grid.Columns("CCClienteProveedor").Caption = "CCProveedor"

                Grid.Columns("GestionCobros").Visible = False
                Grid.Columns("Efectos").Visible = False
            End If
        End If
    End Sub

    Private Sub TesConta_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        Call LoadInitFilterCriteria()
    End Sub

    ''' <summary>
    ''' With no year, the query is cancelled before any filter is built. Rows without an account are
    ''' excluded, since the later merge matches on that account.
    ''' </summary>
    Private Sub TesConta_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        If Length(FwIEjercicio.Text) = 0 Then
            ExpertisApp.GenerateMessage("Para poder filtrar debe introducir un Ejercicio Contable.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            Exit Sub
        End If
        objFilter = ConstruirFiltroConsulta()

        Call e.Filter.Add(objFilter)

        Call e.Filter.Add(New IsNullFilterItem("CCClienteProveedor", False))
    End Sub

    ''' <summary>
    ''' Runs only when the query returned rows. Portfolio balances are fetched with the same mode
    ''' and special flag as the grid.
    ''' </summary>
    Private Sub TesConta_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted
        If Grid.RecordCount > 0 Then
            objFilter = ConstruirFiltroSaldoCartera()
            Dim datSaldoCartera As New Business.Financiero.DiarioContable.DataSaldoCartera(mintPadre, CmbEspecial.Value, objFilter)
            Dim dt As DataTable = ExpertisApp.ExecuteTask(Of Business.Financiero.DiarioContable.DataSaldoCartera, DataTable) _
                                                (AddressOf Business.Financiero.DiarioContable.SaldoCartera, datSaldoCartera)

            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                ' Asignamos los Saldos Contables en el grid de cabecera
                For Each row As DataRow In CType(Grid.DataSource, DataTable).Rows
                    ' Takes the first portfolio row whose CContable equals the grid row's account.
                    ' Under Option Compare Text this match ignores case.
                    Dim dr As DataRow = (From itm As DataRow In dt _
                                         Where itm("CContable") = row("CCClienteProveedor") _
                                         Select itm).FirstOrDefault

                    ' A missing match or a zero amount leaves the row's SaldoCartera untouched.
                    If Not dr Is Nothing AndAlso dr("ImpVencimientoA") <> 0 Then
                        row("SaldoCartera") = dr("ImpVencimientoA")
                    End If
                Next

                ' Recuperamos los saldos de los Cobros y sus gestiones
                Dim datRecuperarSaldo As New Business.Financiero.DiarioContable.DataRecuperarSaldo _
                        (Grid.DataSource, FwIEjercicio.Text, mintPadre, CmbEspecial.Value)
                ' RecuperarSaldo receives the merged grid table, the raw year text, the mode and
                ' the special flag. Its result replaces the grid source.
                Dim dtDataGrid As DataTable = ExpertisApp.ExecuteTask(Of Business.Financiero.DiarioContable.DataRecuperarSaldo, _
                        DataTable)(AddressOf Business.Financiero.DiarioContable.RecuperarSaldo, datRecuperarSaldo)

                objFilter = ConstruirFiltroDiferencia()
                ' The difference filter is applied as an ADO RowFilter on the returned table's
                ' view rather than in the query, so it acts on the values that RecuperarSaldo
                ' produced.
                dtDataGrid.DefaultView.RowFilter = objFilter.Compose(New AdoFilterComposer)
                Grid.DataSource = dtDataGrid.DefaultView
            End If
        End If
    End Sub

    ''' <summary>
    ''' A single year with no separator gets one appended, so "2024" becomes "2024;". Text that
    ''' already contains ";" is left as typed.
    ''' </summary>
    Private Sub FwIEjercicio_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles FwIEjercicio.Validated
        If Length(FwIEjercicio.Text) > 0 AndAlso InStr(FwIEjercicio.Text, cnCHAR_SEPARADOR_EJERCICIOS, vbTextCompare) = 0 Then
            FwIEjercicio.Text = FwIEjercicio.Text & cnCHAR_SEPARADOR_EJERCICIOS
        End If
    End Sub

    ''' <summary>
    ''' Limits the account lookup to the listed years through an OR group with one item per year.
    ''' </summary>
    Private Sub FwIContable_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles FwIContable.SetPredefinedFilter
        If Length(FwIEjercicio.Text) > 0 Then
            Dim fltEje As New Filter(FilterUnionOperator.Or)
            Dim lstIDEjercicio As List(Of String) = Split(FwIEjercicio.Text, cnCHAR_SEPARADOR_EJERCICIOS, , vbTextCompare).ToList()
            If Not lstIDEjercicio Is Nothing AndAlso lstIDEjercicio.Count > 0 Then
                For Each srtID As String In lstIDEjercicio
                    Call fltEje.Add(New StringFilterItem("IDEjercicio", srtID))
                Next
            End If
            Call e.Filter.Add(fltEje)
        End If
    End Sub

    ''' <summary>
    ''' The year lookup offers only years with AIva = True.
    ''' </summary>
    Private Sub FwIEjercicio_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles FwIEjercicio.SetPredefinedFilter
        Call e.Filter.Add("AIva", FilterOperator.Equal, True, FilterType.Boolean)
    End Sub

    ''' <summary>
    ''' Reapplies the numeric format to the three amount columns each time a row is formatted.
    ''' </summary>
    Private Sub Grid_FormattingRow(sender As Object, e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        Grid.Columns("Efectos").FormatString = cnNUMERIC_FORMAT
        Grid.Columns("GestionCobros").FormatString = cnNUMERIC_FORMAT
        Grid.Columns("Diferencia").FormatString = cnNUMERIC_FORMAT
    End Sub

    ''' <summary>
    ''' Re-checks the listed years whenever the special flag changes.
    ''' </summary>
    Private Sub CmbEspecial_ValueChanged(sender As Object, e As System.EventArgs) Handles CmbEspecial.ValueChanged
        ValidarEjerciciosEspeciales()
    End Sub

    ''' <summary>
    ''' Re-checks the years when the year box loses focus.
    ''' </summary>
    Private Sub FwIEjercicio_LostFocus(sender As Object, e As System.EventArgs) Handles FwIEjercicio.LostFocus
        ValidarEjerciciosEspeciales()
    End Sub

#End Region

End Class
