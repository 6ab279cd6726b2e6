' A modal dialog that wraps an advanced search utility control and relays its SelectionChanged,
' NotInList and SetPredefinedFilter events, with the inner search control as sender. Open
' initializes and loads the filter controls on its first call, and later calls only reapply the
' predefined criteria before the dialog is shown again. The window's size and location are read
' from the control the first time it is shown, clamped to the screen's working area when the
' handle is created, and saved back on close. The caption is built from a stack of entity names
' that grows and shrinks as nested searches are opened and closed.
Option Explicit On
Option Strict On

Imports System.Drawing
Imports System.Data
Imports System.Windows.Forms
Imports System.IO
Imports Janus.Windows.UI.Dock

Public Class AdvancedSearch
    Inherits System.Windows.Forms.Form

    Private Const ADVANCEDSEARCHTITLE As String = "Software\Cyrinex\Advanced Search\"
    Private Const VERSPACE As Integer = 28
    Private Const VERSPACEFRAMEANDGRID As Integer = 8
    Private Const MAXNUMBEROFFILTERCRITERIA As Integer = 10

    ''' <summary>
    ''' Saved window size, location and dock state; it stays Nothing until the first
    ''' OpenAdvancedSearch.
    ''' </summary>
    Private mAdvPosition As AdvancedSearchCtr.AdvancedSearchPosition
    ''' <summary>
    ''' Set by the first Open and never cleared here, because selecting or pressing Escape only
    ''' hides the form.
    ''' </summary>
    Private mblnIsOpen As Boolean

    Private mEntityName As String
    ''' <summary>
    ''' Stack of entity names forming the caption path; index 0 is the base entity and each nested
    ''' search adds one entry.
    ''' </summary>
    Private mTitle() As String
    Private mAdvSearchTitle As String

#Region "Constructor"
    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
        AdvancedSearchUtility1.AdvancedSearchCtr2.BehaviourMode = AdvSearchBehaviourMode.SelectionOnly

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()
        Me.Icon = My.Resources.AdvSearchIcon
    End Sub
#End Region

    ' Events
    Public Event SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs)
    Public Event SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs)
    Public Event NotInList(ByVal sender As Object, ByVal e As NotInListEventArgs)


#Region "Funciones Públicas"
    ' Opens the AdvancedSearch form
    Public Sub Open()
        ' The first call builds and loads the filter controls; later calls keep them and only
        ' reset the predefined criteria.
        If Not mblnIsOpen Then
            AdvancedSearchUtility1.AdvancedSearchCtr2.InitFilterControls()
            AdvancedSearchUtility1.AdvancedSearchCtr2.LoadFilterCriteria()
            mblnIsOpen = True
        Else
            AdvancedSearchUtility1.AdvancedSearchCtr2.SetPredefinedFilterCriteria()
        End If
        If AdvancedSearchUtility1.AdvancedSearchCtr2.ForcePredefinedFilter Then AdvancedSearchUtility1.AdvancedSearchCtr2.ApplyFilter(False)

        Me.OpenAdvancedSearch()
    End Sub

    ' Realiza la busqueda del valor Value en el campo IdFieldNameSearchField si lo encuentra lo coloca en la primera fila del grid y lo selecciona
    Public Function FindValue(ByVal valueToFind As Object, ByVal findField As String, ByRef cancel As Boolean, ByVal defaultCancel As Boolean) As DataTable
        Return AdvancedSearchUtility1.AdvancedSearchCtr2.FindValue(valueToFind, findField, cancel, defaultCancel)
    End Function

    ' Realiza la busqueda del valor Value en el campo IdFieldNameSearchField si lo encuentra lo coloca en la primera fila del grid y lo selecciona
    Public Function FindValue(ByVal valueToFind As Object, ByVal findField As String) As DataTable
        ' Passes a literal False for cancel, so this overload gives the caller no cancel outcome.
        Return FindValue(valueToFind, findField, False, False)
    End Function

    ' Gets the selected row of the AdvancedSearch
    Public ReadOnly Property SelectedRow() As DataTable
        Get
            Return AdvancedSearchUtility1.AdvancedSearchCtr2.SelectedRow
        End Get
    End Property
    ' Gets if the AvancedSearch form if open
    Public ReadOnly Property IsOpen() As Boolean
        Get
            Return mblnIsOpen
        End Get
    End Property
#End Region

