' Reacts on the sales invoice form to header edits, grid calls into business rules, and report
' events. Changing the client's bank looks up that bank's default mandate and asks before
' replacing or clearing it. Header discounts are pushed down to the non-special lines, and
' BloquearPorTicket locks lines and header fields by operation key, accounting state, manual flags
' or VAT declaration. BusinessCalling records mPrecioAnterior, the manual-change flags and
' MIDArticuloRef before a line rule runs, and BusinessCalled reads them afterwards and clears
' MIDArticuloRef. Option Compare Text makes the string comparisons here, such as the report alias
' Select Case and MIDArticuloRef <> String.Empty, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Financiero.AsientoContable
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.Rentabilidad

Imports Cyrinex.Expertis
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DA
Imports System.Data.OleDb
Imports Janus.Windows.GridEX
Partial Public Class MntoFacturaVenta
    Inherits SimpleMnto

#Region " Campos Miembro "

#Region " Parámetros "

#End Region

#End Region

#Region " Propiedades "

#End Region

#Region " Subs privados "

    ''' <summary>Actualizar el campo IDMandato al cambiar el BancoCliente</summary>
    Private Sub ActualizarMandatoFactura(ByVal IDCliente As String, ByVal IDClienteBanco As Integer, ByVal IDClienteBancoOld As Integer)
        ' Becomes True when the client/bank pair has no default mandate row, or when its row has a
        ' null or zero IDMandato and the user accepted the first prompt; it triggers the second
        ' prompt below.
        Dim bNoEncontrado As Boolean

        ' Looks for the default (Predeterminado) mandate of this client and bank; if several rows
        ' match, only the first one is used.
        Dim Filtro As New Filter
        Filtro.Add(New BooleanFilterItem("Predeterminado", True))
        Filtro.Add(New NumberFilterItem("IDClienteBanco", IDClienteBanco))
        Filtro.Add(New StringFilterItem("IDCliente", IDCliente))

        Dim dtMandato As DataTable = (New DataEngine).Filter("tbMaestroMandato", Filtro)
        If dtMandato.Rows.Count > 0 Then
            ' Nz maps null to 0 on both sides, so if the found mandate already equals the one
            ' shown, nothing changes and no message appears.
            If Nz(dtMandato.Rows(0).Item("IDMandato"), 0) <> Nz(advMandato.Value, 0) Then
                Dim mblnContinuar As Boolean = (ExpertisApp.GenerateMessage("La Modificación del Banco del Cliente actualizará la información del Mandato ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes)
                If mblnContinuar Then
                    If Nz(dtMandato.Rows(0).Item("IDMandato"), 0) <> 0 Then
                        advMandato.Value = dtMandato.Rows(0).Item("IDMandato")
                    Else
                        bNoEncontrado = True
                    End If
                Else
                    ' Declining restores the old bank in the control's Value, its Text and the
                    ' current row, so all three stay consistent; bNoEncontrado stays False, so the
                    ' second prompt is skipped.
                    fwiIdClteBanco.Value = IDClienteBancoOld
                    fwiIdClteBanco.Text = IDClienteBancoOld
                    CurrentRow.Item("IDClienteBanco") = IDClienteBancoOld
                End If
            End If
        Else
            ' No default mandate row at all for the new bank leads straight to the second prompt.
            bNoEncontrado = True
        End If

        ' Accepting leaves the invoice with no mandate (DBNull); declining reverts the bank
        ' exactly as in the first prompt.
        If bNoEncontrado Then
            Dim mblnContinuar As Boolean = (ExpertisApp.GenerateMessage("El Banco del Cliente seleccionado no tiene un Mandato asociado ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes)
            If mblnContinuar Then
                advMandato.Value = DBNull.Value
            Else
                fwiIdClteBanco.Value = IDClienteBancoOld
                fwiIdClteBanco.Text = IDClienteBancoOld
                CurrentRow.Item("IDClienteBanco") = IDClienteBancoOld
            End If

        End If
    End Sub

#End Region

#Region " Eventos de Controles "
    ''' <summary>
    ''' Restricts the bank search to the banks of the header client; with an empty client text no
    ''' filter is added and the search is unrestricted.
    ''' </summary>
    Private Sub fwiIdClteBanco_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles fwiIdClteBanco.SetPredefinedFilter
        If Length(AdvIDCliente.Text) <> 0 Then
            e.Filter.Add("IDCliente", FilterOperator.Equal, AdvIDCliente.Text, FilterType.String)
        End If
    End Sub

    ''' <summary>
    ''' Appending String.Empty turns a Nothing text into "" before it goes to the editor; the
    ''' ordinal comparison writes back only on a real change, including a change of letter case.
    ''' </summary>
    Private Sub fwiTextoFactura_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiTextoFactura.DoubleClick
        Dim f As New FormularioTexto()
        f.Texto = fwiTextoFactura.Text & String.Empty
        f.CrearObservaciones = True
        If f.ShowDialog() = DialogResult.OK Then
            If Not String.Equals(fwiTextoFactura.Text & String.Empty, f.Texto, System.StringComparison.Ordinal) Then
                fwiTextoFactura.Text = f.Texto
            End If
        End If
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Re-evaluates which declaration-date controls are enabled each time the manual flag toggles.
    ''' </summary>
    Private Sub chkFechaDeclManual_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFechaDeclManual.CheckedChanged
        ComprobarDeclaracionManual()
    End Sub

    ''' <summary>
    ''' A new record checks advance payments, an edited record clears the client error icon, and
    ''' every state change, including other states, reloads the grid default values.
    ''' </summary>
    Private Sub MntoFacturaVenta_RecordStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordStateChanged
        If RecordsState = RecordsState.EditingNewRecord Then
            Me.ComprobarEntregasACuenta()
        ElseIf RecordsState = RecordsState.EditingRecord Then
            ErrorProvider1.SetError(lblCliente, String.Empty)
        End If

        LoadGridDefaultValues()
    End Sub

