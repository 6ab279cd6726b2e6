Option Compare Text
Option Explicit On
Public Class MntoEstadoActivo

    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        MyBase.New()

        'Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
    End Sub

#Region "Exceptional Layout loaders"
    ''' <summary>
    ''' Creating Formats.
    ''' </summary>
    ''' <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
    ''' <remarks></remarks>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        CommonClasses.GridFormatStyle.CrearFormatos(CType(Me.Grid, Janus.Windows.GridEX.GridEX), CommonClasses.GridFormatStyle.TipoFormato.Fondo, False)
        MyBase.OnLoad(e)
    End Sub
    ''' <summary>
    ''' Handles the RecordCanceled event of the MntoEstadoActivo control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs"/> instance containing the event data.</param>
    ''' <remarks></remarks>
    Private Sub MntoEstadoActivo_RecordCanceled(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordCanceled
        ' After a cancel, every format is rebuilt from the table, so a color that was picked and
        ' then discarded stops showing in the grid.
        CommonClasses.GridFormatStyle.ActualizarFormatos(CType(Me.Grid, Janus.Windows.GridEX.GridEX), CType(Me.Grid.DataSource, DataTable), CommonClasses.GridFormatStyle.TipoFormato.Fondo)
        CType(Me.Grid, Janus.Windows.GridEX.GridEX).Refresh()
    End Sub
#End Region
    ''' <summary>
    ''' Handles the Click event of the Grid control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs"/> instance containing the event data.</param>
    ''' <remarks>you call color dialog here</remarks>
    Private Sub Grid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid.Click
        Select Case CType(Me.Grid, Janus.Windows.GridEX.GridEX).HitTest
            Case Janus.Windows.GridEX.GridArea.Cell
                Dim col As Janus.Windows.GridEX.GridEXColumn
                col = CType(Me.Grid, Janus.Windows.GridEX.GridEX).ColumnFromPoint
                If Not col Is Nothing Then
                    Select Case col.Key
                        Case "ColorSelector"
                            ' No dialog opens on the new-record row (-1), so a color can only be
                            ' chosen for existing rows.
                            If CType(Me.Grid, Janus.Windows.GridEX.GridEX).Row <> -1 Then
                                Dim ColorDialog As New System.Windows.Forms.ColorDialog()
                                If ColorDialog.ShowDialog() = DialogResult.OK Then
                                    CType(Me.Grid, Janus.Windows.GridEX.GridEX).GetRow.BeginEdit()
                                    ' Saved as a Win32 color integer in 0x00BBGGRR order, so pure
                                    ' red (255,0,0) is stored as 255 and pure blue as 16711680.
                                    Me.Grid.Value("Color") = System.Drawing.ColorTranslator.ToWin32(ColorDialog.Color)
                                    CType(Me.Grid, Janus.Windows.GridEX.GridEX).GetRow.EndEdit()
                                    ' This runs after EndEdit and uses this row's IDEstadoActivo,
                                    ' so the color cell shows the new color straight away.
                                    CommonClasses.GridFormatStyle.ActualizarFormato(CType(Me.Grid, Janus.Windows.GridEX.GridEX), Me.Grid.Value("IDEstadoActivo"), ColorDialog.Color, False)
                                End If
                            End If
                    End Select
                End If
        End Select


    End Sub
    ''' <summary>
    ''' Handles the EditingCell event of the Grid control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="Janus.Windows.GridEX.EditingCellEventArgs"/> instance containing the event data.</param>
    ''' <remarks>this event method is also responsible to prevent the primary key to be edited.</remarks>
    Private Sub Grid_EditingCell(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDEstadoActivo"
                e.Cancel = Me.Grid.Row <> -1
            Case "DescEstadoActivo", "Disponible", "Baja", "Encurso", "GeneraOT", "Retornos"
                ' Rows flagged Sistema keep their description and flags read-only. A null Sistema
                ' counts as False, so those rows stay editable.
                e.Cancel = CBool(Engine.Global.Nz(CType(Me.Grid, Janus.Windows.GridEX.GridEX).GetValue("Sistema"), False))
        End Select
    End Sub

    ''' <summary>
    ''' Handles the FormattinRow event of the Grid control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="Janus.Windows.GridEX.RowLoadEventArgs"/> instance containing the event data.</param>
    ''' <remarks>format the color cell by the format stored for the record</remarks>
    Private Sub Grid_FormattinRow(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            ' The style is found by the name "FMT" followed by the state key, so state 3 uses the
            ' style "FMT3".
            e.Row.Cells("ColorCell").FormatStyle = CType(Me.Grid, Janus.Windows.GridEX.GridEX).FormatStyles.Item("FMT" & e.Row.Cells("IDEstadoActivo").Value)
        End If
    End Sub
    ''' <summary>
    ''' Handles the DeletingRecord event of the Grid control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="Janus.Windows.GridEX.RowActionCancelEventArgs"/> instance containing the event data.</param>
    ''' <remarks>when delete a record make this event dispose the associated format stored earlier</remarks>
    Private Sub Grid_DeletingRecord(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.RowActionCancelEventArgs) Handles Grid.DeletingRecord
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            ' The state's format is removed while the row's key can still be read, before the
            ' record is deleted.
            CommonClasses.GridFormatStyle.EliminarFormato(CType(Me.Grid, Janus.Windows.GridEX.GridEX), e.Row.Cells("IDEstadoActivo").Value)
        End If
    End Sub

End Class
