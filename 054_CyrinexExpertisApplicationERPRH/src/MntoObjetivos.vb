' Grid maintenance form that hides the toolbar's ExecuteActions command when it loads, and stops
' users from overwriting an IDObjetivo value that a row already has.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE

Public Class MntoObjetivos
    Inherits Engine.UI.GridMnto

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Private Sub MntoTipoCarnet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadConfigToolbar()
    End Sub
    Private Sub LoadConfigToolbar()
        Me.Toolbar.Commands("ExecuteActions").Visible = janus.Windows.UI.InheritableBoolean.False
    End Sub
#Region " Formateo y configuración del comportamiento del Grid "

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Me.Grid
            Select Case e.Column.Key
                ' Option Compare Text makes this column key match ignore case.
                Case "IDObjetivo"
                    ' Editing is cancelled only when Row is not -1 and the cell already holds a
                    ' value, so an empty IDObjetivo, or one on row -1, can still be typed.
                    e.Cancel = (.Row <> -1) And Length(.Value(e.Column.Key)) > 0
            End Select
        End With
    End Sub

#End Region
End Class
