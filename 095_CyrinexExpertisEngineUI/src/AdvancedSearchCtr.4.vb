' Translates each criterion row of the advanced search panel, meaning a field, an operator and one
' or two typed values, into filter objects, and manages the controls that make up those rows.
' Operator choice drives the data flow: LoadOperatorTable offers only the operators MatchCase
' allows for a data type, labelled by GetOpDesc. OperatorSelected then swaps the row's value
' controls to suit the chosen operator, and TraslateExpression later builds the matching filter
' item. Rows live in mCurrentDynamicFilter, and the GetDynamicFilter lookup functions map a panel
' control back to its row. Related-entity lookups open either a reusable dialog or a nested copy
' of this control, which closes itself once a selection is made.
Option Compare Text

Imports System.Data.SqlClient
Imports System.IO

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DatosGenericos.Sectores

Imports Cyrinex.Expertis.Engine.UI.Forms
Imports Cyrinex.Expertis.Engine.Util
Imports Cyrinex.Expertis.Engine.DA
Imports Cyrinex.Expertis.Engine.Helpers


Partial Public Class AdvancedSearchCtr
    Inherits System.Windows.Forms.UserControl

    'constants

    'fields

    'events

    'translates from expresion and operator to a Filter, FilterItem or backend expression
    Private Function TraslateExpression(ByVal fieldName As String, ByVal textExpr As String, ByVal textExpr2 As String, ByVal filterDataType As FilterType, ByVal [operator] As ASearchFilterOperator) As Cyrinex.Expertis.Engine.IFilter


        ' Both values are trimmed before use, so surrounding spaces never reach a LIKE pattern or
        ' a comparison value; Nothing is left as Nothing.
        If Not textExpr Is Nothing Then
            textExpr = textExpr.Trim()
        End If
        If Not textExpr2 Is Nothing Then
            textExpr2 = textExpr2.Trim()
        End If

        ' Any path that reaches End Function without a Return gives Nothing, which happens when
        ' the required value is empty, so a blank criterion adds no filter.
        Select Case [operator]
            Case ASearchFilterOperator.BeginUserString
                ' Builds a contains pattern, and trailing asterisks typed by the user are dropped
                ' first so they are not doubled: "abc**" becomes "*abc*".
                If Not IsEmptyValue(textExpr) Then
                    textExpr = textExpr.TrimEnd("*"c)
                    Return New LikeFilterItem(fieldName, "*" & textExpr & "*")
                End If
            Case ASearchFilterOperator.BeginUserString_NC
                If Not IsEmptyValue(textExpr) Then
                    textExpr = textExpr.TrimEnd("*"c)
                    ' Same pattern as the case above, but passes False as the third argument of
                    ' LikeFilterItem; every _NC operator in this function differs from its plain
                    ' twin this way.
                    Return New LikeFilterItem(fieldName, "*" & textExpr & "*", False)
                End If
                'RANGO
            Case ASearchFilterOperator.Range
                ' An open range becomes a single bound: ("10", "") gives field >= 10, ("", "20")
                ' gives field <= 20, and two empty values leave the Select and return Nothing.
                If Not IsEmptyValue(textExpr) And IsEmptyValue(textExpr2) Then
                    Return New FilterItem(fieldName, FilterOperator.GreaterThanOrEqual, textExpr, filterDataType)
                ElseIf IsEmptyValue(textExpr) And Not IsEmptyValue(textExpr2) Then
                    Return New FilterItem(fieldName, FilterOperator.LessThanOrEqual, textExpr2, filterDataType)
                ElseIf IsEmptyValue(textExpr) AndAlso IsEmptyValue(textExpr2) Then
                    Exit Select
                Else
                    ' Only reached when both values are present, e.g. ("10", "20") becomes a
                    ' between 10 and 20 on the field's data type.
                    Return New BetweenFilterItem(fieldName, textExpr, textExpr2, filterDataType)
                End If
            Case ASearchFilterOperator.Today
                Return New DateFilterItem(fieldName, Date.Today)
            Case ASearchFilterOperator.ThisWeek
                ' DayOfWeek counts Sunday as 0, so it is remapped to 7 to make Monday the first
                ' day of the week. On a Wednesday the index is 3, giving Monday (today - 2) to
                ' Sunday (today + 4). On a Sunday the index is 7, giving today - 6 to today.
                Dim dayOfWeekIndex As Integer = Date.Today.DayOfWeek
                If dayOfWeekIndex = 0 Then dayOfWeekIndex = 7

                Dim dtFirstDay As Date = Date.Today.AddDays(-1 * (dayOfWeekIndex - 1))
                Dim dtLastDay As Date = Date.Today.AddDays(7 - dayOfWeekIndex)

                Return New BetweenFilterItem(fieldName, dtFirstDay, dtLastDay, filterDataType)
            Case ASearchFilterOperator.ThisMonth
                Dim dtFirstDay As New Date(Date.Today.Year, Date.Today.Month, 1)
                ' DaysInMonth supplies the last day, so February ends on the 29th in a leap year
                ' and on the 28th otherwise.
                Dim dtLastDay As New Date(Date.Today.Year, Date.Today.Month, DateTime.DaysInMonth(Date.Today.Year, Date.Today.Month))

                Return New BetweenFilterItem(fieldName, dtFirstDay, dtLastDay, filterDataType)

            Case ASearchFilterOperator.ThisYear
                Dim dtFirstDay As New Date(Date.Today.Year, 1, 1)
                Dim dtLastDay As New Date(Date.Today.Year, 12, DateTime.DaysInMonth(Date.Today.Year, 12))

                Return New BetweenFilterItem(fieldName, dtFirstDay, dtLastDay, filterDataType)
            ' Produces a starts-with pattern: "abc*" becomes "abc*" after the trailing asterisk is
            ' trimmed and added back once.
            Case ASearchFilterOperator.EndUserString
                If Not IsEmptyValue(textExpr) Then
                    textExpr = textExpr.TrimEnd("*"c)
                    Return New LikeFilterItem(fieldName, textExpr & "*")
                End If
            Case ASearchFilterOperator.EndUserString_NC
                If Not IsEmptyValue(textExpr) Then
                    textExpr = textExpr.TrimEnd("*"c)
                    Return New LikeFilterItem(fieldName, textExpr & "*", False)
                End If
            ' Produces an ends-with pattern "*abc"; only trailing asterisks of the input are
            ' removed.
            Case ASearchFilterOperator.MiddleUserString
                If Not IsEmptyValue(textExpr) Then
                    textExpr = textExpr.TrimEnd("*"c)
                    Return New LikeFilterItem(fieldName, "*" & textExpr)
                End If
            Case ASearchFilterOperator.MiddleUserString_NC
                If Not IsEmptyValue(textExpr) Then
                    textExpr = textExpr.TrimEnd("*"c)
                    Return New LikeFilterItem(fieldName, "*" & textExpr, False)
                End If
            ' Builds "first*second", so the value must start with the first text and end with the
            ' second. textExpr2 is trimmed of asterisks here without any emptiness test of its
            ' own.
            Case ASearchFilterOperator.BeginEndUserString
                If Not IsEmptyValue(textExpr) Then
                    textExpr = textExpr.TrimEnd("*"c)
                    textExpr2 = textExpr2.TrimEnd("*"c)
                    Return New LikeFilterItem(fieldName, textExpr & "*" & textExpr2)
                End If
            Case ASearchFilterOperator.BeginEndUserString_NC
                If Not IsEmptyValue(textExpr) Then
                    textExpr = textExpr.TrimEnd("*"c)
                    textExpr2 = textExpr2.TrimEnd("*"c)
                    Return New LikeFilterItem(fieldName, textExpr & "*" & textExpr2, False)
                End If
            ' Returns a Filter holding two items, "first*" and "*second", rather than one item;
            ' the second gets the False argument. The _NC variant below swaps which item carries
            ' it.
            Case ASearchFilterOperator.Or_BeginEndUserString
                If Not IsEmptyValue(textExpr) Then
                    textExpr = textExpr.TrimEnd("*"c)
                    textExpr2 = textExpr2.TrimEnd("*"c)
                    Dim fltAux As New Filter
                    fltAux.Add(New LikeFilterItem(fieldName, textExpr & "*"))
                    fltAux.Add(New LikeFilterItem(fieldName, "*" & textExpr2, False))
                    Return fltAux
                End If
            Case ASearchFilterOperator.Or_BeginEndUserString_NC
                If Not IsEmptyValue(textExpr) Then
                    textExpr = textExpr.TrimEnd("*"c)
                    textExpr2 = textExpr2.TrimEnd("*"c)

                    Dim fltAux As New Filter
                    fltAux.Add(New LikeFilterItem(fieldName, textExpr & "*", False))
                    fltAux.Add(New LikeFilterItem(fieldName, "*" & textExpr2))
                    Return fltAux
                End If
            ' Null tests need no typed value, so they are built even when both text values are
            ' empty.
            Case ASearchFilterOperator.IsNull
                Return New IsNullFilterItem(fieldName)
            Case ASearchFilterOperator.IsNullNot
                Return New IsNullFilterItem(fieldName, False)
            ' Equal, NotEqual, the four comparison operators and DateRange all land here. The
            ' search operator value is assigned directly to the item's Operator, and the value is
            ' stored as trimmed text with the given data type.
            Case Else
                'en el resto de operadores
                If Not IsEmptyValue(textExpr) Then
                    Dim fltItem As New FilterItem
                    fltItem.FieldName = fieldName
                    fltItem.DataType = filterDataType
                    fltItem.Value = textExpr
                    fltItem.Value = textExpr
                    fltItem.Operator = [operator]
                    Return fltItem
                End If
        End Select

    End Function

    ''' <summary>
    ''' Returns the short symbol shown in the operator combo's Desc column. In the symbols, a
    ''' leading N marks the _NC variants and | stands for the typed text. Null tests use translated
    ''' words, and any operator not listed returns Nothing.
    ''' </summary>
    Private Function GetOpDesc(ByVal value As ASearchFilterOperator) As String
        Select Case value

            Case ASearchFilterOperator.Equal
                Return "="
            Case ASearchFilterOperator.NotEqual
                Return "<>"
            Case ASearchFilterOperator.IsNull
                Return ExpertisApp.Traslate("Null")
            Case ASearchFilterOperator.IsNullNot
                Return ExpertisApp.Traslate("NoNull")
            Case ASearchFilterOperator.GreaterThan
                Return ">"
            Case ASearchFilterOperator.GreaterThanOrEqual
                Return ">="
            Case ASearchFilterOperator.LessThan
                Return "<"
            Case ASearchFilterOperator.LessThanOrEqual
                Return "<="
            Case ASearchFilterOperator.BeginUserString
                Return "*|*"
            Case ASearchFilterOperator.BeginUserString_NC
                Return "N*|*"
            Case ASearchFilterOperator.EndUserString
                Return "|*"
            Case ASearchFilterOperator.EndUserString_NC
                Return "N|*"
            Case ASearchFilterOperator.MiddleUserString
                Return "*|"
            Case ASearchFilterOperator.MiddleUserString_NC
                Return "N*|"
            Case ASearchFilterOperator.BeginEndUserString
                Return "|*|"
            Case ASearchFilterOperator.Or_BeginEndUserString
                Return "|*N|"
            Case ASearchFilterOperator.Or_BeginEndUserString_NC
                Return "N|*|"
            Case ASearchFilterOperator.BeginEndUserString_NC
                Return "N|*N|"
                'RANGO
            Case ASearchFilterOperator.Range
                Return "[]"
            Case ASearchFilterOperator.Today
                Return "D"
            Case ASearchFilterOperator.ThisWeek
                Return "S"
            Case ASearchFilterOperator.ThisMonth
                Return "M"
            Case ASearchFilterOperator.ThisYear
                Return "A"
            Case ASearchFilterOperator.DateRange
                Return "?"

        End Select
    End Function
    ''' <summary>
    ''' Decides which operators are offered for a data type. Dates get comparisons, null tests,
    ''' Range and the calendar-period operators. Strings get comparisons, null tests, the pattern
    ''' operators and Range. Numbers get comparisons, null tests and Range. SiNo accepts every
    ''' operator, and any other type gets none.
    ''' </summary>
    Private Function MatchCase(ByVal dataType As FilterType, ByVal op As ASearchFilterOperator) As Boolean
        If dataType = FilterType.DateType Then
            Select Case op
                Case ASearchFilterOperator.Equal, _
                    ASearchFilterOperator.NotEqual, _
                    ASearchFilterOperator.IsNull, _
                    ASearchFilterOperator.IsNullNot, _
                    ASearchFilterOperator.GreaterThan, _
                    ASearchFilterOperator.GreaterThanOrEqual, _
                    ASearchFilterOperator.LessThan, _
                    ASearchFilterOperator.LessThanOrEqual, _
                    ASearchFilterOperator.Range, _
                    ASearchFilterOperator.Today, _
                    ASearchFilterOperator.ThisWeek, _
                    ASearchFilterOperator.ThisMonth, _
                    ASearchFilterOperator.ThisYear, _
                    ASearchFilterOperator.DateRange
                    Return True
            End Select
        End If

        If dataType = FilterType.StringType Then
            Select Case op
                Case ASearchFilterOperator.Equal, _
                    ASearchFilterOperator.NotEqual, _
                    ASearchFilterOperator.IsNull, _
                    ASearchFilterOperator.IsNullNot, _
                    ASearchFilterOperator.GreaterThan, _
                    ASearchFilterOperator.GreaterThanOrEqual, _
                    ASearchFilterOperator.LessThan, _
                    ASearchFilterOperator.LessThanOrEqual, _
                    ASearchFilterOperator.BeginUserString, _
                    ASearchFilterOperator.BeginUserString_NC, _
                    ASearchFilterOperator.EndUserString, _
                    ASearchFilterOperator.EndUserString_NC, _
                    ASearchFilterOperator.MiddleUserString, _
                    ASearchFilterOperator.MiddleUserString_NC, _
                    ASearchFilterOperator.BeginEndUserString, _
                    ASearchFilterOperator.Or_BeginEndUserString, _
                    ASearchFilterOperator.Or_BeginEndUserString_NC, _
                    ASearchFilterOperator.BeginEndUserString_NC, _
                    ASearchFilterOperator.Range
                    Return True
            End Select
        End If
        If dataType = FilterType.Numerica Then
            Select Case op
                Case ASearchFilterOperator.Equal, _
                    ASearchFilterOperator.NotEqual, _
                    ASearchFilterOperator.IsNull, _
                    ASearchFilterOperator.IsNullNot, _
                    ASearchFilterOperator.GreaterThan, _
                    ASearchFilterOperator.GreaterThanOrEqual, _
                    ASearchFilterOperator.LessThan, _
                    ASearchFilterOperator.LessThanOrEqual, _
                    ASearchFilterOperator.Range
                    Return True

            End Select
        End If
        If dataType = FilterType.SiNo Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Builds the combo source for one data type from the operator enum's view, in that view's
    ''' order, keeping only the operators MatchCase accepts. Value holds the enum number, Desc the
    ''' symbol from GetOpDesc, and LargeDesc the view's Text column.
    ''' </summary>
    Private Function LoadOperatorTable(ByVal dataType As FilterType) As DataTable

        Dim dv As DataView = EnumData.EnumView(GetType(ASearchFilterOperator))
        Dim dt As New DataTable
        dt.Columns.Add("Value", GetType(Integer))
        dt.Columns.Add("Desc", GetType(String))
        dt.Columns.Add("LargeDesc", GetType(String))
        For Each dr As DataRowView In dv
            Dim op As ASearchFilterOperator = CType(dr("Value"), ASearchFilterOperator)
            If (MatchCase(dataType, op)) Then
                Dim drNew As DataRow
                drNew = dt.NewRow
                drNew("Value") = op
                drNew("Desc") = GetOpDesc(CType(dr("Value"), ASearchFilterOperator))
                drNew("LargeDesc") = dr("Text")
                dt.Rows.Add(drNew)
            End If
        Next

        Return dt
    End Function
    Protected Sub OnNotInList(ByVal e As NotInListEventArgs)
        RaiseEvent NotInList(Me, e)
    End Sub
    Protected Sub OnSetPredefinedFilter(ByVal e As AdvSearchFilterEventArgs)
        RaiseEvent SetPredefinedFilter(Me, e)
    End Sub
    ''' <summary>
    ''' A control with a SourceObject was opened as a nested lookup by CreateNewAdvSearch. Instead
    ''' of raising SelectionChanged, it announces its own closing, passing its description field so
    ''' the host can fill the related text box, and then disposes itself.
    ''' </summary>
    Protected Sub OnSelectionChanged(ByVal e As AdvSearchSelectionChangedEventArgs)

        If Not mSourceObject Is Nothing Then
            Dim oAdvSearchEventArgs As New AdvSearchCreateEventArgs
            oAdvSearchEventArgs.CreatedDynamicSearch = Me
            oAdvSearchEventArgs.DescriptionField = Me.AdvSearchInfo.DescriptionField
            OnClosingNewAdvSearch(oAdvSearchEventArgs)
            Me.Dispose()
        Else
            RaiseEvent SelectionChanged(Me, e)
        End If
    End Sub
    Protected Sub OnCreateNewAdvSearch(ByVal e As AdvSearchCreateEventArgs)
        RaiseEvent CreatingNewAdvSearch(Me, e)
    End Sub
    Protected Sub OnClosingNewAdvSearch(ByVal e As AdvSearchCreateEventArgs)
        RaiseEvent ClosingNewAdvSearch(Me, e)
    End Sub

    Protected Sub OnFilterComposing(ByVal e As FilterExecutingEventArgs)
        RaiseEvent FilterComposing(Me, e)
    End Sub
    Protected Sub OnCurrentFilterChanged(ByVal e As CurrentFilterChangeEventArgs)
        RaiseEvent CurrentFilterChanged(Me, e)
    End Sub


    ''' <summary>
    ''' Export is offered only once a filter has produced a result table; before the first search
    ''' the click is ignored.
    ''' </summary>
    Private Sub eleExportExcel_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles eleExportExcel.Click
        If Not Me.mdtResultadoFiltro Is Nothing Then
            Me.GridAdvSearch.ExportToExcel()
        End If
    End Sub

    Private Sub eleExportExcelFormat_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles eleExportExcelFormat.Click
        If Not Me.mdtResultadoFiltro Is Nothing Then
            Me.GridAdvSearch.ExportToExcelFormat()
        End If
    End Sub


    Private Sub grid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridAdvSearch.KeyDown
        ' Enter acts like a double-click on the current row. Marking the key handled keeps the
        ' grid from also processing it.
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            grid_DoubleClick(GridAdvSearch, EventArgs.Empty)
            e.Handled = True
        ElseIf e.KeyCode = System.Windows.Forms.Keys.Escape Then
        End If
    End Sub


    Private Sub elePrint_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles elePrint.Click
        ' The preview needs a grid with a root table. The modal dialog is disposed as soon as it
        ' closes.
        If Not Me.GridAdvSearch.RootTable Is Nothing Then
            Dim dlg As New GridPrintPreviewDialog
            dlg.Grid = GridAdvSearch
            dlg.Text = Me.Text

            dlg.ShowDialog()
            dlg.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' sender is a value text box of a row whose field points to a related entity. The row's field
    ''' metadata supplies that entity and its related column.
    ''' </summary>
    Private Sub CreateNewAdvSearch(ByVal sender As Object, ByVal e As EventArgs)
        Dim oDfoi As DynamicFilterORItem = Me.GetDynamicFilterOrItemByTextBox(CType(sender, Control))

        Dim sFieldName As String = oDfoi.DynamicFilterItem.Field
        Dim sEntityRel As String = Me.GetASFFromFilterItem(oDfoi.DynamicFilterItem).EntityRel

        If Me.BehaviourMode = AdvSearchBehaviourMode.Dialog Then
            ' Option Compare Text makes this entity-name comparison case-insensitive. The existing
            ' dialog is reused only for the same entity; otherwise a new one replaces it and its
            ' SelectionChanged is handled below.
            If Me.mobjAdvancedSearch Is Nothing OrElse Me.mobjAdvancedSearch.EntityName <> sEntityRel Then
                Me.mobjAdvancedSearch = New AdvancedSearch
            End If


            If Not Me.mobjAdvancedSearch Is Nothing Then
                mobjAdvancedSearch.EntityName = sEntityRel
                Me.mobjAdvancedSearch.Open()
            End If

        Else
            ' In dynamic mode a nested copy of this control is built for the related entity. Its
            ' layouts come from "<entity>.Layouts.xml" in the application's advanced search
            ' folder, and the related column serves as its recursive search field.
            Dim sLayoutFile As String = sEntityRel
            Dim sRecursiveSearchField As String = Me.GetASFFromFilterItem(oDfoi.DynamicFilterItem).ColumnNameRel

            Dim oNewAdvancedSearch As New AdvancedSearchCtr
            oNewAdvancedSearch.EntityName = sEntityRel
            oNewAdvancedSearch.LayoutsFile = Path.Combine(ExpertisApp.AdvancedSearchFolder, sLayoutFile & ".Layouts.xml")
            oNewAdvancedSearch.RecursiveSearchField = sRecursiveSearchField
            ' The text box's Tag carries the row's description control, and the text box itself
            ' becomes the child's SourceObject. That is what makes the child take the closing path
            ' in OnSelectionChanged. The host shows the child in response to CreatingNewAdvSearch.
            CType(sender, Control).Tag = oDfoi.DescControl
            oNewAdvancedSearch.SourceObject = sender
            oNewAdvancedSearch.BehaviourMode = AdvSearchBehaviourMode.Dynamic

            Dim closeCreateEditEventArgs As New AdvSearchCreateEventArgs
            closeCreateEditEventArgs.CreatedDynamicSearch = oNewAdvancedSearch
            oNewAdvancedSearch.ParentAdvancedSearch = Me
            OnCreateNewAdvSearch(closeCreateEditEventArgs)
        End If
    End Sub

    Private Sub mobjAdvancedSearch_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles mobjAdvancedSearch.SelectionChanged
        ' Relies on ActiveControl still being the text box that opened the dialog, and writes the
        ' related column of the first selected row into it. An empty selection would fail on
        ' Rows(0).
        Dim oDfoi As DynamicFilterORItem = Me.GetDynamicFilterOrItemByTextBox(Me.ActiveControl)
        Me.ActiveControl.Text = CStr(e.Selected.Rows(0)(Me.GetASFFromFilterItem(oDfoi.DynamicFilterItem).ColumnNameRel))
    End Sub

    Private Sub eleClose_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles eleClose.Click
        ' Unlike the selection path, closing here sends no DescriptionField.
        Dim oAdvSearchEventArgs As New AdvSearchCreateEventArgs
        oAdvSearchEventArgs.CreatedDynamicSearch = Me
        OnClosingNewAdvSearch(oAdvSearchEventArgs)
        Me.Dispose()
    End Sub

    Private Sub KeyUpAction(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' F3 adds another OR alternative to the same field, defaulting to Equal. Plain string
        ' fields that are not foreign keys default to the contains operator instead. The data type
        ' name must be resolvable by Type.GetType for that check. F1 removes the control's
        ' alternative.
        If e.KeyCode = Keys.F3 Then
            Dim oDFI As DynamicFilterItem = Me.GetDynamicFilterOrItemByTextBox(CType(sender, Control)).DynamicFilterItem
            Dim oDfoi As New DynamicFilterORItem
            oDFI.DynamicFilterORItems.Add(oDfoi)
            oDfoi.Operator = ASearchFilterOperator.Equal
            Dim oASF As AdvancedSearchField
            oASF = Me.GetASFFromFilterItem(oDFI)

            If Filter.SystemTypeToFilterType(Type.GetType(oASF.DataTypeName)) = FilterType.StringType And Not oASF.IsForeignPk Then
                oDfoi.Operator = ASearchFilterOperator.BeginUserString
            End If
            AddControlToCriteria(oDfoi, CType(sender, Control), 0)
            Me.ResizeControlCriteria(oDFI)
        ElseIf e.KeyCode = Keys.F1 Then
            Me.RemoveControlFromCriteria(sender)
        End If

    End Sub


    Private Sub FilterValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Attached to the Validated event of every value control, so with auto refresh on each
        ' edited value re-runs the filter immediately.
        If Me.AdvSearchInfo.AdvSearchAutoRefresh Then
            Me.ApplyFilter(False)
        End If
    End Sub

    ''' <summary>
    ''' Linear search over every row and alternative for the one owning this operator combo,
    ''' returning Nothing when none matches. Exit For leaves only the inner loop, so the outer check
    ''' is needed to stop scanning.
    ''' </summary>
    Private Function GetDynamicFilterOrItemByOperatorCombo(ByVal ctrl As Control) As DynamicFilterORItem
        Dim _dfii As DynamicFilterORItem
        For Each dfi As DynamicFilterItem In Me.mCurrentDynamicFilter.DynamicFilterItems
            For Each _dfoi As DynamicFilterORItem In dfi.DynamicFilterORItems
                If ctrl Is _dfoi.CtrOperator Then
                    _dfii = _dfoi
                    Exit For
                End If
            Next
            If Not _dfii Is Nothing Then
                Exit For
            End If
        Next

        Return _dfii
    End Function

    ''' <summary>
    ''' Same search as above, but matches either value control of an alternative, so the second box
    ''' of a range resolves to the same item.
    ''' </summary>
    Private Function GetDynamicFilterOrItemByTextBox(ByVal ctrl As Control) As DynamicFilterORItem
        Dim _dfii As DynamicFilterORItem
        For Each dfi As DynamicFilterItem In Me.mCurrentDynamicFilter.DynamicFilterItems
            For Each _dfoi As DynamicFilterORItem In dfi.DynamicFilterORItems
                If ctrl Is _dfoi.FirstControl OrElse ctrl Is _dfoi.SecondControl Then
                    _dfii = _dfoi
                    Exit For
                End If
            Next
            If Not _dfii Is Nothing Then
                Exit For
            End If
        Next

        Return _dfii
    End Function

    ''' <summary>
    ''' Matches a field's label against the rows only, without looking at the alternatives; returns
    ''' Nothing for an unknown control.
    ''' </summary>
    Private Function GetDynamicFilterItemByLabel(ByVal ctrl As Control) As DynamicFilterItem
        Dim _dfi As DynamicFilterItem
        For Each dfi As DynamicFilterItem In Me.mCurrentDynamicFilter.DynamicFilterItems
            If ctrl Is dfi.Label Then
                _dfi = dfi
                Exit For
            End If
        Next

        Return _dfi
    End Function


    Private Sub OperatorSelected(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim combo As ComboBox = CType(sender, ComboBox)
        Dim filterOp As ASearchFilterOperator = CType(combo.Value, ASearchFilterOperator)
        Dim dynOrItem As DynamicFilterORItem = GetDynamicFilterOrItemByOperatorCombo(CType(sender, Control))
        ' Range and the begin/end operators need two value controls. A DateRange in the first slot
        ' is first turned back into a calendar box, then a second control is created if missing.
        If filterOp = ASearchFilterOperator.Range Or filterOp = ASearchFilterOperator.BeginEndUserString Or filterOp = ASearchFilterOperator.Or_BeginEndUserString _
            Or filterOp = ASearchFilterOperator.Or_BeginEndUserString_NC Or filterOp = ASearchFilterOperator.BeginEndUserString_NC Then
            If TypeOf dynOrItem.FirstControl Is DateRange Then
                Me.ReplaceDateRangeControl(dynOrItem)

            End If
            If dynOrItem.SecondControl Is Nothing Then
                CreateBetweenControl(dynOrItem, True)

            End If
        Else
            ' Switching to a one-value operator removes the second control that a previous
            ' two-value operator created.
            If Not dynOrItem.SecondControl Is Nothing Then
                CreateBetweenControl(dynOrItem, False)

            End If
            ' DateRange swaps the first control for a DateRange placed at the old size and
            ' position. The old control is removed and disposed, and the new one gets the same
            ' validation and key handlers the old one had.
            If filterOp = ASearchFilterOperator.DateRange Then
                Dim oDr As New DateRange
                pnlFilter.Controls.Add(oDr)
                oDr.Size = dynOrItem.FirstControl.Size
                oDr.Location = dynOrItem.FirstControl.Location
                oDr.ColumnName = dynOrItem.DynamicFilterItem.Field

                pnlFilter.Controls.Remove(dynOrItem.FirstControl)
                dynOrItem.FirstControl.Dispose()
                dynOrItem.FirstControl = oDr
                oDr.Name = "txt" & oDr.ColumnName
                AddHandler oDr.Validated, AddressOf FilterValueChanged
                AddHandler oDr.KeyUp, AddressOf KeyUpAction
            ElseIf TypeOf dynOrItem.FirstControl Is DateRange Then
                Me.ReplaceDateRangeControl(dynOrItem)

            End If
        End If
        If Not dynOrItem.FirstControl Is Nothing Then
            dynOrItem.FirstControl.Focus()
        End If

        ' The operator is stored on the row only when a first value control exists.
        If Not dynOrItem.FirstControl Is Nothing Then
            dynOrItem.Operator = CInt(filterOp)
        End If

        ' These operators take no typed value, so the existing value is cleared. A calendar box is
        ' cleared through BindableValue with DBNull, while other controls get empty text.
        If filterOp = ASearchFilterOperator.IsNull OrElse filterOp = ASearchFilterOperator.IsNullNot _
                        OrElse filterOp = ASearchFilterOperator.Today _
                        OrElse filterOp = ASearchFilterOperator.ThisWeek _
                        OrElse filterOp = ASearchFilterOperator.ThisMonth _
                        OrElse filterOp = ASearchFilterOperator.ThisYear Then
            If TypeOf dynOrItem.FirstControl Is CalendarBox Then
                CType(dynOrItem.FirstControl, CalendarBox).BindableValue = DBNull.Value
            Else
                dynOrItem.FirstControl.Text = String.Empty
            End If
        End If

        ' Control sizes depend on how many value controls the row now has, so the row is relaid
        ' out last.
        ResizeControlCriteria(dynOrItem.DynamicFilterItem)
    End Sub

    ''' <summary>
    ''' Size and location are copied from the old control before it is removed and disposed, so the
    ''' calendar box takes its exact place. Handlers are wired again because the new control starts
    ''' with none.
    ''' </summary>
    Private Sub ReplaceDateRangeControl(ByVal oDfoi As DynamicFilterORItem)
        Dim cal As New CalendarBox()
        pnlFilter.Controls.Add(cal)
        cal.Size = oDfoi.FirstControl.Size
        cal.Location = oDfoi.FirstControl.Location
        pnlFilter.Controls.Remove(oDfoi.FirstControl)
        cal.Name = "txt" & oDfoi.DynamicFilterItem.Field
        oDfoi.FirstControl.Dispose()
        oDfoi.FirstControl = cal

        AddHandler cal.Validated, AddressOf FilterValueChanged
        AddHandler cal.KeyUp, AddressOf KeyUpAction

    End Sub

End Class
