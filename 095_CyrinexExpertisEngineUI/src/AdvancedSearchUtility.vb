Imports System.ComponentModel
Imports System.Drawing

Imports Cyrinex.Expertis.Engine.Interfaces
Imports Cyrinex.Expertis.Engine.Forms.Util
Imports Cyrinex.Expertis.Engine.Enumerados
Imports Cyrinex.Expertis.Engine.BE

Partial Public Class AdvancedSearchUtility
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows.Forms Form Designer.
        InitializeComponent()

        'Ocultar plegar y cerrar el primer uipPanelGroup
        Me.uiPanel1.VisibleOutlookButtons = Janus.Windows.UI.Dock.OutlookButtons.None
        Me.uipAdvSearch.Image = New Icon(My.Resources.AdvSearchIcon, 16, 16).ToBitmap
        Me.uipFilterResult.Image = New Icon(My.Resources.PropertiesIcon, 16, 16).ToBitmap

        'Al inicio en la pestaña se muestra el AdvancedSearchtr2 y en el panel se guarda para ir controlando 
        'si la pestaña seleccionada corresponde al "cog" de opciones o al buscador.
        ActiveAdvancedSearch = AdvancedSearchCtr2
        TraslateCommands()
    End Sub

#Region "Métodos"

    Private Sub TraslateCommands()
        ' Replaces the designer captions with translated text.
        Me.uipFilterResult.Text = ExpertisApp.Traslate("Configuración")
        Me.uipAdvSearch.Text = ExpertisApp.Traslate("B. Avanzada")
    End Sub

    ''' <summary>
    ''' Only the root search's events reach the host; nested searches wire only create and
    ''' close.
    ''' </summary>
    Private Sub AdvancedSearchCtr2_NotInList(ByVal sender As Object, ByVal e As NotInListEventArgs) Handles AdvancedSearchCtr2.NotInList
        OnNotInList(e)
    End Sub

    Private Sub AdvancedSearchCtr2_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles AdvancedSearchCtr2.SelectionChanged
        OnSelectionChanged(e)
    End Sub

    Private Sub AdvancedSearchCtr2_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvancedSearchCtr2.SetPredefinedFilter
        OnSetPredefinedFilter(e)
    End Sub

    ''' <summary>
    ''' This handler is also wired to every nested search, so nesting can go any number of
    ''' levels deep. The host is notified before the new search is added and shown.
    ''' </summary>
    Private Sub AdvancedSearch1_CreatingNewAdvSearch(ByVal sender As Object, ByRef e As AdvSearchCreateEventArgs) Handles AdvancedSearchCtr2.CreatingNewAdvSearch
        OnCreateNewAdvSearch(e)
        AddCreatedAdvSearchToPanel(sender, e)
    End Sub

    Private Sub AddCreatedAdvSearchToPanel(ByVal sender As Object, ByRef e As AdvSearchCreateEventArgs)
        ' Every nested search shares the same container. Fill docking and BringToFront make
        ' the newest one cover its parent.
        Me.uiPanel0Container.Controls.Add(e.CreatedDynamicSearch)
        e.CreatedDynamicSearch.InitFilterControls()
        e.CreatedDynamicSearch.LoadFilterCriteria()
        AddHandler e.CreatedDynamicSearch.CreatingNewAdvSearch, AddressOf AdvancedSearch1_CreatingNewAdvSearch
        AddHandler e.CreatedDynamicSearch.ClosingNewAdvSearch, AddressOf AdvancedSearchCtr2_ClosingNewAdvSearch
        e.CreatedDynamicSearch.Dock = DockStyle.Fill
        e.CreatedDynamicSearch.BringToFront()

        'Ruteamos desde el ctr. principal el control del buscador
        ActiveAdvancedSearch = e.CreatedDynamicSearch
    End Sub

    Private Sub AdvancedSearchCtr2_ClosingNewAdvSearch(ByVal sender As Object, ByRef e As AdvSearchCreateEventArgs) Handles AdvancedSearchCtr2.ClosingNewAdvSearch
        OnClosingNewAdvSearch(e)
        SetSelectedValue(sender, e)
    End Sub

    Private Sub SetSelectedValue(ByVal sender As Object, ByRef e As AdvSearchCreateEventArgs)
        ' A value is copied back only when there is a source control and a selected row. Only
        ' the first selected row is used.
        If e.CreatedDynamicSearch.SourceObject IsNot Nothing AndAlso e.CreatedDynamicSearch.SelectedRow IsNot Nothing Then
            e.CreatedDynamicSearch.SourceObject.text = e.CreatedDynamicSearch.SelectedRow.Rows(0).Item(e.CreatedDynamicSearch.RecursiveSearchField)
            If (e.DescriptionField IsNot Nothing) Then
                ' The source control's Tag holds the control that shows the description.
                CType(e.CreatedDynamicSearch.SourceObject.tag, Control).Text = Convert.ToString(e.CreatedDynamicSearch.SelectedRow.Rows(0).Item(e.DescriptionField))
            End If
        End If
        ' The active search returns to the parent whether or not a value was chosen.
        ActiveAdvancedSearch = e.CreatedDynamicSearch.ParentAdvancedSearch
    End Sub

