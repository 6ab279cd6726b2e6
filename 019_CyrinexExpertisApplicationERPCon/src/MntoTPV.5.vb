' Builds and configures a point-of-sale sales form: it loads the startup settings, the payment
' forms, the VAT types and the tariffs, and sets read-only or edit-without-navigation mode from
' the current sale's close and cash-count state. It also scales the company logo into its picture
' box and expands lines that reference a sales order into gift lines. State is shared through
' MyDataTPV and CurrentRow. CheckParams must fill IDMaquina and IDCentroGestion before
' ConfigurarModoEdicionSinNavegacion calls LoadDtFormasPagoTPV, which filters on them. Option
' Compare Text makes every string comparison here, including button names and the program alias,
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.UI.ProgramManager
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.DataEngine
Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Business.TPV.ControlTPV
Imports Cyrinex.Expertis.Engine
Imports System.IO

Partial Public Class MntoTPV
    Inherits SimpleMnto


    ''' <summary>
    ''' Scans the grid for rows that carry an order ID but no order line ID and imports each such
    ''' order's articles. Every article becomes a non-billable gift line with zero price, built by
    ''' the business rules and collected in MyDataTPV.MLineasPedidoComp.
    ''' </summary>
    Protected Overridable Sub LoadPedidosTPV()

        ' Clone copies only the grid's schema, so every call starts with an empty composed list
        ' shaped like the grid rows.
        MyDataTPV.MLineasPedidoComp = CType(GrdTPV.DataSource, DataTable).Clone
        Dim mDtLineasTPV As DataTable = CType(GrdTPV.DataSource, DataTable)

        ' Select without arguments returns an array snapshot of all rows.
        For Each row As DataRow In mDtLineasTPV.Select
            If Length(row("IDPedido")) > 0 AndAlso Length(row("IDLineaPedido")) = 0 Then
                ' The order number is looked up from the ID because the import task works from the
                ' number, not from the ID.
                Dim dtPedido As DataTable = New PedidoVentaCabecera().Filter(New FilterItem("IDPedido", FilterOperator.Equal, row("IDPedido")), Nothing, "NPedido")
                If dtPedido IsNot Nothing AndAlso dtPedido.Rows.Count > 0 Then
                    Dim NPedido As String = CStr(dtPedido.Rows(0)("NPedido"))
                    Dim objDataImportPedido As New DataImportPedido(NPedido, True)
                    Dim ListAPTPV As List(Of DataArticuloPedidoTPV) = ExpertisApp.ExecuteTask(Of DataImportPedido, List(Of DataArticuloPedidoTPV))(AddressOf ImportarPedidoVenta, objDataImportPedido)
                    If ListAPTPV IsNot Nothing AndAlso ListAPTPV.Count > 0 Then
                        Dim dtTPV As DataTable = CType(GrdTPV.DataSource, DataTable)
                        ' The header data passed to the rules is a copy of the current sale, with
                        ' Fecha set from FechaAlbaran and Ticket forced to True.
                        Dim bd As New BusinessData(CurrentRow)
                        bd("Fecha") = CurrentRow("FechaAlbaran")
                        bd("Ticket") = True
                        Dim IDOrdenLinea As Integer = Math.Max(CInt(Nz(dtTPV.Compute("MAX(IDOrdenLinea)", Nothing), 0)), CInt(Nz(MyDataTPV.MLineasPedidoComp.Compute("MAX(IDOrdenLinea)", Nothing), 0)))
                        For Each objArticuloPedidoTPV As DataArticuloPedidoTPV In ListAPTPV
                            IDOrdenLinea += 1
                            Dim newrow As DataRow = MyDataTPV.MLineasPedidoComp.NewRow
                            newrow("IDAlbaran") = CurrentRow("IDAlbaran")
                            newrow("IDFormaPago") = CurrentRow("IDFormaPago")
                            newrow("IDCondicionPago") = CurrentRow("IDCondicionPago")
                            newrow("IDOrdenLinea") = IDOrdenLinea
                            newrow("IDTarifa") = CurrentRow("IDTarifa")
                            newrow("Facturable") = False
                            newrow("TipoLineaAlbaran") = enumavlTipoLineaAlbaran.LineaPagoTPV
                            newrow("Precio") = 0
                            newrow("PVP") = 0
                            newrow("Regalo") = True

                            Dim bdnewrow As New BusinessData(newrow)
                            Dim lineDataPV As New DataBusinesRulesImportPV(bdnewrow, bd, objArticuloPedidoTPV)
                            ' The preset values above are only inputs; the returned BusinessData
                            ' is what the row finally holds.
                            Dim bdnewrowOut As BusinessData = ExpertisApp.ExecuteTask(Of DataBusinesRulesImportPV, BusinessData)(AddressOf ApplyBusinessRulesAddLineaPedido, lineDataPV)
                            ' Copies every grid column from the rule output, so any preset value
                            ' the rules changed is overwritten here.
                            For Each cl As DataColumn In dtTPV.Columns
                                newrow(cl.ColumnName) = bdnewrowOut(cl.ColumnName)
                            Next
                            ' IDTipoLinea is assigned after the copy so the column loop cannot
                            ' overwrite it.
                            newrow("IDTipoLinea") = MyDataTPV.MTipoLinea
                            ' Rows.Add with ItemArray adds a new row built from the values, not
                            ' the detached newrow itself.
                            MyDataTPV.MLineasPedidoComp.Rows.Add(newrow.ItemArray)
                        Next
                    End If
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Scales the stored logo bytes down to fit the picture box while keeping the aspect ratio;
    ''' smaller images keep their size.
    ''' </summary>
    Protected Overridable Sub ConfigureLogo()
        '' Gestionamos el logo
        If Not (MyDataTPV Is Nothing OrElse MyDataTPV.LogoEmpresa Is Nothing) Then
            ' A zero-sized box is skipped because a bitmap needs a positive width and height.
            If PicLogo.ClientSize.Width > 0 AndAlso PicLogo.ClientSize.Height > 0 Then
                Dim mMemoryStream As New MemoryStream(MyDataTPV.LogoEmpresa)
                Dim mImage As Image = Image.FromStream(mMemoryStream)

                Dim nOrigW As Integer = mImage.Width
                Dim nOrigH As Integer = mImage.Height
                Dim nDestW As Integer
                Dim nDestH As Integer

                ' For example, a 400x200 logo in a 200x150 box gets width 200 and height
                ' 200*(200/400)=100; since 100 fits within 150, the result is 200x100.
                If nOrigW > PicLogo.Width Then
                    nDestW = PicLogo.Width
                    nOrigH = Convert.ToInt32(nOrigH * (nDestW / nOrigW))
                Else
                    nDestW = nOrigW
                End If

                ' The height check uses the height already reduced by the width step, so an image
                ' too large on both axes is shrunk twice in proportion.
                If nOrigH > PicLogo.Height Then
                    nDestH = PicLogo.Height
                    nDestW = Convert.ToInt32(nDestW * (nDestH / nOrigH))
                Else
                    nDestH = nOrigH
                End If

                Dim mBMP As New Bitmap(nDestW, nDestH)
                Dim mGraph As Graphics = Graphics.FromImage(mBMP)
                mGraph.DrawImage(mImage, 0, 0, nDestW, nDestH)
                mGraph.Dispose()
                mGraph = Nothing
                mImage.Dispose()
                mMemoryStream.Dispose()
                ' The new bitmap is assigned before the old image is disposed, so the box never
                ' shows a disposed image.
                Dim mOldImage As Image = PicLogo.Image
                PicLogo.Image = mBMP
                If mOldImage IsNot Nothing Then mOldImage.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets both mode flags and, when Hashtable params and a current row exist, copies that row's
    ''' machine, centre, seller and closing into MyDataTPV. It then picks the form mode. It returns
    ''' True in both branches.
    ''' </summary>
    Protected Overridable Function CheckParams() As Boolean
        mblnModoSoloLectura = False
        mblnModoEdicionSinNavegacion = False
        If Not Me.Params Is Nothing AndAlso TypeOf Me.Params Is Hashtable Then
            If Not CurrentRow Is Nothing Then
                MyDataTPV.IDMaquina = CurrentRow("IDTPV")
                MyDataTPV.IDCentroGestion = CurrentRow("IDCentroGestion")
                MyDataTPV.IDVendedor = CurrentRow("IDVendedor")
                MyDataTPV.IDCierre = Nz(CurrentRow("IDCierre"), 0)
                Dim dtCentroGestion As DataTable = New CentroGestion().SelOnPrimaryKey(MyDataTPV.IDCentroGestion)
                If dtCentroGestion.Rows.Count > 0 Then
                    ' Concatenating String.Empty turns a DBNull client into an empty string.
                    mIDClienteTPV = dtCentroGestion.Rows(0)("IDCliente") & String.Empty
                End If
                Dim blnContinueChk As Boolean = True
                ' A sale linked to an existing closing record is decided by that record alone: a
                ' closed one gives read-only mode, an open one gives editing without navigation.
                If Nz(CurrentRow("IDCierre"), 0) <> 0 Then
                    Dim dtCierreTPV As DataTable = New TPVCaja().SelOnPrimaryKey(CurrentRow("IDCierre"))
                    If dtCierreTPV.Rows.Count > 0 Then
                        If CBool(Nz(dtCierreTPV.Rows(0)("Cerrado"), False)) Then
                            ' TPV Cerrada (deshabilitamos todo)
                            ConfigurarModoLectura()
                            mblnModoSoloLectura = True
                            blnContinueChk = False
                        Else
                            ' TPV Sin Cerrar y sin Cerrar Con Arquear (deshabilitamos Navegar y lo ya no se va a poder modificar)
                            ConfigurarModoEdicionSinNavegacion()
                            mblnModoEdicionSinNavegacion = True
                            blnContinueChk = False
                        End If
                    End If
                End If
                ' This is reached when there is no closing or its record is missing; a non-zero
                ' Arqueo then decides read-only mode.
                If blnContinueChk Then
                    ' Se chequea si la venta ya esta Arqueada (no se va a poder modificar)
                    If Nz(CurrentRow("Arqueo"), 0) <> 0 Then
                        ConfigurarModoLectura()
                        mblnModoSoloLectura = True
                    Else
                        ConfigurarModoEdicionSinNavegacion()
                        mblnModoEdicionSinNavegacion = True
                    End If
                End If
            End If
            Return True
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Locks the form for viewing: the side panel, the header and grid editing are disabled, and
    ''' only the charge, exit and print buttons stay visible.
    ''' </summary>
    Protected Overridable Sub ConfigurarModoLectura()

        Me.SplMain.Panel2.Enabled = False
        Me.PnlCab.Enabled = False
        Me.GrdTPV.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.SplHeaderGrid.Panel2Collapsed = True

        Dim mBoton As Button
        ' The loop variable is typed Button, so every control in FlowMainButtons must be a Button
        ' or the cast fails.
        For Each mBoton In FlowMainButtons.Controls
            mBoton.Visible = True
            If Not (mBoton.Name = Me.cnBOTON_NAME_COBRAR OrElse mBoton.Name = Me.cnBOTON_NAME_SALIR OrElse mBoton.Name = Me.cnBOTON_NAME_IMPRIMIR) Then
                mBoton.Visible = False
            ElseIf mBoton.Name = Me.cnBOTON_NAME_COBRAR Then
                mBoton.Text = "Ver Cobros"
            End If
        Next
    End Sub

    ''' <summary>
    ''' Hides the search, new sale, cash movement, points, seller and cash-opening buttons, then
    ''' reloads the payment forms for the current machine.
    ''' </summary>
    Protected Overridable Sub ConfigurarModoEdicionSinNavegacion()

        Dim mBoton As Button
        For Each mBoton In FlowMainButtons.Controls
            If mBoton.Name = Me.cnBOTON_NAME_BUSCAR OrElse mBoton.Name = Me.cnBOTON_NAME_NUEVA_VENTA _
                OrElse mBoton.Name = Me.cnBOTON_NAME_MOVTO_CAJA _
                OrElse mBoton.Name = Me.cnBOTON_NAME_ASIG_PUNTOS _
                OrElse mBoton.Name = Me.cnBOTON_NAME_VENDEDOR _
                OrElse mBoton.Name = Me.cnBOTON_NAME_APERTURA_CAJA Then
                mBoton.Visible = False
            End If
        Next
        Me.LoadDtFormasPagoTPV()

    End Sub

    ''' <summary>
    ''' The selection dialog appears only when no params were passed. OK fills MyDataTPV and the
    ''' list filter and starts a new sale; Cancel marks the window to close; any other result
    ''' disables the main panel.
    ''' </summary>
    Protected Overridable Sub LoadInitialData()
        If Not Me.CheckParams Then
            Exit Sub
        End If
        If IsNothing(Params) Then
            Using mFrmSelCentroGest As New FrmSelCentroGest

            ' Load params
            Dim mDiagRes As DialogResult = mFrmSelCentroGest.ShowDialog()
            If mDiagRes = Windows.Forms.DialogResult.OK Then
                MyDataTPV.IDCentroGestion = mFrmSelCentroGest.CentroGestion
                MyDataTPV.DescCentroGestion = mFrmSelCentroGest.DescCentroGestion
                MyDataTPV.RutaLogoTicket = CStr(Nz(mFrmSelCentroGest.RutaLogoTicket, String.Empty))
                MyDataTPV.IDVendedor = mFrmSelCentroGest.Vendedor
                MyDataTPV.IDMaquina = mFrmSelCentroGest.Maquina
                MyDataTPV.LogoEmpresa = mFrmSelCentroGest.Logo
                MyDataTPV.DescVendedor = mFrmSelCentroGest.DescVendedor
                Me.ULblVendedor.Text = MyDataTPV.DescVendedor
                MyDataTPV.IDCierre = mFrmSelCentroGest.IDCierre

                ' Establecemos el filtro para el listado
                Dim myFilter As New Filter

                ' The list is restricted to the chosen management centre.
                myFilter.Add(New IsNullFilterItem("IDVendedor", False))
                myFilter.Add("IDCentroGestion", MyDataTPV.IDCentroGestion)
                Me.FilterCriteria = myFilter

                Me.Action_NuevaVenta()
            ElseIf mDiagRes = DialogResult.Cancel Then
                mCerrarVentana = True
                Exit Sub
            Else
                Me.MainPanel.Enabled = False
                ExpertisApp.GenerateMessage("Debe completar la configuración para realizar ventas.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
            End If
            End Using
        End If
    End Sub

    Protected Overridable Sub LoadTarifas()
        Dim dataTarifas As DataEngine = New DataEngine
        ' Binds only tariffs whose Vigente flag equals 1.
        Me.cboTarifa.DataSource = dataTarifas.Filter("vfrmMntoTarifaTPV", New FilterItem("Vigente", FilterOperator.Equal, 1), Nothing, Nothing, False, False)

    End Sub

    ''' <summary>
    ''' Machine-specific payment forms take priority, and the management centre's forms are the
    ''' fallback. If neither query returns rows, MFormasPagoLoadedTPV keeps its previous value, and
    ''' nothing is loaded when IDMaquina is empty.
    ''' </summary>
    Protected Overridable Sub LoadDtFormasPagoTPV()
        Dim DtFPCentroGest As DataTable
        If Length(MyDataTPV.IDMaquina) > 0 Then
            DtFPCentroGest = New DataEngine().Filter("vFrmPCCentroGestFP", New FilterItem("IDMaquina", FilterOperator.Equal, MyDataTPV.IDMaquina), Nothing, Nothing, False, False)
            If Not DtFPCentroGest Is Nothing AndAlso DtFPCentroGest.Rows.Count > 0 Then
                MyDataTPV.MFormasPagoLoadedTPV = DtFPCentroGest
            Else
                DtFPCentroGest = New DataEngine().Filter("vFrmCentroGestFP", New FilterItem("IDCentroGestion", FilterOperator.Equal, MyDataTPV.IDCentroGestion), Nothing, Nothing, False, False)
                If Not DtFPCentroGest Is Nothing AndAlso DtFPCentroGest.Rows.Count > 0 Then
                    MyDataTPV.MFormasPagoLoadedTPV = DtFPCentroGest
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores all VAT types in MyDataTPV without a filter.
    ''' </summary>
    Protected Overridable Sub LoadDtTiposIVA()
        Dim dteFormasIVA As DataTable
        ' Obtener los tipos de IVA
        dteFormasIVA = New TipoIva().Filter()
        MyDataTPV.MTiposIVA = dteFormasIVA
    End Sub


    ''' <summary>
    ''' Disconnected mode is chosen when the program alias is TPVDESC, compared case-insensitively.
    ''' It disables the order, return, warehouse and customer buttons and the cnUSERDESCTPV button;
    ''' otherwise it enables them.
    ''' </summary>
    Protected Overridable Sub LoadDesconectadoInfo()
        MyDataTPV.TPVDESCONECTADO = (Me.ProgramInfo.Alias = "TPVDESC")
        If Me.MyDataTPV.TPVDESCONECTADO = True Then
            Dim botonpedidos As Button = Me.BtnPedidos
            Dim botonDevoluciones As Button = Me.BtnDevoluciones
            Dim botonAlmacenes As Button = Me.BtnAlmacenes
            Dim botonClientes As Button = Me.BtnCliente

            botonpedidos.Enabled = False
            botonDevoluciones.Enabled = False
            botonAlmacenes.Enabled = False
            botonClientes.Enabled = False

            ' Indexing element 0 requires MainButtons to contain a button named cnUSERDESCTPV; an
            ' empty match throws.
            Dim btnLocalButton As List(Of Button) = (From b In MyDataTPV.MainButtons _
                                                     Where b.Name = cnUSERDESCTPV _
                                                     Select b).ToList

            btnLocalButton(0).Enabled = False
        Else

            Dim botonpedidos As Button = Me.BtnPedidos
            Dim botonDevoluciones As Button = Me.BtnDevoluciones
            Dim botonAlmacenes As Button = Me.BtnAlmacenes
            Dim botonClientes As Button = Me.BtnCliente

            botonpedidos.Enabled = True
            botonDevoluciones.Enabled = True
            botonAlmacenes.Enabled = True
            botonClientes.Enabled = True

            Dim btnLocalButton As List(Of Button) = (From b In MyDataTPV.MainButtons _
                                                     Where b.Name = cnUSERDESCTPV _
                                                     Select b).ToList

            btnLocalButton(0).Enabled = True
        End If

        ' The connection is loaded in both modes, after the buttons are set.
        Me.LoadConnection()
    End Sub

    Protected Overridable Sub LoadGridActions()
        ' Registers a grid action that opens the article form filtered on the selected row's
        ' IDArticulo.
        Me.GrdTPV.Actions.Add("Abrir Artículo", AddressOf Me.AccionAbrirArticulo, ExpertisApp.GetIcon("xArticulos.ico", Nothing))
    End Sub

    Protected Overridable Sub AccionAbrirArticulo()
        ExpertisApp.OpenForm("MARTICULO", New FilterItem("IDArticulo", FilterOperator.Equal, Me.GrdTPV.GetValue("IDArticulo")), Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The main label shows DesglosarImporte rounded to two decimals. The units label shows the
    ''' absolute value of the summed QServida column, so a net negative quantity still displays as
    ''' positive.
    ''' </summary>
    Protected Overridable Sub RefreshQuanityAmounts()

        Me.LblMainQuantity.Text = Format(Nz(Math.Round(Me.DesglosarImporte(), 2), "0.00"), "#0.00")
        Me.LblUnits.Text = Format(Nz(Math.Abs(Math.Round(Me.GrdTPV.GetTotal(Me.GrdTPV.Columns("QServida"), Janus.Windows.GridEX.AggregateFunction.Sum), 2)), "0.00"), "#0.00")
    End Sub

#Region " Windows Form Designer generated code "

    Public WithEvents SplMain As System.Windows.Forms.SplitContainer
    Public WithEvents PicLogo As System.Windows.Forms.PictureBox
    Public WithEvents BtnDevoluciones As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnPedidos As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnAlmacenes As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnCliente As Cyrinex.Expertis.Engine.UI.Button

#End Region

End Class
