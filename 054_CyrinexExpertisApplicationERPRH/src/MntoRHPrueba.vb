Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class MntoRHPrueba

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' The code can be typed while the cell is empty or on row -1; once the row holds a value,
    ''' the code can no longer be edited.
    ''' </summary>
    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Me.Grid
            Select Case e.Column.Key
                Case "IDPrueba"
                    ' Autoincrement. El campo no es modificable
                    e.Cancel = (.Row <> -1 _
                               And Length(.Value(e.Column.Key)) > 0)
            End Select
        End With
    End Sub

    Private Sub MntoRHPrueba_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-- Inicio ConfigurarMenu
        LoadConfigToolbar()
    End Sub

    ''' <summary>
    ''' This screen offers no ExecuteActions command on the inherited toolbar.
    ''' </summary>
    Private Sub LoadConfigToolbar()
Me.Toolbar.Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
End Sub
End Class