#Region "Propiedades"
    Public Property EntityName() As String
        Get
            Return AdvancedSearchUtility1.AdvancedSearchCtr2.EntityName
        End Get
        Set(ByVal Value As String)
            ' The getter reads the name back from the control, not from mEntityName; the layouts
            ' file is set only when the name is not Nothing and the folder is non-empty, e.g.
            ' folder F with entity "Customer" gives F\Customer.Layouts.xml.
            mEntityName = Value
            AdvancedSearchUtility1.AdvancedSearchCtr2.EntityName = mEntityName
            If mEntityName IsNot Nothing Then
                Dim advSearchFolder As String = ExpertisApp.AdvancedSearchFolder
                If Len(advSearchFolder) > 0 Then
                    AdvancedSearchUtility1.ActiveAdvancedSearch.LayoutsFile = Path.Combine(advSearchFolder, mEntityName + ".Layouts.xml")
                End If
            End If
        End Set
    End Property
    Public Property ViewName() As String
        Get
            Return AdvancedSearchUtility1.AdvancedSearchCtr2.ViewName
        End Get
        Set(ByVal Value As String)
            AdvancedSearchUtility1.AdvancedSearchCtr2.ViewName = Value

        End Set
    End Property
    Public Property PredefinedFilter() As IFilter
        Get
            Return AdvancedSearchUtility1.AdvancedSearchCtr2.PredefinedFilter
        End Get
        Set(ByVal Value As IFilter)
            AdvancedSearchUtility1.AdvancedSearchCtr2.PredefinedFilter = Value

        End Set
    End Property
