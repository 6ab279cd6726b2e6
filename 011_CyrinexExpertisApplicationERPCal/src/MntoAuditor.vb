' Wraps a designer-built grid form and blocks editing of the IDAuditor column except when the
' grid's current row index is -1.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP

Public Class MntoAuditor

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            ' Option Compare Text makes this key match case-insensitive; any other row index
            ' cancels the edit.
            Case "IDAuditor" : e.Cancel = (Grid.Row <> -1)
        End Select
    End Sub

End Class
