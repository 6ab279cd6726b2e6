' Extends the grid with a column context menu and with saving and loading of named grid layouts at
' three levels: a per-user XML file, one global layout per program, and shared manager layouts
' kept through ApplicationService. Menu commands act on the column held in mjsColContextMenu, and
' the EnableMenu routines retitle those commands before the menu is shown. Layouts live in
' mLayout. GetLayoutXml loads or creates mLayout once, rebuilding INITIAL_LAYOUT from the live
' grid or the global layout, and the save routines capture the grid into a named layout through
' CreateNewLayout before writing. Option Compare Text makes every string comparison here
' case-insensitive, including layout-name and form-name matches.
Option Compare Text

Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.BE
Imports System.ComponentModel
Imports System.IO
Imports System.Windows.Forms
Imports System.Drawing

Partial Public Class GridBase
    Inherits Janus.Windows.GridEX.GridEX
    Implements ICICheck, ITranslated

#Region "Constants"
    'Textos para el Menú Contextual de las columnas

#End Region

#Region "Variables private"

#End Region

#Region "Controles"
#End Region

#Region "Proiedades"


#Region "Variables generales"
#End Region

#End Region

#Region "Metodos Privados"
    'Si la columna no tiene UserOption, significa que el usuario no puede ocultarla
    Private Sub EnableMenuHideColumn()
        ' The menu may open with no column under the pointer, so each routine here does nothing
        ' until a column has been stored.
        If Not mjsColContextMenu Is Nothing Then
            ' Check-box columns keep the hide command invisible. Every other column shows it,
            ' labelled with the translated verb followed by its caption.
            If Not mjsColContextMenu.Tag Is Nothing AndAlso CType(mjsColContextMenu.Tag, GridColumnTag).IsCheckField Then
                HiddeColumn.Visible = Janus.Windows.UI.InheritableBoolean.False
            Else
                HiddeColumn.Visible = Janus.Windows.UI.InheritableBoolean.True
                HiddeColumn.Text = ExpertisApp.Traslate(HIDE_COLUMN) & " " & mjsColContextMenu.Caption
            End If
        End If
    End Sub

    Private Sub EnableMenuFrozenColumn()
        If Not mjsColContextMenu Is Nothing Then
            ' Positions below FrozenColumns are in the frozen block. With FrozenColumns at -1
            ' (none frozen), no position qualifies, so the menu always offers to freeze.
            If mjsColContextMenu.Position < FrozenColumns Then
                FrozenColumn1.Text = ExpertisApp.Traslate(FREE_COLUMN) & " " & mjsColContextMenu.Caption
            Else
                FrozenColumn1.Text = ExpertisApp.Traslate(FROZEN_COLUMN) & " " & mjsColContextMenu.Caption
            End If
        End If
    End Sub

    Private Sub EnableMenuGroupBy()
        If Not mjsColContextMenu Is Nothing Then
            ' Groups.Item looks up a group by column. A result marks the column as already
            ' grouped, so the command is worded to ungroup it.
            Dim prueba As Janus.Windows.GridEX.GridEXGroup = mjsColContextMenu.Table.Groups.Item(mjsColContextMenu)
            If Not prueba Is Nothing Then
                GroupColumn.Text = ExpertisApp.Traslate(DONTGROUPBY_COLUMN) & " " & mjsColContextMenu.Caption
            Else
                GroupColumn.Text = ExpertisApp.Traslate(GROUPBY_COLUMN) & " " & mjsColContextMenu.Caption
            End If
        End If

    End Sub


#End Region

#Region "Metodos públicos"

#Region "Show-Hide Column"

    ''' <summary>
    ''' Each overload resolves its argument to a column index and forwards to the index version, so
    ''' visibility is set in one place only.
    ''' </summary>
    Public Overloads Sub HideColumn(ByVal key As String)
        HideColumn(Columns.Item(key).Index)
    End Sub

    Public Overloads Sub HideColumn(ByVal col As Janus.Windows.GridEX.GridEXColumn)
        HideColumn(col.Index)
    End Sub

    Public Overloads Sub HideColumn(ByVal index As Integer)
        Columns.Item(index).Visible = False
    End Sub

    Public Overloads Sub ShowColumn(ByVal key As String)
        ShowColumn(Columns.Item(key).Index)
    End Sub

    Public Overloads Sub ShowColumn(ByVal col As Janus.Windows.GridEX.GridEXColumn)
        ShowColumn(col.Index)
    End Sub

    Public Overloads Sub ShowColumn(ByVal index As Integer)
        Columns.Item(index).Visible = True
    End Sub

