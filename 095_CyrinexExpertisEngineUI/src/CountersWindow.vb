''' <summary>
''' Popup list that lets the user pick one counter from a grid. It stores the picked text and ID in
''' the public fields and closes with an OK result, which the owner reads on Closed. Selections only
''' count after the window has been activated. Activation clears the grid selection and arms the
''' selection handler. Losing activation just hides the window.
''' </summary>
Friend Class CountersWindow
    Public Value As String
    Public CounterID As String

#Region " Constantes "

    Private Const WS_POPUP As Integer = &H80000000
    Private Const WS_CHILD As Integer = &H40000000
    Private Const WS_VISIBLE As Integer = &H10000000
    Private Const WS_CLIPSIBLINGS As Integer = &H4000000
    Private Const WS_BORDER As Integer = &H800000

    Private Const WM_ACTIVATE As Integer = &H6
    Private Const WA_INACTIVE As Integer = 0
    Private Const WA_ACTIVE As Integer = 1
    Private Const WA_CLICKACTIVE As Integer = 2
#End Region

    Private _ReadyToSelect As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        CountersGrid.RowFormatStyle.BackColor = Cyrinex.Expertis.Engine.UI.Settings.GotFocusColor

        CountersGrid.ColumnAutoResize = True
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim Params As CreateParams = MyBase.CreateParams
            ' Replaces the base style entirely, so the window has no caption or border styles and
            ' sits at the location set before its handle exists.
            Params.Style = WS_POPUP Or WS_VISIBLE Or WS_CLIPSIBLINGS
            Params.X = Me.Location.X
            Params.Y = Me.Location.Y
            Return Params
        End Get
    End Property

    Protected Overloads Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F4 Then
            Me.Close()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Protected Overrides Sub WndProc(ByRef msg As Message)
        MyBase.WndProc(msg)
        If (msg.Msg = WM_ACTIVATE) Then
            ' Clicking elsewhere hides the window without closing it, so Closed is not raised and
            ' nothing is picked.
            If (msg.WParam.ToInt32 = WA_INACTIVE) Then
                Me.Visible = False
            End If
        End If
    End Sub

    Private Sub CountersGrid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CountersGrid.SelectionChanged
        ' Ignores selection events raised before the first activation, such as those raised while
        ' the grid is being filled.
        If _ReadyToSelect Then
            Dim gridRow As Integer = Me.CountersGrid.Row()
            If gridRow >= 0 Then
                Value = CType(Me.CountersGrid.GetValue(Me.CountersGrid.Tables(0).Columns("Contador").Index()), String)
                CounterID = CType(Me.CountersGrid.GetValue(Me.CountersGrid.Tables(0).Columns("IDContador").Index()), String)
                Me.DialogResult = DialogResult.OK
            End If
            ' Closes even when no row is current, leaving DialogResult unset so the owner keeps
            ' its text.
            Me.Close()
        End If
    End Sub

    Private Sub CountersWindow_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Me.CountersGrid.SelectedItems.Clear()
        ' Clearing first lets a click on any row, including the first, raise SelectionChanged.
        _ReadyToSelect = True
    End Sub
End Class
