' Builds a survey query screen: the upper grid lists every survey question loaded from
' vCIEncuestasPreguntas, where the user enters a value and operator per question, and the lower
' grid shows the matching records. When a question row is selected, its Valor editor is
' reconfigured to suit its TipoCuestion. UpdatingCell and the advanced search event keep DescValor
' as readable text for the entered value. On query execution the filled rows become one Filter,
' joined by OR or AND, and are sent to EmpresaCuestion.GetCIEmpresaCuestiones. Option Compare Text
' makes string comparisons in this file, such as column keys and Select Case on strings,
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.DatosAuxiliares
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class CIEncuestas

    ''' <summary>
    ''' Template copy of the question rows with the added criteria columns; the grid is only ever
    ''' bound to copies of it, so it keeps the untouched starting state that FilterCleared restores.
    ''' </summary>
    Private mdtEncuesta As DataTable

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Private Sub CIEncuestas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadGridActions()
        LoadEnums()
        LoadDatosPreguntasEncuesta()
        ' Registers the result grid as the form's primary object, after the criteria grid has been
        ' bound and the query buttons have been enabled.
        Me.SetCIPrimaryObject(DirectCast(Me.GridResultado, ICICheck), False)
    End Sub

    Private Sub LoadDatosPreguntasEncuesta()
        Dim row As DataRow
        ' Valor, DescValor and Operador do not come from the view; they are added on the client to
        ' hold each question's search criterion.
        mdtEncuesta = New DataEngine().Filter("vCIEncuestasPreguntas")
        mdtEncuesta.Columns.Add("Valor", GetType(String))
        mdtEncuesta.Columns.Add("DescValor", GetType(String))
        mdtEncuesta.Columns.Add("Operador", GetType(Integer))
        ' Every question starts with the Igual operator, so a value typed without choosing an
        ' operator is searched for as an equality.
        For Each row In mdtEncuesta.Rows
            row("Operador") = enumOperadores.Igual
        Next
        ' A copy is bound so user edits never reach mdtEncuesta.
        GridConsulta.DataSource = mdtEncuesta.Copy
        Execute() ' Para activar los botones de consulta y demás
    End Sub

    Private Sub LoadGridActions()
        ' Both actions read IDEmpresa from the current result row, so the result table must carry
        ' that column.
        GridResultado.Actions.Add("Abrir Cuenta", AddressOf AccionAbrirEmpresa, ExpertisApp.GetIcon("xEmpresas1.ico"))
        GridResultado.Actions.Add("Abrir Encuesta", AddressOf AccionAbrirEmpresaCuestion, ExpertisApp.GetIcon("folder_movie.ico"))
    End Sub
    Private Sub LoadEnums()
        ' Turns the Operador column into a list of the enumOperadores values, which QueryExecuting
        ' later casts back to the enum.
        UI.EnumData.PopulateValueList("enumOperadores", Me.GridConsulta.Columns("Operador"))
    End Sub

    Private Sub AccionAbrirEmpresa()
        CargarMantenimiento("MNTEMPRESA", New StringFilterItem("IDEmpresa", Me.GridResultado.GetValue("IDEmpresa")), Nothing)
    End Sub

    Private Sub AccionAbrirEmpresaCuestion()
        CargarMantenimiento("EMPCUESTION", New StringFilterItem("IDEmpresa", Me.GridResultado.GetValue("IDEmpresa")), Nothing)
    End Sub
    ''' <summary>
    ''' Must run after RetrieveStructure has created the drop-down columns; it keeps Value and Text
    ''' visible and hides any other column.
    ''' </summary>
    Private Sub ConfigColumnsDropDown()
        Dim Col As Janus.Windows.GridEX.GridEXColumn
        For Each Col In Me.GridConsulta.Columns("Valor").DropDown.Columns
            Select Case Col.Key
                Case "Value"
                    Col.Width = 50
                    Col.Caption = "Valor"
                Case "Text"
                    Col.Width = 150
                    Col.Caption = "Texto"
                Case Else
                    Col.Visible = False
            End Select
        Next
    End Sub
    ''' <summary>
    ''' Replaces the Valor drop-down with the entries of the named enum; the stored cell value is
    ''' the enum Value while the user sees its Text.
    ''' </summary>
    Private Sub LoadDropDownEnumerado(ByVal Enumerado As String)
        Dim mdt As DataTable
        Dim dp As Janus.Windows.GridEX.GridEXDropDown
        mdt = New UI.EnumData(Enumerado).EnumView.ToTable
        dp = New Janus.Windows.GridEX.GridEXDropDown
        dp.SetDataBinding(mdt, String.Empty)
        dp.DisplayMember = "Text"
        dp.ValueMember = "Value"
        dp.RetrieveStructure()
        Me.GridConsulta.Columns("Valor").DropDown = dp
        Me.GridConsulta.Columns("Valor").EditType = Janus.Windows.GridEX.EditType.Combo
        ConfigColumnsDropDown()
    End Sub

    ''' <summary>
    ''' Undoes the Entidad configuration (button column, ellipsis, advanced search link) left by a
    ''' previously selected row before the new row's editor is set.
    ''' </summary>
    Private Sub ClearSearchControl()
        Me.GridConsulta.Columns("Valor").ColumnType = Janus.Windows.GridEX.ColumnType.Text
        Me.GridConsulta.Columns("Valor").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
        If Not Me.GridConsulta.AdvSearchColumns("Valor") Is Nothing Then
            Me.GridConsulta.AdvSearchColumns.Remove(Me.GridConsulta.AdvSearchColumns("Valor"))
        End If
    End Sub
    Private Sub GridConsulta_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridConsulta.SelectionChanged
        ClearSearchControl()
        With Me.GridConsulta
            Dim TipoCuestion As enumprtTipoParametro
            Dim columna As AdvSearchColumn
            ' These columns describe the question itself, so they are locked again on every
            ' selection change.
            .Columns("Entidad").EditType = Janus.Windows.GridEX.EditType.NoEdit
            .Columns("CampoEntidad").EditType = Janus.Windows.GridEX.EditType.NoEdit
            .Columns("NombEnumerado").EditType = Janus.Windows.GridEX.EditType.NoEdit

            ' A row without TipoCuestion falls through to the plain text box below.
            If Not .GetValue("TipoCuestion") Is Nothing AndAlso _
                Not .GetValue("TipoCuestion") Is System.DBNull.Value Then
                TipoCuestion = .GetValue("TipoCuestion")
                Select Case TipoCuestion
                    Case enumprtTipoParametro.Valores
                        ' Yes/No questions use enumSiNo; the chosen Value is later passed through
                        ' CBool in ADDNewFilter.
                        LoadDropDownEnumerado("enumSiNo")
                    Case enumprtTipoParametro.Memo, enumprtTipoParametro.Texto, enumprtTipoParametro.Importe
                        .Columns("Valor").EditType = Janus.Windows.GridEX.EditType.TextBox
                    Case enumprtTipoParametro.Fecha
                        .Columns("Valor").EditType = Janus.Windows.GridEX.EditType.Calendar
                    ' A defined-values question with no enum name has nothing to list, so its
                    ' value cannot be edited.
                    Case enumprtTipoParametro.Valores_Definidos
                        If Not .GetValue("NombEnumerado") Is Nothing AndAlso _
                            Not .GetValue("NombEnumerado") Is System.DBNull.Value Then
                            LoadDropDownEnumerado(.GetValue("NombEnumerado"))
                        Else
                            .Columns("Valor").EditType = Janus.Windows.GridEX.EditType.NoEdit
                        End If
                    Case enumprtTipoParametro.Entidad
                        If Not .GetValue("CampoEntidad") Is Nothing AndAlso _
                                Not .GetValue("CampoEntidad") Is System.DBNull.Value Then
                            .Columns("Valor").ColumnType = Janus.Windows.GridEX.ColumnType.Button
                            .Columns("Valor").EditType = Janus.Windows.GridEX.EditType.TextBox
                            .Columns("Valor").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                            ' Links Valor to the question's entity and field, so the ellipsis
                            ' opens a search over that entity and its choice raises
                            ' AdvSearchSelectionChanged.
                            columna = New AdvSearchColumn("Valor", .GetValue("Entidad").ToString, .GetValue("CampoEntidad").ToString)
                            .AdvSearchColumns.Add(columna)
                        Else
                            ' An entity question without CampoEntidad cannot build a search, so
                            ' editing is blocked.
                            .Columns("Valor").EditType = Janus.Windows.GridEX.EditType.NoEdit
                        End If
                End Select

            Else
                ' The box is editable, but UpdatingCell cancels any non-empty value here because
                ' the row has no TipoCuestion.
                .Columns("Valor").EditType = Janus.Windows.GridEX.EditType.TextBox
            End If
        End With
    End Sub

    ''' <summary>
    ''' Keeps DescValor as the display form of the value being written to Valor; other columns pass
    ''' through untouched.
    ''' </summary>
    Private Sub GridConsulta_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GridConsulta.UpdatingCell
        With Me.GridConsulta
            If e.Column.Key = "Valor" Then
                If Length(e.Value) > 0 Then
                    If Length(.Value("TipoCuestion")) > 0 Then
                        ' The description is chosen by type: enum text for Yes/No and defined
                        ' values, formatted text for dates and amounts, and the raw text for memo
                        ' and text questions.
                        Select Case CType(.GetValue("TipoCuestion"), enumprtTipoParametro)
                            Case enumprtTipoParametro.Valores
                                .Value("DescValor") = CommonMembers.RecuperarDescripcionEnumerado("enumSiNo", e.Value)
                            ' No description is set here for entity questions;
                            ' AdvSearchSelectionChanged fills it from the search selection.
                            Case enumprtTipoParametro.Entidad
                            Case enumprtTipoParametro.Valores_Definidos
                                .Value("DescValor") = CommonMembers.RecuperarDescripcionEnumerado(.Value("NombEnumerado"), e.Value)
                            Case enumprtTipoParametro.Fecha
                                .Value("DescValor") = FormatDateTime(e.Value, DateFormat.GeneralDate)
                            Case enumprtTipoParametro.Importe
                                ' Shows the amount with two decimals, so 3.14159 is described as
                                ' 3.14.
                                .Value("DescValor") = FormatNumber(e.Value, 2)
                            Case enumprtTipoParametro.Memo
                                .Value("DescValor") = e.Value
                            Case enumprtTipoParametro.Texto
                                .Value("DescValor") = e.Value
                        End Select
                    Else
                        'VISUALIZAR UN MENSAJE 
                        e.Cancel = True
                        ExpertisApp.GenerateMessage("La Cuestión seleccionada no tiene un Tipo Cuestión.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If

                Else
                    ' Clearing Valor clears its description too, so the row no longer appears
                    ' filled.
                    .Value("DescValor") = System.DBNull.Value
                End If
            End If
        End With
    End Sub

    Private Sub GridConsulta_AdvSearchSelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchSelectionChangedEventArgs) Handles GridConsulta.AdvSearchSelectionChanged
        If e.Key = "Valor" Then
            ' Takes the second column of the first selected search row as the description of the
            ' chosen entity value.
            Me.GridConsulta.Value("DescValor") = e.Selected.Rows(0).Item(1)
        End If
    End Sub