#End Region

    Protected Sub OnNotInList(ByVal e As NotInListEventArgs)
        'Cuando se ha intentado buscar un identificador que no está en la lista de valores
        RaiseEvent NotInList(AdvancedSearchUtility1.AdvancedSearchCtr2, e)
        ' The fallback message appears only when no handler set Handled and Cancel is True;
        ' e.Value fills {0} and the entity name fills {1}.
        If Not e.Handled AndAlso e.Cancel Then
            ExpertisApp.GenerateMessage("No se ha encontrado el valor '{0}' en la entidad {1} o no tiene permiso para ver su información.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, e.Value, Me.EntityName)
        End If
    End Sub

    Protected Sub OnSetPredefinedFilter(ByVal e As AdvSearchFilterEventArgs)
        ' Se leen los Criterios Pre-definidos
        RaiseEvent SetPredefinedFilter(AdvancedSearchUtility1.AdvancedSearchCtr2, e)
    End Sub

    Protected Sub OnSelectionChanged(ByVal e As AdvSearchSelectionChangedEventArgs)
        ' En el seleccionar se debe cerrar e informar de la opcion serleccionada.
        If Me.Visible Then Me.Hide()
        RaiseEvent SelectionChanged(AdvancedSearchUtility1.AdvancedSearchCtr2, e)
    End Sub

    Private Sub AdvancedSearchUtility1_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvancedSearchUtility1.SelectionChanged
        OnSelectionChanged(e)
    End Sub

    Private Sub AdvancedSearchUtility1_NotInList(ByVal sender As Object, ByVal e As NotInListEventArgs) Handles AdvancedSearchUtility1.NotInList
        OnNotInList(e)
    End Sub

    Private Sub AdvancedSearchUtility1_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvancedSearchUtility1.SetPredefinedFilter
        OnSetPredefinedFilter(e)
    End Sub


    Private Sub OpenAdvancedSearch()
        ' The caption is built once, when an entity is known and no title stack exists yet; after
        ' that, only the nested-search handlers change it.
        If Len(AdvancedSearchUtility1.AdvancedSearchCtr2.EntityName) > 0 AndAlso mTitle Is Nothing Then
            ReDim mTitle(0)
            mAdvSearchTitle = ExpertisApp.Traslate("B.Avanzada")
            mTitle(0) = AdvancedSearchUtility1.AdvancedSearchCtr2.EntityName
            SetTitle()
        End If

        ' Se lelen las posiciones y se inicializan los arrays
        If mAdvPosition Is Nothing Then mAdvPosition = AdvancedSearchUtility1.AdvancedSearchCtr2.ReadAdvSearchPosition()
        If mAdvPosition Is Nothing Then
            mAdvPosition = New AdvancedSearchCtr.AdvancedSearchPosition(PanelDockState.Docked)
        End If

        ' Blocks until the form is hidden or closed.
        Me.ShowDialog()
    End Sub

    Protected Overrides Sub OnClosed(ByVal e As EventArgs)
        ' Relies on OpenAdvancedSearch having assigned mAdvPosition before the form can be closed.
        mAdvPosition.FormLocation = Me.Location
        mAdvPosition.FormSize = Me.Size

        AdvancedSearchUtility1.AdvancedSearchCtr2.SaveAdvSearchPosition(mAdvPosition)
        MyBase.OnClosed(e)
    End Sub

    ''' <summary>
    ''' Size is clamped before location so that the right and bottom checks use the reduced size;
    ''' e.g. in a working area 1920 wide, a form 800 wide at X=1500 overruns to 2300, so X becomes
    ''' 1120.
    ''' </summary>
    Private Sub FixWindowLocation()
        ' Fix Strange location
        Dim rec As Rectangle = Screen.GetWorkingArea(mAdvPosition.FormLocation)
        If mAdvPosition.FormSize.Width > rec.Width Then
            mAdvPosition.FormSize = New Size(rec.Width, mAdvPosition.FormSize.Height)
        End If
        If mAdvPosition.FormSize.Height > rec.Height Then
            mAdvPosition.FormSize = New Size(mAdvPosition.FormSize.Width, rec.Height)
        End If

        If mAdvPosition.FormLocation.X < rec.Left Then
            mAdvPosition.FormLocation = New Point(rec.Left, mAdvPosition.FormLocation.Y)
        End If
        If mAdvPosition.FormLocation.X + mAdvPosition.FormSize.Width > rec.Right Then
            mAdvPosition.FormLocation = New Point(rec.Right - mAdvPosition.FormSize.Width, mAdvPosition.FormLocation.Y)
        End If
        If mAdvPosition.FormLocation.Y < rec.Top Then
            mAdvPosition.FormLocation = New Point(mAdvPosition.FormLocation.X, rec.Top)
        End If
        If mAdvPosition.FormLocation.Y + mAdvPosition.FormSize.Height > rec.Bottom Then
            mAdvPosition.FormLocation = New Point(mAdvPosition.FormLocation.X, rec.Bottom - mAdvPosition.FormSize.Height)
        End If
    End Sub

    ''' <summary>
    ''' Read when the window handle is created; before the first open mAdvPosition is Nothing and
    ''' the base parameters are used unchanged. FixWindowLocation rewrites the stored position
    ''' itself, so the clamped values are also the ones saved on close.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim createParamsUI As CreateParams
            createParamsUI = MyBase.CreateParams
            If mAdvPosition IsNot Nothing Then

                FixWindowLocation()

                createParamsUI.Width = mAdvPosition.FormSize.Width
                createParamsUI.Height = mAdvPosition.FormSize.Height

                ' A saved location of exactly (0,0) counts as empty and also produces a centered
                ' window.
                If mAdvPosition.FormLocation.IsEmpty Then
                    ' No CreateParams needed

                    Me.StartPosition = FormStartPosition.CenterScreen
                Else
                    Me.StartPosition = FormStartPosition.Manual
                    createParamsUI.X = mAdvPosition.FormLocation.X
                    createParamsUI.Y = mAdvPosition.FormLocation.Y
                End If
            End If
            Return createParamsUI
        End Get
    End Property

    Private Sub AdvancedSearchUtility1_CreatingNewAdvSearch(ByVal sender As Object, ByRef e As AdvSearchCreateEventArgs) Handles AdvancedSearchUtility1.CreatingNewAdvSearch
        If mTitle IsNot Nothing Then
            ' ReDim Preserve grows the stack by one slot and keeps the existing names; the new
            ' name is then stored in that last slot.
            ReDim Preserve mTitle(mTitle.Length)
            mTitle(mTitle.Length - 1) = ExpertisApp.Traslate(e.CreatedDynamicSearch.EntityName)
            SetTitle()
        End If
    End Sub

    Private Sub AdvancedSearchUtility1_ClosingNewAdvSearch(ByVal sender As Object, ByRef e As AdvSearchCreateEventArgs) Handles AdvancedSearchUtility1.ClosingNewAdvSearch
        If mTitle IsNot Nothing Then
            ' Declaring an upper bound of Length-2 gives one element fewer, e.g. three parts
            ' shrink to two, dropping the most recent nested search.
            Dim newTitle(mTitle.Length - 2) As String
            Array.Copy(mTitle, newTitle, mTitle.Length - 1)
            mTitle = newTitle
            SetTitle()
        End If
    End Sub

    ''' <summary>
    ''' Every part is translated again here, so with parts A, B and C the caption reads the
    ''' translated "B.Avanzada" text, then " A\B\C"; while mTitle is Nothing the caption is left
    ''' unchanged.
    ''' </summary>
    Private Sub SetTitle()
        Dim strTitle As String = Nothing
        If mTitle IsNot Nothing Then
            For Each part As String In mTitle
                If strTitle Is Nothing Then
                    strTitle = mAdvSearchTitle & " " & ExpertisApp.Traslate(part)
                Else
                    strTitle &= "\" & ExpertisApp.Traslate(part)
                End If
            Next
            Me.Text = strTitle
        End If
    End Sub

    Private Sub AdvancedSearch3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape hides the form instead of disposing it, so mblnIsOpen stays True and the next
        ' Open takes the reapply path.
        If e.KeyCode = Keys.Escape Then
            Me.Hide()
        End If
    End Sub
End Class
