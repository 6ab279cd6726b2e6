' Extends the Janus GridEX grid with context-menu behaviour: it builds the header menu's
' aggregate-function, total-row, filter-row and layout options, the row menu's check and delete
' options, and the admin source menu text, and it gives indexer access to cells of the row
' returned by GetRow. ConfigureHeaderContextMenuMenu drives the header menu; its
' EnableMenuFunctions step reads the clicked column's type from the first bound item and, for
' Decimal, Single or Double columns only, fills AggregateFunction with one command per enum
' member. Clicks come back through handlers: an aggregate choice goes to
' SetAggregateFunctionToColumn, which finds its column through the key stored in
' AggregateFunction.Tag, and layout choices reach SetCurrentLayout, SetDefaultLayout or
' RemoveLayout through the command key. Option Compare Text makes string comparisons here, such as
' layout names and keys, case-insensitive.
Option Compare Text

#Region "Imports"

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DB
Imports Cyrinex.Expertis.Engine.UI.Resources
Imports Cyrinex.Expertis.Engine.Exceptions
Imports Cyrinex.Expertis.Engine.UI.Forms

Imports Janus.Windows.GridEX

#End Region

Partial Public Class GridBase
    Inherits Janus.Windows.GridEX.GridEX

#Region "Declaraciones (Events)"

#End Region

#Region "Declaraciones (Calendarcombo)"

    ''' <summary>
    ''' Declared WithEvents so that any Handles clause on mAdvSearch receives its events whenever
    ''' the field is assigned.
    ''' </summary>
    Private WithEvents mAdvSearch As AdvancedSearch

#End Region

#Region "Events"

#End Region

#Region "Propiedades"

    ''' <summary>
    ''' When RootTable is Nothing the getter ends without a Return and yields Nothing, so callers
    ''' such as IsColumnInGrid need a root table to be set.
    ''' </summary>
    Public ReadOnly Property Columns() As GridEXColumnCollection
        Get
            If Not RootTable Is Nothing Then
                Return RootTable.Columns
            End If
        End Get
    End Property

    ''' <summary>
    ''' Default property, so grid(2) reads or writes cell 2 of the row that GetRow returns.
    ''' </summary>
    Default Public Property Value(ByVal index As Integer) As Object
        Get
            Return Me.GetRow.Cells(index).Value
        End Get

        Set(ByVal value As Object)
            Me.GetRow.Cells(index).Value = value
        End Set
    End Property

    ''' <summary>
    ''' Same as the ordinal indexer but looks the cell up by column key, e.g. grid("Importe").
    ''' </summary>
    Default Public Property Value(ByVal columnKey As String) As Object
        Get
            Return Me.GetRow.Cells(columnKey).Value
        End Get

        Set(ByVal value As Object)
            Me.GetRow.Cells(columnKey).Value = value
        End Set
    End Property

#End Region

#Region "Métodos Públicos"

    ''' <summary>
    ''' Método para mantener los datos de los campos vinculados con AccessKey
    ''' </summary>
    Public Sub HoldFields()
    End Sub

    ''' <summary>
    ''' Verifica si en un grid existe una determinada columna
    ''' </summary>
    ''' <param name="key">Nombre de la columna a comprobar si existe</param>
    ''' <returns>Valor Boolean</returns>
    Public Function IsColumnInGrid(ByVal key As String) As Boolean
        ' Matches by column key through the Columns collection, so it depends on RootTable being
        ' set.
        Return Columns.Contains(key)
    End Function

#End Region

#Region "Señal de Izquierdo en barra de titulo"

    ''' <summary>
    ''' Hidden from designer serialization and the property grid; the setter ignores Nothing and
    ''' keeps the previous text, while an empty string is stored and later replaced by
    ''' ConfigureAdminContextMenu.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
    System.ComponentModel.Browsable(False)> _
    Public Property SourceMenuText() As String Implements ICICheck.SourceMenuText
        Get
            Return mSourceMenuText
        End Get
        Set(ByVal value As String)
            If Not value Is Nothing Then
                mSourceMenuText = value
            End If
        End Set
    End Property

#End Region

