' Maintains marital statuses in a single grid, locking the key of existing rows and hiding the
' toolbar's ExecuteActions command once the form loads.
Option Compare Text
Option Strict Off
Option Explicit On 
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global

Public Class MntoEstadoCivil
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Me.Grid
            Select Case e.Column.Key
                Case "IDEstadoCivil"
                    ' An IDEstadoCivil that is already set on an existing row cannot be edited
                    ' again.
                    e.Cancel = Not .Row = -1 And Length(.Value(e.Column.Key)) > 0
            End Select
        End With
    End Sub

    Private Sub MntoEstadoCivil_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadConfigToolbar()
    End Sub

    Private Sub LoadConfigToolbar()
        ' The form adds no actions of its own, so the command is hidden.
        Toolbar.Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

End Class
