' Validates own concepts in the grid: a new row needs a code and a description, and the code is
' locked once the row exists. Both handlers are overridable, so derived forms can change these
' rules.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.UI

Partial Class MntoConceptosPropios

    Public Sub New()
        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
    End Sub

#Region "GESTION DE EVENTOS"

    Protected Overridable Sub Grid_RecordAdding(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.AddingRecord
        With Me.Grid
            ' Stops at the first missing field, so only one message shows per attempt.
            If Length(Me.Grid.GetValue("IDConceptoPropio")) <= 0 Then
                e.Cancel = ExpertisApp.GenerateMessage("El Concepto es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If Length(Me.Grid.GetValue("DescConceptoPropio")) <= 0 Then
                e.Cancel = ExpertisApp.GenerateMessage("La Descripción es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End With
    End Sub

    Protected Overridable Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell

        Select Case e.Column.Key
            Case "IDConceptoPropio"
                ' True for any saved row; false only on row -1, where the code is first typed.
                e.Cancel = Not (Me.Grid.Row = -1)
        End Select

    End Sub

#End Region

End Class
