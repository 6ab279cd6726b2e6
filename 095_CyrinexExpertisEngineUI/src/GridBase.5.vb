' Saves and restores named grid layouts, shadows several base grid properties to give them
' designer defaults, blocks edit, add and delete when the entity restrictions forbid them, and
' manages context-menu actions and advanced-search buttons. CreateNewLayout takes a snapshot of
' the grid into mLayout.Layouts, and SetCurrentLayout finds a stored layout by name and applies it
' through SetLayout. The DataSource setter fills mNotInitialColumns with data columns that the
' grid does not define, and SetLayout uses that table to create those columns when a layout asks
' for them. SetLayout also records layout-only columns in
' mhstNoVisibleColumnsWithoutPropertisInLayout, and the next DataSource assignment gives them
' types. Option Compare Text makes string comparisons such as the layout-name checks in
' RemoveLayout case-insensitive.
Option Compare Text

#Region "Imports"

Imports System
Imports System.Data
Imports System.ComponentModel
Imports System.Text.RegularExpressions

Imports Expertis.Engine.BE
Imports Expertis.Engine.Global

#End Region

Partial Public Class GridBase
    Inherits Janus.Windows.GridEX.GridEX
    Implements ICICheck, ITranslated

#Region "Atributos "

    'PROPIEDAD QUE ALMACENA LAS COLUMNAS QUE NO INICIALIZADAS DEL GRID
    'PROPIEDAD QUE CONTIENE EN EL LAYOUT

    'propiedad que contiene las restricciones para la entidad

#End Region

