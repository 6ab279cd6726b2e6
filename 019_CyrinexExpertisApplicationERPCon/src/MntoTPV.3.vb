' Toolbar actions of the point-of-sale form, each an overridable handler working on the header row
' (CurrentRow), the line grid GrdTPV and the shared session object MyDataTPV. Most sale-changing
' actions are refused once MyDataTPV.MFormasPagoTPV holds payment rows. Component lines from
' grouped orders and returns are kept in MyDataTPV.MLineasPedidoComp instead of the grid. They are
' merged into a copy of the grid table only when Action_Aparcar or Action_AsigPuntos saves the
' sale, and the side table is emptied afterwards. Handlers that change lines finish with
' RefreshQuanityAmounts so totals follow the grid, and Option Compare Text makes every string
' comparison here case-insensitive.
Option Compare Text
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.TPV.ControlTPV


Partial Public Class MntoTPV

    Inherits Engine.UI.SimpleMnto


    ''' <summary>
    ''' Line grid of the sale; every handler treats its DataSource as a DataTable, and Row = -1
    ''' means there is no current line.
    ''' </summary>
    Public WithEvents GrdTPV As Engine.UI.Grid
    ''' <summary>
    ''' Tariff selector; its DataSource is a DataTable, and the TarifaPVP flag of the selected item
    ''' decides the header's Ticket value in Action_Clientes.
    ''' </summary>
    Public WithEvents cboTarifa As Engine.UI.ComboBox

