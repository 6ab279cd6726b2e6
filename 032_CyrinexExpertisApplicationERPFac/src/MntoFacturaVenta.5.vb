' Handles the record lifecycle and line-grid events of the sales invoice maintenance form. Option
' Compare Text makes string comparisons here case-insensitive, including the field checks before
' saving and the Select Case on search keys. When a record is navigated to or updated, the
' handlers refresh dependent state: accounting status text, due date totals, the electronic
' invoice and declaration flags, client risk, and the split of line amounts into normal and
' special. Before an update of an invoice flagged as reported to SII, the user is warned and may
' cancel. Grid events open the commercial offer search or a read-only text window, and set
' predefined filters for advanced searches by column key.
Option Compare Text

#Region "Imports"

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Business.FinancieroTableAdapters
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Negocio.ArticulosManager
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers
Imports Cyrinex.Expertis.Application.ERP.FactElecCorreo
Imports Cyrinex.Expertis.Business.Bodega.BodegaTableAdapters
Imports Cyrinex.Expertis.Application.ERP.Rentabilidad
Imports Cyrinex.Expertis.Business.Negocio.FormasPagoManager
Imports Cyrinex.Expertis.Business.EMCS
Imports Janus.Windows.UI

#End Region

Partial Public Class MntoFacturaVenta
    Inherits SimpleMnto

#Region "Declaraciones Globales"

#End Region

