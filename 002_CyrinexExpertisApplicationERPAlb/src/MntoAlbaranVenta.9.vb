' Manages the record lifecycle of the sales delivery note form: navigating, adding, updating,
' deleting and activating, with string comparisons in the file made case-insensitive by Option
' Compare Text. On navigation a fixed chain runs. It locks header controls and grid editing from
' the note's Estado, IDTPV and IDAlbaranAbono, sets the accounting and distributor credit
' commands, enables the freight billing controls from the shipping condition, and shows the
' customer risk panel. The adding, updating and deleting handlers validate the record and cancel
' through e.Cancel. RecordUpdating sets mblnRequery when a ParcialFacturado note has deleted
' lines, and RecordUpdated reads it to requery after the save, then shows any stock update log
' left in CallContext.
Option Compare Text

Imports System.ComponentModel
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.TPV
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports System.Runtime.Remoting.Messaging
Imports Cyrinex.Expertis.Business.Bodega
Imports System.Linq

Partial Public Class MntoAlbaranVenta : Inherits SimpleMnto

#Region "Métodos Generados"

    ''' <summary>
    ''' Does nothing while a new record is being created. The header lock covers Facturado and
    ''' ParcialFacturado, but the grid lock covers only Facturado. For example, a ParcialFacturado
    ''' note with no IDTPV and IDAlbaranAbono 0 gets a read-only header while its grid still allows
    ''' adding and deleting lines.
    ''' </summary>
    Private Sub BloquearDatos()
        If RecordsState <> RecordsState.CreatingNew Then
            Dim blnControlDeshabilitado As Boolean
            blnControlDeshabilitado = If((CurrentRow("Estado") = enumavlEstadoFactura.Facturado OrElse CurrentRow("Estado") = enumavlEstadoFactura.ParcialFacturado) _
                                      OrElse Length(CurrentRow("IDTPV")) > 0 _
                                      OrElse Nz(CurrentRow("IDAlbaranAbono"), 0) <> 0, True, False)
            CommonMembers.BloquearInformacion(Me.MainPanel, blnControlDeshabilitado, _
                                              Me.CntNAlbaran, _
                                              txtCIF, _
                                              TxtRazonSocial, TxtDireccion, Me.AdvObra, TxtTelefono, TxtCodPostal, TxtPoblacion, _
                                              TxtProvincia, TxtFax, txtPais, _
                                              TxtEstadoCab, _
                                              NtbImporteAlbaran, NtbImporteA, NtbImporteB, NtbCambioA, NtbCambioB, ULblDescMonedaA, _
                                              ULblDescMonedaB, NtbImporteTotal, TxtAlmacen, ChkCertificadoCalidad, NtbImpTotalLineasRes, _
                                              NtbBaseImponible, NtbIVA, NtbRE, NtbImpRecFinan, NtbDtoProntoPago, NtbPesoBruto, NtbPesoNeto, _
                                              Me.NtbRecFinan, Me.AdvTipoAlbaran, Me.chkEsAbono)

            ' The customer lookup is set read-only directly rather than being passed to
            ' BloquearInformacion, so it follows the same header-lock flag.
            Me.AdvIDCliente.ReadOnly = blnControlDeshabilitado
            ' The discount box starts disabled here and is re-enabled further down only when the
            ' header is unlocked and the row is not Automatico.
            Me.NtbDtoAlbaran.Enabled = False
            ' Shipping condition and manual weights stay editable even when the rest of the header
            ' is locked.
            Me.AdvCondicionEnvio.Enabled = True
            Me.NtbPesoBrutoManual.Enabled = True
            Me.NtbPesoNetoManual.Enabled = True

            Dim blnGridDeshabilitado As Boolean
            blnGridDeshabilitado = If(CurrentRow("Estado") = enumavlEstadoFactura.Facturado _
                                      OrElse Length(CurrentRow("IDTPV")) > 0 _
                                      OrElse Nz(CurrentRow("IDAlbaranAbono"), 0) <> 0, True, False)
            If blnGridDeshabilitado Then
                Me.GridLineaAlbaran.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
                Me.GridLineaAlbaran.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
            Else
                Me.GridLineaAlbaran.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
                Me.GridLineaAlbaran.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
            End If
            If blnControlDeshabilitado = False Then
                ' A null Automatico counts as False, so a non-automatic or unknown row gets an
                ' editable discount.
                Me.NtbDtoAlbaran.Enabled = IIf(Nz(CurrentRow("Automatico"), False), False, True)
            End If
            Me.BloquearAccionesContabilidad()
            Me.BloquearAccionesDistribucion()
        End If
    End Sub

    ''' <summary>
    ''' Both distributor commands are first enabled and then switched off case by case. Create is
    ''' left enabled only with a distributor and no IDAlbaranAbono; view is left enabled only with a
    ''' distributor and a non-zero IDAlbaranAbono. So at most one of the two stays enabled.
    ''' </summary>
    Private Sub BloquearAccionesDistribucion()
        If CurrentRow Is Nothing Then Return

        UiCommandManager1.Commands(Me.cnABONO_DISTRIBUIDOR).Enabled = Janus.Windows.UI.InheritableBoolean.True
        UiCommandManager1.Commands(Me.cnVER_ABONO_DISTRIBUIDOR).Enabled = Janus.Windows.UI.InheritableBoolean.True

        If Not (Length(CurrentRow("IDClienteDistribuidor")) <> 0 AndAlso Nz(CurrentRow("IDAlbaranAbono"), 0) = 0) Then
            UiCommandManager1.Commands(Me.cnABONO_DISTRIBUIDOR).Enabled = Janus.Windows.UI.InheritableBoolean.False
        End If

        If Not (Length(CurrentRow("IDClienteDistribuidor")) <> 0 AndAlso Nz(CurrentRow("IDAlbaranAbono"), 0) <> 0) Then
            UiCommandManager1.Commands(Me.cnVER_ABONO_DISTRIBUIDOR).Enabled = Janus.Windows.UI.InheritableBoolean.False
        End If
    End Sub

    ''' <summary>
    ''' Runs only under permanent inventory management. Deposito notes have both accounting commands
    ''' disabled whatever their lines hold.
    ''' </summary>
    Private Sub BloquearAccionesContabilidad()
        If (Not mblnGestionInventarioPermanente OrElse CurrentRow Is Nothing) Then Return

        If (CurrentRow("IDTipoAlbaran") = MUdtTipoAlbaran.Deposito) Then
            UiCommandManager1.Commands(Me.cnCONTABILIZAR).Enabled = Janus.Windows.UI.InheritableBoolean.False
            UiCommandManager1.Commands(Me.cnDESCONTABILIZAR).Enabled = Janus.Windows.UI.InheritableBoolean.False
        Else
            ' Lines still to be accounted are those not Contabilizado and not themselves credit
            ' lines (IdLineaAlbaranAbono null or 0); any such line enables Contabilizar.
            Dim listColLineas As List(Of DataRow) = CType(GridLineaAlbaran.DataSource, DataTable).AsEnumerable().Where(Function(dr As DataRow) _
                                                                                                         dr("Contabilizado") = False _
                                                                                                         AndAlso Nz(dr("IdLineaAlbaranAbono"), 0) = 0).ToList
            ' Any line already Contabilizado enables Descontabilizar, so both commands can be
            ' enabled together when the lines are mixed.
            Dim listColLineasContabilizadas As List(Of DataRow) = CType(GridLineaAlbaran.DataSource, DataTable).AsEnumerable().Where(Function(dr As DataRow) dr("Contabilizado") = True).ToList

            If Not listColLineas Is Nothing AndAlso listColLineas.Count > 0 Then
                Me.UiCommandManager1.Commands(Me.cnCONTABILIZAR).Enabled = Janus.Windows.UI.InheritableBoolean.True
            Else
                Me.UiCommandManager1.Commands(Me.cnCONTABILIZAR).Enabled = Janus.Windows.UI.InheritableBoolean.False
            End If

            If Not listColLineasContabilizadas Is Nothing AndAlso listColLineasContabilizadas.Count > 0 Then
                Me.UiCommandManager1.Commands(Me.cnDESCONTABILIZAR).Enabled = Janus.Windows.UI.InheritableBoolean.True
            Else
                Me.UiCommandManager1.Commands(Me.cnDESCONTABILIZAR).Enabled = Janus.Windows.UI.InheritableBoolean.False
            End If
        End If

    End Sub

    ''' <summary>
    ''' A deposit warehouse that is set becomes fixed once any grid line has EstadoStock
    ''' Pendte_Conf. With no deposit warehouse, or no such line, the control stays editable.
    ''' </summary>
    Private Sub BloquearAlmacenDeposito()
        If Length(AdvAlmacenDeposito.Text) > 0 Then
            Dim filtro As New Filter
            filtro.Add("EstadoStock", FilterOperator.Equal, enumavlEstadoStock.Pendte_Conf)
            ' The Filter is composed into an ADO expression so DataTable.Select can evaluate it
            ' over the in-memory grid rows.
            If CType(Me.GridLineaAlbaran.DataSource, DataTable).Select(filtro.Compose(New AdoFilterComposer)).Length > 0 Then
                Me.AdvAlmacenDeposito.Enabled = False
            Else
                Me.AdvAlmacenDeposito.Enabled = True
            End If
        Else
            Me.AdvAlmacenDeposito.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Every record state change reloads the grid's default values so new lines pick up the current
    ''' header.
    ''' </summary>
    Private Sub MntoAlbaranVenta_RecordStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordStateChanged
        Call LoadGridDefaultValues()
    End Sub

    ''' <summary>
    ''' Only acts when a row is current. The calls run in order: delete lock, exercise, data lock,
    ''' deposit warehouse lock, breakdown column. Then come the freight controls, the tab refresh,
    ''' the type-dependent controls, the state text, the economic conditions, the grid defaults, the
    ''' risk check and the shipping detail list.
    ''' </summary>
    Protected Overridable Sub MntoAlbaranVenta_Navigated(ByVal sender As Object, ByVal e As Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        If Not CurrentRow Is Nothing Then
            Me.mblnValidatingClte = False
            BloquearDelete()
            EjercicioPredeterminado()
            Call BloquearDatos()
            Call BloquearAlmacenDeposito()
            VisibilidadColumnaDesglose()

            ' Without a shipping condition all three freight billing controls are disabled. If the
            ' lookup returns no rows, they keep whatever state the previous record left.
            If Not CurrentRow.IsNull("IDCondicionEnvio") Then
                Dim listC As DataTable
                Dim CondEnv As New Cyrinex.Expertis.Business.Negocio.CondicionEnvio
                listC = CondEnv.SelOnPrimaryKey(CurrentRow("IDCondicionEnvio"))
                If Not listC Is Nothing AndAlso listC.Rows.Count > 0 Then
                    AdvFacturaPortes.Enabled = listC.Rows(0).Item("FacturaPortes")
                    AdvFacturaDespacho.Enabled = listC.Rows(0).Item("FacturaDespacho")
                    AdvFacturaOtros.Enabled = listC.Rows(0).Item("FacturaOtros")
                End If
            Else
                AdvFacturaPortes.Enabled = False
                AdvFacturaDespacho.Enabled = False
                AdvFacturaOtros.Enabled = False
            End If

            ' The tab click handler is called directly so the selected tab reloads for the new
            ' record.
            TabAlbaranes_Click(TabAlbaranes, New EventArgs)
            ' Concatenating String.Empty turns a Nothing value into an empty string before it is
            ' passed on.
            ControlDependeTipoAlbaran(AdvTipoAlbaran.Value & String.Empty)
            TxtEstadoCab.Text = CommonMembers.RecuperarDescripcionEnumerado("enumavcEstadoFactura", CInt(CurrentRow("Estado")))

            BloquearCondicionesEconomicas()
            Call LoadGridDefaultValues()


            ComprobarRiesgoCliente()

            CargarDesplegableDetalles()

        End If
    End Sub

    ''' <summary>
    ''' Notes linked to a TPV sale cannot be deleted from this form; any other note re-enables
    ''' Delete.
    ''' </summary>
    Private Sub BloquearDelete()
        If Length(CurrentRow("IDTPV")) > 0 Then
            Me.Delete.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Else
            Me.Delete.Enabled = Janus.Windows.UI.InheritableBoolean.True
        End If
    End Sub

    ''' <summary>
    ''' Loads the shipping detail list for the selected IDFormaEnvio. With no shipping method
    ''' selected, the list keeps its previous data source.
    ''' </summary>
    Public Sub CargarDesplegableDetalles()
        If Length(AdvFormaEnvio.Value) > 0 Then
            Dim formaEnvdet As New FormaEnvioDetalle
            Dim tbdetalle As DataTable

            Dim filtro As New Filter
            filtro.Add("IDFormaEnvio", FilterOperator.Equal, AdvFormaEnvio.Value)
            tbdetalle = formaEnvdet.Filter(filtro, Nothing, Nothing)

            Me.cmbDetalles.DataSource = tbdetalle

        End If
    End Sub


    ''' <summary>
    ''' The risk panel shows only when CompruebaRiesgo returns a result whose SuperaRiesgo is true.
    ''' With no customer entered, the panel's visibility is left unchanged.
    ''' </summary>
    Private Sub ComprobarRiesgoCliente()
        If Length(AdvIDCliente.Text) > 0 Then
            Dim riesg As New CommonClasses.RiesgoCliente
            Dim listRiesgo As Business.Negocio.RiesgoCliente

            listRiesgo = riesg.CompruebaRiesgo(AdvIDCliente.Value, Nothing)
            Me.PnlRiesgo.Visible = IIf(Not IsNothing(listRiesgo) AndAlso listRiesgo.SuperaRiesgo, True, False)
        End If
    End Sub

    ''' <summary>
    ''' Payment condition, payment method and currency share one rule: they are editable only for
    ''' rows that are not Automatico (null counts as False) and have no IDTPV.
    ''' </summary>
    Private Sub BloquearCondicionesEconomicas()

        If (Not CurrentRow Is Nothing) Then
            AdvCondicionPago.Enabled = (Not Nz(CurrentRow("Automatico"), False) AndAlso Length(CurrentRow("IDTPV")) = 0)
            AdvFormaPago.Enabled = (Not Nz(CurrentRow("Automatico"), False) AndAlso Length(CurrentRow("IDTPV")) = 0)
            AdvMoneda.Enabled = (Not Nz(CurrentRow("Automatico"), False) AndAlso Length(CurrentRow("IDTPV")) = 0)
        End If
    End Sub

    Private Sub MntoAlbaranVenta_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' After a delete leaves the form in DeletedNavigating, activation moves it into adding a
        ' record on the same table.
        If Me.RecordsState = Engine.UI.RecordsState.DeletedNavigating Then
            Me.GotoRecord(DataProviderActions.Add, Nothing, CurrentRow.Table)
        End If
    End Sub

    Private Sub MntoAlbaranVenta_RecordAdding(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordAdding
        ' A customer flagged as blocked stops the add at once, before any other check.
        If MBlnBloqueado Then
            ExpertisApp.GenerateMessage("El cliente | está Bloqueado para las Ventas", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, AdvIDCliente.Text)
            e.Cancel = True
            Return
        End If
        If Not CurrentRow Is Nothing Then
            ' Each missing field gives its own message and sets Cancel without returning, so the
            ' user may see several messages for one attempt.
            If Not CurrentRow.Item("Automatico") Then
                If Length(AdvFormaPago.Value) = 0 Then
                    ExpertisApp.GenerateMessage("La Forma Pago es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    e.Cancel = True
                End If
                If Length(AdvCondicionPago.Value) = 0 Then
                    ExpertisApp.GenerateMessage("La C.Pago es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    e.Cancel = True
                End If
                If Length(AdvTipoAlbaran.Value) > 0 AndAlso AdvTipoAlbaran.Value = MUdtTipoAlbaran.Servicio Then
                    If Length(AdvProveedorServicios.Value) = 0 Then
                        ExpertisApp.GenerateMessage("Falta indicar proveedor de servicios para el albarán de servicios.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        e.Cancel = True
                    End If
                    ' The row's estado is set to Servicio even when the add was just cancelled for
                    ' a missing service provider.
                    CurrentRow("estado") = enumavcEstadoFactura.Servicio
                End If
            End If
            Me.BloquearDatos()
        End If

        ' Under rental management the work selector is shown and the customer lookup re-enabled
        ' for the new record.
        If Me.MBlnGestionAlquileres Then
            Me.AdvObra.Visible = True
            Me.lblObra.Visible = True
            Me.AdvIDCliente.Enabled = True
        End If

    End Sub

    Private Sub MntoAlbaranVenta_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordUpdating

        Dim flag As Boolean
        ' Validation applies when Automatico is null during editing, or when Automatico is False.
        ' For example, a row with Automatico True skips every check below.
        If CurrentRow.IsNull("Automatico") AndAlso Me.RecordsState = Engine.UI.RecordsState.Editing Then
            flag = True
        ElseIf Not CurrentRow("Automatico") Then
            flag = True
        End If

        If flag Then
            If Length(AdvFormaPago.Value) = 0 Then
                ExpertisApp.GenerateMessage("La Forma Pago es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If

            If Length(AdvCondicionPago.Value) = 0 Then
                ExpertisApp.GenerateMessage("La C.Pago es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If

            If Length(AdvTipoAlbaran.Value) > 0 AndAlso AdvTipoAlbaran.Value = MUdtTipoAlbaran.Servicio Then
                ' Proveedor() returning True cancels the save, after which estado is still forced
                ' to Servicio.
                If Proveedor() Then e.Cancel = True
                CurrentRow("estado") = enumavcEstadoFactura.Servicio
            End If

            ' mblnRequery is assigned only for ParcialFacturado notes and otherwise keeps its
            ' previous value. It becomes True when the grid holds rows pending deletion, so the
            ' form reloads after the save.
            If Me.CurrentRow("Estado") = enumavcEstadoFactura.ParcialFacturado Then
                Dim tbl As DataTable, tblChanges As DataTable
                tbl = CType(Me.GridLineaAlbaran.DataSource, DataTable)
                tblChanges = tbl.GetChanges(DataRowState.Deleted)
                Me.mblnRequery = If(Not tblChanges Is Nothing AndAlso tblChanges.Rows.Count > 0, True, False)

            End If
        End If


    End Sub

    Private Sub MntoAlbaranVenta_RecordDeleting(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordDeleting

        ' An empty IDAlbaran ends the check immediately. The later checks all run, so several
        ' refusal messages can appear together.
        If Length(CurrentRow("IDAlbaran")) = 0 Then
            ExpertisApp.GenerateMessage("No hay datos para borrar.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
            Exit Sub
        End If

        If CurrentRow("estado") = enumavcEstadoFactura.ParcialFacturado Then
            ExpertisApp.GenerateMessage("No se puede borrar el Albarán. Está parcialmente facturado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If
        If CurrentRow("estado") = enumavcEstadoFactura.Facturado Then
            ExpertisApp.GenerateMessage("No se puede borrar el Albarán. Está total o parcialmente facturado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If

        If Nz(CurrentRow("IDAlbaranAbono"), 0) <> 0 Then
            ExpertisApp.GenerateMessage("No se puede borrar el Albarán. Está abonado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If

        ' Under multiple accounting, any single Contabilizado line blocks deleting the whole note.
        If mblnContabilidadMultiple Then
            Dim colLinea As List(Of DataRow)
            colLinea = CType(GridLineaAlbaran.DataSource, DataTable).AsEnumerable().Where(Function(dr As DataRow) _
                                                                                   dr("Contabilizado") = True).ToList
            If colLinea.Count > 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("No se puede borrar el Albarán. Existen líneas Contabilizadas.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Under rental management the work selector stays visible only when the new record has a work
    ''' value. The risk panel from the previous record is always hidden.
    ''' </summary>
    Private Sub MntoAlbaranVenta_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordAdded
        If Me.MBlnGestionAlquileres Then
            If Length(AdvObra.Value) = 0 Then
                Me.AdvObra.Visible = False
                Me.lblObra.Visible = False
            Else
                Me.AdvObra.Visible = True
                Me.lblObra.Visible = True
            End If
        End If

        If Me.PnlRiesgo.Visible Then
            PnlRiesgo.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Clears the customer validation flag and reapplies rental defaults. It then refreshes the
    ''' deposit warehouse lock, shows the stock log and reloads grid defaults. It requeries if
    ''' RecordUpdating asked for it, before the column and accounting state are refreshed.
    ''' </summary>
    Private Sub MntoAlbaranVenta_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated
        Me.mblnValidatingClte = False
        If Me.MBlnGestionAlquileres Then
            Me.ValoresPorDefecto()
        End If
        Me.BloquearAlmacenDeposito()

        MostrarDetalleActualizacionStocks()

        LoadGridDefaultValues()

        If Me.mblnRequery Then
            Me.Requery.InvokeOnClick()
        End If

        VisibilidadColumnaDesglose()

        If Me.mblnGestionInventarioPermanente Then
            BloquearAccionesContabilidad()
        End If

    End Sub

    ''' <summary>
    ''' The log is read only when the ActAutomaticaAlbVenta parameter is on.
    ''' </summary>
    Private Sub MostrarDetalleActualizacionStocks()

        Dim stockmanagement As Boolean

        stockmanagement = New Parametro().ActAutomaticaAlbVenta()
        If stockmanagement Then
            Dim LogProcess As AlbaranLogProcess
            ' The log is stored in CallContext under the type's name. Freeing the slot right after
            ' reading it keeps a later save from showing the same log again.
            LogProcess = CallContext.GetData(GetType(AlbaranLogProcess).Name)
            CallContext.FreeNamedDataSlot(GetType(AlbaranLogProcess).Name)
            ' The dialog opens only when the log holds at least one stock update entry; the Using
            ' block disposes it after it closes.
            If Not LogProcess Is Nothing AndAlso Not LogProcess.StockUpdateData Is Nothing AndAlso LogProcess.StockUpdateData.Length > 0 Then
                Using da As New DetalleActualizacionStock
                    da.DataSource = LogProcess.StockUpdateData
                    da.ShowDialog()
                End Using
            End If
        End If

    End Sub

#End Region

End Class
