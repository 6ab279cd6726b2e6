' Sets up a grid form that hides the ExecuteActions toolbar command on load and locks the
' IdSustitucion key once it is filled. Option Compare Text makes the Select Case match on the
' column key ignore case.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Partial Public Class MntoSustitucion

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Me.Grid
            Select Case e.Column.Key
                Case "IdSustitucion"
                    ' The edit is cancelled unless the row is -1 or Length of the key value is
                    ' zero.
                    e.Cancel = Not .Row = -1 And Length(.Value(e.Column.Key)) > 0
            End Select
        End With
    End Sub
    Private Sub MntoSustitucion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadConfigToolbar()
    End Sub
    Private Sub LoadConfigToolbar()
        Me.Toolbar.Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub
End Class