#Region "Acciones"

    ''' <summary>
    ''' Parks the sale only when it has lines and no payments. In every other case it shows the
    ''' parked tickets instead. The header ("AlbCab") and its lines ("AlbLin") are saved in a single
    ''' DataEngine.Update call, with the lines nested through UpdateDataInfo.
    ''' </summary>
    Protected Overridable Sub Action_Aparcar()

        If GrdTPV.RowCount > 0 Then
            If MyDataTPV.MFormasPagoTPV Is Nothing OrElse MyDataTPV.MFormasPagoTPV.Rows.Count = 0 Then
                ' Aparcado is set on CurrentRow and on row 0 of HeaderNewRow, which also supplies
                ' IDRecurso, so both copies of the header agree.
                CurrentRow("Aparcado") = True
                If Not MyDataTPV.HeaderNewRow Is Nothing AndAlso MyDataTPV.HeaderNewRow.Rows.Count > 0 Then
                    MyDataTPV.HeaderNewRow.Rows(0)("Aparcado") = True
                    CurrentRow("IDRecurso") = MyDataTPV.HeaderNewRow.Rows(0)("IDRecurso")
                End If

                Dim tb As New Engine.BE.DataEngine
                Dim au As New Engine.UpdateData
                au.Data = CurrentData()
                au.EntityName = EntityName
                au.Name = "AlbCab"
                Dim aul As New Engine.UpdatedData
                ' Held component lines are appended to a copy of the grid table so they are saved too.
                Dim dtAul As DataTable = CType(GrdTPV.DataSource, DataTable).Copy()
                If Not MyDataTPV.MLineasPedidoComp Is Nothing AndAlso MyDataTPV.MLineasPedidoComp.Rows.Count > 0 Then
                    For Each drComp As DataRow In MyDataTPV.MLineasPedidoComp.Select()
                        dtAul.Rows.Add(drComp.ItemArray)
                    Next
                    ' Emptied after copying so the same component lines are not added again on a
                    ' later save.
                    MyDataTPV.MLineasPedidoComp.Rows.Clear()
                End If
                aul.Data = dtAul
                aul.EntityName = GrdTPV.EntityName
                aul.Name = "AlbLin"
                au.UpdateDataInfo.Add(aul)
                tb.Update(au, Nothing)


                ' Leaves edit mode before Action_NuevaVenta starts a fresh sale.
                RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Query
                ExpertisApp.GenerateMessage("Venta aparcada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Action_NuevaVenta()

            Else
                ' Payments already exist, so the sale is not parked and the parked list is shown.
                VisualizarTicketsAparcados()

            End If
        Else
            VisualizarTicketsAparcados()

        End If

    End Sub


    ''' <summary>
    ''' Needs a loyalty card on the session. An unsaved sale is first stored as parked, using the
    ''' same header-plus-lines pattern as Action_Aparcar, then reloaded through Requery, so the
    ''' points dialog gets a persisted IDAlbaran.
    ''' </summary>
    Protected Overridable Sub Action_AsigPuntos()
        If Engine.Length(MyDataTPV.IDTarjetaFidelizacion) > 0 Then
            Dim FAP As New frmPuntosMarketingTPV()

            If RecordsState <> RecordsState.Query Then

                Dim eng As New Engine.BE.DataEngine, upd As New Engine.UpdateData
                CurrentRow("Aparcado") = True
                upd.Data = CurrentData()
                upd.EntityName = EntityName
                upd.Name = "AlbCab"

                Dim dtNew As DataTable
                dtNew = CType(GrdTPV.DataSource, DataTable).Copy()
                Dim updNew As New Engine.UpdatedData
                If Not MyDataTPV.MLineasPedidoComp Is Nothing AndAlso MyDataTPV.MLineasPedidoComp.Rows.Count > 0 Then
                    Dim drFRP As DataRow()
                    drFRP = MyDataTPV.MLineasPedidoComp.Select()
                    Dim i As Integer
                    For i = 0 To drFRP.Length - 1
                        Dim drN As DataRow
                        drN = drFRP(i)
                        dtNew.Rows.Add(drN.ItemArray)
                    Next
                    MyDataTPV.MLineasPedidoComp.Rows.Clear()
                End If
                updNew.Data = dtNew
                updNew.EntityName = GrdTPV.EntityName
                updNew.Name = "AlbLin"
                upd.UpdateDataInfo.Add(updNew)
                eng.Update(upd, Nothing)
                RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Query
                Requery.InvokeOnClick()
            End If
            FAP.IDCliente = CurrentRow("IDCliente") & String.Empty
            FAP.DescCliente = CurrentRow("DescCliente") & String.Empty
            FAP.IDTarjeta = CurrentRow("IdTarjetaFidelizacion") & String.Empty
            ' CInt requires IDAlbaran to be set, which the save above ensures for a new sale.
            FAP.IDAlbaran = CInt(CurrentRow("IDAlbaran"))
            If FAP.ShowDialog() = DialogResult.OK Then
                ' After points are assigned, the same delivery note is reloaded, and then only the
                ' in-memory Aparcado flag is cleared; it is not saved here.
                Me.GotoRecord(Engine.DataProviderActions.SameRecord, New Engine.NumberFilterItem("IDAlbaran", CurrentRow("IDAlbaran")), Nothing)
                CurrentRow("Aparcado") = False
            End If

        Else
            ExpertisApp.GenerateMessage("No hay ninguna Tarjeta de Fidelización asociada a esta venta.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' The vendor can change only in AddNew state with an empty grid. OK applies the new
    ''' configuration, Cancel leaves everything as it was, and any other result disables MainPanel.
    ''' </summary>
    Protected Overridable Sub Action_CambioVendedor()
        Dim result As DialogResult
        If RecordsState = RecordsState.AddNew AndAlso GrdTPV.RecordCount = 0 Then
            Dim fscg As New FrmSelCentroGest
            result = fscg.ShowDialog()
            If result = DialogResult.OK Then
                MyDataTPV.IDCentroGestion = fscg.CentroGestion
                MyDataTPV.DescCentroGestion = fscg.DescCentroGestion
                MyDataTPV.IDVendedor = fscg.Vendedor
                MyDataTPV.IDMaquina = fscg.Maquina
                MyDataTPV.LogoEmpresa = fscg.Logo
                MyDataTPV.DescVendedor = fscg.DescVendedor
                ULblVendedor.Text = MyDataTPV.DescVendedor
                MyDataTPV.IDCierre = fscg.IDCierre

                Dim dataContadores As New TPV.ControlTPV.DataGetContadoresTPV(MyDataTPV.IDCentroGestion, MyDataTPV.IDVendedor, MyDataTPV.IDMaquina)
                ' Counters are fetched for the chosen centre, vendor and machine. The
                ' delivery-note counter goes into the new header row, and the invoice counter
                ' seeds both the current and the origin invoice counter.
                dataContadores = ExpertisApp.ExecuteTask(Of ControlTPV.DataGetContadoresTPV, ControlTPV.DataGetContadoresTPV) _
                              (AddressOf GetContadoresTPV, dataContadores)
                MyDataTPV.IDContadorAlbaranVentaTPV = dataContadores.IDContadorAlbaranTPV
                MyDataTPV.IDContadorFacturaVentaTPV = dataContadores.IDContadorFacturaTPV
                MyDataTPV.IDContadorFacturaVentaOriginTPV = dataContadores.IDContadorFacturaTPV

                ' Must run before the next line, because NAlbaran is read back from the ULblTicket
                ' label that this call fills.
                ShowNAlbaranContador()

                MyDataTPV.NAlbaran = ULblTicket.Text

                MyDataTPV.HeaderNewRow.Rows(0)("IDContador") = MyDataTPV.IDContadorAlbaranVentaTPV

                ' Browsing is limited to the chosen management centre, with an IsNullFilterItem on
                ' IDVendedor.
                Dim f As New Engine.Filter
                f.Add(New Engine.IsNullFilterItem("IDVendedor", False))
                f.Add("IDCentroGestion", MyDataTPV.IDCentroGestion)
                Me.FilterCriteria = f
                ' The pending blank record is cancelled, and mblnCambioVendedor is True only
                ' during Action_NuevaVenta so that call can tell it runs from a vendor change.
                Cancel.InvokeOnClick()
                mblnCambioVendedor = True
                Action_NuevaVenta()
                mblnCambioVendedor = False

            ElseIf result = DialogResult.Cancel Then
                Exit Sub
            Else
                MainPanel.Enabled = False
                ExpertisApp.GenerateMessage("Debe completar la configuración para realizar ventas.", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        Else
            ExpertisApp.GenerateMessage("No se puede cambiar el vendedor en estos momentos.{0}Debe terminar la venta actual o cancelarla.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, vbNewLine)
        End If
    End Sub

    Protected Overridable Sub Action_Salir()
        If mblnModoEdicionSinNavegacion Then
            ' The double Not reduces to "no payment rows", so exit is blocked only in
            ' edit-without-navigation mode when nothing is paid and the sale is not parked; a null
            ' Aparcado counts as not parked.
            If Not (Not CBool(MyDataTPV.MFormasPagoTPV Is Nothing OrElse MyDataTPV.MFormasPagoTPV.Rows.Count = 0)) AndAlso Not CBool(Engine.Global.Nz(CurrentRow("Aparcado"), False)) Then
                ExpertisApp.GenerateMessage("Debe Cobrar la Venta o aparcarla antes de salir.", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Else
                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Imports the pending lines of a sales order chosen in FrmLecturaPedido, and only while no
    ''' payments are recorded.
    ''' </summary>
    Protected Overridable Sub Action_Pedidos()
        If (MyDataTPV.MFormasPagoTPV Is Nothing OrElse MyDataTPV.MFormasPagoTPV.Rows.Count = 0) Then
            Dim FLP As New FrmLecturaPedido
            FLP.IDMaquina = MyDataTPV.IDMaquina
            If FLP.ShowDialog() = DialogResult.OK Then

                Dim ds As List(Of Cyrinex.Expertis.Business.TPV.ControlTPV.DataArticuloPedidoTPV)
                Dim nPedido As String = FLP.NPedido


                ds = ExpertisApp.ExecuteTask(Of DataImportPedido, List(Of DataArticuloPedidoTPV))(AddressOf ImportarPedidoVenta, New DataImportPedido(nPedido, FLP.Agrupado))
                If Not ds Is Nothing AndAlso ds.Count > 0 Then


                    Dim dtAlbLin As DataTable = CType(Me.GrdTPV.DataSource, DataTable)
                    Dim drsL As List(Of DataRow)
                    ' The whole import is refused if any grid line already carries the order
                    ' number of the first returned item.
                    drsL = (From c In dtAlbLin _
                              Where (Not IsDBNull(c.Item("NPedido")) AndAlso ds(0).NPedido = c.Item("NPedido")) _
                              Select c).ToList()

                    If drsL.Count > 0 Then
                        ExpertisApp.GenerateMessage("El Pedido indicado ya ha sido incluido.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If


                    Dim bdcab As New Engine.BusinessData(CurrentRow)
                    bdcab("Fecha") = CurrentRow("FechaAlbaran")
                    bdcab("Ticket") = True
                    Dim IDOrdenLinea As Integer = Engine.Global.Nz(dtAlbLin.Compute("MAX(IDOrdenLinea)", Nothing), 0)

                    For Each dv As DataArticuloPedidoTPV In ds
                        Dim bIns As Boolean = True
                        ' Items that carry an order-line id are skipped when that order line is
                        ' already in the grid; items without one are always added.
                        If Engine.Global.Nz(dv.IDLineaPedido, 0) <> 0 Then ' o lo que sea para indicar que es un pedido
                            Dim drsLw As List(Of DataRow)
                            drsLw = (From c In dtAlbLin _
                                     Where (Not IsDBNull(c.Item("IDLineaPedido")) AndAlso dv.IDLineaPedido = c.Item("IDLineaPedido")) _
                                     Select c).ToList()

                            If drsLw.Count > 0 Then bIns = False
                        End If
                        If bIns = True Then

                            IDOrdenLinea = IDOrdenLinea + 1
                            Dim dr As DataRow = dtAlbLin.NewRow
                            dr("IDAlbaran") = CurrentRow("IDAlbaran")

                            dr("IDFormaPago") = CurrentRow("IDFormaPago")
                            dr("IDCondicionPago") = CurrentRow("IDCondicionPago")
                            dr("IDOrdenLinea") = IDOrdenLinea
                            dr("IDTarifa") = CurrentRow("IDTarifa")
                            dr("Regalo") = False

                            dr("TipoLineaAlbaran") = BusinessEnum.enumavlTipoLineaAlbaran.Articulo
                            ' Grouped items become non-billable gift component lines at zero
                            ' price.
                            If dv.Agrupado = True Then
                                dr("Facturable") = False
                                dr("TipoLineaAlbaran") = BusinessEnum.enumavlTipoLineaAlbaran.Componente
                                dr("Precio") = 0
                                dr("PVP") = 0
                                dr("Regalo") = True
                            End If

                            Dim bdln As New Engine.BusinessData(dr)

                            Dim dti As New DataBusinesRulesImportPV(bdln, bdcab, dv)

                            ' The order-import business rules fill the line from the header data
                            ' and the imported item. Every grid column is then copied back from
                            ' the result.
                            bdln = ExpertisApp.ExecuteTask(Of DataBusinesRulesImportPV, Engine.BusinessData)(AddressOf ApplyBusinessRulesAddLineaPedido, dti)

                            For Each dc As DataColumn In dtAlbLin.Columns
                                dr(dc.ColumnName) = bdln(dc.ColumnName)
                            Next

                            dr("IDTipoLinea") = MyDataTPV.MTipoLinea
                            ' Component lines go to MLineasPedidoComp, which is rebuilt with the
                            ' grid schema when empty, and the others go into the grid. Both kinds
                            ' still use up an IDOrdenLinea number.
                            If dv.Agrupado = True Then
                                If (MyDataTPV.MLineasPedidoComp.Rows.Count = 0) Then
                                    MyDataTPV.MLineasPedidoComp = dtAlbLin.Clone()
                                End If
                                MyDataTPV.MLineasPedidoComp.Rows.Add(dr.ItemArray)
                            Else

                                dtAlbLin.Rows.Add(dr)
                            End If
                        End If
                    Next


                    RefreshQuanityAmounts()


                Else
                    ExpertisApp.GenerateMessage("No hay lineas Pendientes para el Pedido Seleccionado.", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                End If
            Else
            End If
        Else
        End If
    End Sub

    Protected Overridable Sub Action_BorrarLinea()
        ' Deletes only when a grid row is current, then recomputes totals.
        If Not GrdTPV.Row = -1 Then
            GrdTPV.Delete()
            RefreshQuanityAmounts()
        End If
    End Sub

    ''' <summary>
    ''' Opens the returns dialog with the current sale state while no payments are recorded. On OK
    ''' the session object is replaced by the one the dialog returns, before any line is processed.
    ''' </summary>
    Protected Overridable Sub Action_Devoluciones()
        If (MyDataTPV.MFormasPagoTPV Is Nothing OrElse MyDataTPV.MFormasPagoTPV.Rows.Count = 0) Then

            Dim frmDev As New frmDevolucionTPV
            If Length(CurrentRow("IDAlbaran")) > 0 Then
                frmDev.IDAlbaran = CurrentRow("IDAlbaran")
            End If
            frmDev.SelDataTPV = MyDataTPV
            frmDev.IDCliente = CType(CurrentRow("IDCliente"), String)
            frmDev.HayLineasVenta = IIf(GrdTPV.RowCount > 0, True, False)
            frmDev.ShowDialog()
            If frmDev.DialogResult = DialogResult.OK Then

                MyDataTPV = frmDev.SelDataTPV
                MyDataTPV.DevolucionCompleta = frmDev.DevolucionCompleta
                CurrentRow("Texto") = frmDev.Observaciones
                Me.CheckDevolucionCompleta()
                Dim gat As New GestionArticuloTPV
                ' QServida of each returned row takes the returned quantity. Article, tariff and
                ' tax lines are added to the grid table, and component lines go to
                ' MLineasPedidoComp, which is created with the grid schema when empty.
                For Each dr As DataRow In frmDev.Devoluciones.Select
                    dr("QServida") = dr("CantidadDevol")
                    Select Case dr("TipoLineaAlbaran")
                        Case Business.BusinessEnum.enumavlTipoLineaAlbaran.Articulo, _
                             Business.BusinessEnum.enumavlTipoLineaAlbaran.Tarifa, _
                             Business.BusinessEnum.enumavlTipoLineaAlbaran.Tasa
                            gat.DevolucionArticuloAgrupador(MyDataTPV.MTipoLinea, CurrentRow, CType(GrdTPV.DataSource, DataTable), dr)
                        Case Business.BusinessEnum.enumavlTipoLineaAlbaran.Componente
                            If MyDataTPV.MLineasPedidoComp.Rows.Count = 0 Then
                                MyDataTPV.MLineasPedidoComp = CType(GrdTPV.DataSource, DataTable).Clone()
                            End If
                            gat.DevolucionArticuloComponente(MyDataTPV.MTipoLinea, CurrentRow, MyDataTPV.MLineasPedidoComp, dr)
                    End Select
                Next
                RefreshQuanityAmounts()
            End If
        End If

    End Sub

    Protected Overridable Sub Action_Almacenes()

        Dim fga As New frmGestionAlmacenTPV
        fga.SelDataTPV = MyDataTPV
        ' The article of the current line, if any, is offered to the warehouse dialog.
        If GrdTPV.RowCount > 0 AndAlso GrdTPV.Row <> -1 Then
            fga.IDArticulo = CType(GrdTPV.GetValue("IDArticulo"), String)
        End If
        fga.Tarifas = CType(cboTarifa.DataSource, DataTable)
        If fga.ShowDialog() = DialogResult.OK Then
            If Engine.Length(fga.IDArticulo) > 0 AndAlso Engine.Length(fga.IDAlmacen) > 0 _
                    AndAlso GrdTPV.Row <> -1 AndAlso GrdTPV.RowCount > 0 Then

                ' The warehouse is applied only when the dialog's article is the current line's
                ' article. This comparison ignores case under Option Compare Text.
                If GrdTPV.GetValue("IDArticulo") = fga.IDArticulo Then
                    ' Business rules get the new and the old warehouse before the value is
                    ' written, so they must run first.
                    GrdTPV.InvokeBusinessRules("IDAlmacen", fga.IDAlmacen, GrdTPV.GetValue("IDAlmacen"))
                    GrdTPV.SetValue("IDAlmacen", fga.IDAlmacen)

                End If
            End If
        End If
    End Sub

    Protected Overridable Sub Action_Clientes()

        Dim fdc As New frmDatosClienteTPV
        ' The dialog edits a detached row built from a clone of the header schema, so CurrentRow
        ' stays unchanged unless the dialog returns OK.
        Dim dtCabeceraService As DataTable = CurrentData.Clone()

        fdc.DrCabecera = dtCabeceraService.NewRow()
        fdc.DrCabecera.ItemArray = Me.CurrentRow.ItemArray
        fdc.DtLineas = CType(GrdTPV.DataSource, DataTable)
        fdc.SelDataTPV = MyDataTPV
        If fdc.ShowDialog() = DialogResult.OK Then

            ' A new customer also resets the session currency and the number of amount decimals,
            ' using that currency's data for today.
            If CurrentRow("IDCliente") <> fdc.DrCabecera("IDCliente") Then

                mIDClienteTPV = fdc.DrCabecera("IDCliente")
                MyDataTPV.IDCliente = mIDClienteTPV
                Dim dmo As New Business.General.Moneda.DatosObtenerMoneda()

                MyDataTPV.IDMoneda = fdc.DrCabecera("IDMoneda")
                dmo.IDMoneda = MyDataTPV.IDMoneda
                dmo.Fecha = Today.Date
                Dim mi As Business.General.MonedaInfo = ExpertisApp.ExecuteTask(Of Business.General.Moneda.DatosObtenerMoneda, Business.General.MonedaInfo)(AddressOf Business.General.Moneda.ObtenerMoneda, dmo)
                MyDataTPV.NDecimalesImporte = mi.NDecimalesImporte

            End If


            ' The edited lines are copied and rebound to the grid, and the header takes every
            ' edited value. Ticket is True only when a tariff is selected and its TarifaPVP flag
            ' is set.
            Dim mytable As DataTable = fdc.DtLineas.Copy()
            CurrentRow.ItemArray = fdc.DrCabecera.ItemArray
            If Not (cboTarifa.SelectedItem Is Nothing) AndAlso CBool(Engine.Global.Nz(cboTarifa.SelectedItem("TarifaPVP"), False)) Then
                CurrentRow("Ticket") = True
            Else
                CurrentRow("Ticket") = False
            End If

            GrdTPV.DataSource = mytable
            CheckColumnsPVP()
            RefreshQuanityAmounts()
        End If
    End Sub


    ''' <summary>
    ''' The card read sets the card and customer both on the session object and on the header row.
    ''' </summary>
    Protected Overridable Sub Action_Tarjeta()

        Dim FLT As New FrmLecturaTarjeta()
        If FLT.ShowDialog() = DialogResult.OK Then
            MyDataTPV.IDTarjetaFidelizacion = FLT.IDTarjeta
            MyDataTPV.IDCliente = FLT.IDCliente
            CurrentRow("IDCliente") = MyDataTPV.IDCliente
            CurrentRow("IDTarjetaFidelizacion") = MyDataTPV.IDTarjetaFidelizacion

        End If

    End Sub

    Protected Overridable Sub Action_AbriCajon()
        ' The drawer opens only when MyDataTPV.VisorCajonTPVOPOS is set. Any exception from the
        ' device is caught and ignored, so the sale goes on either way.
        If MyDataTPV.VisorCajonTPVOPOS Then
            Try
                Dim myDrawer As Cajon = New Cajon
                myDrawer.Open(1000)
                myDrawer.AbrirCajon()
                myDrawer.close()
            Catch ex As Exception
            End Try
        Else
        End If
    End Sub

#End Region

End Class
