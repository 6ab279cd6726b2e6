' A maintenance form shows records in a read-only grid with a collapsible filter panel. On load
' outside design mode, it drops related-data entries whose relation mode is not None and retrieves
' data only if any entries remain. Then it makes the grid the primary object and translates the
' command bars. The grid's check events are raised again as the form's own, with the form as
' sender. Panel visibility lives in a field that is mirrored into the panel and the toggle's icon
' and tooltip, and clearing the filter resets the panel's input controls.
Imports Janus.Windows.UI.CommandBars
Imports Cyrinex.Expertis.Engine.UI.Resources

Partial Public Class CIMnto
    Inherits CIMntoBase

    Public Event RecordChecked(ByVal sender As Object, ByVal e As CheckedEventArgs)
    Public Event CheckingRecord(ByVal sender As Object, ByVal e As CheckingEventArgs)
    ''' <summary>
    ''' Starts True, which is why the constructor sets the toggle to the hidden-panel icon and
    ''' tooltip, matching the visible branch of FilterPanelVisible.
    ''' </summary>
    Private mFilterPanelVisible As Boolean = True
    Private FILTERPANELVISIBLE_TOOLTIPTEX As String = "Visualizar Criterios"
    ''' <summary>
    ''' The tooltip describes what the toggle will do next, so this text is shown while the panel is
    ''' visible.
    ''' </summary>
    Private FILTERPANELHIDDEN_TOOLTIPTEX As String = "Ocultar Criterios"

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False


        Me.Grid.RequeryManually = True

        Me.ShowFilterPanel.Icon = Cyrinex.Expertis.Engine.UI.Resources.FilterPanelHidden
        Me.ShowFilterPanel.ToolTipText = FILTERPANELHIDDEN_TOOLTIPTEX

        Me.ClearFilter.Icon = Cyrinex.Expertis.Engine.UI.Resources.EraseIcon
    End Sub

#End Region

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        If Not Me.DesignMode Then
            MyBase.BuildRetrieveDataInfo(DataProviderActions.Initialize)
            If Not RetrieveDataInfo Is Nothing AndAlso Not RetrieveDataInfo.RetrieveRelatedInfo Is Nothing Then
                ' Matches are copied out first because removing from RetrieveRelatedInfo inside
                ' its own For Each would break the enumeration.
                Dim rs As RelatedData() = New RelatedData() {}
                For Each rd As RelatedData In RetrieveDataInfo.RetrieveRelatedInfo()
                    If rd.RelationMode <> Cyrinex.Expertis.Engine.RelationMode.None Then
                        ' ReDim takes an upper bound, so rs(rs.Length) grows the array by one. For
                        ' example, length 0 becomes length 1, and the new item goes at index 0.
                        ReDim Preserve rs(rs.Length)
                        rs(rs.Length - 1) = rd
                    End If
                Next
                For Each item As RelatedData In rs
                    RetrieveDataInfo.RetrieveRelatedInfo.Remove(item)
                Next
                ' If every entry had a relation mode other than None, nothing is retrieved here.
                If RetrieveDataInfo.RetrieveRelatedInfo.Count > 0 Then
                    Me.RetrieveData()
                End If
            End If
            ' This also runs from the Site setter, because OnLoad skips it in design mode.
            SetCIPrimaryObject(Grid)
            ExpertisApp.TraslateCommandBars(Me.UiCommandManager1.CommandBars)
        End If
        MyBase.OnLoad(e)
    End Sub


    Public Overrides Property Site() As System.ComponentModel.ISite
        Get
            Return MyBase.Site
        End Get
        Set(ByVal Value As System.ComponentModel.ISite)
            MyBase.Site = Value
            ' Runs on every Site assignment, so the grid is set as primary object whenever the
            ' control is sited, including in the designer.
            SetCIPrimaryObject(Grid)
        End Set
    End Property

    Private Sub OnCheckingRecord(ByVal e As CheckingEventArgs)
        RaiseEvent CheckingRecord(Me, e)
    End Sub
    Private Sub OnRecordChecked(ByVal e As CheckedEventArgs)
        RaiseEvent RecordChecked(Me, e)
    End Sub

    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)
        ' Runs after the base handler, so the controls are emptied once the base clearing logic
        ' has run.
        Me.ClearFilterControls()
    End Sub

    Protected Overrides Sub OnFilterCleared(ByVal e As System.EventArgs)
        MyBase.OnFilterCleared(e)
    End Sub


    Private Sub Grid_CheckingRecord(ByVal sender As Object, ByVal e As CheckingEventArgs) Handles Grid.CheckingRecord
        Me.OnCheckingRecord(e)
    End Sub

    Private Sub Grid_RecordChecked(ByVal sender As Object, ByVal e As CheckedEventArgs) Handles Grid.RecordChecked
        Me.OnRecordChecked(e)
    End Sub

    <System.ComponentModel.Category("Expertis"), System.ComponentModel.DefaultValue(True)> _
    Public Property FilterPanelVisible() As Boolean
        Get
            Return mFilterPanelVisible
        End Get
        Set(ByVal value As Boolean)
            mFilterPanelVisible = value
            Me.FilterPanel.Visible = value

            If Me.FilterPanelVisible Then
                Me.ShowFilterPanel.Icon = Resources.FilterPanelHidden
                Me.ShowFilterPanel.ToolTipText = FILTERPANELHIDDEN_TOOLTIPTEX
            Else

                Me.ShowFilterPanel.Icon = Resources.FilterPanelVisible
                Me.ShowFilterPanel.ToolTipText = FILTERPANELVISIBLE_TOOLTIPTEX
            End If

        End Set
    End Property

    ''' <summary>
    ''' Only direct children of FilterPanel are visited. Types are compared exactly, so subclasses
    ''' of these controls are left unchanged.
    ''' </summary>
    Private Sub ClearFilterControls()
        For Each ctrl As Control In Me.FilterPanel.Controls
            If ctrl.GetType Is GetType(AdvSearch) Or _
                ctrl.GetType Is GetType(TextBox) Or _
            ctrl.GetType Is GetType(CalendarBox) Or _
            ctrl.GetType Is GetType(NumericTextBox) Then
                ctrl.Text = String.Empty
            ElseIf ctrl.GetType Is GetType(ComboBox) Then
                DirectCast(ctrl, ComboBox).Value = Nothing
            ElseIf ctrl.GetType Is GetType(CheckBox) Then
                DirectCast(ctrl, CheckBox).Checked = False
            ElseIf ctrl.GetType Is GetType(RadioButton) Then
                DirectCast(ctrl, RadioButton).Checked = False
            End If
        Next
    End Sub

    Private Sub ShowFilterPanel_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ShowFilterPanel.Click
        If Not Me.DesignMode Then
            ' Goes through the property so the icon and tooltip are updated along with the panel.
            Me.FilterPanelVisible = Not Me.FilterPanelVisible
        End If
    End Sub

    Private Sub CIMnto_DynamicFilterDockStateChanged(ByVal sender As Object, ByVal e As DynamicFilterDockStateEventArgs) Handles Me.DynamicFilterDockStateChanged
        ' When the dynamic filter is docked open and not auto-hidden, the built-in panel is
        ' hidden.
        If Not e.Closed And Not e.AutoHide Then Me.FilterPanelVisible = False
    End Sub
End Class
