' Lists amortization records, filtered by element, asset, amortization group, fixed asset, last
' posting date and last posted value, and lets the user check rows and undo their amortizations,
' which deletes the accounting entries behind them. On load, the per-group amortization parameter
' is read and the form and grid actions are registered. The check events keep two rules: a row
' whose Estado is set cannot be unchecked, and when amortization is by group, a check made through
' the check column spreads to other elements' rows in the same entry and exercise. Undoing runs
' the business task on the checked rows and then reruns the query.
Option Compare Text
#Region " Imports "
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX
Imports System.Windows.Forms
Imports System.Drawing
Imports Cyrinex.Expertis.Business.General
#End Region

Public Class CIDesAmortizacion
#Region " Declaraciones "

    ''' <summary>
    ''' Read once at load from the AmortizacionPorGrupo parameter; when False, the grid handlers
    ''' below do nothing and each row is checked on its own.
    ''' </summary>
    Dim mAmortizacionGrupo As Boolean
    ''' <summary>
    ''' BlnMarcandoTodos is True from CheckingAllRecord until AllRecordChecked reports a Check
    ''' action; while it is True, CheckingRecord appends element ids to StrElem at position IntPos.
    ''' </summary>
    Dim BlnMarcandoTodos As Boolean, StrElem() As String, IntPos As Integer = 0
    ''' <summary>
    ''' Element of the row whose check cell the user last edited; Grid_RecordChecked only propagates
    ''' for that row, so the checks it applies to other rows do not propagate again.
    ''' </summary>
    Dim mIDElemento As String
#End Region

#Region " Inicialización "

    Public Sub New()


        InitializeComponent()


    End Sub
#End Region