#Region "Métodos Privados"

    ''' <summary>
    ''' The first call builds one command per row of enumsView, taking Text, Tag and Key from its
    ''' Text, Value and MemberName columns, and hooks each Click once; later calls only move the
    ''' check mark. For example, with functionNumber 2 only the command tagged 2 is checked.
    ''' </summary>
    Private Sub AddMenuFunctions(ByVal enumsView As DataView, ByVal functionNumber As Integer)

        ' Si se han creado ya las opciones no es necesario 
        ' destruirlas y crearlas de nuevo
        Dim NewCommand As Janus.Windows.UI.CommandBars.UICommand

        ' Existing commands are reused, so handlers are never attached twice and the list does not
        ' grow across calls.
        If AggregateFunction.Commands.Count > 0 Then

            For Each NewCommand In AggregateFunction.Commands
                If NewCommand.Tag = functionNumber Then
                    NewCommand.Checked = Janus.Windows.UI.InheritableBoolean.True
                Else
                    NewCommand.Checked = Janus.Windows.UI.InheritableBoolean.False
                End If
            Next

        ElseIf Not enumsView Is Nothing AndAlso enumsView.Count > 0 Then

            Dim i As Integer
            ' Sorting the view sets the menu order by MemberName rather than by value.
            enumsView.Sort = "MemberName"
            For i = 0 To enumsView.Count - 1
                NewCommand = New Janus.Windows.UI.CommandBars.UICommand()
                NewCommand.Text = CStr(enumsView(i)("Text"))
                NewCommand.Tag = enumsView(i)("Value")
                If enumsView(i)("Value") = functionNumber Then
                    NewCommand.Checked = Janus.Windows.UI.InheritableBoolean.True
                Else
                    NewCommand.Checked = Janus.Windows.UI.InheritableBoolean.False
                End If
                NewCommand.Key = enumsView(i)("MemberName")
                NewCommand.Icon = Underlined
                AggregateFunction.Commands.Add(NewCommand)
                AddHandler NewCommand.Click, AddressOf SetAggregateFunctionToColumn
            Next

        End If
    End Sub

    ''' <summary>
    ''' Applies or clears the chosen function on the column whose key EnableMenuFunctions stored in
    ''' AggregateFunction.Tag; the command's Checked value, converted to Integer, decides which
    ''' branch runs.
    ''' </summary>
    Private Sub SetAggregateFunctionToColumn(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)

        If CType(e.Command.Checked, Integer) Then

            Columns.Item(AggregateFunction.Tag).AggregateFunction = e.Command.Tag
            ' Group totals are forced to always show on the column's table so the function result
            ' is visible in grouped views too.
            Columns.Item(AggregateFunction.Tag).Table.GroupTotals = GroupTotals.Always

            ' Totals inherit the column's own format string only when no total format exists, so a
            ' custom total format is never overwritten.
            If Len(Columns.Item(AggregateFunction.Tag).TotalFormatString) = 0 Then _
                Columns.Item(AggregateFunction.Tag).TotalFormatString = Columns.Item(AggregateFunction.Tag).formatstring
            TotalRow = InheritableBoolean.True

        Else

            ' Clearing the function leaves the total row and group-total settings as they were.
            Columns.Item(AggregateFunction.Tag).AggregateFunction = Janus.Windows.GridEX.AggregateFunction.None

        End If

    End Sub

#End Region

