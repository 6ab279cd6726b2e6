' Locks the grid's IDClaseLocal column against editing once a row already holds a value in it, so
' it stays editable only on row -1 or while empty.
Option Compare Text
Option Strict On
Option Explicit On
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class MntoClaseLocal
    Inherits GridMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Under Option Compare Text the Case key matches case-insensitively; any other column is left
    ''' editable.
    ''' </summary>
    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Me.Grid
            Select Case e.Column.Key
                Case "IDClaseLocal"
                    e.Cancel = (.Row <> -1) And Length(.Value(e.Column.Key)) > 0
            End Select
        End With
    End Sub

End Class
