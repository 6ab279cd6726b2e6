Option Compare Text
Option Strict Off
Option Explicit On 

Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX
Imports Janus.Windows.UI.CommandBars
Imports Janus.Windows.UI.Tab


Public Class MntoSituacionActividad
    Inherits GridMnto

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDSituacionActividad"
                ' The key can only be entered on the new row (Row = -1). Existing rows keep their
                ' ID.
                e.Cancel = (Me.Grid.Row <> -1)
        End Select
    End Sub
End Class
