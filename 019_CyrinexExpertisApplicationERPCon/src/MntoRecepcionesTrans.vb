' Manages the grid of transfer delivery lines for one transfer header, with editors for lot and
' serial-number breakdowns per line. The constructor builds two lot dialogs (outgoing from the
' origin warehouse, incoming to the destination) and one serial dialog, all bound to the grid
' jngGenerarTrans. Quantity edits, the quantity cell button and F4 open the lot editor when the
' line's article is lot-managed, otherwise the serial editor. This happens only when the grid has
' no unsaved changes, or on a cell update. Deleting lines stages removals in all three breakdown
' collections, then commits them after the grid deletes or rolls them back on error. Navigating
' away warns while any breakdown is still pending. Option Compare Text makes every string
' comparison here, including the Select Case keys and the report alias, case-insensitive.
Option Compare Text

Imports System.ComponentModel

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.Shared

Partial Public Class MntoRecepcionesTrans
    Inherits SimpleMnto

#Region " Miembros "
    ''' <summary>
    ''' Editor for the lots leaving the origin warehouse; its LoteCollection is the one checked for
    ''' pending work when navigating.
    ''' </summary>
    Private mLotesOrigen As LoteStockableUserDialog
    ''' <summary>
    ''' Editor for the lots entering the destination warehouse; it is cleared and trimmed together
    ''' with the origin editor.
    ''' </summary>
    Private mLotesDestino As LoteStockableUserDialog
    ''' <summary>
    ''' Serial-number editor, used only for lines that are not lot-managed but have
    ''' NSerieObligatorio set.
    ''' </summary>
    Private mSeries As NSerieStockableUserDialog

    ''' <summary>
    ''' Passed as the last argument when removing a line's entries from the origin lot collection;
    ''' mcDestino plays the same role for the destination collection.
    ''' </summary>
    Const mcOrigen As Integer = -1
    Const mcDestino As Integer = 1

#End Region ' Miembros

#Region " Ventana "


    Public Sub New()
        MyBase.New()


        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

        'INICILAIZACION DE LOS EDITORES DE LOTES

        ' Editor de Lotes de Origen
        mLotesOrigen = New LoteStockableUserDialog
        ' Both lot editors read the same quantity columns and differ only in the warehouse column
        ' and the movement class. They are bound to jngGenerarTrans, so this setup must follow
        ' InitializeComponent.
        mLotesOrigen.Text = "TRANSFERENCIA DE SALIDA"
        mLotesOrigen.ClaseMovimiento = [Shared].ClaseMovimiento.Salida
        mLotesOrigen.DataSchema.IDAlmacen = "IDAlmacenOrigen"
        mLotesOrigen.DataSchema.Cantidad = "CantidadTransferida"
        mLotesOrigen.DataSchema.Cantidad2 = "CantidadTransferida2"
        mLotesOrigen.DataSource = jngGenerarTrans

        ' Editor de Lotes de Destino
        mLotesDestino = New LoteStockableUserDialog
        mLotesDestino.Text = "TRANSFERENCIA DE ENTRADA"
        mLotesDestino.ClaseMovimiento = [Shared].ClaseMovimiento.Entrada
        mLotesDestino.DataSchema.IDAlmacen = "IDAlmacenDestino"
        mLotesDestino.DataSchema.Cantidad = "CantidadTransferida"
        mLotesDestino.DataSchema.Cantidad2 = "CantidadTransferida2"
        mLotesDestino.DataSource = jngGenerarTrans

        'Instancia de Editor de Series
        mSeries = New NSerieStockableUserDialog
        ' The serial editor reads the origin warehouse with an outgoing movement class and has no
        ' second-quantity column, unlike the lot editors.
        mSeries.Text = "TRANSFERENCIAS"
        mSeries.ClaseMovimiento = [Shared].ClaseMovimiento.Salida
        mSeries.dataSchema.idAlmacen = "IDAlmacenOrigen"
        mSeries.DataSchema.Cantidad = "CantidadTransferida"
        mSeries.DataSource = jngGenerarTrans
        mSeries.UsarColumnaSeleccion = True

    End Sub

#End Region ' Ventana 

