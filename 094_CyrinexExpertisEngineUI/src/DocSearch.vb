' Shows the session's programs in an explorer bar with groups for search results, favorites,
' last-used programs and alerts. Search walks the user menu tree through the GetPrograms
' overloads, keeping each program once by ID, and matches the text against caption or form
' caption. AddItem creates every bar item with the program in Tag and its ID string in Key, and
' the click, context-menu and favorite handlers read those back. A right-click copies the item's
' data onto the menu commands before any menu opens, so the command handlers rely on that order.
' AlertManager1 events keep the alerts caption current and are passed on to the host.
Option Compare Text

Imports System.Globalization
Imports Janus.Windows.UI

Partial Public Class DocSearch
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Translated once when the control is created; Search uses it as the results caption and
    ''' appends the match count.
    ''' </summary>
    Private GroupText As String = ExpertisApp.Traslate("Resultados de la búsqueda")

    Public Sub New()

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    Public Event NewAlertWarning(ByVal sender As Object, ByVal e As NewAlertWarningEventArgs)
    Public Event AlertDataRefreshed(ByVal sender As Object, ByVal e As RefreshedDataEventArgs)

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' Len returns 0 for Nothing or empty text, so no search runs and the previous results
        ' stay.
        If Len(Me.txtSearch.Text) > 0 Then
            Search(Me.txtSearch.Text.ToLower)
        End If
    End Sub

    ''' <summary>
    ''' The ElseIf chain adds a program at most once, even when both captions match. IgnoreNonSpace
    ''' drops accents, so "cion" matches "Facturación", and IgnoreCase lets "FACT" match it too.
    ''' </summary>
    Private Sub Search(ByVal FindText As String)
        Me.ExplorerBar1.Groups("grpResults").Items.Clear()
        Me.ExplorerBar1.Groups("grpResults").Text = GroupText
        Dim myCompareInfo As CompareInfo = CultureInfo.CurrentCulture.CompareInfo
        Dim compareOptions As CompareOptions = CompareOptions.IgnoreCase Or CompareOptions.IgnoreNonSpace
        Dim lcount As Integer

        ' Separators produce no item and are not counted.
        For Each p As Engine.Program In GetPrograms.Values
            If p.IsSeparator Then
            ElseIf myCompareInfo.IndexOf(p.Caption, FindText, compareOptions) >= 0 Then
                AddItem("grpResults", p)
                lcount += 1
            ElseIf myCompareInfo.IndexOf(p.FormCaption, FindText, compareOptions) >= 0 Then
                AddItem("grpResults", p)
                lcount += 1
            End If
        Next

        Me.ExplorerBar1.Groups("grpResults").Text = GroupText & " (" & lcount & ")"
        ' With zero matches the group keeps whatever expanded state it had; only a hit forces it
        ' open.
        If lcount > 0 Then Me.ExplorerBar1.Groups("grpResults").Expanded = True
    End Sub

    ''' <summary>
    ''' A fresh dictionary is built on every search, so menu changes in the session are picked up.
    ''' </summary>
    Private Function GetPrograms() As Dictionary(Of Guid, Engine.Program)
        Dim lrslt As New Dictionary(Of Guid, Engine.Program)
        GetPrograms(ExpertisApp.SessionDescriptor.UserMenu, lrslt)
        Return lrslt
    End Function

    ''' <summary>
    ''' Depth-first: programs of this menu are added before its submenus. The ContainsKey check
    ''' keeps only the first occurrence of a program that appears in several menus.
    ''' </summary>
    Private Sub GetPrograms(ByVal userMenu As Engine.UserMenu, ByVal rslt As Dictionary(Of Guid, Engine.Program))
        '1. Primero recorremos los programas de la menu actual
        For Each p As Engine.UserMenuProgram In userMenu.MenuPrograms
            If Not rslt.ContainsKey(p.ProgramID) Then
                Dim lProgram As Engine.Program = ExpertisApp.SessionDescriptor.UserPrograms(p.ProgramID)
                If Not lProgram.IsSeparator Then
                    rslt.Add(lProgram.ProgramID, lProgram)
                End If
            End If
        Next

        '2. Recoremos los submenus
        For Each m As Engine.UserMenu In userMenu.ChildMenu
            GetPrograms(m, rslt)
        Next
    End Sub

    ''' <summary>
    ''' The icon is read from DefaultImagePath plus the program's Icon name only when that file
    ''' exists; otherwise the item has no image. The 16x16 Icon constructor picks the nearest size
    ''' the file holds.
    ''' </summary>
    Private Sub AddItem(ByVal GroupName As String, ByVal p As Engine.Program, Optional ByVal CheckContains As Boolean = False)
        Dim i As New Janus.Windows.ExplorerBar.ExplorerBarItem(p.Caption)
        i.Key = p.ProgramID.ToString
        If System.IO.File.Exists(ExpertisApp.DefaultImagePath & "\" & p.Icon) Then
            Dim lIcon As New Icon(ExpertisApp.DefaultImagePath & "\" & p.Icon)
            Dim smallIcon As Icon = New Icon(lIcon, 16, 16)
            i.Image = smallIcon.ToBitmap
        End If
        i.Tag = p

        ' The item is built before this check, so a duplicate is simply dropped. Only
        ' AddItemToFavorite passes True.
        If CheckContains AndAlso ContainsProgram(GroupName, p.ProgramID.ToString) Then Exit Sub

        Me.ExplorerBar1.Groups(GroupName).Items.Add(i)
    End Sub

    ''' <summary>
    ''' Option Compare Text makes this Key comparison case-insensitive.
    ''' </summary>
    Private Function ContainsProgram(ByVal GroupName As String, ByVal ProgramID As String) As Boolean
        For Each i As Janus.Windows.ExplorerBar.ExplorerBarItem In Me.ExplorerBar1.Groups(GroupName).Items
            If i.Key = ProgramID Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Tag holds the Engine.Program that AddItem stored.
    ''' </summary>
    Private Sub ExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Janus.Windows.ExplorerBar.ItemEventArgs) Handles ExplorerBar1.ItemClick
        ExpertisApp.OpenForm(e.Item.Tag, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Neither group is cleared here, so items are appended to whatever the groups already hold. A
    ''' program flagged both Favorite and LastUsed appears in both groups. Any exception ends the
    ''' loop and shows its message, and items already added stay.
    ''' </summary>
    Public Sub LoadSpecialPrograms()
        'Cargamos los favoritos del usuario
        Try
            ExpertisApp.ResetLastUsedPrograms()
            ' ResetLastUsedPrograms has already run, so a session without special programs leaves
            ' that list empty.
            If ExpertisApp.SessionDescriptor.UserSpecialPrograms Is Nothing Then Exit Sub
            For Each sp As Engine.UserSpecialProgram In ExpertisApp.SessionDescriptor.UserSpecialPrograms
                Dim p As Engine.Program = ExpertisApp.SessionDescriptor.UserPrograms.Item(sp.ProgramID)
                ' Special programs whose ID is not among the user's programs are skipped.
                If p Is Nothing Then Continue For
                If sp.Favorite Then AddItem("grpFavorite", p)
                If sp.LastUsed Then
                    AddItem("grpLastUsed", p)
                    ExpertisApp.AddLastUsedProgram(p.ProgramID, False)
                End If
            Next
        Catch ex As Exception
            ExpertisApp.GenerateMessage(ex.Message, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the last-used group from ExpertisApp's list. IDs not found in UserPrograms are
    ''' skipped.
    ''' </summary>
    Public Sub LoadLastUsedPrograms()
        Me.ExplorerBar1.Groups("grpLastUsed").Items.Clear()
        For Each sp As Engine.UserSpecialProgram In ExpertisApp.GetLastUsedPrograms
            Dim p As Engine.Program = ExpertisApp.SessionDescriptor.UserPrograms.Item(sp.ProgramID)
            If p Is Nothing Then Continue For
            AddItem("grpLastUsed", p)
        Next
    End Sub

    Private Sub eleAddToFavorite_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) _
                Handles eleAddToFavorite.Click
        ' MouseDown stored the item's Tag, the Engine.Program, on this command.
        AddItemToFavorite(DirectCast(e.Command.Tag, Engine.Program))
    End Sub

    Public Sub AddItemToFavorite(ByVal Program As Engine.Program)
        ' The application call runs even when the program is already a favorite; only the
        ' duplicate bar item is avoided.
        ExpertisApp.AddToFavorite(Program.ProgramID)
        AddItem("grpFavorite", Program, True)
    End Sub

    Private Sub eleRemoveFromFavorite_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) _
            Handles eleRemoveFromFavorite.Click
        ' Unlike the other commands, this Tag holds the bar item itself, so it can be removed from
        ' the group.
        RemoveItemFromFavorite(DirectCast(e.Command.Tag, Janus.Windows.ExplorerBar.ExplorerBarItem))
    End Sub

    Public Sub RemoveItemFromFavorite(ByVal Item As Janus.Windows.ExplorerBar.ExplorerBarItem)
        ExpertisApp.RemoveFromFavorite(DirectCast(Item.Tag, Engine.Program).ProgramID)
        Me.ExplorerBar1.Groups("grpFavorite").Items.Remove(Item)
    End Sub

    Private Sub eleOpenProgram_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) _
            Handles eleOpenProgram.Click
        ExpertisApp.OpenForm(DirectCast(e.Command.Tag, Engine.Program), Nothing, Nothing)
    End Sub

    Private Sub ExplorerBar1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ExplorerBar1.MouseDown
        ' All three commands get text and Tag before the menu is chosen, whichever menu ends up
        ' shown. Items in any other group, such as alerts, open no menu.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Dim item As Janus.Windows.ExplorerBar.ExplorerBarItem = ExplorerBar1.GetItemAt(e.X, e.Y)
            If item IsNot Nothing Then
                eleAddToFavorite.Text = ExpertisApp.Traslate("Añadir a Favoritos") & " (" & item.Text & ")" : eleAddToFavorite.Tag = item.Tag
                eleOpenProgram.Text = ExpertisApp.Traslate("Ir a") & " " & item.Text : eleOpenProgram.Tag = item.Tag
                eleRemoveFromFavorite.Text = ExpertisApp.Traslate("Eliminar ") & " " & item.Text : eleRemoveFromFavorite.Tag = item

                Select Case item.Group.Key
                    Case "grpFavorite"
                        ctmFavorite.Show()
                    Case "grpLastUsed"
                        ctmLastUsed.Show()
                    Case "grpResults"
                        ctmSearch.Show()
                End Select
            Else
                ' A right-click on empty space shows the general explorer bar menu.
                ctmExploreBar.Show()
            End If
        End If
    End Sub

    Private Sub grpFavorite_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) _
                                  Handles grpFavorite.Click
        HiddeGroups(e.Command)
    End Sub

    Private Sub grpLastUsed_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) _
                Handles grpLastUsed.Click
        HiddeGroups(e.Command)
    End Sub

    Private Sub grpResults_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) _
                Handles grpResults.Click
        HiddeGroups(e.Command)
    End Sub

    ''' <summary>
    ''' Each command's Key equals the key of the group it controls. Hiding or showing grpResults
    ''' also hides or shows grpSearch, so the search box follows the results.
    ''' </summary>
    Private Sub HiddeGroups(ByVal c As Janus.Windows.UI.CommandBars.UICommand)
        If c.Checked = Janus.Windows.UI.InheritableBoolean.True Then
            c.Checked = Janus.Windows.UI.InheritableBoolean.False
            Me.ExplorerBar1.Groups(c.Key).Visible = False
            If c.Key = "grpResults" Then Me.ExplorerBar1.Groups("grpSearch").Visible = False
        Else
            c.Checked = Janus.Windows.UI.InheritableBoolean.True
            Me.ExplorerBar1.Groups(c.Key).Visible = True
            If c.Key = "grpResults" Then Me.ExplorerBar1.Groups("grpSearch").Visible = True
        End If
    End Sub

    Public Sub Traslate()
        ' Skipped in the designer so design-time captions stay as written.
        If Me.DesignMode Then Exit Sub

        Dim group As Janus.Windows.ExplorerBar.ExplorerBarGroup
        For Each group In Me.ExplorerBar1.Groups
            ' Each call translates the current caption, so calling again feeds already translated
            ' text back in. Search and UpdateAlertGroupText later replace the results and alerts
            ' captions.
            group.Text = ExpertisApp.Traslate(group.Text)
        Next

        Me.btnSearch.Text = ExpertisApp.Traslate(Me.btnSearch.Text)
    End Sub


    'Cargamos del grupo de alertas
    Public Sub LoadApplicationAlerts(ByVal alertData As DataTable)
        Me.AlertManager1.DataSource = alertData
        UpdateAlertGroupText()
    End Sub

    Private Sub UpdateAlertGroupText()
        ' With 12 alerts and 3 unchecked the caption reads "Alertas (12/3 sin leer)" after
        ' translation; with 0 unchecked it is "Alertas (12)".
        Dim lAlertText As String = "(" + Me.AlertManager1.AlertCount.ToString + ")"
        If Me.AlertManager1.NotCheckedCount > 0 Then
            lAlertText = "(" + Me.AlertManager1.AlertCount.ToString + "/" + Me.AlertManager1.NotCheckedCount.ToString + Space(1) + ExpertisApp.Traslate("sin leer").ToLower + ")"
        End If
        Me.ExplorerBar1.Groups("grpAlerts").Text = ExpertisApp.Traslate("Alertas") + Space(1) + lAlertText
    End Sub

    ''' <summary>
    ''' Keeps the caption in step whenever AlertManager1 reports new counts, not only when data is
    ''' loaded.
    ''' </summary>
    Private Sub AlertManager1_AlertCountersChanged(ByVal sender As Object, ByVal e As AlertCountersChangedEventArgs) Handles AlertManager1.AlertCountersChanged
        UpdateAlertGroupText()
    End Sub

    Private Sub AlertManager1_NewAlertWarning(ByVal sender As Object, ByVal e As NewAlertWarningEventArgs) Handles AlertManager1.NewAlertWarning
        ' Re-raised with Me as sender, so the host handles the control, not the inner manager.
        RaiseEvent NewAlertWarning(Me, e)
    End Sub

    Private Sub AlertManager1_RefreshedData(ByVal sender As Object, ByVal e As RefreshedDataEventArgs) Handles AlertManager1.RefreshedData
        ' Same pass-through for refreshes, with the original event arguments.
        RaiseEvent AlertDataRefreshed(Me, e)
    End Sub

End Class
