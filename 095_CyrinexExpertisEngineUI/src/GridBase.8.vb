' Extends the Janus GridEX-based grid with a column auto-resize toggle, two Excel exports, saving
' a named layout, translation hooks, and the serializable model of a grid layout. A GridLayout is
' read back with XmlSerializer and bundles column, group, sort and format-condition collections
' with grid-wide flags. LayoutXml ties a GridLayouts list to a grid and keeps the default and
' current layout names. Option Compare Text makes every = string test here case-insensitive, so
' layout names and column keys match regardless of case. The nested delegates and private
' structures declare event and helper shapes for the rest of GridBase.
Option Compare Text
Imports System.Text
Imports System.IO
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Engine.Enumeraciones
Partial Public Class GridBase
    Inherits Janus.Windows.GridEX.GridEX
    Implements ICICheck, ITranslated


    Private Sub AutoResizeColumn_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles AutoResizeColumn.Click
        ' Each click flips the setting; the caption set below then names the opposite action for
        ' the next click.
        ColumnAutoResize = Not ColumnAutoResize
        If ColumnAutoResize Then
            ' With resizing now on, the command offers to undo it; with it off, it offers to turn
            ' it on.
            AutoResizeColumn.Text = ExpertisApp.Traslate("Desajustar Columnas")
        Else
            AutoResizeColumn.Text = ExpertisApp.Traslate("Ajustar Columnas")
        End If
    End Sub

    Public Sub ExportToExcel()
        ' Returns early on a missing source, or on an empty DataTable or DataView; any other
        ' DataSource type goes straight to the export.
        If DataSource Is Nothing Then
            Exit Sub
        End If
        If TypeOf (DataSource) Is DataTable AndAlso CType(DataSource, DataTable).Rows.Count = 0 Then
            Exit Sub
        End If
        If TypeOf (DataSource) Is DataView AndAlso CType(DataSource, DataView).Table.Rows.Count = 0 Then
            Exit Sub
        End If

        ' Only visible columns are collected, in on-screen order, so the export mirrors what the
        ' user sees.
        Dim columnDescriptors As New ExportColumns

        Dim i As Integer = 0

        Dim col As Janus.Windows.GridEX.GridEXColumn

        ' Recorremos todas las columnas y obtenemos los caption y DataMember
        For i = 0 To Columns.Count - 1
            ' GetColumnInPosition walks columns by display position, not collection order. For
            ' example, if a column was dragged from slot 2 to slot 0, it becomes the first
            ' exported column.
            col = Columns.GetColumnInPosition(i)

            ' Hidden columns are skipped: three columns with one hidden give two descriptors.
            If Not col Is Nothing AndAlso col.Visible Then

                Dim cd As New ExportColumn(col.Caption, col.DataMember)
                columnDescriptors.Add(cd)
            End If
        Next

        ' The whole DataSource is passed, and the descriptors pick which members are written and
        ' under which captions.
        Util.DataTableToExcel(DataSource, columnDescriptors)
    End Sub

    ''' <summary>
    ''' Writes the grid through the Janus exporter to a file the user picks, then opens that file.
    ''' </summary>
    Public Sub ExportToExcelFormat()
        Dim dlg As New SaveFileDialog
        dlg.Filter = "Hoja de datos Excel XML (*.xml)|*.xml|Todos los ficheros (*.*)|*.*"
        ' Any dialog result other than Cancel proceeds with the chosen file name.
        If dlg.ShowDialog() = DialogResult.Cancel Then
            Exit Sub
        End If

        ' The nested Using blocks close the stream before OpenExcelFile runs, so the file is
        ' complete and no longer locked when it is opened.
        Using exporter As New Janus.Windows.GridEX.Export.GridEXExporter()
            exporter.GridEX = Me
            ' FileMode.Create overwrites an existing file with the same name.
            Using sw As New FileStream(dlg.FileName, FileMode.Create)
                exporter.Export(sw)
            End Using
        End Using
        Util.OpenExcelFile(dlg.FileName)
    End Sub


#Region "Manejo de ManagerLayouts"

    ''' <summary>
    ''' Builds a list of the layouts already registered for this grid and shows it in the name
    ''' dialog. It saves the layout only when the dialog leaves setDefault False.
    ''' </summary>
    Private Sub AdminSaveManagerLayout_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles AdminSaveManagerLayout.Click
        Dim o As New ManagerLayoutName


        Dim setDefault As Boolean
        Dim sName As String = Nothing
        ' The table always has the IDLayout and Traduccion columns; it stays empty when the
        ' program descriptor or this grid's entry is missing.
        Dim t As New DataTable
        t.Columns.Add("IDLayout", GetType(String))
        t.Columns.Add("Traduccion", GetType(String))
        If Not ExpertisApp.ProgramDescriptor(Me.ProgramID) Is Nothing AndAlso _
        Not ExpertisApp.ProgramDescriptor(Me.ProgramID).ManagerLayouts.Item(Me.Name) Is Nothing Then
            ' Layouts are looked up by the grid's Name inside the descriptor for ProgramID, and
            ' the entry is cast to a Hashtable whose values are ManagerLayoutInfo items.
            For Each oManagerLayoutInfo As ManagerLayoutInfo In CType(ExpertisApp.ProgramDescriptor(ProgramID).ManagerLayouts.Item(Me.Name), Hashtable).Values
                Dim row As DataRow = t.NewRow()
                row("IDLayout") = oManagerLayoutInfo.IdLayout
                row("Traduccion") = oManagerLayoutInfo.Traduccion
                t.Rows.Add(row)
            Next
        End If
        ' sName starts as Nothing, and setDefault starts as False.
        o.OpenForm(sName, setDefault, t)


        ' The True branch does nothing; only the False branch calls SaveManagerLayout with the
        ' name.
        If setDefault = True Then
        ElseIf setDefault = False Then
            SaveManagerLayout(sName)
        End If
    End Sub

#End Region


#Region "serializar Controles"
    ''' <summary>
    ''' Deserializes a layout string, first stripping a leading byte-order mark. The ByRef
    ''' parameters let the caller receive the stripped string, and hasError is set True when a mark
    ''' was removed. hasError is never set to False here, so its incoming value stands otherwise.
    ''' The string must encode to at least three bytes, or the index checks throw.
    ''' </summary>
    Private Function DeserializeGridLayout(ByRef layoutString As String, ByRef hasError As Boolean) As GridLayout
        Dim bArray As Byte() = Encoding.UTF8.GetBytes(layoutString)
        'Si siente la maquina empieza en utf-8 '&efbbbf( entonces 239 187 191 = EF BB BF a los que quitamos 3 bytes desde el 3 y retornamos los restantes
        If bArray(0) = 239 AndAlso bArray(1) = 187 AndAlso bArray(2) = 191 Then
            layoutString = Encoding.UTF8.GetString(bArray, 3, bArray.Length - 3)
            hasError = True
        End If
        ' The overload called here is the ByVal one, which does the actual deserialization.
        Return DeserializeGridLayout(layoutString)
    End Function

    Private Function DeserializeGridLayout(ByVal layoutString As String) As GridLayout
        ' The XmlSerializer needs GridLayout's public parameterless constructor and its public
        ' read/write properties. Malformed XML raises InvalidOperationException from Deserialize.
        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(GridLayout))
        Using sr As New StringReader(layoutString)
            Return CType(x.Deserialize(sr), GridLayout)
        End Using
    End Function

#End Region

#Region "Traducir"

    Public Function GetTranslations() As TranslationEntry() Implements ITranslated.GetTranslations
        ' BuildDesignTexts runs first, so _translations is read only after that call on every
        ' request.
        BuildDesignTexts()
        Return _translations
    End Function

    Public Sub RefreshTranslations() Implements ITranslated.RefreshTranslations
        Traslate()
    End Sub

#End Region


    ''' <summary>
    ''' Holds a grid, the name of its parent, and its saved layouts, together with the names of the
    ''' default and current layouts. The parameterless constructor leaves Grid and ParentName as
    ''' Nothing.
    ''' </summary>
    Public Class LayoutXml
        ''' <summary>
        ''' Starts as an empty collection rather than Nothing, so Layouts can be enumerated
        ''' immediately.
        ''' </summary>
        Private mLayouts As New GridLayouts
        Private mGrid As Janus.Windows.GridEX.GridEX
        Private mParentName As String
        Private mDefaultLayout As String
        Private mCurrentLayout As String

        ''' <summary>
        ''' The grid argument is ByRef, but only the reference is stored; later reassigning the
        ''' caller's variable does not change Grid.
        ''' </summary>
        Public Sub New(ByRef grid As Janus.Windows.GridEX.GridEX, ByVal parentName As String)
            mGrid = grid
            mParentName = parentName
        End Sub
        Public Sub New()
        End Sub

        Public Property Layouts() As GridLayouts
            Get
                Return mLayouts
            End Get
            Set(ByVal Value As GridLayouts)
                mLayouts = Value
            End Set
        End Property

        Public Property ParentName() As String
            Get
                Return mParentName
            End Get
            Set(ByVal Value As String)
                mParentName = Value
            End Set
        End Property

        Public ReadOnly Property Grid() As Janus.Windows.GridEX.GridEX
            Get
                Return mGrid
            End Get
        End Property

        Public Property DefaultLayout() As String
            Get
                Return mDefaultLayout
            End Get
            Set(ByVal Value As String)
                mDefaultLayout = Value
            End Set
        End Property

        Public Property CurrentLayout() As String
            Get
                Return mCurrentLayout
            End Get
            Set(ByVal Value As String)
                mCurrentLayout = Value
            End Set
        End Property

        ''' <summary>
        ''' INITIAL_LAYOUT resolves from GridBase scope, not from the private constant inside
        ''' GridLayouts.
        ''' </summary>
        Public ReadOnly Property InitialLayout() As String
            Get
                Return INITIAL_LAYOUT
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Orders ColumnLayout items by ascending Position. For example, positions 2 and 5 give -3, so
    ''' the item at position 2 sorts first. It casts both arguments, so any other object type throws
    ''' InvalidCastException.
    ''' </summary>
    Private Class ColumnPositionComparer
        Implements System.Collections.IComparer

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Return CType(x, ColumnLayout).Position - CType(y, ColumnLayout).Position
        End Function

    End Class

    ''' <summary>
    ''' A typed list of GridLayout objects that can also be indexed and searched by layout name.
    ''' </summary>
    Public Class GridLayouts
        Inherits System.Collections.CollectionBase
        Default Public Property Item(ByVal index As Integer) As GridLayout
            Get
                Return CType(List.Item(index), GridLayout)
            End Get
            Set(ByVal Value As GridLayout)
                List.Item(index) = Value
            End Set
        End Property

        ''' <summary>
        ''' Returns the first layout whose Name matches, ignoring case, or Nothing when none does.
        ''' </summary>
        Default Public Property Item(ByVal name As String) As GridLayout
            Get
                For Each l As GridLayout In Me
                    If l.Name = name Then
                        Return l
                    End If

                Next
            End Get
            Set(ByVal Value As GridLayout)
                ' ind tracks the position of the current item so the matching slot can be replaced
                ' in place. When no name matches, the setter does nothing, so it never adds a
                ' layout.
                Dim ind As Integer = 0
                For Each l As GridLayout In Me
                    If l.Name = name Then
                        List.Item(ind) = Value
                        Exit Property
                    End If
                    ind += 1
                Next
            End Set
        End Property

        ''' <summary>
        ''' The name given to the layout built from the grid's initial design.
        ''' </summary>
        Private Const INITIAL_LAYOUT As String = "Diseño Inicial"

        Public Function Add(ByVal value As GridLayout) As Integer
            Return List.Add(value)
        End Function 'Add

        Public Function IndexOf(ByVal value As GridLayout) As Integer
            Return List.IndexOf(value)
        End Function 'IndexOf

        Public Sub Insert(ByVal index As Integer, ByVal value As GridLayout)
            List.Insert(index, value)
        End Sub 'Insert

        ''' <summary>
        ''' Nothing is ignored here. A layout that is not in the list still makes CollectionBase
        ''' throw ArgumentException.
        ''' </summary>
        Public Sub Remove(ByVal value As GridLayout)
            If Not value Is Nothing Then List.Remove(value)
        End Sub 'Remove

        Public Function Contains(ByVal value As GridLayout) As Boolean
            ' If value is not of type GridLayout, this will return false.
            Return List.Contains(value)
        End Function 

        ''' <summary>
        ''' Compares names case-insensitively, so "Diseño" and "diseño" count as the same layout.
        ''' </summary>
        Public Function Contains(ByVal name As String) As Boolean
            For Each l As GridLayout In Me
                If l.Name = name Then Return True
            Next
            Return False
        End Function

    End Class 'GridLayouts


    ''' <summary>
    ''' A snapshot of a grid's display settings, meant for XML round-tripping. The four collections
    ''' stay Nothing until assigned, so readers must check them before enumerating.
    ''' </summary>
    Public Class GridLayout
        Private mColumns As ColumnsLayout
        Private mGroups As GroupsLayout
        Private mSorts As SortsLayout
        Private mFormats As FormatConditions

        ''' <summary>
        ''' Defaults: group-by box hidden, no total row, no group totals, groups collapsed, and no
        ''' frozen columns.
        ''' </summary>
        Private mGroupByBoxVisible As Boolean = False
        Private mTotalRow As Janus.Windows.GridEX.InheritableBoolean = Janus.Windows.GridEX.InheritableBoolean.False
        Private mGroupTotals As Janus.Windows.GridEX.GroupTotals = Janus.Windows.GridEX.GroupTotals.[False]
        Private mGroupMode As Janus.Windows.GridEX.GroupMode = Janus.Windows.GridEX.GroupMode.Collapsed
        Private mName As String
        Private mFrozenColumns As Integer = 0

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public Property Name() As String
            Get
                Return mName
            End Get
            Set(ByVal Value As String)
                mName = Value
            End Set
        End Property

        Public Property GroupByBoxVisible() As Boolean
            Get
                Return mGroupByBoxVisible
            End Get
            Set(ByVal Value As Boolean)
                mGroupByBoxVisible = Value
            End Set
        End Property

        Public Property GroupTotals() As Janus.Windows.GridEX.GroupTotals
            Get
                Return mGroupTotals
            End Get
            Set(ByVal Value As Janus.Windows.GridEX.GroupTotals)
                mGroupTotals = Value
            End Set
        End Property

        Public Property GroupMode() As Janus.Windows.GridEX.GroupMode
            Get
                Return mGroupMode
            End Get
            Set(ByVal Value As Janus.Windows.GridEX.GroupMode)
                mGroupMode = Value
            End Set
        End Property

        Public Property TotalRow() As Janus.Windows.GridEX.InheritableBoolean
            Get
                Return mTotalRow
            End Get
            Set(ByVal Value As Janus.Windows.GridEX.InheritableBoolean)
                mTotalRow = Value
            End Set
        End Property

        Public Property FrozenColumns() As Integer
            Get
                Return mFrozenColumns
            End Get
            Set(ByVal Value As Integer)
                mFrozenColumns = Value
            End Set
        End Property

        Public Property Columns() As ColumnsLayout
            Get
                Return mColumns
            End Get
            Set(ByVal Value As ColumnsLayout)
                mColumns = Value
            End Set
        End Property

        Public Property Groups() As GroupsLayout
            Get
                Return mGroups
            End Get
            Set(ByVal Value As GroupsLayout)
                mGroups = Value
            End Set
        End Property

        Public Property Sorts() As SortsLayout
            Get
                Return mSorts
            End Get
            Set(ByVal Value As SortsLayout)
                mSorts = Value
            End Set
        End Property

        Public Property Formats() As FormatConditions
            Get
                Return mFormats
            End Get
            Set(ByVal Value As FormatConditions)
                mFormats = Value
            End Set
        End Property

    End Class 'GridLayout

    ''' <summary>
    ''' One conditional-format rule: when the value in Column meets Condition against Value1 (and
    ''' Value2 where the operator needs a second bound), the font and colour settings apply to
    ''' TargetColumn.
    ''' </summary>
    Public Class FormatCondition
        Private mKey As String
        Private mColumn As String
        Private mTargetColumn As String
        Private mCondition As Janus.Windows.GridEX.ConditionOperator
        ''' <summary>
        ''' Value1 and Value2 are typed as Object, so any value the serializer can round-trip is
        ''' kept as it is.
        ''' </summary>
        Private mValue1 As Object
        Private mValue2 As Object

        ''' <summary>
        ''' Font properties default to the first TriState member; the colours default to 0.
        ''' </summary>
        Private mFontBold As Janus.Windows.GridEX.TriState
        Private mFontItalic As Janus.Windows.GridEX.TriState
        Private mFontStrikeout As Janus.Windows.GridEX.TriState
        Private mFontUnderline As Janus.Windows.GridEX.TriState
        Private mForeColor As Integer
        Private mBackColor As Integer

        Public Sub New()
        End Sub

        Public Sub New(ByVal key As String)
            Me.Key = key
        End Sub

        Public Property Key() As String
            Get
                Return mKey
            End Get
            Set(ByVal Value As String)
                mKey = Value
            End Set
        End Property

        Public Property Column() As String
            Get
                Return mColumn
            End Get
            Set(ByVal Value As String)
                mColumn = Value
            End Set
        End Property

        Public Property TargetColumn() As String
            Get
                Return mTargetColumn
            End Get
            Set(ByVal Value As String)
                mTargetColumn = Value
            End Set
        End Property

        Public Property Condition() As Janus.Windows.GridEX.ConditionOperator
            Get
                Return mCondition
            End Get
            Set(ByVal Value As Janus.Windows.GridEX.ConditionOperator)
                mCondition = Value
            End Set
        End Property

        Public Property Value1() As Object
            Get
                Return mValue1
            End Get
            Set(ByVal Value As Object)
                mValue1 = Value
            End Set
        End Property

        Public Property Value2() As Object
            Get
                Return mValue2
            End Get
            Set(ByVal Value As Object)
                mValue2 = Value
            End Set
        End Property

        Public Property FontBold() As Janus.Windows.GridEX.TriState
            Get
                Return mFontBold
            End Get
            Set(ByVal Value As Janus.Windows.GridEX.TriState)
                mFontBold = Value
            End Set
        End Property

        Public Property FontItalic() As Janus.Windows.GridEX.TriState
            Get
                Return mFontItalic
            End Get
            Set(ByVal Value As Janus.Windows.GridEX.TriState)
                mFontItalic = Value
            End Set
        End Property

        Public Property FontStrikeout() As Janus.Windows.GridEX.TriState
            Get
                Return mFontStrikeout
            End Get
            Set(ByVal Value As Janus.Windows.GridEX.TriState)
                mFontStrikeout = Value
            End Set
        End Property

        Public Property FontUnderline() As Janus.Windows.GridEX.TriState
            Get
                Return mFontUnderline
            End Get
            Set(ByVal Value As Janus.Windows.GridEX.TriState)
                mFontUnderline = Value
            End Set
        End Property

        Public Property ForeColor() As Integer
            Get
                Return mForeColor
            End Get
            Set(ByVal Value As Integer)
                mForeColor = Value
            End Set
        End Property

        Public Property BackColor() As Integer
            Get
                Return mBackColor
            End Get
            Set(ByVal Value As Integer)
                mBackColor = Value
            End Set
        End Property

    End Class 'FormatCondition

    ''' <summary>
    ''' A typed CollectionBase list of format rules. It does no duplicate check, so two rules with
    ''' the same Key can coexist.
    ''' </summary>
    Public Class FormatConditions
        Inherits System.Collections.CollectionBase

        Default Public Property Item(ByVal index As Integer) As FormatCondition
            Get
                Return CType(List.Item(index), FormatCondition)
            End Get
            Set(ByVal Value As FormatCondition)
                List.Item(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As FormatCondition) As Integer
            Return List.Add(value)
        End Function 'Add

        Public Function IndexOf(ByVal value As FormatCondition) As Integer
            Return List.IndexOf(value)
        End Function 'IndexOf

        Public Sub Insert(ByVal index As Integer, ByVal value As FormatCondition)
            List.Insert(index, value)
        End Sub 'Insert

        Public Sub Remove(ByVal value As FormatCondition)
            List.Remove(value)
        End Sub 'Remove

        Public Function Contains(ByVal value As FormatCondition) As Boolean
            ' If value is not of type FormatCondition, this will return false.
            Return List.Contains(value)
        End Function 'Contains

        Public Sub New()
        End Sub 'New

        Public Sub New(ByVal Items() As FormatCondition)
            For Each item As FormatCondition In Items
                Me.Add(item)
            Next
        End Sub 'New

    End Class 'FormatConditions

    ''' <summary>
    ''' A typed list of column settings where each Key appears at most once when items go in through
    ''' Add.
    ''' </summary>
    Public Class ColumnsLayout
        Inherits System.Collections.CollectionBase

        Default Public Property Item(ByVal index As Integer) As ColumnLayout
            Get
                Return CType(List.Item(index), ColumnLayout)
            End Get
            Set(ByVal Value As ColumnLayout)
                List.Item(index) = Value
            End Set
        End Property

        ''' <summary>
        ''' Returns the first column whose Key matches, ignoring case, or Nothing.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal key As String) As ColumnLayout
            Get
                Dim cl As ColumnLayout = Nothing
                For Each c As ColumnLayout In Me.List
                    If c.Key = key Then
                        cl = c
                        Exit For
                    End If
                Next
                Return cl
            End Get
        End Property

        ''' <summary>
        ''' A Nothing value throws when value.Key is read.
        ''' </summary>
        Public Overloads Function Add(ByVal value As ColumnLayout) As Integer
            Dim exists As Boolean = False

            For Each c As ColumnLayout In Me
                If c.Key = value.Key Then
                    exists = True
                    Exit For
                End If
            Next

            ' A duplicate Key is silently skipped, and the function then returns 0 because Add is
            ' never assigned. Insert and the index setter bypass this check.
            If Not exists Then
                Add = List.Add(value)
            End If
        End Function 'Add

        Public Function IndexOf(ByVal value As ColumnLayout) As Integer
            Return List.IndexOf(value)
        End Function 'IndexOf

        Public Sub Insert(ByVal index As Integer, ByVal value As ColumnLayout)
            List.Insert(index, value)
        End Sub 'Insert

        Public Sub Remove(ByVal value As ColumnLayout)
            List.Remove(value)
        End Sub 'Remove

        Public Function Contains(ByVal value As ColumnLayout) As Boolean
            ' If value is not of type ColumnLayout, this will return false.
            Return List.Contains(value)
        End Function

        ''' <summary>
        ''' Matches keys case-insensitively, in line with Option Compare Text.
        ''' </summary>
        Public Function Contains(ByVal Key As String) As Boolean
            For Each c As ColumnLayout In Me
                If c.Key = Key Then Return True
            Next
            Return False
        End Function

        Public Sub New()
        End Sub 'New

        Public Sub New(ByVal items() As ColumnLayout)
            ' Goes through Add, so later items whose Key repeats an earlier one are dropped.
            For Each item As ColumnLayout In items
                Me.Add(item)
            Next
        End Sub
    End Class 'ColumnsLayout

    ''' <summary>
    ''' Saved state of one grid column. Position is the value that ColumnPositionComparer sorts by.
    ''' </summary>
    Public Class ColumnLayout
        Private mKey As String
        Private mVisible As Boolean
        ''' <summary>
        ''' Width is a Long here, and a freshly built instance starts with width 0 and Visible
        ''' False.
        ''' </summary>
        Private mWidth As Long
        Private mAggregateFunction As Janus.Windows.GridEX.AggregateFunction
        Private mPosition As Integer

        Public Sub New()
        End Sub

        Public Sub New(ByVal key As String)
            Me.New()
            mKey = key
        End Sub

        Public Property Key() As String
            Get
                Return mKey
            End Get
            Set(ByVal Value As String)
                mKey = Value
            End Set
        End Property

        Public Property Visible() As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal Value As Boolean)
                mVisible = Value
            End Set
        End Property

        Public Property Width() As Long
            Get
                Return mWidth
            End Get
            Set(ByVal Value As Long)
                mWidth = Value
            End Set
        End Property

        Public Property AggregateFunction() As Janus.Windows.GridEX.AggregateFunction
            Get
                Return mAggregateFunction
            End Get
            Set(ByVal Value As Janus.Windows.GridEX.AggregateFunction)
                mAggregateFunction = Value
            End Set
        End Property

        Public Property Position() As Integer
            Get
                Return mPosition
            End Get
            Set(ByVal Value As Integer)
                mPosition = Value
            End Set
        End Property

    End Class 'ColumnLayout

    ''' <summary>
    ''' A typed list of grouping entries, applied in list order.
    ''' </summary>
    Public Class GroupsLayout
        Inherits System.Collections.CollectionBase

        Default Public Property Item(ByVal index As Integer) As GroupLayout
            Get
                Return CType(List.Item(index), GroupLayout)
            End Get
            Set(ByVal Value As GroupLayout)
                List.Item(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As GroupLayout) As Integer
            Return List.Add(value)
        End Function 'Add

        Public Function IndexOf(ByVal value As GroupLayout) As Integer
            Return List.IndexOf(value)
        End Function 'IndexOf

        Public Sub Insert(ByVal index As Integer, ByVal value As GroupLayout)
            List.Insert(index, value)
        End Sub 'Insert

        Public Sub Remove(ByVal value As GroupLayout)
            List.Remove(value)
        End Sub 'Remove

        Public Function Contains(ByVal value As GroupLayout) As Boolean
            ' If value is not of type GroupLayout, this will return false.
            Return List.Contains(value)
        End Function 'Contains

        Public Sub New()
        End Sub 'New

        Public Sub New(ByVal items() As GroupLayout)
            For Each item As GroupLayout In items
                Me.Add(item)
            Next
        End Sub 'New

    End Class 'GroupsLayout

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Configuracion de grupo
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Public Class GroupLayout
        ''' <summary>
        ''' A public field rather than a property; XmlSerializer writes public fields as well.
        ''' </summary>
        Public SortOrder As Janus.Windows.GridEX.SortOrder
        Public Column As String


        Public Sub New()
        End Sub

        ''' <summary>
        ''' The sort order defaults to ascending when the caller omits it.
        ''' </summary>
        Public Sub New(ByVal column As String, Optional ByVal sortOrder As Janus.Windows.GridEX.SortOrder = Janus.Windows.GridEX.SortOrder.Ascending)
            Me.New()
            Me.Column = column
            Me.SortOrder = sortOrder
        End Sub
    End Class

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Configuracion de orden
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Public Class SortsLayout
        Inherits System.Collections.CollectionBase

        ''' <summary>
        ''' A typed list of sort entries, kept in insertion order.
        ''' </summary>
        Default Public Property Item(ByVal index As Integer) As SortLayout
            Get
                Return CType(List.Item(index), SortLayout)
            End Get
            Set(ByVal Value As SortLayout)
                List.Item(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As SortLayout) As Integer
            Return List.Add(value)
        End Function 'Add

        Public Function IndexOf(ByVal value As SortLayout) As Integer
            Return List.IndexOf(value)
        End Function 'IndexOf

        Public Sub Insert(ByVal index As Integer, ByVal value As SortLayout)
            List.Insert(index, value)
        End Sub 'Insert

        Public Sub Remove(ByVal value As SortLayout)

            List.Remove(value)
        End Sub 'Remove

        Public Function Contains(ByVal value As SortLayout) As Boolean
            ' If value is not of type SortLayout, this will return false.
            Return List.Contains(value)
        End Function 'Contains

        Public Sub New()
        End Sub 'New

        Public Sub New(ByVal items() As SortLayout)
            For Each item As SortLayout In items
                Me.Add(item)
            Next
        End Sub 'New

    End Class 'SortsLayout

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Configuracion de orden
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Public Class SortLayout
        ''' <summary>
        ''' Mirrors GroupLayout's shape but describes a plain sort rather than a grouping.
        ''' </summary>
        Public SortOrder As Janus.Windows.GridEX.SortOrder
        Public Column As String

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The sort order defaults to ascending when the caller omits it.
        ''' </summary>
        Public Sub New(ByVal column As String, Optional ByVal sortOrder As Janus.Windows.GridEX.SortOrder = Janus.Windows.GridEX.SortOrder.Ascending)
            Me.New()
            Me.Column = column
            Me.SortOrder = sortOrder
        End Sub
    End Class

    ''' <summary>
    ''' Handler shapes for the advanced-search events, each paired with one of the argument classes
    ''' declared in AdvSearch.
    ''' </summary>
    Public Delegate Sub AdvSearchNotInListEventHandler(ByVal sender As Object, ByVal e As AdvSearchNotInListEventArgs)
    Public Delegate Sub AdvSearchSelectionChangedEventHandler(ByVal sender As Object, ByVal e As GridAdvSearchSelectionChangedEventArgs)
    Public Delegate Sub AdvSearchSetPredefinedFilterEventHandler(ByVal sender As Object, ByVal e As GridAdvSearchFilterEventArgs)
    Public Delegate Sub CheckFieldsAddedEventHandler()
    ''' <summary>
    ''' checkFields is passed ByRef, so a handler can replace the whole collection and not just
    ''' change its contents.
    ''' </summary>
    Public Delegate Sub CheckFieldsAddingEventHandler(ByRef checkFields As CheckFields)

    ''' <summary>
    ''' Pairs a column name with a default value; the value is held as Object.
    ''' </summary>
    Private Structure ColDefault
        Public ColumnName As String
        Public DefaultValue As Object
    End Structure

    Public Delegate Sub ColumnsFormattedEventHandler()
    Public Delegate Sub FilterModeChangedEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Delegate Sub FormattingColumnsEventHandler()

    ''' <summary>
    ''' Records a column's data member, type, edit mode and text alignment.
    ''' </summary>
    Private Structure NotInitialColumnsInfo
        Public DataMember As String
        Public ColumnType As Janus.Windows.GridEX.ColumnType
        Public EditType As Janus.Windows.GridEX.EditType
        Public TextAligment As Janus.Windows.GridEX.TextAlignment
    End Structure

    ''' <summary>
    ''' Takes no arguments, so handlers must query the grid itself for the loaded data.
    ''' </summary>
    Public Delegate Sub RecordsLoadedEventHandler()

End Class 'GridBase