#Region " FormActions "
    ''' <summary>
    ''' Registers the form-level actions; called once from the Load handler.
    ''' </summary>
    Private Sub LoadToolbarActions()
        ' Establecimiento de Acciones del Formulario
        Me.FormActions.Add("Repartir Cantidades en Lotes", AddressOf RepartirCantidadLotes)
        Me.FormActions.Add("Actualizar Stock", AddressOf ActualizarStock)

    End Sub

#End Region

#Region "GridActions"

    ''' <summary>
    ''' Adds row actions to the grid that open the source request or the article of the current
    ''' line.
    ''' </summary>
    Private Sub LoadGridActions()

        jngGenerarTrans.Actions.Add("Abrir Solicitud", AddressOf AbrirSolicitud)
        jngGenerarTrans.Actions.Add("Abrir Artículo", AddressOf AbrirArticulo)

    End Sub

#End Region

#Region " Codigo generado "

    ''' <summary>
    ''' Binds the EstadoStock column's dropdown to the enumerated list, so that stock state values
    ''' are chosen from and shown through that list.
    ''' </summary>
    Private Sub LoadEnumData()
        ' Establecimiento de los enumerados eComEcstado
        jngGenerarTrans.Columns("EstadoStock").DropDown.SetDataBinding(EnumData.EnumView("enumaclEstadoStock"), Nothing)

    End Sub
#End Region

#Region "Editores de Series y Lotes"

    ''' <summary>
    ''' Returns True only when the array is non-empty and every entry is Correcto. Nothing or an
    ''' empty array reaches End Function and yields the default False, so an empty update counts as
    ''' not updated.
    ''' </summary>
    Private Function EstaActualizado(ByVal updateData() As StockUpdateData) As Boolean
        Dim updData As StockUpdateData


        If Not updateData Is Nothing AndAlso updateData.Length > 0 Then
            For Each updData In updateData
                If updData.Estado <> EstadoStock.Correcto Then
                    Return False
                End If
            Next
            Return True
        End If
    End Function

    ''' <summary>
    ''' Opens the serial editor for the current record row and returns True only when the dialog
    ''' ends with OK. Any other path returns the default False: a non-record row, a missing article
    ''' or warehouse, or a cancelled dialog. UpdatingCell relies on that False to cancel the edit.
    ''' </summary>
    Private Function Series() As Boolean
        Dim Cant As Double

        If jngGenerarTrans.GetRow.RowType = Janus.Windows.GridEX.RowType.Record Then
            Dim articulo As Int32
            Dim idAlmacenOrigen, idAlmacenDestino, ArticuloS As String

            ' The first ShowDialog argument is the line's IDAlbaranTransferenciaLinea, despite the
            ' variable's name; the article code travels separately in ArticuloS.
            articulo = CInt(jngGenerarTrans.GetValue("IDAlbaranTransferenciaLinea"))
            ArticuloS = CStr(Nz(jngGenerarTrans.GetValue("IDArticulo"), Nothing))
            idAlmacenOrigen = CStr(Nz(jngGenerarTrans.GetValue("IDAlmacenOrigen"), Nothing))
            idAlmacenDestino = CStr(Nz(jngGenerarTrans.GetValue("IDAlmacenDestino"), Nothing))
            Cant = CDbl(Nz(jngGenerarTrans.GetValue("CantidadTransferida"), 0))


            ' Checks run in the order article, then origin, then destination, and only the first
            ' missing value is reported. The dialog opens only when all three are present.
            If Len(ArticuloS) = 0 Then
                ExpertisApp.GenerateMessage("El artículo es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Len(idAlmacenOrigen) = 0 Then
                ExpertisApp.GenerateMessage("El almacén de origen es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Len(idAlmacenDestino) = 0 Then
                ExpertisApp.GenerateMessage("El almacén de destino es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                ' Indicamos el almacen que queremos editar las cantidades
                If mSeries.ShowDialog(articulo, ArticuloS) = DialogResult.OK Then
                    Return True
                Else
                    ' Debemos cancelar
                End If
            End If
        End If
    End Function

#End Region

    ''' <summary>
    ''' Opens the SOLTRANS form filtered to the line's request. Lines not created from a request get
    ''' a warning instead.
    ''' </summary>
    Private Sub AbrirSolicitud()
        If Length(jngGenerarTrans.GetValue("IDSolicitud")) > 0 Then
            ExpertisApp.OpenForm("SOLTRANS", New NumberFilterItem("IdSolicitud", FilterOperator.Equal, jngGenerarTrans.GetValue("IDSolicitud")), Nothing, Nothing)
        Else
            ExpertisApp.GenerateMessage("Esta línea no procede de una Solicitud.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Opens the article form for the line's article; with no article it does nothing, silently.
    ''' </summary>
    Private Sub AbrirArticulo()
        If Length(jngGenerarTrans.GetValue("IDArticulo")) > 0 Then
            ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", FilterOperator.Equal, jngGenerarTrans.GetValue("IDArticulo")), Nothing, Nothing)
        End If
    End Sub


    ''' <summary>
    ''' Setup runs only at run time, so the designer never touches enum data, actions or parameters.
    ''' </summary>
    Private Sub frmMntoGenerarTransferencia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Inicio el enumerado
        If Not Me.DesignMode Then
            Me.LoadEnumData()
            Me.LoadToolbarActions()
            Me.LoadGridActions()
            Me.SettingForm()
        End If

    End Sub

    ''' <summary>
    ''' The second quantity column is shown only when the GestionDobleUnidad parameter is on; the
    ''' lot editors still map CantidadTransferida2 either way.
    ''' </summary>
    Private Sub SettingForm()
        Dim oParametro As New Parametro()
        Dim lguBools As Boolean

        lguBools = oParametro.GestionDobleUnidad()

        jngGenerarTrans.Columns("CantidadTransferida2").Visible = lguBools

    End Sub

#Region "Eventos del Formulario"

    ''' <summary>
    ''' Covers every record-changing or reloading action. Pending origin lots are checked first:
    ''' answering Yes clears both lot collections, No cancels the action. Pending serials are
    ''' considered only when the origin lot collection is Nothing or empty, so the user gets at most
    ''' one prompt.
    ''' </summary>
    Private Sub MntoRecepcionesTrans_Navigating(ByVal sender As Object, ByVal e As Engine.UI.NavigatingEventArgs) Handles Me.Navigating
        If e.Action = DataProviderActions.recordInsert OrElse e.Action = DataProviderActions.recordDelete OrElse _
            e.Action = DataProviderActions.recordUpdate OrElse e.Action = DataProviderActions.recordSearch OrElse e.Action = DataProviderActions.recordCopy OrElse _
            e.Action = DataProviderActions.recordRefresh Then
            If Not (mLotesOrigen.LoteCollection Is Nothing OrElse mLotesOrigen.LoteCollection.Count <= 0) Then
                If ExpertisApp.GenerateMessage("Está pendiente de Actualizar el Desglose de Lotes introducido.|¿Desea abandonar el registro actual de todos modos?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbCrLf) = DialogResult.Yes Then
                    ' Eliminamos los lotes
                    mLotesOrigen.LoteCollection.Clear()
                    mLotesDestino.LoteCollection.Clear()
                Else
                    ' Cancelamos el cambio de estado
                    e.Cancel = True
                End If
            ElseIf (Not (mSeries.SerieCollection Is Nothing OrElse mSeries.SerieCollection.Count <= 0)) Then
                If ExpertisApp.GenerateMessage("Está pendiente de Actualizar el Desglose de Num. Serie introducido.|¿Desea abandonar el registro actual de todos modos?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbCrLf) = DialogResult.Yes Then
                    ' Eliminamos los números de serie
                    mSeries.SerieCollection.Clear()
                Else
                    ' Cancelamos el cambio de estado
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Supplies the ALBTRANS report from the report view, filtered by the current header's
    ''' IdAlbaranTransferencia. If the filter returns no rows, e.DataSource is left as it was.
    ''' </summary>
    Private Sub MntoAlbaranesTrans_SetReportDataSource(ByVal sender As Object, ByVal e As Engine.UI.ReportDataSourceEventArgs) Handles Me.SetReportDataSource

        If e.Alias = "ALBTRANS" Then
            Dim dt As DataTable
            Dim oEngine As New BE.DataEngine()

            dt = oEngine.Filter("vrptAlbaranTransferencia", New StringFilterItem("IdAlbaranTransferencia", CurrentRow("IdAlbaranTransferencia")), Nothing, Nothing, False, False)
            If dt.Rows.Count > 0 Then
                e.DataSource = dt
            End If

        End If

    End Sub

    ' Establecemos la selección de artículos que buscamos
    Private Sub jngGenerarTrans_AdvSearchSelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchSelectionChangedEventArgs) Handles jngGenerarTrans.AdvSearchSelectionChanged
        ' Copies the chosen article's lot and serial flags into the line. These two cells later
        ' decide which editor the quantity columns open. Only the first selected row is read.
        Select Case e.Key
            Case "IDArticulo"   ' Capturamos el artículo
                If Not e.Selected Is Nothing Then
                    jngGenerarTrans.SetValue("GestionStockPorLotes", e.Selected.Rows(0).Item("GestionStockPorLotes"))
                    jngGenerarTrans.SetValue("NSerieObligatorio", e.Selected.Rows(0).Item("NSerieObligatorio"))
                End If
        End Select
    End Sub

    Private Sub jngGenerarTrans_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles jngGenerarTrans.AdvSearchSetPredefinedFilter
        ' Si estamos buscando articulos sólo muestra aquellos que están activos
        Select Case e.Key
            Case "IDArticulo"
                ' Restricts the article search to active articles.
                e.Filter.Add("Activo", FilterOperator.Equal, True)
        End Select
    End Sub

    ''' <summary>
    ''' Lot management takes precedence over serial numbers. With unsaved grid changes, only a
    ''' notice is shown and no editor opens. Any exception from the editors is shown as a message
    ''' box rather than propagated.
    ''' </summary>
    Private Sub jngGenerarTrans_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles jngGenerarTrans.ColumnButtonClick
        Try
            Select Case e.Column.Key
                Case "CantidadTransferida", "CantidadTransferida2"
                    If jngGenerarTrans.GetValue("GestionStockPorLotes") Then
                        If jngGenerarTrans.DataChanged Then
                            ExpertisApp.GenerateMessage("Existen actualizaciones pendientes.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            Call Lotes()
                        End If
                    ElseIf jngGenerarTrans.GetValue("NSerieObligatorio") Then
                        If jngGenerarTrans.DataChanged Then
                            ExpertisApp.GenerateMessage("Existen actualizaciones pendientes.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            Call Series()
                        End If
                    End If
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' F4 without Shift on either quantity column follows the same rules as the cell button. The
    ''' current column is matched by its position, not its key.
    ''' </summary>
    Private Sub jngGenerarTrans_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles jngGenerarTrans.KeyDown
        If e.KeyCode = Keys.F4 And Not e.Shift Then
            ' Cogemos la columna en la que nos encontramos, en el caso de que sea de tipo cantidad, escribimos
            Select Case jngGenerarTrans.Col
                Case jngGenerarTrans.Columns("CantidadTransferida").Position, jngGenerarTrans.Columns("CantidadTransferida2").Position
                    If jngGenerarTrans.GetValue("GestionStockPorLotes") Then
                        If jngGenerarTrans.DataChanged Then
                            ExpertisApp.GenerateMessage("Existen actualizaciones pendientes.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            Call Lotes()
                        End If
                    ElseIf jngGenerarTrans.GetValue("NSerieObligatorio") Then
                        If jngGenerarTrans.DataChanged Then
                            ExpertisApp.GenerateMessage("Existen actualizaciones pendientes.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            Call Series()
                        End If
                    End If

            End Select
        End If
    End Sub

    ''' <summary>
    ''' For each selected line, deletion is begun in all three collections and that line's entries
    ''' (line id plus article) are removed. Concatenating with String.Empty turns a null article
    ''' into an empty string. Any exception aborts the pending deletes in all collections and
    ''' cancels the grid deletion, keeping grid and breakdowns in step.
    ''' </summary>
    Private Sub jngGenerarTrans_DeletingRecords(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles jngGenerarTrans.DeletingRecords
        Try
            For Each gridExSelectedItem As Janus.Windows.GridEX.GridEXSelectedItem In jngGenerarTrans.SelectedItems
                Dim n As Int32
                Dim Articulo As String

                n = CInt(gridExSelectedItem.GetRow.Cells("IDAlbaranTransferenciaLinea").Value)
                Articulo = CStr(gridExSelectedItem.GetRow.Cells("IDArticulo").Value & String.Empty)

                mLotesOrigen.LoteCollection.BeginDelete()
                mLotesDestino.LoteCollection.BeginDelete()
                mLotesOrigen.LoteCollection.RemoveAt(n, Articulo, mcOrigen)
                mLotesDestino.LoteCollection.RemoveAt(n, Articulo, mcDestino)

                mSeries.SerieCollection.BeginDelete()
                mSeries.SerieCollection.RemoveAt(n, Articulo)
            Next
        Catch ex As Exception
            mLotesOrigen.LoteCollection.AbortDelete()
            mLotesDestino.LoteCollection.AbortDelete()
            mSeries.SerieCollection.AbortDelete()
            e.Cancel = True
        End Try
    End Sub

    ''' <summary>
    ''' Runs after the grid has removed the rows and makes the removals staged in DeletingRecords
    ''' final.
    ''' </summary>
    Private Sub jngGenerarTrans_RecordsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngGenerarTrans.RecordsDeleted
        mLotesOrigen.LoteCollection.CommitDelete()
        mLotesDestino.LoteCollection.CommitDelete()
        mSeries.SerieCollection.CommitDelete()
    End Sub

    ''' <summary>
    ''' Every time the grid gains focus, new lines take the header's current management centres and
    ''' warehouses as defaults, so changing the header before adding lines changes what new lines
    ''' get. Quantities and stock state default to 0.
    ''' </summary>
    Private Sub jngGenerarTrans_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngGenerarTrans.GotFocus

        jngGenerarTrans.Columns("IDCentroGestionOrigen").DefaultValue = advCentroGestionSolicitante.Value
        jngGenerarTrans.Columns("IDCentroGestionDestino").DefaultValue = advCentroGestionSolicitado.Value
        jngGenerarTrans.Columns("IDAlmacenDestino").DefaultValue = advAlmacenDestino.Value
        jngGenerarTrans.Columns("IDAlmacenOrigen").DefaultValue = advAlmacenOrigen.Value
        jngGenerarTrans.Columns("CantidadTransferida").DefaultValue = 0
        jngGenerarTrans.Columns("CantidadTransferida2").DefaultValue = 0
        jngGenerarTrans.Columns("EstadoStock").DefaultValue = 0

    End Sub

    ''' <summary>
    ''' A line whose stock state is already Correcto is fully read-only: the button is removed and
    ''' every cell edit is cancelled. Otherwise, lookup columns get an ellipsis button, and the
    ''' quantity columns show image 0 for lot-managed articles, image 1 for serial-managed ones, or
    ''' no button. The request number and date are never editable.
    ''' </summary>
    Private Sub jngGenerarTrans_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngGenerarTrans.EditingCell

        If jngGenerarTrans.GetValue("EstadoStock") = EstadoStock.Correcto Then
            e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
            e.Cancel = True
        Else
            Select Case e.Column.Key
                Case "IDArticulo", "IDAlmacenOrigen", "IDAlmacenDestino", "IDCentroGestionOrigen", "IDCentroGestionDestino"
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                Case "CantidadTransferida", "CantidadTransferida2"
                    If jngGenerarTrans.GetValue("GestionStockPorLotes") And (jngGenerarTrans.GetRow.RowType = Janus.Windows.GridEX.RowType.Record) Then
                        e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                        e.Column.ButtonDisplayMode = Janus.Windows.GridEX.CellButtonDisplayMode.Always
                        e.Column.ButtonImage = Icons.Images(0)
                    ElseIf jngGenerarTrans.GetValue("NSerieObligatorio") And (jngGenerarTrans.GetRow.RowType = Janus.Windows.GridEX.RowType.Record) Then
                        e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                        e.Column.ButtonDisplayMode = Janus.Windows.GridEX.CellButtonDisplayMode.Always
                        e.Column.ButtonImage = Icons.Images(1)
                    Else
                        e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    End If
                Case "NSolicitud", "FechaSolicitud"
                    e.Cancel = True

            End Select
        End If
    End Sub

    ''' <summary>
    ''' A non-numeric quantity is reverted to its initial value, and the editor still opens. For
    ''' example, typing "abc" on a lot-managed line restores the old quantity and then calls
    ''' Lotes(). If the lot or serial editor does not report success, e.Cancel is set and the cell
    ''' update is rejected.
    ''' </summary>
    Private Sub jngGenerarTrans_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles jngGenerarTrans.UpdatingCell

        If e.Column.Key = "CantidadTransferida" OrElse e.Column.Key = "CantidadTransferida2" Then
            ' Comprobamos que el valor que nos introducen sea efectivamente numérico
            If Not IsNumeric(e.Value) Then
                ' Si no es numerico dejamos el valor anterior
                e.Value = e.InitialValue

            End If
            If jngGenerarTrans.GetRow.RowType = Janus.Windows.GridEX.RowType.Record Then
                If jngGenerarTrans.GetValue("GestionStockPorLotes") Then
                    e.Cancel = Not Lotes()
                ElseIf jngGenerarTrans.GetValue("NSerieObligatorio") Then
                    e.Cancel = Not Series()
                End If
            End If
        End If
    End Sub
#End Region 'Eventos

End Class