#End Region

#Region " Parte del AdvancedSearch relacionada con el control Contenedor (AdvancedSearchCtr) "
    Public Event CreatingNewAdvSearch(ByVal sender As Object, ByRef e As AdvSearchCreateEventArgs)
    Protected Sub OnCreateNewAdvSearch(ByVal e As AdvSearchCreateEventArgs)
        RaiseEvent CreatingNewAdvSearch(Me, e)
    End Sub

    Public Event ClosingNewAdvSearch(ByVal sender As Object, ByRef e As AdvSearchCreateEventArgs)
    Protected Sub OnClosingNewAdvSearch(ByVal e As AdvSearchCreateEventArgs)
        RaiseEvent ClosingNewAdvSearch(Me, e)
    End Sub

    Public Event NotInList(ByVal sender As Object, ByVal e As NotInListEventArgs)
    Protected Sub OnNotInList(ByVal e As NotInListEventArgs)
        ' The root search is passed as sender, not this control. The create and close events
        ' pass Me.
        RaiseEvent NotInList(Me.AdvancedSearchCtr2, e)
    End Sub

    Public Event SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs)
    Protected Sub OnSetPredefinedFilter(ByVal e As AdvSearchFilterEventArgs)
        RaiseEvent SetPredefinedFilter(Me.AdvancedSearchCtr2, e)
    End Sub

    Public Event SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs)
    Protected Sub OnSelectionChanged(ByVal e As AdvSearchSelectionChangedEventArgs)
        RaiseEvent SelectionChanged(Me.AdvancedSearchCtr2, e)
    End Sub
#End Region