#Region "Constructores privados "

    ''' <summary>
    ''' Reuses the stored layout with this name if there is one, or creates and registers a new one.
    ''' In both cases it overwrites the layout's settings with the grid's current state. It returns
    ''' the same object that is held in mLayout.Layouts, so later changes to it also change the
    ''' stored layout.
    ''' </summary>
    Private Function CreateNewLayout(ByVal layoutName As String) As GridLayout
        Dim lay As GridLayout = Me.mLayout.Layouts(layoutName)

        If lay Is Nothing Then
            lay = New GridLayout(layoutName)
            Me.mLayout.Layouts.Add(lay)
        End If

        ' A fresh column collection on every call means the saved columns replace the old ones
        ' rather than merging with them.
        Dim colLay As New ColumnsLayout

        ' propiedades generales
        lay.GroupByBoxVisible = Me.GroupByBoxVisible
        lay.TotalRow = Me.TotalRow
        lay.GroupMode = Me.GroupMode
        lay.FrozenColumns = Me.FrozenColumns

        'columnas
        If Not Me.RootTable Is Nothing Then

            ' When there is no root table, only the general properties above are refreshed, and an
            ' existing layout keeps its previous columns, groups, sorts and formats.
            lay.GroupTotals = Me.RootTable.GroupTotals

            ' Stores every grid column by key with its aggregate function, position, visibility
            ' and width. SetLayout writes back exactly these five values.
            For Each col As Janus.Windows.GridEX.GridEXColumn In Me.RootTable.Columns
                Dim colLayout As New ColumnLayout(col.Key)
                colLayout.AggregateFunction = col.AggregateFunction
                colLayout.Position = col.Position
                colLayout.Visible = col.Visible
                colLayout.Width = col.Width
                colLay.Add(colLayout)
            Next
            lay.Columns = colLay

            'Grupos
            Dim gLay As GroupsLayout = Nothing
            ' gLay is created only when at least one group exists, so a grid with no grouping
            ' saves Groups as Nothing rather than as an empty collection. SetLayout handles both
            ' the same way.
            For Each group As Janus.Windows.GridEX.GridEXGroup In Me.RootTable.Groups
                If gLay Is Nothing Then gLay = New GroupsLayout
                gLay.Add(New GroupLayout(group.Column.Key, group.SortOrder))
            Next
            lay.Groups = gLay

            'ordenaciones
            Dim sLay As SortsLayout = Nothing
            ' Same pattern as the groups: with no sort keys, Sorts is saved as Nothing.
            For Each sort As Janus.Windows.GridEX.GridEXSortKey In Me.RootTable.SortKeys
                If sLay Is Nothing Then sLay = New SortsLayout
                sLay.Add(New SortLayout(sort.Column.Key, sort.SortOrder))
            Next
            lay.Sorts = sLay

            'formatos
            lay.Formats = Nothing
            ' Formats is reset first so that a grid with no format conditions does not keep
            ' conditions from an earlier snapshot of the same layout.
            For Each format As Janus.Windows.GridEX.GridEXFormatCondition In Me.RootTable.FormatConditions
                If lay.Formats Is Nothing Then lay.Formats = New FormatConditions
                Dim cond As New FormatCondition(format.Key)
                cond.Column = format.Column.Key
                ' A condition may have no target column, and then TargetColumn stays unset in the
                ' saved layout.
                If Not format.TargetColumn Is Nothing Then cond.TargetColumn = format.TargetColumn.Key
                cond.Condition = format.ConditionOperator
                cond.Value1 = format.Value1
                cond.Value2 = format.Value2

                'estilos de formato
                cond.FontBold = format.FormatStyle.FontBold
                cond.FontItalic = format.FormatStyle.FontItalic
                cond.FontStrikeout = format.FormatStyle.FontStrikeout
                cond.FontUnderline = format.FormatStyle.FontUnderline
                ' Colors are stored as ARGB integers, and SetLayout converts them back with
                ' Color.FromArgb. An empty fore color gives 0, which SetLayout treats as "keep the
                ' grid's fore color".
                cond.ForeColor = format.FormatStyle.ForeColor.ToArgb
                cond.BackColor = format.FormatStyle.BackColor.ToArgb

                lay.Formats.Add(cond)
            Next
        End If
        Return lay
    End Function
    ''' <summary>
    ''' Applies a saved layout to the grid and does nothing while there is no root table. Columns
    ''' are restored before groups, sorts and format conditions because those three look up their
    ''' columns by key and skip any column that is missing.
    ''' </summary>
    Private Sub SetLayout(ByRef layout As GridLayout)
        If Not Me.RootTable Is Nothing Then
            Me.GroupByBoxVisible = layout.GroupByBoxVisible
            Me.TotalRow = layout.TotalRow
            Me.GroupMode = layout.GroupMode

            'propiedades generales
            If layout.FrozenColumns <> 0 Then
                ' A saved FrozenColumns of 0 is treated as "not set", so restoring such a layout
                ' keeps whatever columns are already frozen.
                Me.FrozenColumns = layout.FrozenColumns
            End If

            'columnas
            Me.RootTable.GroupTotals = layout.GroupTotals
            If Not layout.Columns Is Nothing Then
                ' Copies the layout's columns into an array that grows by one slot per column, so
                ' that Array.Sort can order them.
                Dim thisCols() As ColumnLayout = New ColumnLayout() {}
                For Each col As ColumnLayout In layout.Columns
                    ReDim Preserve thisCols(thisCols.Length)
                    thisCols(thisCols.Length - 1) = col
                Next

                ' Positions are assigned in the order ColumnPositionComparer gives, not in the
                ' stored order of the collection.
                Array.Sort(thisCols, New ColumnPositionComparer)

                For Each col As ColumnLayout In thisCols
                    ' Each column is wrapped in its own Try, so an exception on one column skips
                    ' only the rest of that column's settings.
                    Try
                        'COMPROBAMOS SI LA COLUMNA ACTUAL ES UNA DE LAS NO INICIALIZADAS
                        If (Not mNotInitialColumns Is Nothing) AndAlso (col.Key IsNot Nothing) _
                        AndAlso mNotInitialColumns.Contains(col.Key) _
                        AndAlso (Not Me.Columns.Contains(col.Key)) Then

                            'RECUPERAMOS LA INFORMACION DE LA COLUMN
                            Dim info As NotInitialColumnsInfo = CType(mNotInitialColumns.Item(col.Key), NotInitialColumnsInfo)

                            ' The column came from the data source but was not defined at design
                            ' time. It is created now with the column type, edit type and
                            ' alignment that the DataSource setter derived for it. The hashtable
                            ' key is the column name, so DataMember and the key match.
                            Dim ColToAdd As Janus.Windows.GridEX.GridEXColumn = Me.Columns.Add(info.DataMember, info.ColumnType, info.EditType)
                            ColToAdd.Caption = col.Key
                            ColToAdd.CellStyle.TextAlignment = info.TextAligment
                        End If

                        ' Al asignarle la propiedad agregate fuction automaticamente pone la propiedad TotalType a User, 
                        ' hay que meterle una funcion y ahora lo actualizamos. 
                        If Not Me.RootTable.Columns.Contains(col.Key) Then
                            ' The layout names a column that neither the grid nor the data source
                            ' info provides. It is created bare, bound by its key, and remembered
                            ' so that the next DataSource assignment can give it a type from the
                            ' matching DataTable column.
                            Dim colToAdd As Janus.Windows.GridEX.GridEXColumn = Me.Columns.Add(col.Key)
                            colToAdd.DataMember = col.Key
                            mhstNoVisibleColumnsWithoutPropertisInLayout(col.Key) = col
                        End If

                        Me.RootTable.Columns(col.Key).AggregateFunction = col.AggregateFunction
                        Me.RootTable.Columns(col.Key).Position = col.Position
                        Me.RootTable.Columns(col.Key).Visible = col.Visible

                        Me.RootTable.Columns(col.Key).Width = col.Width

                        ' When a total is requested but no total format exists, the cell format is
                        ' reused. For example, a column with FormatString "N2" and a Sum aggregate
                        ' gets a total formatted as "N2" as well.
                        If col.AggregateFunction <> Janus.Windows.GridEX.AggregateFunction.None AndAlso Len(Me.RootTable.Columns(col.Key).TotalFormatString) = 0 Then
                            Me.RootTable.Columns(col.Key).TotalFormatString = Me.RootTable.Columns(col.Key).FormatString
                        End If
                    Catch
                    End Try
                Next

                'SI EXISTEN, LAS PASAMOS A VISIBLE EN CASO DE NECSITARLO
                If Not mNotInitialColumns Is Nothing Then
                    ' Each data-source column that now exists in the grid is visible only if the
                    ' layout lists it as visible. A column the layout does not mention is hidden,
                    ' so a newly added data column stays out of view until a layout shows it.
                    For Each coumnInfo As Object In mNotInitialColumns.Values
                        Dim info As NotInitialColumnsInfo = CType(coumnInfo, NotInitialColumnsInfo)
                        'AHORA AÑADIMOS LO QUE HAYA EN EL LAYOUT
                        If Me.Columns.Contains(info.DataMember) Then
                            If layout.Columns.Contains(info.DataMember) Then
                                Me.RootTable.Columns(info.DataMember).Visible = layout.Columns.Item(info.DataMember).Visible
                            Else
                                Me.RootTable.Columns(info.DataMember).Visible = False
                            End If
                        End If
                    Next
                End If


            End If

            'grupos
            Me.RootTable.Groups.Clear()
            ' Groups are cleared before restoring, so a layout without groups removes any grouping
            ' currently applied. A group whose column is not in the root table is skipped.
            If Not layout.Groups Is Nothing Then
                For Each group As GroupLayout In layout.Groups
                    Try
                        If RootTable.Columns.Contains(group.Column) Then
                            RootTable.Groups.Add( _
                                New Janus.Windows.GridEX.GridEXGroup(RootTable.Columns(group.Column), group.SortOrder))
                        End If
                    Catch
                    End Try
                Next
            End If

            'ordenaciones
            Me.RootTable.SortKeys.Clear()
            ' Same rule as the groups: sort keys are cleared, and only sorts whose column exists
            ' are added back.
            If Not layout.Sorts Is Nothing Then
                For Each sort As SortLayout In layout.Sorts
                    Try
                        If Me.RootTable.Columns.Contains(sort.Column) Then
                            Me.RootTable.SortKeys.Add( _
                                New Janus.Windows.GridEX.GridEXSortKey(Me.RootTable.Columns(sort.Column), sort.SortOrder))
                        End If
                    Catch
                    End Try
                Next
            End If

            'formatos
            Me.RootTable.FormatConditions.Clear()
            ' Format conditions are rebuilt from scratch. A condition whose column is missing is
            ' dropped.
            If Not layout.Formats Is Nothing Then
                For Each format As FormatCondition In layout.Formats
                    Try
                        If Me.RootTable.Columns.Contains(format.Column) Then
                            Dim formatToApply As Janus.Windows.GridEX.GridEXFormatCondition = New Janus.Windows.GridEX.GridEXFormatCondition
                            formatToApply.Key = format.Key
                            formatToApply.Column = Me.RootTable.Columns(format.Column)
                            If Not format.TargetColumn Is Nothing Then formatToApply.TargetColumn = Me.RootTable.Columns(format.TargetColumn)
                            formatToApply.ConditionOperator = format.Condition
                            formatToApply.Value1 = format.Value1
                            formatToApply.Value2 = format.Value2

                            'formato del formato xD
                            formatToApply.FormatStyle.FontBold = format.FontBold
                            formatToApply.FormatStyle.FontItalic = format.FontItalic
                            formatToApply.FormatStyle.FontStrikeout = format.FontStrikeout
                            formatToApply.FormatStyle.FontUnderline = format.FontUnderline
                            ' A fore color of 0 means "not set" and keeps the grid's default. The
                            ' back color has no such check, so a stored 0 becomes
                            ' Color.FromArgb(0).
                            If format.ForeColor <> 0 Then formatToApply.FormatStyle.ForeColor = Color.FromArgb(format.ForeColor)
                            formatToApply.FormatStyle.BackColor = Color.FromArgb(format.BackColor)
                            Me.RootTable.FormatConditions.Add(formatToApply)
                        End If
                    Catch ex As Exception
                    End Try
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Raises the changing event first, and any handler can cancel the switch. An unknown name
    ''' changes nothing and raises no changed event. Otherwise the order is: record the name, apply
    ''' the layout, select the first row, refresh the layout command, then notify.
    ''' </summary>
    Public Sub SetCurrentLayout(ByVal name As String)
        Dim args As New CancelEventArgs()
        OnCurrentLayoutChanging(args)
        If args.Cancel Then Exit Sub

        Dim lay As GridLayout = Me.mLayout.Layouts(name)
        If Not lay Is Nothing Then
            Me.mLayout.CurrentLayout = name
            SetLayout(lay)

            ' Row 0 exists only when there are rows, so an empty grid keeps its current row.
            If RowCount > 0 Then Me.Row = 0
            ' A new Guid is generated on every switch and passed on.
            CheckManagerLayoutCommand(Guid.NewGuid)
            OnCurrentLayoutChanged(New EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Updates the in-memory default, then reloads the layouts file and changes only its default
    ''' name before saving it back. Other in-memory layout changes are not written by this call.
    ''' </summary>
    Public Sub SetDefaultLayout(ByVal Name As String)
        mLayout.DefaultLayout = Name
        Dim m_Default_layout As LayoutXml = GetLayoutFromFile(Me.LayoutsFile)
        m_Default_layout.DefaultLayout = Me.mLayout.DefaultLayout
        SaveLocalLayout(m_Default_layout, LayoutsFile)

    End Sub

    ''' <summary>
    ''' If the layout being removed is the current one or the default, the grid first falls back to
    ''' INITIAL_LAYOUT. Falling back the default also saves the file. The layout is then removed
    ''' both from memory and from the file read back from LayoutsFile.
    ''' </summary>
    Public Sub RemoveLayout(ByVal Name As String)
        If Me.mLayout.CurrentLayout = Name Then
            SetCurrentLayout(INITIAL_LAYOUT)
        End If
        If Me.mLayout.DefaultLayout = Name Then
            SetDefaultLayout(INITIAL_LAYOUT)
        End If
        Me.mLayout.Layouts.Remove(Me.mLayout.Layouts(Name))
        Dim m_Default_layout As LayoutXml = GetLayoutFromFile(LayoutsFile)
        m_Default_layout.Layouts.Remove(m_Default_layout.Layouts(Name))
        SaveLocalLayout(m_Default_layout, Me.LayoutsFile)
    End Sub

#End Region

    ''' <summary>
    ''' This and the following Overloads properties shadow the base grid members only to add
    ''' designer attributes. Hidden keeps the designer from writing the value into form code, and
    ''' DefaultValue sets the value the designer treats as unchanged.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overloads ReadOnly Property VisualStyleAreas() As Janus.Windows.GridEX.GridEXVisualStyleAreas
        Get
            Return MyBase.VisualStyleAreas
        End Get
    End Property

    ''' <summary>
    ''' Office2003 is the value the designer treats as the default, so only other styles are
    ''' serialized.
    ''' </summary>
    <DefaultValue(GetType(Janus.Windows.GridEX.VisualStyle), "Office2003")> _
    Public Overloads Property VisualStyle() As Janus.Windows.GridEX.VisualStyle
        Get
            Return MyBase.VisualStyle
        End Get
        Set(ByVal Value As Janus.Windows.GridEX.VisualStyle)
            MyBase.VisualStyle = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overloads Property BackColor() As System.Drawing.Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            MyBase.BackColor = value
        End Set
    End Property
    ''' <summary>
    ''' The format style objects are read-only and hidden, so the designer does not serialize their
    ''' contents for each form.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overloads ReadOnly Property FilterRowFormatStyle() As Janus.Windows.GridEX.GridEXFormatStyle
        Get
            Return MyBase.FilterRowFormatStyle()
        End Get

    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overloads Property FlatBorderColor() As System.Drawing.Color
        Get
            Return MyBase.FlatBorderColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            MyBase.FlatBorderColor = value
        End Set
    End Property
    ''' <summary>
    ''' The designer treats False as the default here; layouts restore this property through
    ''' SetLayout.
    ''' </summary>
    <DefaultValue(GetType(Boolean), "False")> _
    Public Overloads Property GroupByBoxVisible() As Boolean
        Get
            Return MyBase.GroupByBoxVisible()
        End Get
        Set(ByVal Value As Boolean)
            MyBase.GroupByBoxVisible = Value
        End Set
    End Property

    ''' <summary>
    ''' MultipleSelection is declared as the designer default for this grid.
    ''' </summary>
    <DefaultValue(GetType(Janus.Windows.GridEX.SelectionMode), "MultipleSelection")> _
    Public Overloads Property SelectionMode() As Janus.Windows.GridEX.SelectionMode
        Get
            Return MyBase.SelectionMode()
        End Get
        Set(ByVal Value As Janus.Windows.GridEX.SelectionMode)
            MyBase.SelectionMode = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overloads ReadOnly Property HeaderFormatStyle As Janus.Windows.GridEX.GridEXFormatStyle
        Get
            Return MyBase.HeaderFormatStyle
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overloads ReadOnly Property RowFormatStyle() As Janus.Windows.GridEX.GridEXFormatStyle
        Get
            Return MyBase.RowFormatStyle
        End Get
    End Property

    ''' <summary>
    ''' Row headers default to True in the designer.
    ''' </summary>
    <DefaultValue(GetType(Janus.Windows.GridEX.InheritableBoolean), "True")> _
    Public Overloads Property RowHeaders() As Janus.Windows.GridEX.InheritableBoolean
        Get
            Return MyBase.RowHeaders
        End Get
        Set(ByVal Value As Janus.Windows.GridEX.InheritableBoolean)
            MyBase.RowHeaders = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
     Public Overloads ReadOnly Property TotalRowFormatStyle() As Janus.Windows.GridEX.GridEXFormatStyle
        Get
            Return MyBase.TotalRowFormatStyle
        End Get
    End Property

#Region " Filtros del grid "

    ''' <summary>
    ''' The bitwise And tests the DenyEdit flag in m_Restriction. With DenyEdit set, an attempt to
    ''' set AllowEdit to True is silently ignored, while setting it to False still reaches the base
    ''' grid.
    ''' </summary>
    <DefaultValue(GetType(Janus.Windows.GridEX.InheritableBoolean), "True")> _
    Public Overloads Property AllowEdit() As Janus.Windows.GridEX.InheritableBoolean
        Get
            Return MyBase.AllowEdit
        End Get
        Set(ByVal value As Janus.Windows.GridEX.InheritableBoolean)
            If m_Restriction And EntityRestriction.DenyEdit _
                And value = Janus.Windows.GridEX.InheritableBoolean.True Then
                Exit Property
            End If
            MyBase.AllowEdit = value
        End Set
    End Property

    <DefaultValue(GetType(Janus.Windows.GridEX.InheritableBoolean), "True")> _
    Public Overloads Property AllowAddNew() As Janus.Windows.GridEX.InheritableBoolean
        Get
            Return MyBase.AllowAddNew
        End Get
        Set(ByVal Value As Janus.Windows.GridEX.InheritableBoolean)
            ' Adding rows is refused when either DenyNew or DenyEdit is set, and only requests to
            ' turn it on are ignored.
            If m_Restriction And EntityRestriction.DenyNew _
                And Value = Janus.Windows.GridEX.InheritableBoolean.True Then
                Exit Property
            ElseIf m_Restriction And EntityRestriction.DenyEdit _
                And Value = Janus.Windows.GridEX.InheritableBoolean.True Then
                Exit Property
            End If
            MyBase.AllowAddNew = Value
        End Set
    End Property

    <DefaultValue(GetType(Janus.Windows.GridEX.InheritableBoolean), "True")> _
    Public Overloads Property AllowDelete() As Janus.Windows.GridEX.InheritableBoolean
        Get
            Return MyBase.AllowDelete
        End Get
        Set(ByVal Value As Janus.Windows.GridEX.InheritableBoolean)
            ' Deleting rows is refused when either DenyDelete or DenyEdit is set. Turning deletion
            ' off is always passed through.
            If m_Restriction And EntityRestriction.DenyDelete _
                And Value = Janus.Windows.GridEX.InheritableBoolean.True Then
                Exit Property
            ElseIf m_Restriction And EntityRestriction.DenyEdit _
                And Value = Janus.Windows.GridEX.InheritableBoolean.True Then
                Exit Property
            End If
            MyBase.AllowDelete = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Rebinding runs in this order: detach the old list, then (on the first binding only)
    ''' catalogue undefined data columns, then assign the base DataSource, load the layout file,
    ''' attach column formatting, and report the row count.
    ''' </summary>
    Public Overloads Property DataSource() As Object
        Get
            Return MyBase.DataSource
        End Get
        Set(ByVal Value As Object)
            ' Desvinculamos el anterior
            mShowAllCheckedRecords = False

            ' Removes the ListChanged handler from the previous list so that later changes in that
            ' list no longer call SetColumnsFormats.
            If Not MyBase.DataSource Is Nothing Then
                Dim cList As ComponentModel.IBindingList = GetIBindingList(MyBase.DataSource)
                If cList IsNot Nothing Then
                    RemoveHandler cList.ListChanged, AddressOf SetColumnsFormats
                End If
            End If

            'COMPROBAMOS SI HAY COLUMNAS NO INICIALIZADAS
            Dim objDataTable As DataTable = GetDataTable(Value)
            ' The column scan runs only on the first binding, when there is no previous source and
            ' Value resolves to a DataTable. Later assignments keep the mNotInitialColumns built
            ' the first time.
            If Not MyBase.DataSource Is Nothing OrElse objDataTable Is Nothing Then GoTo continueSetAssigments

            ' Keyed by column name, this table holds one entry for each DataTable column the grid
            ' does not already define. SetLayout creates those columns from it when a layout asks
            ' for them.
            mNotInitialColumns = New Hashtable()
            For Each col As DataColumn In objDataTable.Columns
                If Not (Me.Columns.Contains(col.ColumnName)) Then
                    Dim info As New NotInitialColumnsInfo
                    ' Boolean becomes a checkbox column, Date becomes a text column with a
                    ' calendar editor, and any other type becomes a text box, all aligned Near.
                    If col.DataType Is GetType(Boolean) Then
                        info.DataMember = col.ColumnName
                        info.ColumnType = Janus.Windows.GridEX.ColumnType.CheckBox
                        info.EditType = Janus.Windows.GridEX.EditType.CheckBox
                        info.TextAligment = Janus.Windows.GridEX.TextAlignment.Near
                    ElseIf col.DataType Is GetType(Date) Then
                        info.DataMember = col.ColumnName
                        info.ColumnType = Janus.Windows.GridEX.ColumnType.Text
                        info.EditType = Janus.Windows.GridEX.EditType.CalendarCombo
                        info.TextAligment = Janus.Windows.GridEX.TextAlignment.Near
                    Else
                        info.DataMember = col.ColumnName
                        info.ColumnType = Janus.Windows.GridEX.ColumnType.Text
                        info.EditType = Janus.Windows.GridEX.EditType.TextBox
                        info.TextAligment = Janus.Windows.GridEX.TextAlignment.Near
                    End If

                    ' En el caso de numéricas
                    If col.DataType Is GetType(Decimal) OrElse col.DataType Is GetType(Double) Then
                        ' Decimal and Double columns are right-aligned. For example, a Decimal
                        ' column ends up as Text, TextBox and Far.
                        info.TextAligment = Janus.Windows.GridEX.TextAlignment.Far
                    End If
                    mNotInitialColumns.Add(col.ColumnName, info)
                End If
            Next

            'SI HAY GRID-LAYOUT, Y EXISTEN COLUMNAS NO VISIBLES NO NECESITAN PROPIEDADES
            For Each notInitialColumn As ColumnLayout In mhstNoVisibleColumnsWithoutPropertisInLayout.Values
                ' Columns that SetLayout created only from a layout receive the type of the
                ' same-named DataTable column, using the same mapping as above. If the table has
                ' no such column, the grid column keeps its current settings. Either way, it is
                ' registered in mNotInitialColumns from the grid column's values.
                Dim DTCol As DataColumn = objDataTable.Columns(notInitialColumn.Key)

                If Not DTCol Is Nothing Then
                    If DTCol.DataType Is GetType(Boolean) Then
                        Me.Columns(notInitialColumn.Key).ColumnType = Janus.Windows.GridEX.ColumnType.CheckBox
                        Me.Columns(notInitialColumn.Key).EditType = Janus.Windows.GridEX.EditType.CheckBox
                        Me.Columns(notInitialColumn.Key).TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
                    ElseIf DTCol.DataType Is GetType(Date) Then
                        Me.Columns(notInitialColumn.Key).ColumnType = Janus.Windows.GridEX.ColumnType.Text
                        Me.Columns(notInitialColumn.Key).EditType = Janus.Windows.GridEX.EditType.CalendarCombo
                        Me.Columns(notInitialColumn.Key).TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
                    Else
                        Me.Columns(notInitialColumn.Key).ColumnType = Janus.Windows.GridEX.ColumnType.Text
                        Me.Columns(notInitialColumn.Key).EditType = Janus.Windows.GridEX.EditType.TextBox
                        Me.Columns(notInitialColumn.Key).TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
                    End If

                    ' En el caso de numéricas
                    If DTCol.DataType Is GetType(Decimal) OrElse DTCol.DataType Is GetType(Double) Then
                        Me.Columns(notInitialColumn.Key).TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
                    End If
                End If

                Dim info As New NotInitialColumnsInfo
                info.DataMember = notInitialColumn.Key
                info.ColumnType = Me.Columns(notInitialColumn.Key).ColumnType
                info.EditType = Me.Columns(notInitialColumn.Key).EditType
                info.TextAligment = Me.Columns(notInitialColumn.Key).TextAlignment
                mNotInitialColumns.Add(notInitialColumn.Key, info)
            Next

        continueSetAssigments:
            ' The base DataSource is assigned only after the bookkeeping, because the checks above
            ' rely on MyBase.DataSource still holding the previous source.
            MyBase.DataSource = Value

            ' Records-loaded listeners are notified right after binding, before the layout is
            ' loaded and before column formats are applied.
            OnRecordsLoaded(EventArgs.Empty)

            ' 1º Vemos si es IBindingList, igual que en el IGridInfo...
            Dim cBindingList As ComponentModel.IBindingList = GetIBindingList(Value)
            'INICIALIZAMOS EL LAYOUT
            If Me.DesignMode = False AndAlso mLayout Is Nothing Then
                GetLayoutXml()
            End If
            If cBindingList IsNot Nothing Then
                ' Column formats are applied now, and again on every ListChanged event of the new
                ' list. That handler is removed when another source is assigned.
                SetColumnsFormats(cBindingList)

                AddHandler cBindingList.ListChanged, AddressOf SetColumnsFormats
            End If

            ' Reports the row count of the newly bound data.
            OnDataRowCountChanged(New DataRowCountEventArgs(Me.DataRowCount))

        End Set
    End Property


#Region "Acciones "

    ''' <summary>
    ''' Created lazily by the Actions property. Its adding and deleting events keep the lines
    ''' context menu in step with the action list.
    ''' </summary>
    Private WithEvents mActions As Actions

    Public ReadOnly Property Actions() As Actions
        Get
            If mActions Is Nothing Then mActions = New Actions
            Return mActions
        End Get
    End Property

    ''' <summary>
    ''' Builds a context-menu command for each action added. Tag keeps the action's index, which
    ''' Action_Click uses to find it again. Action commands are keyed by ActionName, with translated
    ''' text and a default 32x32 icon. ActionInfo commands are keyed by their IDAction text and use
    ''' either the named image or a default 16x16 icon.
    ''' </summary>
    Private Sub mActions_CommandBarActionAdding(ByVal act As Engine.ActionBase, ByVal index As Integer) Handles mActions.CommandBarActionAdding
        Dim cAction As Janus.Windows.UI.CommandBars.UICommand = New Janus.Windows.UI.CommandBars.UICommand(act.IDAction.ToString, act.ActionName)
        cAction.Tag = index
        If TypeOf act Is Action Then
            cAction.Key = act.ActionName
            cAction.Text = ExpertisApp.Traslate(act.ActionName)
            With CType(act, Action)
                If .Icon Is Nothing Then
                    cAction.Image = (New Icon(Resources.ActionIcon, 32, 32)).ToBitmap()
                Else
                    cAction.Icon = .Icon
                End If
            End With
        ElseIf TypeOf act Is ActionInfo Then
            cAction.Key = act.IDAction.ToString
            With CType(act, ActionInfo)
                If Len(.ImageName) = 0 Then
                    cAction.Icon = New Icon(Resources.ActionInfoIcon, 16, 16)
                Else
                    cAction.Image = ExpertisApp.GetPicture(.ImageName, ExpertisApp.DefaultImagePath)
                End If
            End With
        End If

        AddHandler cAction.Click, AddressOf Action_Click
        Me.UiCommandManager1.ContextMenus("LinesContextMenu").Commands.Add(cAction)
    End Sub

    ''' <summary>
    ''' Finds the menu command to remove by key: ActionName for an object whose exact type is
    ''' Action, and the IDAction text for anything else.
    ''' </summary>
    Private Sub mActions_CommandBarActionDeleting(ByVal deletedAction As ActionBase) Handles mActions.CommandBarActionDeleting
        Dim Key As String
        If deletedAction.GetType Is GetType(Action) Then
            Key = deletedAction.ActionName
        Else
            Key = deletedAction.IDAction.ToString
        End If
        With Me.UiCommandManager1
            .ContextMenus("LinesContextMenu").Commands.Remove(.ContextMenus("LinesContextMenu").Commands(Key))
        End With
    End Sub

    ''' <summary>
    ''' Uses the index stored in the command's Tag to look up the action in mActions. For an Action,
    ''' it invokes its ActionSub.
    ''' </summary>
    Private Sub Action_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        If mActions(CInt(e.Command.Tag)).GetType Is GetType(Action) Then
            CType(mActions(CInt(e.Command.Tag)), Action).ActionSub.Invoke()
        ElseIf mActions(CInt(e.Command.Tag)).GetType Is GetType(Engine.ActionInfo) Then

        End If
    End Sub

    Public Sub AddSeparator()
        Dim cAction As New Janus.Windows.UI.CommandBars.UICommand
        cAction.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        ' The commands collection is keyed, so each separator gets a fresh Guid key, and any
        ' number of separators can be added without clashing.
        cAction.Key = Guid.NewGuid.ToString
        Me.UiCommandManager1.ContextMenus("LinesContextMenu").Commands.Add(cAction)
    End Sub

#End Region

#Region " Propiedades "

#Region " Columns for advanced search "

    ''' <summary>
    ''' Setting the columns clears the "buttons applied" flag, so the search buttons are applied
    ''' again. This happens at once only at runtime with a root table; otherwise it waits for a
    ''' later call to SetAdvSearchButton.
    ''' </summary>
    Public Property AdvSearchColumns() As AdvSearchColumns
        Get
            Return mAdvSearchColumns
        End Get
        Set(ByVal Value As AdvSearchColumns)
            mAdvSearchColumns = Value
            mblnSetAdvSearchButton = False
            If Not Me.DesignMode AndAlso Not Me.RootTable Is Nothing Then
                SetAdvSearchButton()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the designer's ShouldSerialize/Reset convention: the property is written only when
    ''' it holds at least one column, and Reset clears it.
    ''' </summary>
    Private Function ShouldSerializeAdvSearchColumns() As Boolean
        Return Not mAdvSearchColumns Is Nothing AndAlso mAdvSearchColumns.Count > 0
    End Function

    Private Sub ResetAdvSearchColumns()
        Me.AdvSearchColumns = Nothing
    End Sub

    ''' <summary>
    ''' Runs once per flag reset. For every advanced-search column that exists in the root table, it
    ''' shows a text-box button with the search icon. Keys that are not in the table are skipped.
    ''' </summary>
    Private Sub SetAdvSearchButton()
        If mblnSetAdvSearchButton = False Then
            Dim img As New Icon(Resources.AdvSearchIcon, 16, 16)
            For Each col As AdvSearchColumn In mAdvSearchColumns
                If Me.RootTable.Columns.Contains(col.Key) Then
                    Me.RootTable.Columns(col.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.TextBox
                    Me.RootTable.Columns(col.Key).ButtonImage = img.ToBitmap
                End If
            Next
            mblnSetAdvSearchButton = True
        End If
    End Sub

#End Region

    ''' <summary>
    ''' The base handler runs first, then advanced search opens for the clicked column's key. This
    ''' happens for any column button click, not only for the advanced-search columns.
    ''' </summary>
    Protected Overrides Sub OnColumnButtonClick(ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs)
        MyBase.OnColumnButtonClick(e)
        OpenAdvancedSearch(e.Column.Key)
    End Sub


#End Region

End Class
