' Backs the purchase-offer form's grid of offer lines and the controls around it. Adding or
' committing a line can ask the user to confirm a zero offered price. Adding a line is also
' refused when its supplier, or otherwise its contact, already appears in the grid's table. The
' Confirmado flag is set while cells are edited, read when the line is committed, and cleared
' after each successful add or update. The offer's state decides which header controls are enabled
' and which line columns can be edited. Search boxes and the report get filters built from the
' current record, and Option Compare Text makes the string comparisons here, including the column
' keys in Select Case, ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Business.Compra
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.FunctionsERP
Imports System.ComponentModel


Partial Public Class MntoOfertaCompra
   Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

   ''' <summary>
   ''' A new line with Confirmado set and a zero price is always asked about, with no check of the
   ''' Confirmado-edit flag. The duplicate check then runs only if the user did not decline.
   ''' </summary>
   Private Sub GridOfertas_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridOfertas.AddingRecord
      Dim dv As DataView
      Dim f As Filter
      Dim sError As String
      With GridOfertas
         ' Nz turns a null Confirmado into False and a null price into 0, so a confirmed line with
         ' a blank price triggers the question too.
         If CBool(Nz(.Value("Confirmado"), False)) AndAlso CBool(Nz(.Value("PrecioOfertado"), 0) = 0) Then
            If ExpertisApp.GenerateMessage("El Precio Ofertado tiene valor cero. ¿Es correcto.?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
               e.Cancel = True
            End If
         End If
         If Not e.Cancel Then
            ' The DataView is built over a copy, so setting RowFilter on it never changes what the
            ' grid shows.
            dv = New DataView(CType(.DataSource, DataTable).Copy)
            f = New Filter
            ' The supplier takes precedence over the contact. For IDProveedor "P1", the filter
            ' matches every row of the copy with IDProveedor "P1", and any match cancels the add
            ' with the supplier message. When both IDs are empty, sError stays empty.
            If Length(.Value("IDProveedor")) > 0 Then
               f.Add(New StringFilterItem("IDProveedor", .Value("IDProveedor")))
               sError = "El Proveedor ya está en una línea de la oferta actual."
            ElseIf Length(.Value("IDEmpresa")) > 0 Then
               f.Add(New StringFilterItem("IDEmpresa", .Value("IDEmpresa")))
               sError = "El Contacto ya está en una línea de la oferta actual."
            End If
            dv.RowFilter = f.Compose(New AdoFilterComposer)
            ' Checking sError means that, when neither ID was set, the count is ignored whatever
            ' the filter matched.
            If Length(sError) > 0 AndAlso dv.Count > 0 Then
               e.Cancel = True
               ExpertisApp.GenerateMessage(sError, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
         End If
         ' Clearing the flag only after a successful add means that a cancelled add still carries
         ' the flag into the next commit attempt.
         If Not e.Cancel Then blnConfirmadoLineaChanged = False
      End With
   End Sub

   ''' <summary>
   ''' Set only when a Confirmado cell is edited, read only by GridOfertas_UpdatingRecord, and
   ''' cleared when a line is successfully added or updated.
   ''' </summary>
   Private blnConfirmadoLineaChanged As Boolean

   ''' <summary>
   ''' Every cell update overwrites blnConfirmadoChanged, which the business call of that cell
   ''' reads. Editing Confirmado also sets blnConfirmadoLineaChanged, which editing other columns
   ''' leaves as it is and which is cleared once the line is committed.
   ''' </summary>
   Private Sub GridOfertas_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GridOfertas.UpdatingCell
      Select Case e.Column.Key
         Case "Confirmado"
            blnConfirmadoChanged = True
            blnConfirmadoLineaChanged = True
         Case Else
            blnConfirmadoChanged = False
      End Select
   End Sub

   ''' <summary>
   ''' The zero-price prompt appears only when Confirmado was edited on the line being committed.
   ''' Changing only other columns on a confirmed zero-price line does not ask again.
   ''' </summary>
   Private Sub GridOfertas_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridOfertas.UpdatingRecord
      With GridOfertas
         If blnConfirmadoLineaChanged AndAlso CBool(Nz(.Value("Confirmado"), False)) AndAlso CBool(Nz(.Value("PrecioOfertado"), 0) = 0) Then
            If ExpertisApp.GenerateMessage("El Precio Ofertado tiene valor cero. ¿Es correcto.?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
               e.Cancel = True
            End If
         End If
         If Not e.Cancel Then blnConfirmadoLineaChanged = False
      End With
   End Sub

   ''' <summary>
   ''' Applies the offer's state to the form. Header controls are enabled only for a draft offer
   ''' with no sent lines. Line columns can be edited in the draft and confirmed states. A closed
   ''' offer locks the whole grid, and only a draft offer allows adding or deleting lines.
   ''' </summary>
   Private Sub TratarEstadoOferta()
      Dim bDisabled As Boolean
      Dim bAuxDisabled As Boolean
      Dim enumEstado As Integer
      Dim dt As DataTable
      Dim dv As DataView

      ' The sent-line check reads the state combo, while everything below reads the Estado field
      ' of the current row.
      If Me.cbxEstado.Value = enumOfertaCabecera.borrador Then
         'Como se añadió poder añadir líneas aunque la oferta esté enviada, debemos controlar que no existan Lineas ya Enviadas
         dt = CType(Me.GridOfertas.DataSource, DataTable)
         If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            ' The copy keeps the RowFilter from changing the grid's own view.
            dv = New DataView(dt.Copy)
            dv.RowFilter = "Enviado<>0"
            If dv.Count > 0 Then bAuxDisabled = True
         End If
      End If

      ' A missing Estado becomes -1, which matches no state: the header controls are disabled, the
      ' line columns become read-only, the grid stays editable and adding or deleting lines is
      ' off.
      enumEstado = Nz(Me.CurrentRow("Estado"), -1)

      ' Comparison binds tighter than Not, and Not binds tighter than And, so this reads (Estado
      ' is draft) And (no sent line). For example, a draft with one line whose Enviado is 1 gives
      ' False, and every header control is disabled.
      bDisabled = enumEstado = CType(enumOfertaCabecera.borrador, Integer) And Not bAuxDisabled
      Me.cbxFechaOferta.Enabled = bDisabled
      Me.txtAgrupOferta.Enabled = bDisabled
      Me.AdvIDArticulo.Enabled = bDisabled
      Me.cbxFechaTopeResp.Enabled = bDisabled
      Me.AdvIDUdCompra.Enabled = bDisabled
      Me.txtQOferta.Enabled = bDisabled
      Me.AdvIDOperario.Enabled = bDisabled
      Me.AdvIDFormaPago.Enabled = bDisabled
      Me.AdvIDCondicionPago.Enabled = bDisabled
      Me.AdvIDDiaPago.Enabled = bDisabled
      Me.cbxFechaEntrega.Enabled = bDisabled
      Me.AdvIDFormaEnvio.Enabled = bDisabled
      Me.AdvIDCondicionEnvio.Enabled = bDisabled
      Me.cbxCentroGestion.Enabled = bDisabled
      Me.txtObservaciones.Enabled = bDisabled
      Me.txtObservacionesInternas.Enabled = bDisabled
      Me.txtDescOferta.Enabled = bDisabled
      With Me.GridOfertas

         Select Case enumEstado
            ' Draft and confirmed offers keep the line columns editable with their lookup buttons.
            ' Every other state makes them read-only and removes the buttons.
            Case CType(enumOfertaCabecera.borrador, Integer), CType(enumOfertaCabecera.confirmada, Integer)
               .Columns("IDFormaPago").EditType = Janus.Windows.GridEX.EditType.TextBox
               .Columns("IDFormaPago").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
               .Columns("IDCondicionPago").EditType = Janus.Windows.GridEX.EditType.TextBox
               .Columns("IDCondicionPago").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
               .Columns("IDDiaPago").EditType = Janus.Windows.GridEX.EditType.TextBox
               .Columns("IDDiaPago").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
               .Columns("IDUdCompra").EditType = Janus.Windows.GridEX.EditType.TextBox
               .Columns("IDUdCompra").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
               .Columns("IDRefProv").EditType = Janus.Windows.GridEX.EditType.TextBox
               .Columns("IDRefProv").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
               .Columns("PrecioOfertado").EditType = Janus.Windows.GridEX.EditType.TextBox
               .Columns("SuNumOferta").EditType = Janus.Windows.GridEX.EditType.TextBox
               .Columns("FechaConf").EditType = Janus.Windows.GridEX.EditType.CalendarCombo
               .Columns("FechaEntr").EditType = Janus.Windows.GridEX.EditType.CalendarCombo
               .Columns("IDCondicionEnvio").EditType = Janus.Windows.GridEX.EditType.TextBox
               .Columns("IDCondicionEnvio").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
               .Columns("IDFormaEnvio").EditType = Janus.Windows.GridEX.EditType.TextBox
               .Columns("IDFormaEnvio").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
            Case Else
               .Columns("IDFormaPago").EditType = Janus.Windows.GridEX.EditType.NoEdit
               .Columns("IDFormaPago").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
               .Columns("IDCondicionPago").EditType = Janus.Windows.GridEX.EditType.NoEdit
               .Columns("IDCondicionPago").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
               .Columns("IDDiaPago").EditType = Janus.Windows.GridEX.EditType.NoEdit
               .Columns("IDDiaPago").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
               .Columns("IDUdCompra").EditType = Janus.Windows.GridEX.EditType.NoEdit
               .Columns("IDUdCompra").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
               .Columns("IDRefProv").EditType = Janus.Windows.GridEX.EditType.NoEdit
               .Columns("IDRefProv").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
               .Columns("PrecioOfertado").EditType = Janus.Windows.GridEX.EditType.NoEdit
               .Columns("SuNumOferta").EditType = Janus.Windows.GridEX.EditType.NoEdit
               .Columns("FechaConf").EditType = Janus.Windows.GridEX.EditType.NoEdit
               .Columns("FechaEntr").EditType = Janus.Windows.GridEX.EditType.NoEdit
               .Columns("IDCondicionEnvio").EditType = Janus.Windows.GridEX.EditType.NoEdit
               .Columns("IDCondicionEnvio").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
               .Columns("IDFormaEnvio").EditType = Janus.Windows.GridEX.EditType.NoEdit
               .Columns("IDFormaEnvio").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
         End Select
         ' A closed offer locks the whole grid and removes the supplier and contact lookup
         ' buttons. The Else branch puts those buttons back.
         If enumEstado = CType(enumOfertaCabecera.cerrada, Integer) Then
            .AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
            .Columns("IDProveedor").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
            .Columns("IDEmpresa").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
         Else
            .AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
            .Columns("IDProveedor").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
            .Columns("IDEmpresa").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
         End If
         ' Adding and deleting lines depends only on the draft state. Sent lines, which lock the
         ' header, do not block it.
         If enumEstado = CType(enumOfertaCabecera.borrador, Integer) Then
            .AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
            .AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
         Else
            .AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
            .AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
         End If
      End With
   End Sub


   Private Sub advIDTrabajo_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDTrabajo.SetPredefinedFilter
      ' Limits the work search to the selected Obra, but only when one is chosen. Otherwise the
      ' search is not filtered.
      If Length(Me.AdvIDObra.Value) > 0 Then
         e.Filter.Add(New NumberFilterItem("IDObra", Me.AdvIDObra.Value))
      End If
   End Sub

   Private Sub MntoOfertaCompra_SetReportSelectionCriteria(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportSelectionCriteriaEventArgs) Handles Me.SetReportSelectionCriteria
      ' The report is limited to the offer whose ID is shown in the form.
      e.Filter.Add(New StringFilterItem("IDOferta", Me.txtIDOferta.Text))
   End Sub

   Private Sub AdvIDArticulo_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDArticulo.SetPredefinedFilter
      ' The article search lists only articles flagged both Activo and Compra.
      e.Filter.Add(New BooleanFilterItem("Activo"))
      e.Filter.Add(New BooleanFilterItem("Compra"))
   End Sub

   Private Sub AdvOT_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvOT.SelectionChanged
      ' Takes IDMntoOTPrev from the first selected row only. An empty or missing selection clears
      ' the field to DBNull.
      If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
         CurrentRow("IDMntoOTPrev") = e.Selected.Rows(0).Item("IDMntoOTPrev")
      Else
         CurrentRow("IDMntoOTPrev") = System.DBNull.Value
      End If
   End Sub

   Private Sub AdvOT_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvOT.SetPredefinedFilter
      ' Applies the IDOT filter only when the current record has an IDOT.
      If Length(Me.CurrentRow("IDOT")) > 0 Then
         e.Filter.Add("IDOT", Me.CurrentRow("IDOT"))
      End If
   End Sub

   Private Sub GridOfertas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridOfertas.Click
      ' Default values are reloaded only when the grid's current row index is -1.
      If Me.GridOfertas.Row = -1 Then
         Me.LoadDefaultValues()
      End If
   End Sub
End Class