#Region "Encuestas"
    ''' <summary>
    ''' Replaces the standard query with a filter built from the criteria grid; when RecordsState is
    ''' NoRecords nothing here runs and the query is not cancelled.
    ''' </summary>
    Private Sub CIEncuestas_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        If Me.RecordsState <> UI.RecordsState.NoRecords Then
            ' Cancelling stops the framework's own query, because the result grid is filled
            ' directly at the end of this handler.
            e.Cancel = True
            Dim dtCuestion As DataTable
            Dim dtEmpresaCuestiones As DataTable
            dtCuestion = CType(Me.GridConsulta.DataSource, DataTable)
            Dim filtroCuestiones As Filter
            ' The OR option lets a record match any filled question; otherwise it must match all
            ' of them.
            If optOR.Checked = True Then
                filtroCuestiones = New Filter(FilterUnionOperator.Or)
            Else
                filtroCuestiones = New Filter(FilterUnionOperator.And)
            End If
            Dim rowCuestiones() As DataRow
            ' Only rows whose Valor passes the not-null test become conditions; questions left
            ' blank play no part in the search.
            rowCuestiones = dtCuestion.Select(New IsNullFilterItem("Valor", False).Compose(New AdoFilterComposer))

            For i As Integer = 0 To rowCuestiones.Length - 1
                Dim Row As DataRow = rowCuestiones(i)
                Dim filtroCuestion As New Filter
                filtroCuestion.Add(New NumberFilterItem("IDCuestion", Row("IDCuestion")))
                ' Each question becomes IDCuestion plus a value condition; for example, question 7
                ' of type Texto with Contiene and "abc" gives IDCuestion = 7 and Valor LIKE
                ' '%abc%'. A null Operador is treated as Igual.
                filtroCuestion.Add(ADDNewFilter(CType(Row("TipoCuestion"), enumprtTipoParametro), CType(Nz(Row("Operador"), enumOperadores.Igual), enumOperadores), CType(Row("Valor"), String)))
                If Length(Me.cbxFechaEncuesta.Value) > 0 Then filtroCuestion.Add(New DateFilterItem("FechaEncuesta", Me.cbxFechaEncuesta.Value))
                filtroCuestiones.Add(filtroCuestion)
            Next

            ' The date goes into each question's condition, so it restricts the result whichever
            ' option is checked; with no question values it is the only condition.
            If Length(Me.cbxFechaEncuesta.Value) > 0 AndAlso rowCuestiones.Length = 0 Then
                filtroCuestiones.Add(New DateFilterItem("FechaEncuesta", Me.cbxFechaEncuesta.Value))
            End If

            ' The combined filter is run through GetCIEmpresaCuestiones and the returned table is
            ' bound directly to the result grid.
            dtEmpresaCuestiones = ExpertisApp.ExecuteTask(Of Filter, DataTable)(AddressOf EmpresaCuestion.GetCIEmpresaCuestiones, filtroCuestiones)
            Me.GridResultado.DataSource = dtEmpresaCuestiones
        End If
    End Sub


    ''' <summary>
    ''' Returns a Filter holding one condition on the Valor column, built from the operator and the
    ''' question type; a combination not listed below returns an empty Filter.
    ''' </summary>
    Private Function ADDNewFilter(ByVal TipoCuestion As enumprtTipoParametro, _
                               ByVal operador As enumOperadores, ByVal Value As String) As Filter

        ADDNewFilter = New Filter()
        Select Case operador
            Case enumOperadores.Igual
                Select Case TipoCuestion
                    Case enumprtTipoParametro.Valores
                        ' Yes/No values are compared as booleans, so Value must be convertible by
                        ' CBool.
                        ADDNewFilter.Add(New BooleanFilterItem("Valor", CBool(Value)))
                    Case enumprtTipoParametro.Fecha
                        ADDNewFilter.Add(New DateFilterItem("Valor", CDate(Value)))
                    ' Memo, amount and defined-value questions compare Valor as a string, just
                    ' like the Texto and Entidad group below.
                    Case enumprtTipoParametro.Memo, enumprtTipoParametro.Importe, enumprtTipoParametro.Valores_Definidos
                        ADDNewFilter.Add(New StringFilterItem("Valor", Value))
                    Case enumprtTipoParametro.Texto, enumprtTipoParametro.Entidad
                        ADDNewFilter.Add(New StringFilterItem("Valor", Value))
                End Select
            Case enumOperadores.Distinto
                Select Case TipoCuestion
                    Case enumprtTipoParametro.Valores
                        ADDNewFilter.Add(New BooleanFilterItem("Valor", FilterOperator.NotEqual, CBool(Value)))
                    Case enumprtTipoParametro.Fecha
                        ADDNewFilter.Add(New DateFilterItem("Valor", FilterOperator.NotEqual, CDate(Value)))
                    Case enumprtTipoParametro.Memo, enumprtTipoParametro.Importe, enumprtTipoParametro.Valores_Definidos
                        ADDNewFilter.Add(New StringFilterItem("Valor", FilterOperator.NotEqual, Value))
                    Case enumprtTipoParametro.Texto, enumprtTipoParametro.Entidad
                        ADDNewFilter.Add(New StringFilterItem("Valor", FilterOperator.NotEqual, Value))
                End Select
            Case enumOperadores.Mayor
                Select Case TipoCuestion
                    Case enumprtTipoParametro.Valores
                        ADDNewFilter.Add(New BooleanFilterItem("Valor", FilterOperator.Greater, CBool(Value)))
                    Case enumprtTipoParametro.Fecha
                        ADDNewFilter.Add(New DateFilterItem("Valor", FilterOperator.Greater, CDate(Value)))
                    Case enumprtTipoParametro.Memo, enumprtTipoParametro.Importe, enumprtTipoParametro.Valores_Definidos
                        ADDNewFilter.Add(New StringFilterItem("Valor", FilterOperator.Greater, Value))
                    Case enumprtTipoParametro.Texto, enumprtTipoParametro.Entidad
                        ADDNewFilter.Add(New StringFilterItem("Valor", FilterOperator.Greater, Value))
                End Select
            Case enumOperadores.Menor
                Select Case TipoCuestion
                    Case enumprtTipoParametro.Valores
                        ADDNewFilter.Add(New BooleanFilterItem("Valor", FilterOperator.Less, CBool(Value)))
                    Case enumprtTipoParametro.Fecha
                        ADDNewFilter.Add(New DateFilterItem("Valor", FilterOperator.Less, CDate(Value)))
                    Case enumprtTipoParametro.Memo, enumprtTipoParametro.Importe, enumprtTipoParametro.Valores_Definidos
                        ADDNewFilter.Add(New StringFilterItem("Valor", FilterOperator.Less, Value))
                    Case enumprtTipoParametro.Texto, enumprtTipoParametro.Entidad
                        ADDNewFilter.Add(New StringFilterItem("Valor", FilterOperator.Less, Value))
                End Select
            Case enumOperadores.MayorIgual
                Select Case TipoCuestion
                    Case enumprtTipoParametro.Valores
                        ADDNewFilter.Add(New BooleanFilterItem("Valor", FilterOperator.GreaterThanEqual, CBool(Value)))
                    Case enumprtTipoParametro.Fecha
                        ADDNewFilter.Add(New DateFilterItem("Valor", FilterOperator.GreaterThanEqual, CDate(Value)))
                    Case enumprtTipoParametro.Memo, enumprtTipoParametro.Importe, enumprtTipoParametro.Valores_Definidos
                        ADDNewFilter.Add(New StringFilterItem("Valor", FilterOperator.GreaterThanEqual, Value))
                    Case enumprtTipoParametro.Texto, enumprtTipoParametro.Entidad
                        ADDNewFilter.Add(New StringFilterItem("Valor", FilterOperator.GreaterThanEqual, Value))
                End Select
            Case enumOperadores.MenorIgual
                Select Case TipoCuestion
                    Case enumprtTipoParametro.Valores
                        ADDNewFilter.Add(New BooleanFilterItem("Valor", FilterOperator.LessThanEqual, CBool(Value)))
                    Case enumprtTipoParametro.Fecha
                        ADDNewFilter.Add(New DateFilterItem("Valor", FilterOperator.LessThanEqual, CDate(Value)))
                    Case enumprtTipoParametro.Memo, enumprtTipoParametro.Importe, enumprtTipoParametro.Valores_Definidos
                        ADDNewFilter.Add(New StringFilterItem("Valor", FilterOperator.LessThanEqual, Value))
                    Case enumprtTipoParametro.Texto, enumprtTipoParametro.Entidad
                        ADDNewFilter.Add(New StringFilterItem("Valor", FilterOperator.LessThanEqual, Value))
                End Select
            ' Contains and does-not-contain ignore the question type and wrap the value in %
            ' wildcards, so "abc" becomes "%abc%"; the third argument is True here and False for
            ' NoConetiene.
            Case enumOperadores.Contiene
                ADDNewFilter.Add(New LikeFilterItem("Valor", "%" & Value & "%", True))
            Case enumOperadores.NoConetiene
                ADDNewFilter.Add(New LikeFilterItem("Valor", "%" & Value & "%", False))

        End Select

    End Function

#End Region

    ''' <summary>
    ''' Rebinding a fresh copy of the template drops every entered value and description and resets
    ''' all operators to Igual.
    ''' </summary>
    Private Sub CIEncuestas_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        Me.GridConsulta.DataSource = mdtEncuesta.Copy
    End Sub


    ''' <summary>
    ''' Shows or hides the criteria frame each time the command is clicked.
    ''' </summary>
    Private Sub VerCriterios1_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles VerCriterios1.Click
        Me.FraCriterios.Visible = Not Me.FraCriterios.Visible
    End Sub

End Class