#Region " Métodos para el control los eventos, propiedades y MEs del panel de opciones "

    Public ActiveAdvancedSearch As Cyrinex.Expertis.Engine.UI.AdvancedSearchCtr

    ''' <summary>
    ''' Switching to the settings tab loads the active search into the properties control.
    ''' Switching back applies whatever the user changed there to that same search.
    ''' </summary>
    Private Sub uiPanel1_SelectedPanelChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Dock.PanelActionEventArgs) Handles uiPanel1.SelectedPanelChanged
        'Del funcionamiento del panel de opciones depende el traslado de ciertos cambios realizables
        'desde el control del panel de opciones hacia el objeto activo
        If (e.Panel.Name = "uipFilterResult") Then
            Me.AdvancedSearchPropertiesCtr1.mstrEntity = Me.ActiveAdvancedSearch.EntityName
            Me.AdvancedSearchPropertiesCtr1.mIDEntidad = Me.ActiveAdvancedSearch.AdvSearchInfo.EntityID

            'Cargar las propiedades del grid de campos en los datagrid cvw y showfields
            Me.AdvancedSearchPropertiesCtr1.AdvancedSearchFields = Me.ActiveAdvancedSearch.AdvSearchInfo
            Me.AdvancedSearchPropertiesCtr1.FillPropertiesGrids(Me.ActiveAdvancedSearch.mCurrentDynamicFilter)
        Else
            If (Not Me.ActiveAdvancedSearch Is Nothing) Then
                ' Counted before any changes are applied. It decides below whether the filter
                ' pane is shown.
                Dim intHasValidFilterFields As Integer = Me.ActiveAdvancedSearch.AdvSearchInfo.GetFilterFields.GetLength(0)
                'Cuando se esta viendo el panel de results y properties se debe esperar a que los cambios se hayan consumado
                'para después ocultar el panel y lanzar la consulta, además se traslada el texto de endición en el control
                'de búsqueda al panel de la izquierda (siempre lo damos por bueno)

                If (Me.AdvancedSearchPropertiesCtr1.OrderUpdated) Then
                    ' The flag is reset before the refresh so the same change is not applied
                    ' again on the next return to this tab.
                    Me.AdvancedSearchPropertiesCtr1.OrderUpdated = False
                    Me.ActiveAdvancedSearch.ShowFilterCriteria()
                End If
                If (Me.AdvancedSearchPropertiesCtr1.ResultUpdated) Then
                    'Al tener que eliminar los campos que no se desean mostrar antes de lanzar la 
                    'consulta (y con ello la posibilidad de existan columnas sin datos) se envia la opción 
                    'remove de la colección si existe la columna y tiene tipo de datos
                    Me.AdvancedSearchPropertiesCtr1.ResultUpdated = False 'Repetir esto en el momento que se pida
                    If (Not Me.ActiveAdvancedSearch.GridAdvSearch.Columns Is Nothing) Then
                        ' A column is removed only if the grid still has it, so a field
                        ' deleted twice or never shown is skipped.
                        For Each strFieldName As String In Me.AdvancedSearchPropertiesCtr1.hstDeletedFields.Values
                            If (Me.ActiveAdvancedSearch.GridAdvSearch.Columns.Contains(strFieldName)) Then
                                Me.ActiveAdvancedSearch.GridAdvSearch.Columns.Remove(Me.ActiveAdvancedSearch.GridAdvSearch.Columns.Item(strFieldName))
                            End If
                        Next
                    End If

                    ' Cleared so the next settings session starts with no pending removals.
                    Me.AdvancedSearchPropertiesCtr1.hstDeletedFields.Clear()
                    ' With no result fields left, the grid is emptied instead of queried.
                    If Me.AdvancedSearchPropertiesCtr1.AdvancedSearchFields.GetResultFields.GetLength(0) > 0 Then
                        ' A grid that already holds data is queried again with the new
                        ' columns.
                        If Me.ActiveAdvancedSearch.GridAdvSearch.DataSource IsNot Nothing Then
                            Me.ActiveAdvancedSearch.ApplyFilter(True)
                        ElseIf intHasValidFilterFields = 0 Then
                            Me.ActiveAdvancedSearch.ApplyFilter(True)
                            Me.ActiveAdvancedSearch.SetShowHideFilterState(False)
                        End If

                    Else
                        Me.ActiveAdvancedSearch.GridAdvSearch.DataSource = Nothing
                    End If
                End If
                ' The filter pane is shown only when at least one filter field exists.
                ActiveAdvancedSearch.SetShowHideFilterState(intHasValidFilterFields > 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Criteria are refreshed at once here, without waiting for the tab switch.
    ''' </summary>
    Private Sub AdvancedSearchPropertiesCtr1_ApplyChanges() Handles AdvancedSearchPropertiesCtr1.ApplyChanges
        Me.ActiveAdvancedSearch.ShowFilterCriteria()
    End Sub

#End Region
End Class