#End Region

    ''' <summary>
    ''' Once both the declaration number and year are filled, the manual flag and date are disabled
    ''' whatever the checkbox says; otherwise the date is editable only while the checkbox is
    ''' checked.
    ''' </summary>
    Private Sub ComprobarDeclaracionManual()

        If Length(CurrentRow("NDeclaracionIVA")) > 0 AndAlso Length(CurrentRow("AñoDeclaracionIVA")) > 0 Then
            chkFechaDeclManual.Enabled = False
            FwiFechaParaDeclaracion.Enabled = False
        Else
            chkFechaDeclManual.Enabled = True
            If chkFechaDeclManual.Checked Then
                FwiFechaParaDeclaracion.Enabled = True
                FwiFechaParaDeclaracion.ReadOnly = False
            Else
                FwiFechaParaDeclaracion.Enabled = False
                FwiFechaParaDeclaracion.ReadOnly = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Retention base is editable only for a Registrado invoice with manual retention checked; when
    ''' no data is loaded the control keeps its current state.
    ''' </summary>
    Private Sub EstadoRetencion()
        If Not IsNothing(Me.CurrentData) AndAlso Me.CurrentData.Rows.Count > 0 Then
            If CurrentRow.Item("Estado") <> enumContabilizado.Registrado Then
                fwiBaseRetencion.Enabled = False
            Else
                fwiBaseRetencion.Enabled = fwiRetencionManual.Checked
            End If
        End If
    End Sub

#Region "Eventos del Objeto Business/BusinessAdapter"

    ''' <summary>
    ''' The context is emptied first so that values built for one entity's call never reach another
    ''' entity.
    ''' </summary>
    Private Sub MntoFacturaVenta_BusinessCalling(ByVal sender As Object, ByVal e As Engine.UI.BusinessCallingEventArgs) Handles Me.BusinessCalling
        e.Data.Context.Clear()

        Select Case e.EntityName
            Case "FacturaVentaCabecera"
                ' When the call carries a new FechaFactura, the header's IDEjercicio is reset to
                ' null so the value tied to the old date is not kept.
                If e.Data.NewData.Contains("FechaFactura") Then
                    CurrentRow.Item("IDEjercicio") = DBNull.Value
                End If

            Case jngLineaFactura.EntityName
                ' Line rules get the header row plus client, IDEjercicio, date, currency and both
                ' exchange rates, so line prices and amounts are computed against the header.
                e.Data.Context = New BusinessData(CurrentRow)
                e.Data.Context("IDCliente") = CurrentRow("IDCliente")
                e.Data.Context("IDEjercicio") = CurrentRow("IDEjercicio")
                e.Data.Context("Fecha") = CurrentRow("FechaFactura")
                e.Data.Context("IDMoneda") = CurrentRow("IDMoneda")
                e.Data.Context("CambioA") = CurrentRow("CambioA")
                e.Data.Context("CambioB") = CurrentRow("CambioB")
                ' Control del bloqueo de artículos
                e.Data.Context("ValidarBloqueoArticulo") = True

                'Añadimos un IDArticulo si nos lo indica la variable MIDArticuloRef
                ' Utilizada para la recepcion del objeto configurable via WS y la adicion de este
                ' a la linea con un IdArticulo de Referencia
                If MIDArticuloRef <> String.Empty Then
                    ' Passed only when set; BusinessCalled clears it after each line call, so it
                    ' applies to a single line call.
                    e.Data.Context("IDArticuloRef") = MIDArticuloRef
                End If


                ' The flags are reset on every line call and record whether the user typed the
                ' price or a discount directly; mPrecioAnterior keeps the price before the rule
                ' runs, and BusinessCalled compares against both.
                mblnCambioPrecioManual = False
                mblnCambioDescuentos = False
                mPrecioAnterior = Nz(e.Data.CurrentData("Precio"), 0)
                If e.Data.NewData.Contains("Precio") Then
                    mblnCambioPrecioManual = True
                ElseIf e.Data.NewData.Contains("Dto1") OrElse e.Data.NewData.Contains("Dto2") OrElse e.Data.NewData.Contains("Dto3") Then
                    mblnCambioDescuentos = True

                End If

            ' Calls from the tax view are cancelled, so no business rule runs for it.
            Case Me.ndImpuestos.EntityName
                e.Cancel = True
            Case Me.jngBaseImponible.EntityName
                ' The tax-base rules receive the header row as context.
                e.Data.Context = New BusinessData(CurrentRow)
        End Select

    End Sub

    Private Sub MntoFacturaVenta_BusinessCalled(ByVal sender As Object, ByVal e As Engine.UI.BusinessCalledEventArgs) Handles Me.BusinessCalled
        If IsNothing(e.Data) Then Exit Sub

        Select Case e.EntityName
            ' Control al añadir una linea
            Case jngLineaFactura.EntityName

                ' The rule result may flag the article as configurable; that flag is kept in
                ' mblnAbrirEvaluador.
                If e.Data.ContainsKey("Configurable") Then
                    mblnAbrirEvaluador = CBool(e.Data.Item("Configurable"))
                End If

                ' Row -1 means no line is current, so the check is skipped. AndAlso binds tighter
                ' than OrElse: the prompt appears if the price was not typed but changed, or the
                ' discounts were not typed but any of them changed. Example: Cantidad is edited
                ' and the rule turns Precio 10 into 8, so the user is asked.
                If jngLineaFactura.Row <> -1 Then
                    If Not mblnCambioPrecioManual AndAlso mPrecioAnterior <> e.Data("Precio") _
                    OrElse Not mblnCambioDescuentos AndAlso _
                    (mDto1Anterior <> e.Data("Dto1") OrElse mDto2Anterior <> e.Data("Dto2") OrElse mDto3Anterior <> e.Data("Dto3")) Then
                        ' On Yes, the old discounts are written first and then the Precio rule is
                        ' reapplied with the old price, so the fields that depend on price are
                        ' recomputed with the restored discounts in place.
                        If ExpertisApp.GenerateMessage("Ha cambiado el precio y/o descuentos. ¿Desea mantener el precio/descuentos anterior/es?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                            e.Data("Dto1") = mDto1Anterior
                            e.Data("Dto2") = mDto2Anterior
                            e.Data("Dto3") = mDto3Anterior
                            e.Data = New Cyrinex.Expertis.Business.Negocio.FacturaVentaLinea().ApplyBusinessRule("Precio", mPrecioAnterior, e.Data, New BusinessData(CurrentRow))
                        End If
                    End If
                End If

                'Limpiamos la variable de 
                ' Utilizada para la recepcion del objeto configurable via WS y la adicion de este
                ' a la linea con un IdArticulo de Referencia
                MIDArticuloRef = String.Empty

        End Select
    End Sub

#End Region

#Region "Eventos del Objeto Report"


    ''' <summary>
    ''' Only the two certificate reports are limited to the current invoice; other aliases keep
    ''' their own criteria.
    ''' </summary>
    Private Sub MntoFacturaVenta_SetReportSelectionCriteria(ByVal sender As Object, ByVal e As Engine.UI.ReportSelectionCriteriaEventArgs) Handles Me.SetReportSelectionCriteria
        Select Case e.Alias
            Case "FACTCERTDES", "FACTCERTSIMP"
                e.Filter.Add("IDFactura", FilterOperator.Equal, CurrentRow("IDFactura"))
        End Select

    End Sub

    ''' <summary>
    ''' The print dialog's default number of copies comes from the invoice's NumeroCopias.
    ''' </summary>
    Private Sub MntoFacturaVenta_SetReportDataSource(ByVal sender As Object, ByVal e As Engine.UI.ReportDataSourceEventArgs) Handles Me.SetReportDataSource
        e.AuxiliarTableSettings.CopiesDefaultvalue = CInt(CurrentRow("NumeroCopias"))
    End Sub

    ''' <summary>
    ''' Overridable so derived forms can change export behaviour; the mail recipient is prefilled
    ''' only when the invoice has an Email.
    ''' </summary>
    Protected Overridable Sub MntoFacturaVenta_SetReportOptions(ByVal sender As Object, ByVal e As Engine.UI.ReportExportOptionsEventArgs) Handles Me.SetReportExportOptions
        'Poner a pantalla el cuadro de exportación del Crystal Report
        e.Options.PromptUser = True
        If Length(CurrentRow("Email")) > 0 Then
            e.Options.ExportToMail.MailToList = CurrentRow("Email")
        End If
    End Sub

