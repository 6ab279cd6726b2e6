' Guards the IDAvalEstado key cell of this grid; Option Compare Text makes the column-key match
' ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]

Partial Class MntoEstadoAval

    Sub New()
        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
    End Sub

#Region "GESTION DE EVENTOS"

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell

        Select Case e.Column.Key
            Case "IDAvalEstado"
                ' A blank key stays editable; a filled key is locked on any row but -1, the
                ' new-record row.
                e.Cancel = Length(e.Value) > 0 AndAlso Me.Grid.Row <> -1
        End Select

    End Sub

#End Region

End Class
