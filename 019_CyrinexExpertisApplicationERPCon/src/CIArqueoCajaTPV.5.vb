' Form logic for the TPV cash-count screen: it checks that a cash closing can be done, moves
' cash-paid delivery notes to another counter and type, invoices the checked delivery notes, and
' builds the filters for the summary data. The selected management centre, machine, date and
' closing drive every filter and lookup here, so they are the state all these methods share. Each
' action that changes data unchecks the grid and calls Execute afterwards, so the screen reloads
' what was changed. With Option Compare Text, string comparisons in this file ignore case.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Forms
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.TPV
Partial Public Class CIArqueoCajaTPV
    Inherits CIMntoBase

    'Declaraciones constantes.
#Region " Declaraciones constantes "


#End Region

#Region "Eventos y acciones"

    ''' <summary>
    ''' Returns True only when centre, machine and closing are filled in, no parked delivery notes
    ''' match, and the ComprobarSaldoFinal task reports that a final balance exists. In the branch
    ''' that offers to set the final balance, the result is never assigned, so the function returns
    ''' the Boolean default False even when the user completes that dialog.
    ''' </summary>
    Protected Overridable Function ComprobarCierre() As Boolean
        If Length(Me.AdvCentroGestion.Text) > 0 Then
            If Length(Me.CmbTPV.Text) > 0 Then
                Dim ffiltro As New Filter
                Dim DTAlbVentaPTE As DataTable
                ' The date is optional here, so with no date the parked-note check covers every
                ' date for that centre, machine and closing.
                If Length(Me.ClbFechaAlbDesde.Value) > 0 Then ffiltro.Add("FechaAlbaran", FilterOperator.Equal, Me.ClbFechaAlbDesde.Value)
                ffiltro.Add("IDCentroGestion", FilterOperator.Equal, Me.AdvCentroGestion.Text)
                ffiltro.Add("IDTPV", FilterOperator.Equal, Me.CmbTPV.Text)

                If Length(Me.CmbCierres.Value) > 0 Then ffiltro.Add("IDCierre", FilterOperator.Equal, Me.CmbCierres.Value)
                ' Any row in this view means a parked delivery note, and a parked note blocks the
                ' closing. The "|" in the message is replaced by the selected date.
                DTAlbVentaPTE = (New BE.DataEngine).Filter("vFrmTpvAlbAparcadosArqueo", ffiltro)
                ' A Nothing result and an empty table both count as having no parked notes.
                If Not IsNothing(DTAlbVentaPTE) AndAlso Not DTAlbVentaPTE.Rows.Count <= 0 Then
                    Call ExpertisApp.GenerateMessage("Existen albaranes aparcados para el dia: |.", MessageBoxButtons.OK, MessageBoxIcon.Information, Me.ClbFechaAlbDesde.Value)
                    ComprobarCierre = False
                Else
                    'Se comprueba si se ha ejecutado la acción saldo final de la caja
                    If Length(Me.CmbCierres.Value) > 0 Then
                        ' Passes the machine, date and closing to ComprobarSaldoFinal, whose
                        ' Boolean result decides whether the closing may go ahead.
                        Dim dataCaja As New TPVCaja.DataComprobarSaldoFinal(Me.CmbTPV.Text, Me.ClbFechaAlbDesde.Value, Me.CmbCierres.Value)
                        If ExpertisApp.ExecuteTask(Of TPVCaja.DataComprobarSaldoFinal, Boolean)(AddressOf TPVCaja.ComprobarSaldoFinal, dataCaja) Then
                            ComprobarCierre = True
                        Else
                            If ExpertisApp.GenerateMessage("Tiene que establecer el Saldo Final de Caja para poder Cerrar la Caja. ¿Desea Establecer el Saldo Final de la Caja?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                                ' The currency is looked up for the selected date, or for today if
                                ' no date is set. strIDMoneda stays Nothing when no currency is
                                ' returned.
                                Dim monInfo As MonedaInfo = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Nz(Me.ClbFechaAlbDesde.Value, Today))
                                Dim strIDMoneda As String
                                If Not monInfo Is Nothing Then strIDMoneda = monInfo.ID
                                If Length(Me.CmbCierres.Value) > 0 Then
                                    ' The closing row is found by building the expression from the
                                    ' combo value, so closing 12 gives "ID = 12" against the
                                    ' combo's own data source table.
                                    Dim dr() As DataRow = CType(Me.CmbCierres.DataSource, DataTable).Select("ID = " & Me.CmbCierres.Value)
                                    If dr.Length > 0 Then
                                        ' An empty HoraHasta means the closing has not been
                                        ' counted yet. Otherwise the warning's "|" is replaced by
                                        ' vbNewLine, which splits it into two lines.
                                        If Length(dr(0)("HoraHasta")) = 0 Then
                                            Dim frmSaldoFinalCaja As New frmSaldoFinalCajaTPV
                                            Dim DTDestinoTPV As New DataTPV
                                            DTDestinoTPV.IDMaquina = CmbTPV.Text
                                            DTDestinoTPV.IDCentroGestion = CType(Me.AdvCentroGestion.Value, String)
                                            DTDestinoTPV.IDCierre = Me.CmbCierres.Value
                                            ' The same closing row is read again to take the
                                            ' seller that is passed to the final-balance form.
                                            Dim drVendedor() As DataRow = CType(Me.CmbCierres.DataSource, DataTable).Select("ID = " & DTDestinoTPV.IDCierre)
                                            If drVendedor.Length > 0 Then DTDestinoTPV.IDVendedor = drVendedor(0)("IDVendedorTPV")
                                            'Recuperamos las formas de pago por máquina y si no hay por CG
                                            If Length(DTDestinoTPV.IDMaquina) > 0 Then
                                                ' Payment methods are taken per machine first, and
                                                ' per management centre only when the machine has
                                                ' none. If both are empty, MFormasPagoLoadedTPV is
                                                ' left unset.
                                                Dim TPVData As DataTable = New BE.DataEngine().Filter("vFrmPCCentroGestFP", New FilterItem("IDMaquina", FilterOperator.Equal, DTDestinoTPV.IDMaquina))
                                                If Not TPVData Is Nothing AndAlso Not TPVData.Rows.Count <= 0 Then
                                                    DTDestinoTPV.MFormasPagoLoadedTPV = TPVData
                                                Else
                                                    TPVData = New BE.DataEngine().Filter("vFrmCentroGestFP", New FilterItem("IDCentroGestion", FilterOperator.Equal, DTDestinoTPV.IDCentroGestion))
                                                    If Not TPVData Is Nothing AndAlso Not TPVData.Rows.Count <= 0 Then
                                                        DTDestinoTPV.MFormasPagoLoadedTPV = TPVData
                                                    End If
                                                End If
                                            End If
                                            DTDestinoTPV.FechaAlbaran = CType(Me.ClbFechaAlbDesde.Value, Date)
                                            DTDestinoTPV.IDMoneda = strIDMoneda
                                            frmSaldoFinalCaja.SelDataTPV = DTDestinoTPV
                                            If frmSaldoFinalCaja.ShowDialog() = DialogResult.OK Then
                                                ' Execute reloads the screen so that it shows the
                                                ' balance just recorded.
                                                Call Execute() ' Se debe refrescar el grid de resumen ya que pueden haber cambiado datos.
                                            End If
                                        Else
                                            Call ExpertisApp.GenerateMessage("El cierre seleccionado ya se ha hecho su recuento." & "|" & "Vaya a visualización de recuento.", MessageBoxButtons.OK, MessageBoxIcon.Warning, vbNewLine)
                                        End If
                                    End If
                                Else
                                    Call ExpertisApp.GenerateMessage("No se ha seleccionado un cierre.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End If
                            End If
                        End If
                    Else
                        Call ExpertisApp.GenerateMessage("El cierre es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        ComprobarCierre = False
                    End If
                End If
            Else
                Call ExpertisApp.GenerateMessage("La Máquina es obligatoria.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ComprobarCierre = False
            End If
            Else
                Call ExpertisApp.GenerateMessage("El Centro de Gestion es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ComprobarCierre = False
            End If
    End Function

    ''' <summary>
    ''' Gathers the IDs of checked rows with PredContado = 1, then asks for a counter and type and
    ''' applies them. If any such note has another grid row with a different PredContado, everything
    ''' is unchecked and nothing changes. For example, if note 50 is checked on its cash row and the
    ''' grid also holds a card row for note 50, the whole action stops.
    ''' </summary>
    Protected Overridable Sub AccionCambiarContador()
        Dim dtMarcados As DataTable = Me.GrdVentasAlb.CheckedRecords

        If Not dtMarcados Is Nothing AndAlso dtMarcados.Rows.Count > 0 Then
            ' The array starts empty, so UBound is -1. Each ReDim Preserve grows it by one, and
            ' the first pass gives length 1 with the ID stored at index 0.
            Dim aIDs() As Integer = {}
            Dim dt As DataTable = Me.GrdVentasAlb.DataSource
            ' Checked rows whose PredContado is not 1 are skipped without any message.
            For Each dr As DataRow In dtMarcados.Select("PredContado = 1")
                ' The search runs over the whole grid source, not only the checked rows, so
                ' unchecked rows of the same note also count.
                Dim otherDRs() As DataRow = dt.Select("PredContado <> 1 AND IDAlbaran = " & dr("IDAlbaran"))
                If otherDRs.Length > 0 Then
                    Call ExpertisApp.GenerateMessage("No se puede cambiar de contador albaranes que tengan múltiples formas de pago." & "|" & "Por favor, revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Warning, vbNewLine)
                    Me.GrdVentasAlb.UnCheckAllRecords()
                    Exit Sub
                End If

                ReDim Preserve aIDs(UBound(aIDs) + 1)
                aIDs(UBound(aIDs)) = dr("IDAlbaran")
            Next

            ' aIDs is never Nothing here. Its length is zero when none of the checked rows is a
            ' cash row, which leads to the message below.
            If Not aIDs Is Nothing AndAlso aIDs.Length > 0 Then
                Dim frmCambiarContador As New frmCambiarContador
                ' Two confirmations are needed: OK in the counter dialog and then Yes in the
                ' question box.
                If frmCambiarContador.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    If ExpertisApp.GenerateMessage("¿Desea cambiar el contador y tipo de los albaranes seleccionados?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        Dim dts As New AlbaranVentaFormaPago.DataCambioContadoresTipo
                        dts.ID = aIDs
                        dts.IDContador = frmCambiarContador.Contador
                        dts.IDTipoAlbaran = frmCambiarContador.TipoAlbaran
                        ' The task receives the collected IDs together with the counter and type
                        ' chosen in the dialog.
                        Call ExpertisApp.ExecuteTask(Of AlbaranVentaFormaPago.DataCambioContadoresTipo)(AddressOf AlbaranVentaFormaPago.CambiarContadoresTipo, dts)
                        Call ExpertisApp.GenerateMessage("Se han cambiado los contadores y los tipos de los albaranes seleccionados.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Call UnCheckAllRecords()
                        Call Execute()
                    End If
                End If
            Else
                Call ExpertisApp.GenerateMessage("No se han seleccionado albaranes de con forma de pago Contado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            Else
                Call ExpertisApp.GenerateMessage("Debe seleccionar algún registro.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
    End Sub


    ''' <summary>
    ''' Defines the invoicing table layout. LeerGrid fills only IDAlbaran, Autofacturacion and
    ''' IDCliente, so IDLineaAlbaran and SuFechaFactura stay DBNull in the rows it adds.
    ''' </summary>
    Public Overridable Function CrearDTFacturacion() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("IDAlbaran", GetType(Int32))
        dt.Columns.Add("IDLineaAlbaran", GetType(Int32))
        dt.Columns.Add("Autofacturacion", GetType(Boolean))
        dt.Columns.Add("IDCliente", GetType(String))
        dt.Columns.Add("SuFechaFactura", GetType(DateTime))
        Return dt
    End Function

    ''' <summary>
    ''' When the input is Nothing or has no rows, the function value is never assigned and Nothing
    ''' is returned. Otherwise there is one output row per input row, since Select with no arguments
    ''' returns all rows.
    ''' </summary>
    Protected Overridable Function LeerGrid(ByVal dtMarcados As DataTable) As DataTable
        If Not dtMarcados Is Nothing AndAlso dtMarcados.Rows.Count > 0 Then
            LeerGrid = CrearDTFacturacion()
            Dim drMarcada As DataRow
            Dim drNueva As DataRow
            For Each drMarcada In dtMarcados.Select
                drNueva = LeerGrid.NewRow
                drNueva("IDAlbaran") = drMarcada("IDAlbaran")
                ' Assigning 0 to the Boolean column stores False.
                drNueva("Autofacturacion") = 0
                drNueva("IDCliente") = drMarcada("IDCliente")
                LeerGrid.Rows.Add(drNueva)
            Next
        End If
    End Function

    ''' <summary>
    ''' Asks for confirmation, takes the default invoice counter, and lets the user set the date and
    ''' counter. It then runs PrcFacturacionGeneral to build a proposal, and only if the user
    ''' accepts that proposal does it run PrcActualizarFactura, record the invoices in the accounts
    ''' and refresh the screen.
    ''' </summary>
    Protected Overridable Sub AccionGenerarFactura()
        Dim dtMarcados As DataTable = Me.GrdVentasAlb.CheckedRecords

        If Not dtMarcados Is Nothing AndAlso dtMarcados.Rows.Count > 0 Then
            If ExpertisApp.GenerateMessage("¿Desea facturar los albaranes seleccionados?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' The default counter is looked up using the type name FacturaVentaCabecera as its
                ' key.
                Dim objContador As Contador.DefaultCounter = ExpertisApp.ExecuteTask(Of String, Contador.DefaultCounter)(AddressOf Contador.GetDefaultCounterValue, GetType(FacturaVentaCabecera).Name)
                Dim aIDAlbaran() As Integer = {}
                ' Every checked row is used here, and its IDAlbaran is added in the same
                ' grow-by-one way as in AccionCambiarContador.
                For Each dr As DataRow In dtMarcados.Rows
                    ReDim Preserve aIDAlbaran(UBound(aIDAlbaran) + 1)
                    aIDAlbaran(UBound(aIDAlbaran)) = dr("IDAlbaran")
                Next
                Dim frmFecha As New frmFechaFactura
                ' The dialog opens with the selected date, or today when none is set, and with the
                ' default counter. Both values can be changed by the user before invoicing.
                frmFecha.Fecha = Nz(Me.ClbFechaAlbDesde.Value, Date.Today)
                frmFecha.Contador = objContador.CounterID
                If frmFecha.ShowDialog = DialogResult.OK Then
                    Dim DTDestinoDataAFacturar As New DataPrcFacturacionGeneral(aIDAlbaran, frmFecha.Contador, frmFecha.Fecha, True)
                    Dim objDataEngine As New DataEngine
                    Dim datFactura As ResultFacturacion = objDataEngine.RunProcess(GetType(PrcFacturacionGeneral), DTDestinoDataAFacturar)
                    Dim frmProponerFacturas As New frmFacturacionProvisional()
                    If frmProponerFacturas.AbrirFormulario(datFactura.PropuestaFacturas) = DialogResult.OK Then
                        Me.Cursor = Cursors.WaitCursor

                        Dim dataActualizarFactura As New DataPrcActualizarFactura(datFactura, enumTipoFactura.Venta)
                        ' datFactura is replaced by the update result, and the accounting step
                        ' below works on that result's PropuestaFacturas.
                        datFactura = objDataEngine.RunProcess(GetType(PrcActualizarFactura), dataActualizarFactura)
                        ' TratarLog runs twice on the same log: here after the invoices are
                        ' updated, and again after accounting with the last flag set to True.
                        TratarLog(datFactura.Log, enumTipoDocumentoCreado.Factura, False, False)

                        Call General.ContabilizarFactura(datFactura.PropuestaFacturas)
                        TratarLog(datFactura.Log, enumTipoDocumentoCreado.Factura, False, True)

                        'Desmarcamos las filas del grid que se han facturado correctamente
                        Call Me.UnCheckAllRecords()
                        Call Me.Execute()
                        Me.Cursor = Cursors.Default
                    Else
                        Call ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    Call ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Else
            Call ExpertisApp.GenerateMessage("Debe seleccionar algún registro.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Each filter term is added only when its control has a value, so an empty control widens the
    ''' result. Here the date filters the column FechaApunte.
    ''' </summary>
    Protected Overridable Sub LoadDatosGridsResumen()
        Dim Ffiltro As New Filter
        If Length(Me.AdvCentroGestion.Value) > 0 Then Ffiltro.Add("IDCentroGestion", FilterOperator.Equal, Me.AdvCentroGestion.Value)
        If Length(Me.CmbTPV.Text) > 0 Then Ffiltro.Add("IDTPV", FilterOperator.Equal, Me.CmbTPV.Text)
        If Length(Me.ClbFechaAlbDesde.Value) > 0 Then Ffiltro.Add("FechaApunte", FilterOperator.Equal, Me.ClbFechaAlbDesde.Value)
        If Length(Me.CmbCierres.Value) > 0 Then Ffiltro.Add("IDCierre", FilterOperator.Equal, Me.CmbCierres.Value)

        ' The filtered DiarioCaja rows become the source of the summary grid.
        Me.GrdDiarioCajaRes.DataSource = (New DiarioCaja).Filter(Ffiltro)

    End Sub

    ''' <summary>
    ''' Unlike LoadDatosGridsResumen, this always adds the date, on column Fecha, even when no date
    ''' is selected. The centre, machine and closing are still added only when filled.
    ''' </summary>
    Protected Overridable Function GetFiltroResumen() As Filter
        Dim Ffiltro As New Filter
        If Length(Me.AdvCentroGestion.Value) > 0 Then Ffiltro.Add("IDCentroGestion", FilterOperator.Equal, Me.AdvCentroGestion.Value)
        Ffiltro.Add("Fecha", FilterOperator.Equal, Me.ClbFechaAlbDesde.Value)
        If Length(Me.CmbTPV.Text) > 0 Then Ffiltro.Add("IDTPV", FilterOperator.Equal, Me.CmbTPV.Text)
        If Length(Me.CmbCierres.Value) > 0 Then Ffiltro.Add("IDCierre", FilterOperator.Equal, Me.CmbCierres.Value)

        Return Ffiltro
    End Function

#End Region
End Class
