' Grid form for maintaining activity types, each shown with its own colour through a format style
' named "FMT" plus the type's ID in the grid's FormatStyles collection. OnLoad builds those
' styles, FormattingRow applies them to ColorCell, and a click on the ColorSelector header stores
' a new colour and updates its style. Deleting a record removes its style, and cancelling an edit
' rebuilds the styles from the grid's DataTable.
Option Compare Text
Option Strict Off
Option Explicit On 

Imports System.Windows.Forms
Imports System.Drawing
Imports System.Data
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Janus.Windows.GridEX
Imports Janus.Windows.UI.CommandBars
Imports Janus.Windows.UI.Tab

Public Class MntoTipoActividad
    Inherits GridMnto

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' The styles are created before the base OnLoad runs, so they exist before anything the base
    ''' load triggers.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        GridFormatStyle.CrearFormatos(Me.Grid, GridFormatStyle.TipoFormato.TipoActividad, True)
        MyBase.OnLoad(e)
    End Sub

    ''' <summary>
    ''' A colour picked for a cancelled record has already changed its style, so all styles are
    ''' rebuilt from the DataTable.
    ''' </summary>
    Private Sub MntoTipoActividad_RecordCanceled(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordCanceled
        GridFormatStyle.ActualizarFormatos(Me.Grid, CType(Me.Grid.DataSource, DataTable), GridFormatStyle.TipoFormato.TipoActividad)
    End Sub

    Protected Overridable Sub Grid_EditingCell(ByVal sender As Object, ByVal e As EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDTipoActividad"
                ' The ID is locked on any row whose position is not -1.
                e.Cancel = Me.Grid.Row <> -1
        End Select
    End Sub

    Protected Overridable Sub Grid_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Grid.Click
        Dim hitTestInfo As GridArea = Me.Grid.HitTest()
        If hitTestInfo = GridArea.ColumnHeader Then
            Dim clickedColumn As GridEXColumn = Me.Grid.ColumnFromPoint()
            If Not IsNothing(clickedColumn) Then
                Select Case clickedColumn.Key
                    Case "ColorSelector"
                        ' A current row is required, because the colour is written into it.
                        If Me.Grid.Row <> -1 Then
                            Dim dlg As New ColorDialog
                            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                                Me.Grid.GetRow.BeginEdit()
                                ' The colour is stored as a Win32 integer. For example, pure red
                                ' becomes 255.
                                Me.Grid.Value("Color") = ColorTranslator.ToWin32(dlg.Color)
                                Me.Grid.GetRow.EndEdit()
                                GridFormatStyle.ActualizarFormato(Me.Grid, CType(Me.Grid.Value("IDTipoActividad"), String), dlg.Color, True)
                                Me.Grid.Refresh()
                            End If
                        End If
                End Select
            End If
        End If
    End Sub


    Private Sub Grid_FormattinRow(ByVal sender As Object, ByVal e As RowLoadEventArgs) Handles Grid.FormattingRow
        If e.Row.RowType = RowType.Record Then
            Dim cell As GridEXCell = e.Row.Cells("ColorCell")
            ' A row with ID A1 takes the style named FMTA1.
            cell.FormatStyle = Me.Grid.FormatStyles.Item("FMT" & e.Row.Cells("IDTipoActividad").Value)
        End If
    End Sub

    Private Sub Grid_DeletingRecord(ByVal sender As Object, ByVal e As RowActionCancelEventArgs) Handles Grid.DeletingRecord
        If e.Row.RowType = RowType.Record Then
            ' The style is removed as the record is being deleted, keyed by the row's ID.
            GridFormatStyle.EliminarFormato(Me.Grid, CType(e.Row.Cells("IDTipoActividad").Value, String))
        End If
    End Sub

End Class
