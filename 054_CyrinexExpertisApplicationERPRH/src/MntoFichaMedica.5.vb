' Handles grid and record events on the medical record maintenance form. It colours type and
' status cells from named format styles, opens a text editor for long text cells and writes back
' the edited value, limits when the Abierta flag can be edited, keeps the contracts node's current
' row in step with the grid selection, and refreshes two labels after a record update. Option
' Compare Text makes the string comparisons in this file case-insensitive.
Option Compare Text

#Region "Imports..."
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
#End Region

Partial Public Class MntoFichaMedica
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Variables de formulario..."

#End Region

#Region "Métodos auxiliares..."

    Private Sub GridIT_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridIT.FormattingRow

        ' Cells with an empty IDTipoIT keep their default style; otherwise both type cells use the
        ' style named from the value, so IDTipoIT "2" looks up "FMT2".
        If Length(e.Row.Cells("IDTipoIT").Value) > 0 Then
            e.Row.Cells("IDTipoIT").FormatStyle = Me.GridIT.FormatStyles.Item("FMT" & e.Row.Cells("IDTipoIT").Value)
            e.Row.Cells("DescTipoIT").FormatStyle = Me.GridIT.FormatStyles.Item("FMT" & e.Row.Cells("IDTipoIT").Value)
        End If
    End Sub

    Private Sub GridIT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridIT.Click

        With GridIT
            Dim MyarHitTest As Janus.Windows.GridEX.GridArea
            Dim Column As Janus.Windows.GridEX.GridEXColumn
            Dim Valor As String

            MyarHitTest = .HitTest

            ' Only clicks whose hit-test area is 9 or 13 open the editor.
            If MyarHitTest = CType(9, Janus.Windows.GridEX.GridArea) Or MyarHitTest = CType(13, Janus.Windows.GridEX.GridArea) Then
                Column = .ColumnFromPoint
                If Not IsNothing(Column) Then
                    Select Case Column.Key
                        Case "Diagnostico"
                            ' The current cell text, with null turned into an empty string, is
                            ' passed to the editor along with the column caption.
                            Valor = General.AbrirObservaciones(.Value(Column.Key) & String.Empty, Column.Caption, False)
                            ' Because of Option Compare Text, an edit that only changes letter
                            ' case counts as unchanged and is not written back.
                            If .Value(Column.Key) & String.Empty <> Valor Then .SetValue(Column.Key, Valor)
                    End Select
                End If
            End If
        End With
    End Sub

    Private Sub GridIT_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridIT.EditingCell

        Dim src As Grid = GridIT

        Select Case e.Column.Key
            ' Editing is allowed only when Incidente is false or null and FechaFinIT is empty; for
            ' example, Incidente True or any FechaFinIT cancels the edit.
            Case "Abierta" : e.Cancel = Not (Not Nz(src.Value("Incidente"), False) AndAlso Length(src.Value("FechaFinIT")) <= 0)
        End Select

    End Sub

    ''' <summary>
    ''' Does the same as the GridIT click handler, for the Diagnostico column of the tests grid.
    ''' </summary>
    Private Sub GridPruebas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridPruebas.Click

        With GridPruebas
            Dim MyarHitTest As Janus.Windows.GridEX.GridArea
            Dim Column As Janus.Windows.GridEX.GridEXColumn
            Dim Valor As String

            MyarHitTest = .HitTest

            If MyarHitTest = CType(9, Janus.Windows.GridEX.GridArea) Or MyarHitTest = CType(13, Janus.Windows.GridEX.GridArea) Then
                Column = .ColumnFromPoint
                If Not IsNothing(Column) Then
                    Select Case Column.Key
                        Case "Diagnostico"
                            Valor = General.AbrirObservaciones(.Value(Column.Key) & String.Empty, Column.Caption, False)
                            If .Value(Column.Key) & String.Empty <> Valor Then .SetValue(Column.Key, Valor)
                    End Select
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Does the same as the other click handlers, but for the Resultado column of the analysis
    ''' grid.
    ''' </summary>
    Private Sub GridAnalisis_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridAnalisis.Click

        With GridAnalisis
            Dim MyarHitTest As Janus.Windows.GridEX.GridArea
            Dim Column As Janus.Windows.GridEX.GridEXColumn
            Dim Valor As String

            MyarHitTest = .HitTest

            If MyarHitTest = CType(9, Janus.Windows.GridEX.GridArea) Or MyarHitTest = CType(13, Janus.Windows.GridEX.GridArea) Then
                Column = .ColumnFromPoint
                If Not IsNothing(Column) Then
                    Select Case Column.Key
                        Case "Resultado"
                            Valor = General.AbrirObservaciones(.Value(Column.Key) & String.Empty, Column.Caption, False)
                            If .Value(Column.Key) & String.Empty <> Valor Then .SetValue(Column.Key, Valor)
                    End Select
                End If
            End If
        End With

    End Sub

    Private Sub GridContratos_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridContratos.FormattingRow
        ' There is no empty check here, so an empty IdEstado looks up the style named just "FMT".
        e.Row.Cells("IdEstado").FormatStyle = Me.GridContratos.FormatStyles.Item("FMT" & e.Row.Cells("IdEstado").Value)
        e.Row.Cells("DescEstado").FormatStyle = Me.GridContratos.FormatStyles.Item("FMT" & e.Row.Cells("IdEstado").Value)
    End Sub

    'Al cambiar de registro actualizamos el provider needed data
    Private Sub GridContratos_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridContratos.SelectionChanged
        ' Only the first selected item is used. When it has no real position (AbsolutePosition -1)
        ' or nothing is selected, the first grid row becomes the node's row.
        If Not GridContratos Is Nothing AndAlso Me.GridContratos.RowCount > 0 Then
            If Not Me.GridContratos.SelectedItems Is Nothing AndAlso Me.GridContratos.SelectedItems.Count > 0 AndAlso Me.GridContratos.SelectedItems(0).GetRow.AbsolutePosition <> -1 Then
                Me.ndContratos.Row = Me.GridContratos.SelectedItems(0).GetRow.DataRow.row
            ElseIf Me.GridContratos.RowCount > 0 Then
                Me.ndContratos.Row = Me.GridContratos.GetRow(0).DataRow.row
            End If
        End If
    End Sub

    Private Sub MntoFichaMedica_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated

        ' Each label is updated only when its field has a value; otherwise the earlier text stays.
        If Length(Me.CurrentRow("FechaNacimiento")) > 0 Then Me.ulbFechaNacimiento.Text = FormatDateTime(Me.CurrentRow("FechaNacimiento"))
        ' Grado is shown with two decimals, so 33 becomes 33.00, using the current culture's
        ' decimal separator.
        If Length(Me.CurrentRow("Grado")) > 0 Then ulGrado.Text = FormatNumber(Me.CurrentRow("Grado"), 2)

    End Sub

#End Region

End Class
