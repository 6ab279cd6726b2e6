' Grid maintenance form that hides the ExecuteActions toolbar command on load and stops IDCargo
' from being edited once a row already holds one.
Option Compare Text

Imports Cyrinex.Expertis.Engine

Public Class MntoCargo
    Inherits Engine.UI.GridMnto

#Region "    Implementación del diseñador de MntoDatos "

    Public Sub New()
        InitializeComponent()
    End Sub
#End Region

    Private Sub MntoCargo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Toolbar.Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDCargo"
                ' Not binds tighter than And, so the edit is cancelled only when the grid row
                ' isn't -1 and IDCargo already has text.
                e.Cancel = Not Me.Grid.Row = -1 And Length(Me.Grid.Value("IDCargo")) > 0
        End Select
    End Sub
End Class