#Region " Funciones Privadas "
    Private Sub AccionDeshacerAmortizacion()
        Dim dtElementosAmortizables As DataTable = CheckedRecords

        If Not dtElementosAmortizables Is Nothing AndAlso dtElementosAmortizables.Rows.Count > 0 Then
            Dim ht As Hashtable
            Dim elementos() As String
            Dim StrElementos As String

            Dim rows() As DataRow
            Dim row As DataRow
            ' elementos starts empty and grows by one slot per new entry number, while the
            ' hashtable keeps the list free of duplicates.
            elementos = New String() {}
            ht = New Hashtable
            rows = dtElementosAmortizables.Select

            For Each row In rows
                ' Rows with no entry number add nothing to the list shown to the user, but are
                ' still sent to the undo task.
                If Length(row("NAsiento")) > 0 Then
                    If Not ht.ContainsKey(row("NAsiento")) = True Then
                        ReDim Preserve elementos(elementos.Length)
                        elementos(elementos.Length - 1) = row("NAsiento")
                        ht(row("NAsiento")) = row("NAsiento")
                    End If
                End If
            Next

            ' For checked rows with NAsiento 12, 12, 15 and empty, the list is "12,15".
            StrElementos = Join(elementos, ",")
            If ExpertisApp.GenerateMessage("Se van a deshacer las amortizaciones seleccionadas. Se eliminarán los asientos |. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Information, StrElementos) = Windows.Forms.DialogResult.Yes Then
                ' The whole checked table is passed, not only the distinct entry numbers.
                ExpertisApp.ExecuteTask(Of DataTable)(AddressOf ElementoAmortizable.DeshacerAmortizacion, dtElementosAmortizables)
                ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Checks are cleared before the query reruns, so the refreshed grid starts with
                ' nothing marked.
                Me.UnCheckAllRecords()
                Me.Execute()
            Else
                ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            ExpertisApp.GenerateMessage("No se ha marcado ningún registro", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub LoadActions()
        Me.FormActions.Add("Deshacer Amortizaciones", AddressOf Me.AccionDeshacerAmortizacion, ExpertisApp.GetIcon("undo.ico", Nothing))
        Me.Grid.Actions.Add("Abrir Elemento Amortizable", AddressOf Me.AccionAbrirElementoAmortizable, ExpertisApp.GetIcon("xElementosAmort.ico", Nothing))
    End Sub

    ''' <summary>
    ''' Must run before any grid check event, since the group rules depend on mAmortizacionGrupo.
    ''' </summary>
    Private Sub LoadERPData()
        mAmortizacionGrupo = (New Parametro).AmortizacionPorGrupo

    End Sub

    Private Sub AccionAbrirElementoAmortizable()
        ExpertisApp.OpenForm("MELAMORT", New FilterItem("IDElemento", FilterOperator.Equal, Me.Grid.GetValue("IDElemento")), Nothing, Nothing)
    End Sub
#End Region

#Region " Funciones de la CI "

    Private Sub CIDesAmortizacion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped in the designer, where the parameter read and icon loading would run without the
        ' application.
        If Not Me.DesignMode Then
            LoadERPData()
            LoadActions()
        End If
    End Sub

    Private Sub CIDesAmortizacion_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' The date and value bounds are inclusive on both ends, so a single day or value can be
        ' queried by giving it as both limits.
        e.Filter.Add("IDElemento", FilterOperator.Equal, AdvIDElemento.Text, FilterType.String)
        e.Filter.Add("FechaUltimaContabilizacion", FilterOperator.GreaterThanOrEqual, ClbFechaUltDesde.Value, FilterType.Date)
        e.Filter.Add("FechaUltimaContabilizacion", FilterOperator.LessThanOrEqual, ClbFechaUltHasta.Value, FilterType.Date)
        e.Filter.Add("ValorUltimoContabilizadoA", FilterOperator.GreaterThanOrEqual, TxtValorUltDesde.Text, FilterType.Numeric)
        e.Filter.Add("ValorUltimoContabilizadoA", FilterOperator.LessThanOrEqual, TxtValorUltHasta.Text, FilterType.Numeric)
        e.Filter.Add("IDActivo", FilterOperator.Equal, AdvIDActivo.Text, FilterType.String)
        e.Filter.Add("IDGrupoAmortizacion", FilterOperator.Equal, AdvIDGAmortiz.Text, FilterType.String)
        e.Filter.Add("IDInmovilizado", FilterOperator.Equal, AdvInmovilizado.Text, FilterType.String)
    End Sub

    Private Sub CIDesAmortizacion_CheckingRecord(ByVal sender As Object, ByVal e As CheckingEventArgs) Handles Me.CheckingRecord
        ' A row whose Estado is set may not leave the checked state; the change is cancelled
        ' whatever HayReval holds.
        If e.CheckState = CheckStates.Unchecked Then
            If e.Row.Cells("Estado").Value Then
                If e.Row.Cells("HayReval").Value Then
                    If BlnMarcandoTodos = False Then
                    Else
                        ' Only during a check-all, and only for rows that also have HayReval set,
                        ' is the element id recorded.
                        ReDim Preserve StrElem(IntPos)
                        StrElem(IntPos) = e.Row.Cells("IDElemento").Value
                        IntPos += 1
                    End If
                End If
                e.Cancel = True
            End If

        End If
    End Sub

    Private Sub CIDesAmortizacion_CheckingAllRecord(ByVal sender As Object, ByVal e As Engine.UI.CheckingAllEventArgs) Handles Me.CheckingAllRecord
        ' Resets the collected ids so each check-all starts from an empty list.
        BlnMarcandoTodos = True
        StrElem = Nothing
        IntPos = 0
    End Sub

    Private Sub CIDesAmortizacion_AllRecordChecked(ByVal sender As Object, ByVal e As Engine.UI.AllCheckedEventArgs) Handles Me.AllRecordChecked
        If e.CheckAction = CheckAction.Check Then
            BlnMarcandoTodos = False
        End If
    End Sub
#End Region

#Region "Grid"
    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Dim key As String
        key = Grid.Columns(e.Column.Index).Key
        If key = "Expertis.Check" Then
            ' The row's element is remembered only in group mode, the only mode that reads it.
            If mAmortizacionGrupo Then
                mIDElemento = Grid.Value("IDElemento")
            End If
        End If
    End Sub

    Private Sub Grid_RecordChecked(ByVal sender As Object, ByVal e As Engine.UI.CheckedEventArgs) Handles Grid.RecordChecked
        If mAmortizacionGrupo Then
            Dim st As String
            st = mIDElemento & String.Empty
            ' If the user edits the check of element A, a later event for row B from element B
            ' exits here, so the rows checked below do not start their own search.
            If st <> (e.Row.DataRow("IDElemento") & String.Empty) Then Exit Sub
            ' The conditions match rows in the same entry and exercise that belong to another
            ' element and whose Estado is False.
            Dim conditions As New Janus.Windows.GridEX.GridEXFilterCondition()
            conditions.AddCondition()
            conditions.Conditions(0).Column = Grid.Columns("NAsiento")
            conditions.Conditions(0).ConditionOperator = Janus.Windows.GridEX.ConditionOperator.Equal
            conditions.Conditions(0).Value1 = e.Row.DataRow("NAsiento")
            conditions.AddCondition()
            conditions.Conditions(1).Column = Grid.Columns("IDEjercicio")
            conditions.Conditions(1).ConditionOperator = Janus.Windows.GridEX.ConditionOperator.Equal
            conditions.Conditions(1).Value1 = e.Row.DataRow("IDEjercicio")
            conditions.AddCondition()
            conditions.Conditions(2).Column = Grid.Columns("IDElemento")
            conditions.Conditions(2).ConditionOperator = Janus.Windows.GridEX.ConditionOperator.NotEqual
            conditions.Conditions(2).Value1 = e.Row.DataRow("IDElemento")
            conditions.AddCondition()
            conditions.Conditions(3).Column = Grid.Columns("Estado")
            conditions.Conditions(3).ConditionOperator = Janus.Windows.GridEX.ConditionOperator.Equal
            conditions.Conditions(3).Value1 = False
            ' The matching rows are selected, and the check or uncheck below acts on that
            ' selection, which is cleared afterwards.
            Me.Grid.FindAll(conditions)
            If e.CheckState = CheckStates.Checked Then
                Grid.CheckRecord()
            ElseIf Not e.Row.DataRow("Estado") OrElse Not e.Row.DataRow("HayReval") Then
                Grid.UnCheckRecord()
            End If
            Me.Grid.SelectedItems.Clear()
        End If
    End Sub

#End Region


End Class