#End Region

#Region "Eventos de Controles"
    ''' <summary>
    ''' An accounted invoice cannot change its client through the search.
    ''' </summary>
    Private Sub AdvIDCliente_OpenningAdvSearch(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles AdvIDCliente.OpenningAdvSearch
        If Me.Contabilizado Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' mblnValidatingClte is set only after ValidarCambioCliente has run.
    ''' </summary>
    Private Sub advIDCliente_SelectionChanged(ByVal sender As System.Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvIDCliente.SelectionChanged
        ValidarCambioCliente()
        mblnValidatingClte = True
    End Sub

    ''' <summary>
    ''' Every due-date row takes the header client, because Select with no arguments returns all
    ''' rows; reassigning the DataSource refreshes the grid before the grid defaults reload and the
    ''' client's risk is checked.
    ''' </summary>
    Private Sub AdvIDCliente_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvIDCliente.Validated
        ' Actualizamos el cliente de los vencimientos añadiendose
        ' El IDCliente del cabecero
        Dim dtVencimientos As DataTable = jngVencimientos.DataSource
        Dim drVencimiento As DataRow
        If Not dtVencimientos Is Nothing AndAlso dtVencimientos.Rows.Count > 0 Then
            For Each drVencimiento In dtVencimientos.Select
                drVencimiento("IDCliente") = Me.AdvIDCliente.Value
            Next
            jngVencimientos.DataSource = dtVencimientos
        End If

        Me.LoadGridDefaultValues()

        Me.ComprobarRiesgoCliente()
    End Sub

    ''' <summary>
    ''' Values above 100 are rejected and Cancel keeps focus on the field; exactly 100 is accepted.
    ''' </summary>
    Protected Overridable Sub fwiDtoFactura_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fwiDtoFactura.Validating
        If Me.fwiDtoFactura.Value > 100 Then
            ExpertisApp.GenerateMessage("El Descuento introducido no puede ser superior a 100%.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Skipped with no records or during navigation, so loading a record never rewrites its lines.
    ''' </summary>
    Private Sub fwiDtoFactura_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiDtoFactura.ValueChanged
        ' Control para que no se ejecute al cargar la pantalla
        If RecordsState = RecordsState.NoRecords OrElse Me.mblnNavigating Then Exit Sub


        ' Propiedad Dto
        ' -------------------------------------
        ' Mediante un objeto FacturaVentaLinea obtenemos todas las Lineas que no sean Especiales
        ' con el fin de que se les actualize la propiedad Dto con el Dto del cabecero
        If jngLineaFactura.DataSource IsNot Nothing AndAlso CType(jngLineaFactura.DataSource, DataTable).Rows.Count > 0 Then

            ' 1. Obtenemos todas las lineas no Especiales del Grid
            Dim objFact As New FacturaVentaLinea()
            Dim bData As New BusinessData(CurrentRow)
            Dim Filtro As Filter = New Filter()
            Filtro.Add(New BooleanFilterItem("Especial", False)) ' Buscamos todas las lineas NO Especiales
            ' The filter is composed into an ADO expression for DataTable.Select, so only lines
            ' with Especial = False are taken.
            Dim drLineasFactura() As DataRow = CType(jngLineaFactura.DataSource, DataTable).Select(Filtro.Compose(New AdoFilterComposer))

            ' 2. Mediante la propiedad Dto del objeto FacturaVentaLinea actualizamos las lineas del Grid
            Dim drLinFact As DataRow
            Dim dcColumna As DataColumn
            Dim bdLinFact As BusinessData
            For Each drLinFact In drLineasFactura
                bdLinFact = New BusinessData(drLinFact)
                ' The header value, null taken as 0, goes through the line's Dto rule with the
                ' header as context; with a header discount of 5, each non-special line gets Dto 5
                ' plus the fields the rule recomputes.
                bdLinFact = objFact.ApplyBusinessRule("Dto", Nz(Me.fwiDtoFactura.Value, 0), bdLinFact, bData)
                ' La asignamos los datos a la fila
                For Each dcColumna In drLinFact.Table.Columns
                    drLinFact.Item(dcColumna.ColumnName) = bdLinFact.Item(dcColumna.ColumnName)
                Next
            Next

        End If
    End Sub

    ''' <summary>
    ''' Same flow as the header discount, but through the line's DtoProntoPago rule with the header
    ''' early-payment value.
    ''' </summary>
    Private Sub fwiDtoProntoPago_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiDtoProntoPago.ValueChanged
        ' Control para que no se ejecute al cargar la pantalla
        If RecordsState = RecordsState.NoRecords OrElse Me.mblnNavigating Then Exit Sub

        ' Propiedad DtoProntoPago
        ' -------------------------------------
        ' Mediante un objeto FacturaVentaLinea obtenemos todas las Lineas que no sean Especiales
        ' con el fin de que se les actualize la propiedad DtoProntoPago con el DtoPP del cabecero
        If jngLineaFactura.DataSource IsNot Nothing AndAlso CType(jngLineaFactura.DataSource, DataTable).Rows.Count > 0 Then

            ' 1. Obtenemos todas las lineas no Especiales del Grid
            Dim objFact As New FacturaVentaLinea()
            Dim bData As New BusinessData(CurrentRow)
            Dim Filtro As Filter = New Filter()
            Filtro.Add(New BooleanFilterItem("Especial", False)) ' Buscamos todas las lineas NO Especiales
            Dim drLineasFactura() As DataRow = CType(jngLineaFactura.DataSource, DataTable).Select(Filtro.Compose(New AdoFilterComposer))

            ' 2. Mediante la propiedad DtoProntoPago del objeto FacturaVentaLinea actualizamos las lineas del Grid
            Dim drLinFact As DataRow
            Dim dcColumna As DataColumn
            Dim bdLinFact As BusinessData
            For Each drLinFact In drLineasFactura
                bdLinFact = New BusinessData(drLinFact)
                bdLinFact = objFact.ApplyBusinessRule("DtoProntoPago", Nz(Me.fwiDtoProntoPago.Value, 0), bdLinFact, bData)
                ' La asignamos los datos a la fila
                For Each dcColumna In drLinFact.Table.Columns
                    drLinFact.Item(dcColumna.ColumnName) = bdLinFact.Item(dcColumna.ColumnName)
                Next
            Next

        End If
    End Sub


    ''' <summary>
    ''' Changing the operation key re-evaluates every lock.
    ''' </summary>
    Private Sub cbxClaveOperacion_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxClaveOperacion.ValueChanged
        BloquearPorTicket()
    End Sub

    ''' <summary>
    ''' Public, so other parts of the form can re-run the locking; it does nothing during
    ''' navigation.
    ''' </summary>
    Public Sub BloquearPorTicket()

        If mblnNavigating Then Exit Sub

        Dim mblnBloquear As Boolean

        ' A Devolucion or Venta key fully locks the line grid and disables the listed header
        ' financial fields; this branch leaves BloquearInformacion and the client search
        ' untouched.
        If Length(Me.cbxClaveOperacion.Value) > 0 AndAlso _
           (Me.cbxClaveOperacion.Value = ClaveOperacion.Devolucion OrElse Me.cbxClaveOperacion.Value = ClaveOperacion.Venta) Then

            'Si es una Devolución o Venta, no permitimos que se modifiquen algunos campos del encabezado
            'y no permitimos tampoco modificar, añadir o eliminar líneas de detalle
            Me.jngLineaFactura.AllowDelete = InheritableBoolean.False
            Me.jngLineaFactura.AllowEdit = InheritableBoolean.False
            Me.jngLineaFactura.AllowAddNew = InheritableBoolean.False


            Me.fwiIdMoneda.Enabled = False
            Me.fwiFormaPago.Enabled = False
            Me.fwiCondPago.Enabled = False
            Me.fwiIdDiaPago.Enabled = False
            Me.fwiIdClteBanco.Enabled = False
            Me.fwiBancoPropio.Enabled = False
            Me.fwiTipoAsiento.Enabled = False
            Me.txtImpRetencionGar.Enabled = False
            Me.txtRetencion.Enabled = False
            Me.cbxFechaRetencion.Enabled = False
            Me.cbxTipoRetencion.Enabled = False
            Me.fwiDtoFactura.Enabled = False
            Me.fwiDtoProntoPago.Enabled = False
            Me.fwiRecFinan.Enabled = False

        Else
            ' Checked in order: accounted, then manual due dates or VAT, then declared with both
            ' year and number; the first match locks, and only when none matches are lines
            ' editable again.
            If Me.Contabilizado Then
                'Si el registro está contabilizado, bloquear todo
                mblnBloquear = True

                Me.jngLineaFactura.AllowAddNew = InheritableBoolean.False
                Me.jngLineaFactura.AllowEdit = InheritableBoolean.False
                Me.jngLineaFactura.AllowDelete = InheritableBoolean.False
            ElseIf Me.chkVencimientoManual.Checked OrElse Me.chkIVAManual.Checked Then
                'Si tiene los campos Manuales lock, bloquear todo
                mblnBloquear = True
                Me.jngLineaFactura.AllowAddNew = InheritableBoolean.False
                Me.jngLineaFactura.AllowEdit = InheritableBoolean.False
                Me.jngLineaFactura.AllowDelete = InheritableBoolean.False
            ElseIf Length(CurrentRow("AñoDeclaracionIva")) > 0 AndAlso Length(CurrentRow("NDeclaracionIva")) > 0 Then
                'Si esta declarada bloquear todo
                mblnBloquear = True
                Me.jngLineaFactura.AllowAddNew = InheritableBoolean.False
                Me.jngLineaFactura.AllowEdit = InheritableBoolean.False
                Me.jngLineaFactura.AllowDelete = InheritableBoolean.False
            Else
                'En otro caso, no bloquear todo
                mblnBloquear = False

                Me.jngLineaFactura.AllowAddNew = InheritableBoolean.True
                Me.jngLineaFactura.AllowEdit = InheritableBoolean.True
                Me.jngLineaFactura.AllowDelete = InheritableBoolean.True
            End If

            ' The same flag goes to BloquearInformacion over MainPanel with the listed controls,
            ' and then sets the client search's ReadOnly, so the client is locked exactly when the
            ' rest of the record is.
            BloquearInformacion(Me.MainPanel, mblnBloquear, Me.fwiNFactura, Me.fwiEstado, Me.fwiCIF, Me.fwiRazonSocial, Me.fwiDir _
                            , Me.fwiTel, Me.fwiCodPostal, Me.fwiPoblacion, Me.fwiFax, Me.fwiProvincia, Me.FwiIdPais _
                            , Me.fwiTextoFactura, Me.chkEnviar347, Me.ChkEnviar349, Me.ChkSectorServicios, Me.ChkOpeTriangular _
                            , Me.chkEDI, Me.chkGeneradoFichero, Me.txtDescAseguradora, Me.chbEnviadaEntidadAseguradora1 _
                            , Me.FwiIDContador, Me.fwiTotalBaseImp, Me.fwiTotalIva, Me.fwiTotal _
                            , Me.fwiDescMonedaA, Me.fwiDescMonedaB, Me.fwiImpRetencion, Me.fwiBaseRetencion _
                            , Me.fwiImpLinMon, Me.fwiImpLineasNormales, Me.fwiImpLineasEspeciales, Me.fwiBaseImpMon, Me.fwiIVA, Me.fwiImpREMon _
                            , Me.fwiImpRecFinan, Me.fwiImpTotal, Me.fwiImpRetencionAux, Me.fwiImpTotalConRetencion, Me.fwiClienteIni _
                            , Me.fwiIDEjercicio, Me.fwiAñoDeclaracion, Me.fwiNDeclaracion, Me.fwiImpLineasNormalesA, Me.fwiImpLineasEspecialesA, Me.fwiImpLineasA, Me.fwiBaseImpA, Me.fwiImpIVAA _
                            , Me.fwiImpReA, Me.fwiImpRecFinanA, Me.fwiImpTotalA, Me.fwiRetencionA, Me.fwiImpLineasNormalesB, Me.fwiImpLineasEspecialesB, Me.fwiImpLineasB, Me.fwiBaseImpB, Me.fwiImpIVAB, Me.fwiImpReB _
                            , Me.fwiImpRecFinanB, Me.fwiImpTotalB, Me.fwiImpRetencionB, Me.fwiMonedaA, Me.fwiMonedaB, Me.fwiDescMoneda, Me.fwiImpRetencion, Me.fwiImpRecFinan, Me.TxtDirecCorreo, Me.jngConceptos, Me.txtNumeroCopias, Me.AdvIDCliente)


            Me.AdvIDCliente.ReadOnly = mblnBloquear
        End If

    End Sub

#End Region

End Class