#Region " Controles "

    ''' <summary>
    ''' Risk indicator picture; RecordAdded hides it so a new invoice does not show the previous
    ''' record's risk state.
    ''' </summary>
    Public WithEvents PnlRiesgo As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Commercial offer search, opened from the NumOferta column either by its button or by F4.
    ''' </summary>
    Protected WithEvents sctOfertaComercial As Cyrinex.Expertis.Engine.UI.AdvancedSearch

#End Region

#Region "RecordEvents"

    Private Sub MntoFacturaVenta_RecordUpdating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordUpdating
        ' Only invoices flagged as reported to SII get the prompt; ComprobarEnviadaSII refreshes
        ' the flag on each navigation.
        If (mblnEnviadaSII) Then
            Dim strMsg As String = "ATENCIÓN!" & Environment.NewLine & "La factura está reportada al SII"
            ' Current and original row versions are compared as text. Concatenating String.Empty
            ' makes a DBNull value compare as empty, so a change from null to empty is not
            ' flagged. With Option Compare Text, a case-only change in the CIF is not flagged
            ' either.
            If (Me.CurrentRow("CifCliente") & String.Empty <> Me.CurrentRow("CifCliente", DataRowVersion.Original) & String.Empty OrElse Me.CurrentRow("FechaFactura") & String.Empty <> Me.CurrentRow("FechaFactura", DataRowVersion.Original) & String.Empty) Then
                strMsg &= " y se está modificando un campo clave." & Environment.NewLine
                If (Me.CurrentRow("CifCliente") & String.Empty <> Me.CurrentRow("CifCliente", DataRowVersion.Original) & String.Empty) Then
                    ' Shows the new value from the form field and then the original value in
                    ' parentheses, e.g. "- CIF Cliente: B2 (B1)".
                    strMsg &= "- CIF Cliente: " & Me.fwiCIF.Text & " (" & Me.CurrentRow("CifCliente", DataRowVersion.Original) & ")"
                End If
                If (Me.CurrentRow("FechaFactura") & String.Empty <> Me.CurrentRow("FechaFactura", DataRowVersion.Original) & String.Empty) Then
                    strMsg &= "- Fecha Factura: " & Me.fwiFecFactura.Text & " (" & Me.CurrentRow("FechaFactura", DataRowVersion.Original) & ")"
                End If
            End If
            strMsg &= Environment.NewLine & "¿Desea cancelar la edición?"
            ' Answering Yes sets e.Cancel and stops the update; No lets the save go ahead with the
            ' warning dismissed.
            If (ExpertisApp.GenerateMessage(strMsg, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                e.Cancel = True
            End If
        End If

    End Sub

    Private Sub MntoFacturaVenta_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated

        ' Clears the client-validation flag after a successful save, as navigation also does.
        Me.mblnValidatingClte = False

        'recalculo el riesgo del cliente al modificar la factura
        Me.ComprobarRiesgoCliente()

        ' Calls the tab click handler directly so the tab contents are refreshed as if the user
        ' had clicked it.
        Me.TabFacturas_Click(Me.TabFacturas, New System.EventArgs)

        ' RecordAdded disables these manual checkboxes; they are re-enabled only once the record
        ' has been saved.
        Me.chkVencimientoManual.Enabled = True
        Me.chkIVAManual.Enabled = True

        'Si estaba marcado el checkVencimientosManual el total vencimientos se perderá así que 
        'en el EndEdit del grid obtengo la sumatoria de los vencimientos y los pongo en el TotalVencimientos
        Me.CalcularTotalVencimientos()
        Me.DesglosarImporteLineas()
        Me.LoadGridDefaultValues()
    End Sub

    Private Sub MntoFacturaVenta_RecordAdding(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordAdding
        ' A new invoice always starts as not posted, and the state text from the previous record
        ' is cleared.
        Me.Contabilizado = False
        fwiEstado.Text = String.Empty

    End Sub
    Protected Overridable Sub MntoFacturaVenta_Navigated(ByVal sender As Object, ByVal e As NavigatedEventArgs) Handles Me.Navigated
        Me.mblnNavigating = False
        If Not Me.CurrentRow Is Nothing Then
            Me.mblnValidatingClte = False
            ' The status, command and declaration refresh below runs only for a saved record in
            ' Current state, not while adding.
            If Me.RecordsState = RecordsState.Current Then
                Me.chkVencimientoManual.Enabled = True
                Me.chkIVAManual.Enabled = True
                Me.ValidarVencimientos(False, True)

                Me.TabFacturas_Click(Me.TabFacturas, New System.EventArgs)

                ComprobarEntregasACuenta()
                ComprobarEnviadaSII()
                ' The optimal price command is touched only outside SAAS mode, and it is enabled
                ' only while the invoice is not posted.
                If Not MBlnExpertisSAAS Then
                    If (Me.CurrentRow("Estado") <> enumContabilizado.NoContabilizado) Then
                        Me.ExecuteActions.Commands("Calcular Precio Optimo").Enabled = InheritableBoolean.False
                    Else
                        Me.ExecuteActions.Commands("Calcular Precio Optimo").Enabled = InheritableBoolean.True
                    End If
                End If
                ' Any state other than NoContabilizado counts as posted.
                Me.Contabilizado = (Me.CurrentRow("Estado") <> enumContabilizado.NoContabilizado) 'Factura contabilizada.

                Me.fwiEstado.Text = RecuperarDescripcionEnumerado("enumfccEstado", CInt(Me.CurrentRow("Estado")))

                ' Without the accounting module, the enum description is replaced by a two-state
                ' text: any posted state reads as validated.
                If Not MBlnExpContabilidad Then
                    If (Me.CurrentRow("Estado") <> enumContabilizado.NoContabilizado) Then
                        Me.fwiEstado.Text = "Validada"
                    Else
                        Me.fwiEstado.Text = "Pendiente de Validar"
                    End If
                End If
                ' The invoice counts as declared only when both the VAT declaration year and
                ' number are filled; a year with an empty number passes False.
                If Length(Me.CurrentRow("AñoDeclaracionIva")) > 0 AndAlso Length(Me.CurrentRow("NDeclaracionIva")) > 0 Then
                    ComprobarDeclarado(True)
                Else
                    ComprobarDeclarado(False)
                End If

            End If
            Me.MostrarEstadoContabilizacion()

            'obtengo la sumatoria de los vencimientos y lo pongo en el TotalVencimientos
            Me.CalcularTotalVencimientos()

            Me.BloquearPorTicket()
            Me.ComprobarIVAVencManual()
            Me.ComprobarFacturasElectronicas()
            ' Passes True when a PDF path is stored for the invoice.
            Me.ComprobarFacturaElectronica(IIf(Length(Me.CurrentRow.Item("DirecFacturaPDF")) > 0, True, False))
            Me.LoadGridDefaultValues()
            Me.ComprobarDeclaracionManual()
            Me.DesglosarImporteLineas()

            'recalculo el riesgo del cliente al recuperar la factura, ya que se ha habilitado la posibilidad de modificar las facturas
            Me.ComprobarRiesgoCliente()

        End If

    End Sub
    Protected Overridable Sub MntoFacturaVenta_RecordAdded(ByVal sender As Object, ByVal e As EventArgs) Handles Me.RecordAdded
        Me.chkVencimientoManual.Enabled = False
        Me.chkIVAManual.Enabled = False

        Me.BloquearPorTicket()
        If Me.PnlRiesgo.Visible Then Me.PnlRiesgo.Visible = False

    End Sub

#End Region

#Region " GridEvents "

    Private Sub jngLineaFactura_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles jngLineaFactura.ColumnButtonClick
        Dim g As Grid = Me.jngLineaFactura
        ' Matches the clicked column by index against the named columns. Any other column does
        ' nothing.
        Select Case e.Column.Index
            Case g.Columns("NumOferta").Index
                'Muestro la pantalla de Oferta comercial asociada a la venta
                Me.sctOfertaComercial.Open()

            Case g.Columns("SeguimientoTarifa").Index
                ' Null cell values become empty text. The column caption is used as the window
                ' title.
                Me.CargarSeguimientoTarifa(g.Value(e.Column.Index) & String.Empty, g.Columns(e.Column.Index).Caption)

        End Select
    End Sub
    Private Sub jngLineaFactura_AdvSearchSelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchSelectionChangedEventArgs) Handles jngLineaFactura.AdvSearchSelectionChanged
        If e.Key = "RefCliente" Then
            If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
                ' Only the first selected row's article is kept in MIDArticuloRef.
                Me.MIDArticuloRef = e.Selected.Rows(0)("IDArticulo")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows the text modally and read-only, then disposes the form explicitly once the dialog
    ''' closes.
    ''' </summary>
    Private Sub CargarSeguimientoTarifa(ByVal strTexto As String, ByVal strLabel As String)
        Dim frmTexto As New CommonClasses.FormularioTexto()
        frmTexto.Text = strLabel
        frmTexto.SoloLectura = True
        frmTexto.Texto = strTexto
        frmTexto.ShowDialog()
        frmTexto.Dispose()
    End Sub

    Private Sub jngLineaFactura_ColumnsFormatted() Handles jngLineaFactura.ColumnsFormatted
        ' The analytics button column is visible only when mblnAnalitica is set.
        Me.jngLineaFactura.Columns("BotonAnalitica").Visible = Me.mblnAnalitica
    End Sub

    Private Sub jngLineaFactura_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles jngLineaFactura.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F4 Then
            Dim g As Grid = Me.jngLineaFactura
            ' F4 uses the grid's current column rather than an event column, but it leads to the
            ' same two actions as the column button.
            Select Case g.Col
                Case g.Columns("NumOferta").Index
                    'Muestro la pantalla de Oferta comercial asociada a la venta
                    Me.sctOfertaComercial.Open()

                Case g.Columns("SeguimientoTarifa").Index
                    Me.CargarSeguimientoTarifa(g.Value("SeguimientoTarifa") & String.Empty, g.Columns("SeguimientoTarifa").Caption)

            End Select
        End If
    End Sub


    Private Sub jngLineaFactura_RecordsLoaded() Handles jngLineaFactura.RecordsLoaded
        Me.DesglosarImporteLineas()
    End Sub

    ''' <summary>
    ''' Wired to DeletingRecord, so the split is recalculated as a deletion is processed; rows
    ''' already marked Deleted are skipped by the sum.
    ''' </summary>
    Private Sub jngLineaFactura_RecordsDeleted(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionCancelEventArgs) Handles jngLineaFactura.DeletingRecord
        Me.DesglosarImporteLineas()
    End Sub

    ''' <summary>
    ''' Splits the invoice line amount into special lines, summed from the grid rows, and normal
    ''' lines, taken as the form total minus the special part. This is done in the invoice currency
    ''' and in currencies A and B.
    ''' </summary>
    Private Sub DesglosarImporteLineas()
        If Not Me.jngLineaFactura.DataSource Is Nothing Then
            ' Works on a copy of the grid's table so the filtered view does not disturb the bound
            ' data. The totals are reset to zero before summing.
            Dim dt As DataTable = Me.jngLineaFactura.DataSource.copy
            Me.fwiImpLineasNormales.Value = 0
            Me.fwiImpLineasNormalesA.Value = 0
            Me.fwiImpLineasNormalesB.Value = 0
            Me.fwiImpLineasEspeciales.Value = 0
            Me.fwiImpLineasEspecialesA.Value = 0
            Me.fwiImpLineasEspecialesB.Value = 0
            ' The view keeps only current rows with Especial=1. The RowState check below is an
            ' extra guard against deleted rows.
            Dim dv As New DataView(dt, "Especial=1", Nothing, DataViewRowState.CurrentRows)

            If dv.Count > 0 Then
                For Each drv As DataRowView In dv
                    If drv.Row.RowState <> DataRowState.Deleted Then
                        Me.fwiImpLineasEspeciales.Value += Nz(drv.Row("Importe"), 0)
                        Me.fwiImpLineasEspecialesA.Value += Nz(drv.Row("ImporteA"), 0)
                        Me.fwiImpLineasEspecialesB.Value += Nz(drv.Row("ImporteB"), 0)

                    End If
                Next
            End If
            ' Falls back to 2 decimals when no currency is selected or its NDecimalesImp is null.
            Dim NumDecs As Integer = 2
            If Me.fwiIdMoneda.SelectedRow() IsNot Nothing Then
                NumDecs = Nz(Me.fwiIdMoneda.SelectedRow()("NDecimalesImp"), 2)
            End If
            ' Normal amount is the total minus the special amount. For example, a total of 150
            ' with special lines of 40 and 10 gives 100. Currencies A and B are rounded with their
            ' own MonInfo decimals.
            Me.fwiImpLineasNormales.Value = xRound((Nz(Me.fwiImpLinMon.Value, 0) - Nz(Me.fwiImpLineasEspeciales.Value, 0)), NumDecs)
            Me.fwiImpLineasNormalesA.Value = xRound((Nz(Me.fwiImpLineasA.Value, 0) - Nz(Me.fwiImpLineasEspecialesA.Value, 0)), Me.MonInfoA.NDecimalesImporte)
            Me.fwiImpLineasNormalesB.Value = xRound((Nz(Me.fwiImpLineasB.Value, 0) - Nz(Me.fwiImpLineasEspecialesB.Value, 0)), Me.MonInfoB.NDecimalesImporte)

        End If
    End Sub


    Protected Overridable Sub jngLineaFactura_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles jngLineaFactura.AdvSearchSetPredefinedFilter
        Dim fc As CIMntoFilter
        Dim g As Grid = Me.jngLineaFactura

        ' Each key adds filters only for its own search column. Unlisted keys get no predefined
        ' filter.
        Select Case e.Key
            Case "IDArticulo"
                ' The article filter is Activo AND (Venta OR Especial); the inner filter's Or
                ' union groups the last two conditions.
                fc = New CIMntoFilter
                fc.Add("Activo", FilterOperator.Equal, True, FilterType.Boolean)
                Dim f As New CIMntoFilter
                f.InnerFilter.UnionOperator = FilterUnionOperator.Or
                f.Add("Venta", FilterOperator.Equal, True, FilterType.Boolean)
                f.Add("Especial", FilterOperator.Equal, True, FilterType.Boolean)
                fc.Add(f.InnerFilter)
                e.Filter.Add(fc.InnerFilter)

            Case "RefCliente"
                ' Len is used as a Boolean, so the filter is added only when a client is entered.
                If Len(Me.AdvIDCliente.Text) Then
                    e.Filter.Add(New StringFilterItem("IDCliente", FilterOperator.Equal, Me.AdvIDCliente.Text))
                End If
            Case "IDObra"
                e.Filter.Add(New NumberFilterItem("Estado", FilterOperator.LessThanOrEqual, 2)) 'Estado Aprobado
            Case "CodTrabajo"
                ' Works are limited to the line's work only when IDObra is numeric; otherwise the
                ' search is unfiltered.
                If IsNumeric(g.Value("IDObra")) Then
                    e.Filter.Add(New NumberFilterItem("IDObra", FilterOperator.Equal, g.Value("IDObra")))
                End If
            Case "NObra"
                ' Client filtering of works applies only with rental management enabled.
                If Len(Me.AdvIDCliente.Text) > 0 And mblnGestionAlquileres = True Then
                    e.Filter.Add(New StringFilterItem("IDCliente", FilterOperator.Equal, Me.AdvIDCliente.Text))
                End If
            Case "IDLineaAlbaran"
                ' Delivery note lines are limited to the line's delivery note. Under rental
                ' management they are also limited to its work and job when those are numeric.
                If IsNumeric(g.Value("IDAlbaran")) Then
                    e.Filter.Add(New NumberFilterItem("IdAlbaran", FilterOperator.Equal, g.Value("IDAlbaran")))
                    If mblnGestionAlquileres = True Then
                        If IsNumeric(g.Value("IdObra")) Then
                            e.Filter.Add(New NumberFilterItem("IdObra", FilterOperator.Equal, g.Value("IdObra")))
                        End If
                        If IsNumeric(g.Value("IdTrabajo")) Then
                            e.Filter.Add(New NumberFilterItem("IdTrabajo", FilterOperator.Equal, g.Value("IdTrabajo")))
                        End If
                    End If

                End If
            Case "CContable"
                ' Accounts are limited to the invoice's fiscal year when one is set.
                If Len(Me.fwiIDEjercicio.Text) Then
                    e.Filter.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, Me.fwiIDEjercicio.Text))
                End If

        End Select

    End Sub

#End Region

End Class
