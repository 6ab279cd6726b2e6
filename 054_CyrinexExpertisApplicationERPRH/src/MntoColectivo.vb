' Lets the IDColectivo key be typed only on a row being added and hides the ExecuteActions toolbar
' command once the form loads. Text comparison makes the column-key match ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine

#Region " Clase Mantenimiento "
Public Class MntoColectivo

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Me.Grid
            Select Case e.Column.Key
                ' The edit is cancelled unless the grid position is -1 or the cell is empty. For
                ' example, row 2 holding a key of length 5 cancels the edit.
                Case "IDColectivo"
                    ' solo editable si se está añadiendo
                    e.Cancel = (.Row <> -1) And Length(.Value(e.Column.Key)) > 0
            End Select
        End With

    End Sub

    Private Sub LoadConfigToolbar()
        With Me.Toolbar
            .Commands.Item("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
        End With
    End Sub

    Private Sub MntoColectivo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadConfigToolbar()
    End Sub

End Class
#End Region