#Region "Menu Layouts"

    ''' <summary>
    ''' Rebuilds the layout submenus from a GridEX layout collection, clearing them first so
    ''' repeated calls do not duplicate entries. Every layout goes into the select and default
    ''' lists, and only layouts other than initialLayoutName go into the remove list.
    ''' </summary>
    Public Sub AddMenuLayouts(ByRef layouts As GridEXLayoutCollection, ByVal initialLayoutName As String)

        SelectLayout1.Commands.Clear()
        RemoveLayout1.Commands.Clear()
        DefaultLayout.Commands.Clear()

        Dim NewCommand As Janus.Windows.UI.CommandBars.UICommand
        Dim Layout As GridEXLayout

        For Each Layout In layouts
            ' The separator is added just before the initial layout's command, so it splits the
            ' entries that come before it from that entry.
            If Layout.Key = initialLayoutName Then
                SelectLayout1.Commands.AddSeparator()
                DefaultLayout.Commands.AddSeparator()
            End If
            SelectLayout1.Visible = Janus.Windows.UI.InheritableBoolean.True
            NewCommand = New Janus.Windows.UI.CommandBars.UICommand(Layout.Key, Layout.Key)
            ' The icon tells the initial layout apart from user layouts in both lists.
            If Layout.Key <> initialLayoutName Then
                NewCommand.Icon = DesignIcon
            Else
                NewCommand.Icon = FixFieldIcon
            End If
            If Layout.IsCurrentLayout Then
                NewCommand.Checked = Janus.Windows.UI.InheritableBoolean.True
            Else
                NewCommand.Checked = Janus.Windows.UI.InheritableBoolean.False
            End If
            SelectLayout1.Commands.Add(NewCommand)

            AddHandler SelectLayout.Commands(Layout.Key).Click, AddressOf SelectionLayout_ClickEvent

            DefaultLayout1.Visible = Janus.Windows.UI.InheritableBoolean.True
            NewCommand = New Janus.Windows.UI.CommandBars.UICommand(Layout.Key, Layout.Key)
            If Layout.Key <> initialLayoutName Then
                NewCommand.Icon = DesignIcon
            Else
                NewCommand.Icon = FixFieldIcon
            End If
            DefaultLayout1.Commands.Add(NewCommand)

            AddHandler DefaultLayout1.Commands(Layout.Key).Click, AddressOf DefaultLayout_ClickEvent

            ' A layout is marked as default by a Tag of "Default"; the Nothing test runs first
            ' because AndAlso stops before the comparison.
            If Not Layout.Tag Is Nothing AndAlso Layout.Tag = "Default" Then
                DefaultLayout1.Commands(Layout.key).Checked = Janus.Windows.UI.InheritableBoolean.True
            Else
                DefaultLayout1.Commands(Layout.key).Checked = Janus.Windows.UI.InheritableBoolean.False
            End If

            ' The initial layout is never offered for removal.
            If Layout.Key <> initialLayoutName Then

                RemoveLayout1.Visible = Janus.Windows.UI.InheritableBoolean.True
                NewCommand = New Janus.Windows.UI.CommandBars.UICommand(Layout.Key, Layout.Key)
                NewCommand.Icon = DesignIcon
                RemoveLayout1.Commands.Add(NewCommand)

                AddHandler RemoveLayout1.Commands(Layout.Key).Click, AddressOf RemoveLayout_ClickEvent

            End If

        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the layout submenus from mLayout, putting the initial layout first (shown with
    ''' mInitialLayoutTraslation as its text) and a separator before the other named layouts. It
    ''' does nothing when mLayout is Nothing or the layouts menu is hidden. The select and remove
    ''' submenus are hidden first and become visible only once a second named layout is added.
    ''' </summary>
    Public Sub AddMenuLayouts()

        If mLayout Is Nothing Then
            Exit Sub
        End If

        'No se pueden meter submenus de niveles superiores a 1. 
        'Sino, no funciona!
        If mHiddeLayoutsContextMenu Then Exit Sub

        SelectLayout1.Visible = Janus.Windows.UI.InheritableBoolean.False
        RemoveLayout1.Visible = Janus.Windows.UI.InheritableBoolean.False
        DefaultLayout.Visible = Janus.Windows.UI.InheritableBoolean.False

        SelectLayout1.Commands.Clear()
        RemoveLayout1.Commands.Clear()
        DefaultLayout.Commands.Clear()

        ' The command key is the initial layout's name, which SetCurrentLayout and
        ' SetDefaultLayout later receive through e.Command.Key.
        Dim NewCommand As New Janus.Windows.UI.CommandBars.UICommand(mLayout.InitialLayout, mInitialLayoutTraslation)
        NewCommand.Icon = DesignIcon
        SelectLayout1.Commands.Add(NewCommand)

        AddHandler SelectLayout1.Commands(mLayout.InitialLayout).Click, AddressOf SelectionLayout_ClickEvent
        ' Checks the entry matching mLayout.CurrentLayout; the comparison ignores case.
        If mLayout.InitialLayout = mLayout.CurrentLayout Then
            NewCommand.Checked = Janus.Windows.UI.InheritableBoolean.True
        Else
            NewCommand.Checked = Janus.Windows.UI.InheritableBoolean.False
        End If
        NewCommand = New Janus.Windows.UI.CommandBars.UICommand(mLayout.InitialLayout, mInitialLayoutTraslation)
        NewCommand.Icon = DesignIcon
        DefaultLayout.Commands.Add(NewCommand)

        AddHandler DefaultLayout1.Commands(mLayout.InitialLayout).Click, AddressOf DefaultLayout_ClickEvent
        ' The default mark is checked only when a default exists and it is the initial layout.
        If Not mLayout.DefaultLayout Is Nothing AndAlso mLayout.InitialLayout = mLayout.DefaultLayout Then
            NewCommand.Checked = Janus.Windows.UI.InheritableBoolean.True
        Else
            NewCommand.Checked = Janus.Windows.UI.InheritableBoolean.False
        End If

        'Separadores de la Lista de layouts.
        SelectLayout1.Commands.AddSeparator()
        DefaultLayout.Commands.AddSeparator()

        Dim Layout As GridLayout

        For Each Layout In mLayout.Layouts
            ' Skips the initial layout, already added above, and unnamed layouts; with layouts "",
            ' "Base" (initial) and "Mine", only "Mine" is added here.
            If Layout.Name <> mLayout.InitialLayout And Len(Layout.Name) > 0 Then

                SelectLayout1.Visible = Janus.Windows.UI.InheritableBoolean.True
                NewCommand = New Janus.Windows.UI.CommandBars.UICommand(Layout.Name, Layout.Name)
                NewCommand.Icon = DesignIcon
                If Layout.Name = mLayout.CurrentLayout Then
                    NewCommand.Checked = Janus.Windows.UI.InheritableBoolean.True
                Else
                    NewCommand.Checked = Janus.Windows.UI.InheritableBoolean.False
                End If
                SelectLayout1.Commands.Add(NewCommand)

                AddHandler SelectLayout1.Commands(Layout.Name).Click, AddressOf SelectionLayout_ClickEvent

                DefaultLayout1.Visible = Janus.Windows.UI.InheritableBoolean.True
                NewCommand = New Janus.Windows.UI.CommandBars.UICommand(Layout.Name, Layout.Name)
                NewCommand.Icon = DesignIcon
                DefaultLayout1.Commands.Add(NewCommand)

                AddHandler DefaultLayout1.Commands(Layout.Name).Click, AddressOf DefaultLayout_ClickEvent

                If Not mLayout.DefaultLayout Is Nothing AndAlso Layout.Name = mLayout.DefaultLayout Then
                    DefaultLayout1.Commands(Layout.Name).Checked = Janus.Windows.UI.InheritableBoolean.True
                Else
                    DefaultLayout1.Commands(Layout.Name).Checked = Janus.Windows.UI.InheritableBoolean.False
                End If

                RemoveLayout1.Visible = Janus.Windows.UI.InheritableBoolean.True
                NewCommand = New Janus.Windows.UI.CommandBars.UICommand(Layout.Name, Layout.Name)
                NewCommand.Icon = DesignIcon
                RemoveLayout1.Commands.Add(NewCommand)
                ' Remove commands act as plain actions, so they are always left unchecked.
                RemoveLayout1.Commands(Layout.Name).Checked = Janus.Windows.UI.InheritableBoolean.False
                AddHandler RemoveLayout1.Commands(Layout.Name).Click, AddressOf RemoveLayout_ClickEvent

            End If

        Next

    End Sub

    ''' <summary>
    ''' Each layout command's key is the layout name, so the handler passes it straight on.
    ''' </summary>
    Private Sub RemoveLayout_ClickEvent(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        RemoveLayout(e.Command.Key)
    End Sub

    Private Sub SelectionLayout_ClickEvent(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        SetCurrentLayout(e.Command.Key)
    End Sub

    Private Sub DefaultLayout_ClickEvent(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        SetDefaultLayout(e.Command.Key)
    End Sub

#End Region

#Region "Menu Función Agregada"

    ''' <summary>
    ''' Hides the aggregate option and clears its target column first, so a column that is not
    ''' numeric, an empty list or a missing property leaves the option hidden with no target. The
    ''' type is read from the first item of the bound list, so at least one row is needed.
    ''' </summary>
    Private Sub EnableMenuFunctions()

        HeaderContextMenu.Commands.Item("AggregateFunction").Visible = Janus.Windows.UI.InheritableBoolean.False

        AggregateFunction.Tag = ""

        Dim ils As System.ComponentModel.IBindingList = Me.GetIBindingList(MyBase.DataSource)

        ' Len(DataMember) acts as a Boolean here, so a column with an empty DataMember is skipped.
        If Not ils Is Nothing AndAlso ils.Count > 0 AndAlso Not (mjsColContextMenu Is Nothing) AndAlso Len(mjsColContextMenu.DataMember) Then

            ' The cast needs the first item to implement ICustomTypeDescriptor, otherwise it
            ' throws InvalidCastException; Find with True matches the property name without regard
            ' to case.
            Dim newtype As System.ComponentModel.ICustomTypeDescriptor = CType(ils.Item(0), System.ComponentModel.ICustomTypeDescriptor)
            Dim PropertyDescript As System.ComponentModel.PropertyDescriptor = newtype.GetProperties.Find(mjsColContextMenu.DataMember, True)

            If Not PropertyDescript Is Nothing Then
                Dim Tipo As Type = PropertyDescript.PropertyType
                ' Only Decimal, Single and Double qualify, so integer columns never get aggregate
                ' functions.
                If Tipo Is GetType(Decimal) OrElse Tipo Is GetType(Single) OrElse Tipo Is GetType(Double) Then
                    ' The enum view is loaded once and cached in mrsAggregateFCons for later menu
                    ' openings.
                    If mrsAggregateFCons Is Nothing Then
                        mrsAggregateFCons = GetAggregateFuncionesConstants()
                    End If
                    HeaderContextMenu.Commands.Item("AggregateFunction").Visible = Janus.Windows.UI.InheritableBoolean.True
                    AddMenuFunctions(mrsAggregateFCons, mjsColContextMenu.AggregateFunction)
                    ' Set after the commands are prepared; SetAggregateFunctionToColumn reads this
                    ' key to find the column.
                    AggregateFunction.Tag = mjsColContextMenu.Key
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' AddMenuFunctions reads the Text, Value and MemberName columns of this view.
    ''' </summary>
    Private Function GetAggregateFuncionesConstants() As DataView

        Return EnumData.EnumView("enumAggregateFunctions")

    End Function

#End Region

#Region "Agrupación Columna"

    Public Sub GroupByField(ByVal columnName As String)
        GroupBy(Columns(columnName))
    End Sub

    Public Sub GroupByField(ByRef col As GridEXColumn)
        GroupBy(col)
    End Sub

    ''' <summary>
    ''' Toggles grouping: the first call adds a group on the column and the next call removes it.
    ''' </summary>
    Private Sub GroupBy(ByRef col As GridEXColumn)

        Dim group As GridEXGroup = col.Table.Groups.Item(col)
        If group Is Nothing Then
            group = New GridEXGroup
            group.Column = col
            col.Table.Groups.Add(group)
        Else
            col.Table.Groups.Remove(group)
        End If

    End Sub

#End Region

#Region "ShowTotalRow"

    ''' <summary>
    ''' Toggles the total row between True and False; any other value, such as Default, is left as
    ''' it is.
    ''' </summary>
    Private Sub ShowTotalRow()

        Select Case TotalRow

            Case InheritableBoolean.True
                TotalRow = InheritableBoolean.False

            Case InheritableBoolean.False
                TotalRow = InheritableBoolean.True

        End Select

    End Sub

#End Region

#Region "ShowFilterRow"

    ''' <summary>
    ''' Cycles the filter mode: None and Advanced go to Automatic, and Automatic goes to None, with
    ''' every column's filter editor reset to a drop-down. FilterModeChanged is raised after the
    ''' Select in each case.
    ''' </summary>
    Private Sub ShowFilterRow()

        Select Case filtermode

            Case FilterMode.None
                filtermode = FilterMode.Automatic

            Case FilterMode.Automatic

                filtermode = FilterMode.None

                For Each newc As GridEXColumn In Columns
                    newc.FilterEditType = FilterEditType.Dropdown
                Next

            Case FilterMode.Advanced

                filtermode = FilterMode.Automatic

        End Select

        RaiseEvent FilterModeChanged(Me, EventArgs.Empty)

    End Sub

#End Region

#Region "Configurar ContextMenu"

    ''' <summary>
    ''' The aggregate, total-row and filter-row options are always refreshed; the grouping, hide,
    ''' frozen and layout options are refreshed only for the advanced menu, and otherwise those
    ''' commands are hidden.
    ''' </summary>
    Private Sub ConfigureHeaderContextMenuMenu(ByVal viewAdvencedMenu As Boolean)

        EnableMenuFunctions()
        EnableMenuTotalRow()
        EnableMenuFilterMode()

        If viewAdvencedMenu Then

            EnableMenuGroupBy()
            EnableMenuHideColumn()
            EnableMenuFrozenColumn()

            AddMenuLayouts()

        Else

            FormColumns.Visible = Janus.Windows.UI.InheritableBoolean.False
            GroupByBox.Visible = Janus.Windows.UI.InheritableBoolean.False
            AutoResizeColumn.Visible = Janus.Windows.UI.InheritableBoolean.False
            HiddeColumn.Visible = Janus.Windows.UI.InheritableBoolean.False
            FrozenColumn1.Visible = Janus.Windows.UI.InheritableBoolean.False
            GroupColumn.Visible = Janus.Windows.UI.InheritableBoolean.False
            AddColumnToDynamicFilter.Visible = Janus.Windows.UI.InheritableBoolean.False

            'Quitamos las opciones del menu de layouts
            SelectLayout.Visible = Janus.Windows.UI.InheritableBoolean.False
            SaveLayout.Visible = Janus.Windows.UI.InheritableBoolean.False
            SaveLayoutAs.Visible = Janus.Windows.UI.InheritableBoolean.False
            DefaultLayout.Visible = Janus.Windows.UI.InheritableBoolean.False
            RemoveLayout1.Visible = Janus.Windows.UI.InheritableBoolean.False
            ManagerLayouts.Visible = Janus.Windows.UI.InheritableBoolean.False

        End If

    End Sub

    Private Sub ConfigureLinesContextMenu()

        EnableMenuChecks()
        EnableMenuDelete()

    End Sub

    ''' <summary>
    ''' An empty source text is replaced by the translated NOVIEWMENUTEXT and kept in
    ''' mSourceMenuText, so later calls reuse it.
    ''' </summary>
    Private Sub ConfigureAdminContextMenu()

        If mSourceMenuText = String.Empty Then
            mSourceMenuText = ExpertisApp.Traslate(NOVIEWMENUTEXT)
        End If

        SourceMenu.Text = mSourceMenuText


    End Sub
    ''' <summary>
    ''' Delete is offered only when the grid allows deleting rows.
    ''' </summary>
    Private Sub EnableMenuDelete()
        DeleteRows.Visible = AllowDelete
    End Sub
    ''' <summary>
    ''' All five check commands follow mUseCheck, but CheckAll and UnCheckAll are enabled only while
    ''' the filter mode is Automatic.
    ''' </summary>
    Private Sub EnableMenuChecks()

        Dim visible As Janus.Windows.UI.InheritableBoolean
        If mUseCheck Then
            visible = Janus.Windows.UI.InheritableBoolean.True
        Else
            visible = Janus.Windows.UI.InheritableBoolean.False
        End If

        CheckAll.Visible = visible
        CheckAll.IsEnabled = (FilterMode = FilterMode.Automatic)

        UnCheckAll.Visible = visible
        UnCheckAll.IsEnabled = (FilterMode = FilterMode.Automatic)

        CheckSelected.Visible = visible
        UnCheckSelected.Visible = visible
        ShowAllCheckedItems.Visible = visible

    End Sub

    ''' <summary>
    ''' The label names the action ShowFilterRow will take: hide while Automatic, show for None or
    ''' Advanced, since both switch to Automatic.
    ''' </summary>
    Private Sub EnableMenuFilterMode()

        Select Case FilterMode
            Case FilterMode.Advanced, FilterMode.None
                Me.ShowFilterRow1.Text = ExpertisApp.Traslate(SHOW_FILTERROW)
            Case FilterMode.Automatic
                Me.ShowFilterRow1.Text = ExpertisApp.Traslate(HIDE_FILTERROW)
        End Select

    End Sub

    ''' <summary>
    ''' The label offers the opposite of the current total-row state; a Default value leaves the
    ''' text unchanged.
    ''' </summary>
    Private Sub EnableMenuTotalRow()

        Select Case TotalRow
            Case Janus.Windows.GridEX.InheritableBoolean.True
                Me.ShowTotalRow1.Text = ExpertisApp.Traslate(HIDE_TOTALROW)
            Case Janus.Windows.GridEX.InheritableBoolean.False
                Me.ShowTotalRow1.Text = ExpertisApp.Traslate(SHOW_TOTALROW)
        End Select

    End Sub

#End Region

End Class