#End Region

#Region "Frozen-Free Column"

    ''' <summary>
    ''' A value of -1 means no frozen columns. Freezing grows the block by one and moves the column
    ''' to its last slot. For example, -1 becomes 1 with the column at position 0, and 2 becomes 3
    ''' with the column at position 2.
    ''' </summary>
    Public Overloads Sub FrozenColumn(ByVal index As Integer)
        If FrozenColumns = -1 Then
            FrozenColumns = 1
        Else
            FrozenColumns += 1
        End If

        Columns.Item(index).Position = FrozenColumns - 1
    End Sub

    Public Overloads Sub FrozenColumn(ByVal key As String)
        FrozenColumn(Columns.Item(key).Index)
    End Sub

    Public Overloads Sub FrozenColumn(ByVal col As Janus.Windows.GridEX.GridEXColumn)
        FrozenColumn(col.Index)
    End Sub

    ''' <summary>
    ''' Shrinks the frozen block by one. From 3, the count drops to 2 and the column moves to
    ''' position 2, the first unfrozen slot. From 1, the count returns to -1 and the column keeps
    ''' position 0, now outside the block.
    ''' </summary>
    Public Overloads Sub FreeColumn(ByVal index As Integer)
        If FrozenColumns = 1 Then
            FrozenColumns = -1
        Else
            FrozenColumns -= 1

            Columns.Item(index).Position = FrozenColumns
        End If

    End Sub

    Public Overloads Sub FreeColumn(ByVal key As String)
        FreeColumn(Columns.Item(key).Index)
    End Sub

    Public Overloads Sub FreeColumn(ByVal col As Janus.Windows.GridEX.GridEXColumn)
        FreeColumn(col.Index)
    End Sub

#End Region

#End Region

