' Maintains formula records: on navigation, on record adding and when the ID box loses focus, the
' editor is loaded with the current row's formula text. When the record has an ID, the editor's
' component table also becomes the shared mdtComponentesFormula. That table feeds the
' characteristics grid, whose values the user fills in before an evaluation task is run and its
' result is shown in a second grid. Evaluation requires the current row to be flagged Validada,
' and editing a value rebuilds the shared table through a separate task. Option Compare Text makes
' the string comparisons below case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.IO
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DA
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Configurador
Imports Cyrinex.Expertis.Business.Negocio
Imports system.ComponentModel
Imports Janus.Windows.GridEX

Partial Public Class MntoFormula
    Inherits SimpleMnto

    ''' <summary>
    ''' Component table taken from the editor and bound to GridCaracteristicas; it is replaced after
    ''' each value edit and its Valor cells are partly cleared before each evaluation.
    ''' </summary>
    Private mdtComponentesFormula As DataTable

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Actions are registered only at run time, so the designer never builds toolbar or grid
    ''' commands.
    ''' </summary>
    Private Sub MntoFormula_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Me.DesignMode Then
            LoadToolbarActions()
            LoadGridActions()
        End If
    End Sub

    Private Sub LoadToolbarActions()
        Me.FormActions.Add("Duplicar Fórmula", AddressOf AccionDuplicarFormula)
        Me.FormActions.Add("Evaluar Fórmula", AddressOf AccionEvaluarFormula)
    End Sub

    ''' <summary>
    ''' The dialog starts with the current description; on OK the duplicate task receives the source
    ''' ID from txtIdFormula plus the new ID and description, and the user may then jump to the new
    ''' record, found by filtering on the new ID. Cancelling the dialog does nothing.
    ''' </summary>
    Private Sub AccionDuplicarFormula()
        Dim frm As New frmDuplicarFormula

        frm.DescFormula = Me.txtDescFormula.Text

        If (frm.ShowDialog() = DialogResult.OK) Then
            Dim oDup As New CfgMaestroFormula.DataDuplicarFormula(Me.txtIdFormula.Text, frm.IDFormula, frm.DescFormula)
            Engine.UI.ExpertisApp.ExecuteTask(Of CfgMaestroFormula.DataDuplicarFormula)(AddressOf CfgMaestroFormula.DuplicarFormula, oDup)
            If ExpertisApp.GenerateMessage("Se ha creado la Fórmula |. Debe revisar el cuerpo de la Fórmula. ¿Quiere ver sus datos?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, [Global].Quoted(frm.IDFormula)) = DialogResult.Yes Then
                Me.GotoRecord(DataProviderActions.AddReset, New StringFilterItem("IDFormula", frm.IDFormula), Nothing)
            End If

        End If
    End Sub

    Private Sub LoadGridActions()
        Me.GridCaracteristicas.Actions.Add("Ver Característica", AddressOf AccionGridVerCaracteritica)
    End Sub

    Private Sub MntoFormula_Navigated(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        LoadEditor()
    End Sub

    ''' <summary>
    ''' With an ID, the editor gets the ID and text and the characteristics are rebuilt; without
    ''' one, the ID is cleared and the text comes from the current row if there is one, else it is
    ''' empty. Concatenating String.Empty turns a DBNull formula into an empty string.
    ''' </summary>
    Private Sub LoadEditor()
        If [Global].Length(Me.txtIdFormula.Text) > 0 Then
            EditorFormula1.IDFormula = Me.txtIdFormula.Text
            EditorFormula1.Formula = CurrentRow("Formula") & String.Empty
            CargarCaracteristicas()
        Else
            EditorFormula1.IDFormula = String.Empty
            If Not IsNothing(CurrentRow) Then
                EditorFormula1.Formula = CurrentRow("Formula") & String.Empty
            Else
                EditorFormula1.Formula = String.Empty
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the characteristic of the grid's current row, and only once the grid has been bound.
    ''' </summary>
    Private Sub AccionGridVerCaracteritica()
        If Not IsNothing(Me.GridCaracteristicas.DataSource) Then
            General.AbrirMntoCaracteristica(Me.GridCaracteristicas.Value("IDCaracteristica"))
        End If
    End Sub

    ''' <summary>
    ''' Toggling the panel also hides any evaluation and reloads the characteristics, which clears
    ''' the old results.
    ''' </summary>
    Private Sub ViewCaracteristicas1_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ViewCaracteristicas1.Click
        Me.pnlCaracteristicas.Visible = Not Me.pnlCaracteristicas.Visible
        Me.GridEvaluacion.Visible = False
        CargarCaracteristicas()
    End Sub

    ''' <summary>
    ''' Both an ID and non-empty formula text are needed to rebuild; otherwise the previous table
    ''' stays bound. The evaluation grid is emptied in every case.
    ''' </summary>
    Private Sub CargarCaracteristicas()
        If [Global].Length(Me.txtIdFormula.Text) > 0 AndAlso [Global].Length(EditorFormula1.Formula) > 0 Then
            mdtComponentesFormula = EditorFormula1.ComponentesFormula
            AgregarCaracteristicasFormula()
            CargarGridCaracteristicas()
        End If
        Me.GridEvaluacion.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Before a Valor cell is edited, its value list is filled for that row's characteristic and
    ''' TipoValor.
    ''' </summary>
    Private Sub GridCaracteristicas_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridCaracteristicas.EditingCell
        Dim key As String = e.Column.Key

        Select Case key
            Case "Valor"
                General.CargarValoresCaracteristica(Me.GridCaracteristicas, "Valor", Me.GridCaracteristicas.Value("IDCaracteristica"), Me.GridCaracteristicas.Value("TipoValor"))
        End Select
    End Sub

    ''' <summary>
    ''' For numeric characteristics a non-empty value such as "abc" is rejected with a message,
    ''' while an empty value is accepted and clears the cell.
    ''' </summary>
    Private Sub GridCaracteristicas_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GridCaracteristicas.UpdatingCell
        Dim key As String = e.Column.Key

        Select Case key
            Case "Valor"
                Dim tipoDato As enumTipoDato = Me.GridCaracteristicas.Value("TipoDato")

                Select Case tipoDato
                    Case enumTipoDato.TDNumero
                        If ([Global].Length(e.Value) > 0) AndAlso Not IsNumeric(e.Value) Then
                            e.Cancel = True
                            ExpertisApp.GenerateMessage("El dato introducido debe ser numérico.")
                        End If
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' After a value changes, the whole bound table goes to EliminarCaracteristicasHijas, and its
    ''' result becomes the new shared table and grid source.
    ''' </summary>
    Private Sub GridCaracteristicas_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridCaracteristicas.CellUpdated
        Dim fila As Integer
        Dim key As String = e.Column.Key

        Select Case key
            Case "Valor"
                fila = Me.GridCaracteristicas.Row

                mdtComponentesFormula = ExpertisApp.ExecuteTask(Of DataTable, DataTable)(AddressOf CfgMaestroFormula.EliminarCaracteristicasHijas, Me.GridCaracteristicas.DataSource)
                CargarGridCaracteristicas()

                If [Global].Length(Me.GridCaracteristicas.RowCount) > 0 Then
                    ' Moving to the first row and then back to the remembered index leaves the
                    ' edited row selected after rebinding.
                    Me.GridCaracteristicas.Row = 0
                    Me.GridCaracteristicas.Row = fila
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Binds the shared table and shows only rows of this formula with a characteristic set and
    ''' TipoCaracteristica 0; the old RowFilter is cleared first, and a Nothing table just unbinds
    ''' the grid.
    ''' </summary>
    Private Sub CargarGridCaracteristicas()

        Me.GridCaracteristicas.DataSource = mdtComponentesFormula

        If Not IsNothing(mdtComponentesFormula) Then
            mdtComponentesFormula.DefaultView.RowFilter = Nothing
            Dim filtro As New Filter
            filtro.Add(New StringFilterItem("IDFormula", Me.txtIdFormula.Text))
            filtro.Add(New IsNullFilterItem("IDCaracteristica", False))
            filtro.Add(New NumberFilterItem("TipoCaracteristica", 0))

            mdtComponentesFormula.DefaultView.RowFilter = filtro.Compose(New AdoFilterComposer)
        End If
    End Sub

    ''' <summary>
    ''' Expects mdtComponentesFormula to be set, which CargarCaracteristicas does just before
    ''' calling this. A row is copied with IDFormula set to the current ID only when no row with the
    ''' same formula, type 0 and characteristic is found.
    ''' </summary>
    Private Sub AgregarCaracteristicasFormula()

        Dim oFila As DataRow
        Dim oListaFiltre As DataRow()
        Dim oListaIF As DataRow()
        Dim oFilter, oFilterCar As Filter

        oFilter = New Filter()
        oFilterCar = New Filter()

        oFilterCar.Add(New StringFilterItem("IDFormula", FilterOperator.Equal, Me.txtIdFormula.Text))
        oFilterCar.Add(New IsNullFilterItem("IDCaracteristica", False))
        oFilterCar.Add(New NumberFilterItem("TipoCaracteristica", 0))

        ' Select returns a fixed array, so rows added inside the loop do not change what is
        ' iterated.
        oListaIF = mdtComponentesFormula.Select(oFilterCar.Compose(New AdoFilterComposer))
        Dim oFilaIF As DataRow

        For Each oFilaIF In oListaIF

            oFilter.Clear()
            oFilter.Add(New StringFilterItem("IDFormula", Me.txtIdFormula.Text))
            oFilter.Add(New NumberFilterItem("TipoCaracteristica", 0))
            oFilter.Add(New StringFilterItem("IDCaracteristica", oFilaIF("IDCaracteristica")))

            oListaFiltre = mdtComponentesFormula.Select(oFilter.Compose(New AdoFilterComposer))


            If IsNothing(oListaFiltre) OrElse oListaFiltre.Length = 0 Then

                oFila = mdtComponentesFormula.NewRow
                oFila.ItemArray = oFilaIF.ItemArray
                oFila("IDFormula") = Me.txtIdFormula.Text

                mdtComponentesFormula.Rows.Add(oFila)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Highlights the summary row that CrearDtResultado appends; the text match ignores case.
    ''' </summary>
    Private Sub GridEvaluacion_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridEvaluacion.FormattingRow
        If e.Row.DataRow("Texto") = "RESULTADO FORMULA" Then
            e.Row.RowStyle = Me.GridEvaluacion.FormatStyles("fmsResultadoFormula")
        End If
    End Sub

    Private Sub AccionEvaluarFormula()
        Me.Cursor = Cursors.WaitCursor

        If Not Me.pnlCaracteristicas.Visible Then
            Me.pnlCaracteristicas.Visible = True
        End If

        Me.GridEvaluacion.Visible = True
        Me.GridEvaluacion.DataSource = Nothing

        If Not CurrentRow Is Nothing Then
            ' A missing Validada value counts as not validated and stops the evaluation.
            If Not (Nz(CurrentRow("Validada"), False)) Then
                ExpertisApp.GenerateMessage("Debe Validar la fórmula antes de evaluarla.")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        End If

        ' An empty table is loaded first. Otherwise Valor is cleared on rows that have a value and
        ' either are type 1 characteristics or have no characteristic, so only type 0 entries keep
        ' the user's values.
        If IsNothing(Me.mdtComponentesFormula) OrElse Me.mdtComponentesFormula.Rows.Count = 0 Then
            Me.CargarCaracteristicas()
        Else
            Dim oFilter As New Filter
            oFilter.Add(New IsNullFilterItem("IDCaracteristica", False))
            oFilter.Add(New NumberFilterItem("TipoCaracteristica", 1))

            Dim oFilterCaract As New Filter(FilterUnionOperator.Or)
            oFilterCaract.Add(oFilter)
            oFilterCaract.Add(New IsNullFilterItem("IDCaracteristica"))

            Dim oNotFilter As New Filter
            oNotFilter.Add(New IsNullFilterItem("Valor", False))
            oNotFilter.Add(oFilterCaract)

            Dim aFiltroColeccion As DataRow() = mdtComponentesFormula.Select(oNotFilter.Compose(New AdoFilterComposer))
            Dim FCol As DataRow
            For Each FCol In aFiltroColeccion
                FCol("Valor") = DBNull.Value
            Next
        End If

        ' Clone copies only the schema, and ImportRow copies the rows visible through the grid's
        ' filtered DefaultView, so only the rows shown are sent to the evaluation, together with
        ' the current IDFormula.
        Dim mDtComponentesFormula2 As DataTable = CType(Me.GridCaracteristicas.DataSource, DataTable).Clone
        Dim drv As DataRowView
        For Each drv In CType(DirectCast(Me.GridCaracteristicas, Engine.UI.GridBase).DataSource, System.Data.DataTable).DefaultView
            mDtComponentesFormula2.ImportRow(drv.Row)
        Next
        Dim oDatoParaEvaluar As New CfgMaestroFormula.DataEvaluarFormula(CurrentRow("IDFormula"), mDtComponentesFormula2.Copy)
        Dim InfoResult As EvaluacionInfoResult = ExpertisApp.ExecuteTask(Of CfgMaestroFormula.DataEvaluarFormula, EvaluacionInfoResult)(AddressOf CfgMaestroFormula.EvaluarFormula, oDatoParaEvaluar)

        Me.GridEvaluacion.DataSource = CrearDtResultado(InfoResult, CurrentRow("IDFormula"))

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds an Orden, Texto, Valor table from the evaluation rows sorted by Orden, keeping only
    ''' the first row for each label. A final "RESULTADO FORMULA" row takes its value from the row
    ''' labelled with the formula ID. For example, rows 1 C1=5, 2 C2=3, 3 F1=8 for formula F1 give
    ''' those three rows plus row 4 with value 8. A Nothing result yields a table with columns but
    ''' no rows.
    ''' </summary>
    Private Function CrearDtResultado(ByVal InfoResult As EvaluacionInfoResult, ByVal IDFormula As String) As DataTable
        Dim DtRet As New DataTable
        With DtRet
            .Columns.Add("Orden", GetType(Integer))
            .Columns.Add("Texto", GetType(String))
            .Columns.Add("Valor", GetType(Object))
        End With

        Dim NuevaFila As DataRow
        If Not IsNothing(InfoResult) AndAlso Not IsNothing(InfoResult.DatosEvaluacion) Then
            Dim Auxvar As String
            Dim vftemp As New Filter
            Dim vFilasTemp() As DataRow
            Dim fila As DataRow
            Dim Cont As Integer
            For Each fila In InfoResult.DatosEvaluacion.Select(Nothing, "Orden")

                ' IDFormula is assigned second, so it wins when both are set; when neither is set,
                ' the previous row's label is kept and the row is skipped as a duplicate.
                If [Global].Length(fila("IDCaracteristica")) > 0 Then
                    Auxvar = fila("IDCaracteristica")
                End If
                If [Global].Length(fila("IDFormula")) > 0 Then
                    Auxvar = fila("IDFormula")
                End If

                vftemp.Clear()
                vftemp.Add(New StringFilterItem("Texto", Auxvar))
                vFilasTemp = DtRet.Select(vftemp.Compose(New AdoFilterComposer))

                If IsNothing(vFilasTemp) OrElse vFilasTemp.Length = 0 Then
                    NuevaFila = DtRet.NewRow
                    NuevaFila("Orden") = fila("Orden")
                    NuevaFila("Texto") = Auxvar
                    NuevaFila("Valor") = Nz(fila("Valor"), DBNull.Value)
                    DtRet.Rows.Add(NuevaFila)
                    ' Rows arrive in ascending Orden, so Cont ends as the Orden of the last row
                    ' added, and the summary row gets the next number.
                    Cont = Nz(fila("Orden"), 0)
                End If

            Next

            NuevaFila = DtRet.NewRow
            NuevaFila("Orden") = Cont + 1
            NuevaFila("Texto") = "RESULTADO FORMULA"

            ' Looks up the row whose label is the evaluated formula's own ID; if there is none,
            ' the summary value stays DBNull.
            Dim DV As New DataView(DtRet, "Texto=" & Quoted(IDFormula), Nothing, DataViewRowState.CurrentRows)
            If DV.Count > 0 Then
                NuevaFila("Valor") = Nz(DV(0)("Valor"), DBNull.Value)
            Else
                NuevaFila("Valor") = DBNull.Value

            End If
            DtRet.Rows.Add(NuevaFila)
        End If


        Return DtRet
    End Function

    Private Sub ViewLeyenda1_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ViewLeyenda1.Click
        EditorFormula1.LoadLeyendaColores()
    End Sub

    ''' <summary>
    ''' Each time the editor loads a formula, its viewer is shown; the ID argument is not used.
    ''' </summary>
    Private Sub EditorFormula1_CargarFormula(ByVal IDFormula As String) Handles EditorFormula1.CargarFormula
        EditorFormula1.MostrarVisor = True
    End Sub

    ''' <summary>
    ''' The double-clicked text is looked up both as a characteristic key and as a formula key, and
    ''' a maintenance form opens for each match, so a key present in both opens two forms.
    ''' </summary>
    Private Sub EditorFormula1_DoubleClickFormula(ByRef Texto As String) Handles EditorFormula1.DoubleClickFormula
        Dim oMtoCaracteristica As New Caracteristica
        Dim dt As DataTable = oMtoCaracteristica.SelOnPrimaryKey(Texto)
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            Cyrinex.Expertis.Application.ERP.Configurador.General.AbrirMntoCaracteristica(Texto)
        End If
        Dim oMtoFormula As New CfgMaestroFormula
        dt = oMtoFormula.SelOnPrimaryKey(Texto)
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            Cyrinex.Expertis.Application.ERP.Configurador.General.AbrirMntoFormula(Texto)
        End If
    End Sub

    Private Sub EditorFormula1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditorFormula1.LostFocus
        ' Both sides are compared as strings, with DBNull as empty, and without case, so a change
        ' only in letter case is not written back to the row.
        If CurrentRow IsNot Nothing AndAlso (EditorFormula1.Formula & String.Empty <> CurrentRow("Formula") & String.Empty) Then
            CurrentRow("Formula") = (EditorFormula1.Formula & String.Empty)
        End If
    End Sub

    Private Sub MntoFormula_RecordAdding(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordAdding
        LoadEditor()
    End Sub

    ''' <summary>
    ''' Leaving the ID box reloads the editor, so a typed ID brings in its characteristics.
    ''' </summary>
    Private Sub txtIdFormula_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIdFormula.LostFocus
        LoadEditor()
    End Sub
End Class