#Region "Eventos Menú Contextual"

    ''' <summary>
    ''' Context-menu handlers. Each one acts on the stored column only when one is set, or calls the
    ''' grid-wide feature directly.
    ''' </summary>
    Private Sub GroupColumn_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles GroupColumn.Click
        If Not mjsColContextMenu Is Nothing Then
            GroupByField(mjsColContextMenu)
        End If
    End Sub

    Private Sub ShowTotalRow1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ShowTotalRow1.Click
        ShowTotalRow()
    End Sub

    Private Sub ShowFilterRow1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ShowFilterRow1.Click
        ShowFilterRow()
    End Sub

    Private Sub HiddeColumn_ClmLayoutick(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles HiddeColumn.Click
        If Not mjsColContextMenu Is Nothing Then
            HideColumn(mjsColContextMenu.Index)
        End If
    End Sub

    Private Sub SaveLayout_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles SaveLayout.Click
        SaveCurrentLayout()
    End Sub

    Private Sub GroupByBox_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles GroupByBox.Click
        ' Toggles the group-by box, mirrors its state in the command's check mark, and ties column
        ' dragging to that check mark, so columns can be dragged only while the box is shown.
        GroupByBoxVisible = Not GroupByBoxVisible
        GroupByBox.Checked = CType(CInt(GroupByBoxVisible), Janus.Windows.UI.InheritableBoolean)
        AllowColumnDrag = CBool(GroupByBox.Checked)
    End Sub

    Private Sub FrozenColumn1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles FrozenColumn1.Click
        If Not mjsColContextMenu Is Nothing Then
            ' Uses the same position test as EnableMenuFrozenColumn, so the action taken matches
            ' the caption the menu showed.
            If mjsColContextMenu.Position < FrozenColumns Then
                FreeColumn(mjsColContextMenu.Index)
            Else
                FrozenColumn(mjsColContextMenu.Index)
            End If
        End If
    End Sub

#End Region

#Region "Propiedades"
    Public ReadOnly Property GxLayout() As GridBase.LayoutXml
        Get
            Return mLayout
        End Get
    End Property

    ''' <summary>
    ''' Hidden from the property grid and from designer serialization, so the path is set only at
    ''' run time or derived by GetLayoutXml.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property LayoutsFile() As String
        Get
            Return mLayoutsFile
        End Get
        Set(ByVal value As String)
            mLayoutsFile = value
        End Set
    End Property

#End Region

#Region "Metodos Layout Local"

    ''' <summary>
    ''' Always asks for a name, even when a named layout is active. The form reports the chosen name
    ''' and the cancel flag back through its arguments. The grid is then captured under that name,
    ''' made current, and written to the layouts file.
    ''' </summary>
    Public Sub SaveNewLayout()
        Dim Cancelar As Boolean
        Dim FormLayout As LayoutName
        Dim newLayoutName As String = Nothing
        FormLayout = New LayoutName
        FormLayout.OpenForm(newLayoutName, Cancelar, LayoutName.SourceLayout.slGridLayout)
        If Not Cancelar Then
            CreateNewLayout(newLayoutName)

            mLayout.CurrentLayout = newLayoutName

            SaveCurrentLayout()
        End If

    End Sub

    ''' <summary>
    ''' Merges the current layout into whatever the file already holds, so other named layouts in
    ''' the file survive. If the file yields nothing, a fresh container is seeded with the current
    ''' layout. UpdateLayout recaptures the grid state just before it is stored.
    ''' </summary>
    Private Sub SaveLocalLayout(ByVal FilePath As String)
        Dim newLayout As GridBase.LayoutXml

        newLayout = GetLayoutFromFile(FilePath)
        If newLayout Is Nothing Then
            newLayout = New GridBase.LayoutXml(Me, mLayout.ParentName)
            newLayout.Layouts.Add(mLayout.Layouts(mLayout.CurrentLayout))
        End If

        UpdateLayout(mLayout.CurrentLayout)
        ' The layouts indexer returns Nothing for an unknown name. That decides between replacing
        ' an existing entry and adding a new one.
        If Not newLayout.Layouts(mLayout.CurrentLayout) Is Nothing Then
            newLayout.Layouts(mLayout.CurrentLayout) = mLayout.Layouts(mLayout.CurrentLayout)
        Else
            newLayout.Layouts.Add(mLayout.Layouts(mLayout.CurrentLayout))
        End If
        SaveLocalLayout(newLayout, FilePath)
    End Sub

    Private Sub SaveLocalLayout(ByVal toSaveLayout As GridBase.LayoutXml, ByVal FilePath As String)
        SerializeToXmlFile(FilePath, toSaveLayout)
    End Sub

    ''' <summary>
    ''' An unknown name is created from the grid and switched to before saving. A known name saves
    ''' the current layout as it stands, without switching to that name.
    ''' </summary>
    Public Sub SaveCurrentLayout(ByVal name As String)
        If mLayout.Layouts(name) Is Nothing Then
            CreateNewLayout(name)
            SetCurrentLayout(name)
        End If
        SaveLocalLayout(LayoutsFile)
    End Sub

    Public Sub SaveCurrentLayout()
        Dim newLayoutName As String
        Dim Cancelar As Boolean

        ' The base layout is not written under its own name. The user must name a copy first, and
        ' cancelling leaves the file untouched.
        If mLayout.CurrentLayout = INITIAL_LAYOUT Then
            Dim FormLayout As New LayoutName()
            newLayoutName = Nothing
            FormLayout.OpenForm(newLayoutName, Cancelar, LayoutName.SourceLayout.slGridLayout)
            If Not Cancelar Then
                CreateNewLayout(newLayoutName)
                'IMPORTANTE!!!
                'AHORA EL DISEÑO ACTUAL SERÁ EL NUEVO, PERO EL ÚLTIMO UTILIZADO NO SE CAMBIA, YA QUE NO SE SABE 
                'SI QUEREMOS UTILIZAR O NO ESTE DISEÑO
                mLayout.CurrentLayout = newLayoutName
            Else
                Exit Sub
            End If
        End If

        SaveLocalLayout(LayoutsFile)

    End Sub

#End Region

#Region "Metodos Diseño Global"

    ''' <summary>
    ''' After the server delete, an entry with an empty layout string is cached. GetGlobalLayout
    ''' treats an empty string as no global layout, so the cache agrees with the server without
    ''' needing the entry removed.
    ''' </summary>
    Private Sub DeleteGlobalLayout()
        Dim appService As New ApplicationService
        appService.DeleteGlobalLayout(ProgramID, GLGridName)
        Dim prog As ProgramDescriptor = ExpertisApp.ProgramDescriptor(ProgramID)
        If Not prog Is Nothing AndAlso Not prog.GlobalLayouts Is Nothing Then
            prog.GlobalLayouts.Add(New GlobalLayout(GLGridName, String.Empty))
        End If
        RemoveLayoutGlobalMenu.Visible = Janus.Windows.UI.InheritableBoolean.False

        ExpertisApp.GenerateMessage("El Diseño Global se ha eliminado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Captures the present grid as INITIAL_LAYOUT, serializes it to an XML string, stores that
    ''' string on the server under ProgramID and GLGridName, and caches the same text in the program
    ''' descriptor.
    ''' </summary>
    Private Sub SaveGlobalLayout()
        Dim newLayout As GridBase.GridLayout
        Dim serializer As New XmlSerializer(GetType(GridBase.GridLayout))

        'Lo grabamos en BBDD
        newLayout = CreateNewLayout(INITIAL_LAYOUT)

        Dim writer As New StringWriter()
        serializer.Serialize(writer, newLayout)
        writer.Close()

        Dim appService As New ApplicationService
        appService.SaveGlobalLayout(ProgramID, GLGridName, writer.ToString())

        Dim prog As ProgramDescriptor = ExpertisApp.ProgramDescriptor(ProgramID)
        'Solo en cliente ligero habrá programDescriptor
        If Not prog Is Nothing Then
            If prog.GlobalLayouts Is Nothing Then
                prog.GlobalLayouts = New GlobalLayoutsDescriptor
            End If
            prog.GlobalLayouts.Add(New GlobalLayout(GLGridName, writer.ToString))

            RemoveLayoutGlobalMenu.Visible = Janus.Windows.UI.InheritableBoolean.True
        End If
        ExpertisApp.GenerateMessage("El Diseño Global se ha guardado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' A FormBase host supplies its program directly. Any other form is matched by full type name
    ''' against the user's programs, case-insensitively under Option Compare Text. With no host form
    ''' or no match, the result is Guid.Empty.
    ''' </summary>
    Private ReadOnly Property ProgramID() As Guid
        Get
            Dim f As Form = Me.FindForm
            Dim id As Guid
            Dim prog As Program
            If Not f Is Nothing Then
                If TypeOf (f) Is FormBase Then
                    prog = (CType(f, FormBase)).ProgramInfo
                Else
                    'Buscamos entre los programas del usuario el que corresponde al formulario
                    Dim formFullName As String = f.GetType.FullName
                    ' A form that is not a FormBase is matched to the first user program whose
                    ' FullName equals the form's full type name.
                    prog = ExpertisApp.SessionDescriptor.UserPrograms.Values.OfType(Of Program)().FirstOrDefault(Function(p) p.FullName = formFullName)
                End If
            End If
            If Not prog Is Nothing Then
                id = prog.ProgramID
            End If
            ProgramID = id
        End Get
    End Property

    ''' <summary>
    ''' False when the grid is not yet on a form, because FindForm then returns Nothing.
    ''' </summary>
    Private ReadOnly Property IsMdiForm() As Boolean
        Get
            Dim bRet As Boolean = False
            Dim f As Form

            f = Me.FindForm
            If Not f Is Nothing Then
                bRet = f.IsMdiChild
            End If
            IsMdiForm = bRet
        End Get
    End Property

    ''' <summary>
    ''' The layout key is the grid name alone inside an MDI child, otherwise the form's full name
    ''' plus "." plus the grid name. ManagerLayout routines build the same key, so global and
    ''' manager layouts are stored under matching keys.
    ''' </summary>
    Private Sub GetGlobalLayout()
        Dim prog As ProgramDescriptor = ExpertisApp.ProgramDescriptor(ProgramID)

        If IsMdiForm Then
            GLGridName = Me.Name
        Else
            GLGridName = GetFormFullname() & "." & Me.Name
        End If

        Dim gl As GlobalLayout
        Dim NeedUpdate As Boolean
        If Not prog Is Nothing AndAlso Not prog.GlobalLayouts Is Nothing Then
            gl = prog.GlobalLayouts(GLGridName)
            If Not gl Is Nothing Then
                ' An empty string marks a deleted global layout (see DeleteGlobalLayout), so
                ' mGlobalLayout stays unset.
                If String.IsNullOrEmpty(gl.Layout) Then Return

                mGlobalLayout = DeserializeGridLayout(gl.Layout, NeedUpdate)
                ' When deserialization reports that the stored text needs updating, that text is
                ' sent back to the server with SaveGlobalLayout under the same key.
                If NeedUpdate Then
                    Dim appService As New ApplicationService
                    appService.SaveGlobalLayout(ProgramID, GLGridName, gl.Layout)
                End If
            End If
        End If

    End Sub

#End Region

#Region "Metodos Layouts XML"

    ' Mantenimiento

    Private Sub GetManagerLayouts()
        ' Fills the manager-layouts menu for this grid from the cached program descriptor. Both
        ' menus stay hidden unless the grid's table holds at least one layout.
        Dim prog As ProgramDescriptor = ExpertisApp.ProgramDescriptor(ProgramID)

        Dim GLGridName As String
        If IsMdiForm Then
            GLGridName = Me.Name
        Else
            GLGridName = GetFormFullname() & "." & Me.Name
        End If

        If Not prog Is Nothing AndAlso prog.ManagerLayouts.Contains(GLGridName) Then
            Dim mgHasTable As Hashtable

            mgHasTable = prog.ManagerLayouts.Item(GLGridName)
            If mgHasTable Is Nothing Then
                AdminDeleteManagerLayout.Visible = Janus.Windows.UI.InheritableBoolean.False
                ManagerLayouts.Visible = Janus.Windows.UI.InheritableBoolean.False
            Else
                If mgHasTable.Count = 0 Then
                    ManagerLayouts.Visible = Janus.Windows.UI.InheritableBoolean.False
                    AdminDeleteManagerLayout.Visible = Janus.Windows.UI.InheritableBoolean.False
                Else
                    ManagerLayouts.Visible = Janus.Windows.UI.InheritableBoolean.True
                    AdminDeleteManagerLayout.Visible = Janus.Windows.UI.InheritableBoolean.True
                    ' The parameterless overload puts the base-layout entry and a separator at the
                    ' top, ahead of the stored layouts added below.
                    AddCommandToManagerLayout()
                End If

                Dim managerLayout As ManagerLayoutInfo
                Dim myEnumerator As System.Collections.IEnumerator = mgHasTable.Values.GetEnumerator()
                While myEnumerator.MoveNext()
                    managerLayout = CType(myEnumerator.Current, ManagerLayoutInfo)
                    AddCommandToManagerLayout(managerLayout)
                End While
            End If
        Else
            ManagerLayouts.Visible = Janus.Windows.UI.InheritableBoolean.False
            AdminDeleteManagerLayout.Visible = Janus.Windows.UI.InheritableBoolean.False
        End If

    End Sub

    ''' <summary>
    ''' Gives the menu radio-button behaviour: only the command whose tagged id equals layoutID is
    ''' checked. The base entry carries Guid.Empty, so passing Guid.Empty checks that entry.
    ''' </summary>
    Private Sub CheckManagerLayoutCommand(ByVal layoutID As Guid)
        Dim c As Janus.Windows.UI.CommandBars.UICommand
        Dim myEnumerator As System.Collections.IEnumerator = UiCommandManager1.Commands.Item("Managerlayouts").Commands.GetEnumerator()
        While myEnumerator.MoveNext()
            c = CType(myEnumerator.Current, Janus.Windows.UI.CommandBars.UICommand)
            Dim ml As ManagerLayoutInfo = CType(c.Tag, ManagerLayoutInfo)
            If layoutID.CompareTo(ml.IdLayout) = 0 Then
                c.Checked = Janus.Windows.UI.InheritableBoolean.True
            Else
                c.Checked = Janus.Windows.UI.InheritableBoolean.False
            End If
        End While
    End Sub

    ''' <summary>
    ''' Click handler shared by every manager-layout command. The command's Tag holds its
    ''' ManagerLayoutInfo.
    ''' </summary>
    Private Sub SetManagerLayout(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        Dim managerLayout As ManagerLayoutInfo = CType(e.Command.Tag, ManagerLayoutInfo)

        SetManagerLayout(managerLayout.IdLayout)
        CheckManagerLayoutCommand(managerLayout.IdLayout)
    End Sub

    Private Sub SetManagerLayout(ByVal layoutID As Guid)
        ' Guid.Empty is the id of the base entry, so selecting it restores the INITIAL_LAYOUT kept
        ' in mLayout without calling the server.
        If layoutID.CompareTo(Guid.Empty) = 0 Then
            SetManagerCurrentLayout(mLayout.Layouts(INITIAL_LAYOUT))
            Exit Sub
        End If

        Dim appSrv As New ApplicationService
        Dim strLayout As String = appSrv.GetManagerLayout(layoutID)
        Dim newLayout As GridBase.GridLayout
        If strLayout Is Nothing Then Exit Sub

        Dim NeedUpdate As Boolean
        newLayout = DeserializeGridLayout(strLayout, NeedUpdate)
        ' When the fetched text needs updating, it is saved again under the same program, grid key
        ' and caption, taken from the cached table.
        If NeedUpdate Then
            Dim prog As ProgramDescriptor = ExpertisApp.ProgramDescriptor(ProgramID)
            Dim mgHasTable As Hashtable = prog.ManagerLayouts(GLGridName)
            If Not mgHasTable Is Nothing AndAlso mgHasTable.Contains(layoutID) Then
                Dim managerLayout As ManagerLayoutInfo = mgHasTable.Item(layoutID)
                Dim resp As Guid = appSrv.SaveManagerLayout(ProgramID, GLGridName, strLayout, managerLayout.Traduccion)
            End If
        End If
        ' The fetched layout is renamed INITIAL_LAYOUT, so it becomes the grid's base layout
        ' instead of a named user layout.
        newLayout.Name = INITIAL_LAYOUT
        SetManagerCurrentLayout(newLayout)
    End Sub

    ''' <summary>
    ''' Builds the base-layout entry. ManagerLayoutInfo is a value type, so its fields are set
    ''' without New, and Guid.Empty marks the entry as the base one.
    ''' </summary>
    Private Sub AddCommandToManagerLayout()
        Dim managerLayout As ManagerLayoutInfo

        managerLayout.IdLayout = Guid.Empty
        managerLayout.Traduccion = mInitialLayoutTraslation

        AddCommandToManagerLayout(managerLayout)
    End Sub

    Private Sub AddCommandToManagerLayout(ByVal managerLayInfo As ManagerLayoutInfo)
        Dim Command As Janus.Windows.UI.CommandBars.UICommand
        ' Each command gets a new GUID as its key, so two layouts with the same caption never
        ' clash.
        Command = New Janus.Windows.UI.CommandBars.UICommand(Guid.NewGuid.ToString, managerLayInfo.Traduccion)
        Command.Tag = managerLayInfo
        Command.Icon = Resources.GeneralDesignIcon

        UiCommandManager1.Commands.Item("Managerlayouts").Commands.Add(Command)
        AddHandler Command.Click, AddressOf SetManagerLayout

        ' The base entry is followed by a separator and cannot be deleted. Every other layout also
        ' gets a matching entry in the delete submenu, tagged with the same info.
        If managerLayInfo.IdLayout.CompareTo(Guid.Empty) = 0 Then
            Command = New Janus.Windows.UI.CommandBars.UICommand()
            Command.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
            UiCommandManager1.Commands.Item("Managerlayouts").Commands.Add(Command)
        Else
            Dim cmdDelete As Janus.Windows.UI.CommandBars.UICommand
            cmdDelete = New Janus.Windows.UI.CommandBars.UICommand
            cmdDelete.Text = managerLayInfo.Traduccion
            cmdDelete.Tag = managerLayInfo
            cmdDelete.Key = Guid.NewGuid.ToString()
            cmdDelete.Icon = Resources.GeneralDesignIcon
            UiCommandManager1.Commands.Item("AdminDeleteManagerlayout").Commands.Add(cmdDelete)
            AddHandler cmdDelete.Click, AddressOf DeleteManagerLayout
        End If

    End Sub

    ''' <summary>
    ''' Captures the grid under layoutName, stores it on the server, and uses the returned id as the
    ''' cache key.
    ''' </summary>
    Private Sub SaveManagerLayout(ByVal layoutName As String)
        Dim newLayout As GridBase.GridLayout
        Dim serializer As New XmlSerializer(GetType(GridBase.GridLayout))
        newLayout = Me.CreateNewLayout(layoutName)

        Dim writer As New StringWriter
        serializer.Serialize(writer, newLayout)
        writer.Close()

        Dim appSrv As New ApplicationService
        Dim id As Guid = appSrv.SaveManagerLayout(ProgramID, GLGridName, writer.ToString(), layoutName)
        Dim gridName As String
        If IsMdiForm Then
            gridName = Me.Name
        Else
            gridName = GetFormFullname() & "." & Me.Name
        End If

        Dim managerLayoutInfo As ManagerLayoutInfo
        managerLayoutInfo.IdLayout = id
        managerLayoutInfo.Traduccion = layoutName

        Dim prog As ProgramDescriptor = ExpertisApp.ProgramDescriptor(ProgramID)
        If Not prog Is Nothing Then
            If prog.ManagerLayouts(gridName) Is Nothing Then
                prog.ManagerLayouts(gridName) = New Hashtable
            End If
            Dim mgHashTable As Hashtable = CType(prog.ManagerLayouts(gridName), Hashtable)
            ' The Contains check keeps a re-save with a known id from adding a duplicate menu
            ' entry. An empty table first receives the base entry and separator, matching the
            ' layout GetManagerLayouts builds.
            If Not mgHashTable.Contains(id) Then
                If mgHashTable.Count = 0 Then
                    AddCommandToManagerLayout()
                End If
                mgHashTable.Add(managerLayoutInfo.IdLayout, managerLayoutInfo)
                AddCommandToManagerLayout(managerLayoutInfo)
            End If

        End If
        ManagerLayouts.Visible = Janus.Windows.UI.InheritableBoolean.True
        AdminDeleteManagerLayout.Visible = Janus.Windows.UI.InheritableBoolean.True

        ExpertisApp.GenerateMessage("El Diseño General se ha guardado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Listeners can cancel the switch through the Changing event. The Changed event fires only
    ''' after a non-null layout is applied.
    ''' </summary>
    Private Sub SetManagerCurrentLayout(ByVal layout As GridBase.GridLayout)

        Dim arg As New CancelEventArgs
        Me.OnCurrentLayoutChanging(arg)

        If arg.Cancel Then
            Return
        End If

        If Not layout Is Nothing Then
            Me.mLayout.CurrentLayout = layout.Name

            SetLayout(layout)

            ' After the new layout is applied, the cursor moves to the first row, but only when
            ' the grid has rows.
            If RowCount > 0 Then
                Row = 0
            End If

            Me.OnCurrentLayoutChanged(New System.EventArgs())
        End If

    End Sub

    ''' <summary>
    ''' Deletes on the server and from the cache, then removes the layout's command from both
    ''' submenus by matching tagged ids.
    ''' </summary>
    Private Sub DeleteManagerLayout(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        DeleteManagerLayout(CType(e.Command.Tag, ManagerLayoutInfo).IdLayout)
        Dim myEnumerator As System.Collections.IEnumerator
        Dim cmd As Janus.Windows.UI.CommandBars.UICommand
        myEnumerator = UiCommandManager1.Commands.Item("ManagerLayouts").Commands.GetEnumerator()
        While myEnumerator.MoveNext()
            cmd = CType(myEnumerator.Current, Janus.Windows.UI.CommandBars.UICommand)
            If CType(cmd.Tag, ManagerLayoutInfo).IdLayout = _
                CType(e.Command.Tag, ManagerLayoutInfo).IdLayout Then
                UiCommandManager1.Commands.Item("ManagerLayouts").Commands.Remove(cmd)
                ' Leaving the loop right after Remove keeps the enumerator from advancing over the
                ' changed collection.
                Exit While
            End If
        End While
        myEnumerator = UiCommandManager1.Commands.Item("AdminDeleteManagerLayout").Commands.GetEnumerator()
        While myEnumerator.MoveNext()
            cmd = CType(myEnumerator.Current, Janus.Windows.UI.CommandBars.UICommand)
            If CType(cmd.Tag, ManagerLayoutInfo).IdLayout = CType(e.Command.Tag, ManagerLayoutInfo).IdLayout Then
                UiCommandManager1.Commands.Item("AdminDeleteManagerLayout").Commands.Remove(cmd)
                Exit While
            End If
        End While

        ExpertisApp.GenerateMessage("El Diseño General se ha eliminado.", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub DeleteManagerLayout(ByVal layoutID As Guid)
        Dim appSvr As New ApplicationService
        appSvr.DeleteManagerLayout(layoutID)
        Dim gridName As String
        If IsMdiForm Then
            gridName = Me.Name
        Else
            gridName = GetFormFullname() & "." & Me.Name
        End If
        ' Once the grid's table is empty, the first two commands, which are the base entry and
        ' separator added at positions 0 and 1, are removed and both menus are hidden.
        If Not ExpertisApp.ProgramDescriptor(ProgramID) Is Nothing AndAlso _
                ExpertisApp.ProgramDescriptor(ProgramID).ManagerLayouts.Contains(gridName) Then
            Dim mgHashTable As Hashtable = CType(ExpertisApp.ProgramDescriptor(ProgramID).ManagerLayouts(gridName), Hashtable)
            mgHashTable.Remove(layoutID)
            If mgHashTable.Count = 0 Then
                ManagerLayouts.Commands.RemoveAt(1)
                ManagerLayouts.Commands.RemoveAt(0)
                ManagerLayouts.Visible = Janus.Windows.UI.InheritableBoolean.False
                AdminDeleteManagerLayout.Visible = Janus.Windows.UI.InheritableBoolean.False
            End If
        End If

    End Sub

#End Region

#Region "Metodos Generales Layout"

    ''' <summary>
    ''' The INITIAL_LAYOUT entry is dropped from the loaded file, so LoadLayoutXml rebuilds the base
    ''' layout from the grid or the global layout instead of reading it from disk.
    ''' </summary>
    Public Function GetLayoutFromFile(ByVal FileName As String) As GridBase.LayoutXml
        Dim Layout As LayoutXml

        Layout = DeserializeFromXmlFile(Of LayoutXml)(FileName)
        If Not Layout Is Nothing AndAlso Layout.Layouts.Count > 0 Then
            Layout.Layouts.Remove(Layout.Layouts.Item(INITIAL_LAYOUT))
        End If

        Return Layout
    End Function

    Private Function LoadLayoutXml(ByVal file As String, ByVal parentName As String) As GridBase.LayoutXml
        If System.IO.File.Exists(file) Then
            mLayout = GetLayoutFromFile(file)
        Else
            mLayout = New LayoutXml(Me, parentName)
        End If
        ' A missing default means a first use. The global layout, if any, is applied to the grid,
        ' the result is captured as INITIAL_LAYOUT, and that becomes both default and current.
        If String.IsNullOrEmpty(mLayout.DefaultLayout) Then
            If mGlobalLayout Is Nothing Then
            Else
                SetLayout(mGlobalLayout)
            End If
            CreateNewLayout(INITIAL_LAYOUT)
            mLayout.DefaultLayout = INITIAL_LAYOUT
            mLayout.CurrentLayout = INITIAL_LAYOUT
        Else
            ' With a saved default, the base layout comes from the grid or the global layout, and
            ' the grid then switches to the user's default.
            If mGlobalLayout Is Nothing Then
                CreateNewLayout(INITIAL_LAYOUT)
            Else
                mGlobalLayout.Name = INITIAL_LAYOUT
                mLayout.Layouts.Add(mGlobalLayout)
            End If
            SetCurrentLayout(mLayout.DefaultLayout)
        End If
        Return mLayout
    End Function

    ''' <summary>
    ''' Loads mLayout once and then returns the cached instance. It returns Nothing when the grid
    ''' has no name, no host form name, or no user layout folder.
    ''' </summary>
    Public Function GetLayoutXml() As GridBase.LayoutXml
        If Not mLayout Is Nothing Then
            Return mLayout
        End If


        If Len(Me.Name) Then
            Dim parentName As String = Nothing
            If LayoutsFile Is Nothing Then
                parentName = GetFormFullname()
                If parentName Is Nothing Then
                    Return Nothing
                End If

                ' The file name joins the form's full name and the grid name with "-". For
                ' example, form "App.Orders" and grid "grid1" give "App.Orders-grid1" plus
                ' FILEEXTENSION in the user layout folder.
                Dim FileName As String = parentName & "-" & Me.Name
                Dim PathName As String
                PathName = ExpertisApp.UserLayoutFolder
                If Len(PathName) = 0 Then
                    Return Nothing
                End If
                LayoutsFile = IO.Path.Combine(PathName, FileName & FILEEXTENSION)
            End If
            Return LoadLayoutXml(LayoutsFile, parentName)
        End If
    End Function

    ''' <summary>
    ''' Recaptures the grid's present state into the named layout through CreateNewLayout, adding
    ''' the layout when the name is new.
    ''' </summary>
    Public Sub UpdateLayout(ByVal layoutName As String)
        CreateNewLayout(layoutName)
    End Sub

#End Region

End Class
