' Runs the point-of-sale payment dialog. The caller supplies the total, the delivery-note header
' and lines, and the shared DataTPV, and the cashier spreads that total over cash, card, gift
' voucher and customer-terms rows. Load binds a sorted copy of the centre's payment forms to
' GrdFormasPago and enables the payment buttons the configuration allows. The keypad fills
' TxtInputData, and each payment action moves that amount into a grid row and recalculates
' NtbEntrega and NtbCambio. Accepting validates, saves header and lines, writes the payment lines,
' then records generated and presented vouchers, in that order. Option Compare Text makes every
' string comparison below case-insensitive, including button names and tags.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Engine.UI

Public Class frmCobrar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Amount to collect, set by the caller through Total; a negative value means a refund. After
    ''' accepting or parking it is overwritten with the amount in NtbEntrega, so the caller reads
    ''' back what was handed over.
    ''' </summary>
    Protected MDblTotal As Double
    Protected MDblEntregado As Double
    ''' <summary>
    ''' Vouchers issued by this form, either for a refund or as change from a larger presented
    ''' voucher. It stays Nothing until frmGenerarValeTPV returns OK. Its rows become negative
    ''' payment lines and are then saved by ComprobarValeGenerado.
    ''' </summary>
    Protected MDtVale As DataTable
    ''' <summary>
    ''' Vouchers the customer presents as payment. It starts as an empty table, so the checks below
    ''' test Rows.Count rather than only Nothing. The first accepted voucher replaces it with the
    ''' dialog's own table.
    ''' </summary>
    Protected MDtValePedido As New DataTable
    Protected MBlnEditandogrid As Boolean

    ''' <summary>
    ''' Shared TPV state: configured payment forms, the payment buttons, and the centre and
    ''' delivery-note IDs. GuardarCambios also writes the delivered, total and change amounts and
    ''' the saved payment table back into it.
    ''' </summary>
    Protected MSelDataTPV As DataTPV
    ''' <summary>
    ''' Becomes True only through the accept-and-invoice button; GuardarAlbaran reads it to mark the
    ''' header row as an invoice.
    ''' </summary>
    Protected MEsFactura As Boolean = False
    ''' <summary>
    ''' Header table of the delivery note. Row 0 supplies IDCliente and receives TipoDocumento,
    ''' Aparcado and IDContador before saving.
    ''' </summary>
    Protected MActualTable As DataTable
    Protected MLineas As DataTable
    ''' <summary>
    ''' True when a customer-terms payment is offered. The caller may set it, and
    ''' ConfigureFormasPago also turns it on when the refund configuration has a SegunCliente row.
    ''' </summary>
    Protected MSegunCliente As Boolean = False
    Protected MValeGenerado As Boolean = False
    Protected mImprimirAparcar As Boolean

    Public Property SelDataTPV() As DataTPV
        Get
            Return MSelDataTPV
        End Get
        Set(ByVal Value As DataTPV)
            MSelDataTPV = Value
        End Set
    End Property

    Public Property Total() As Double
        Get
            Return MDblTotal
        End Get
        Set(ByVal Value As Double)
            MDblTotal = Value
        End Set
    End Property

    Public Property Entregado() As Double
        Get
            Return MDblEntregado
        End Get
        Set(ByVal Value As Double)
            MDblEntregado = Value
        End Set
    End Property

    Public ReadOnly Property EsFactura() As Boolean
        Get
            Return MEsFactura
        End Get
    End Property

    Public WriteOnly Property ActualTable() As DataTable
        Set(ByVal Value As DataTable)
            MActualTable = Value
        End Set
    End Property

    Public WriteOnly Property Lineas() As DataTable
        Set(ByVal Value As DataTable)
            MLineas = Value
        End Set
    End Property

    Public WriteOnly Property SegunCliente() As Boolean
        Set(ByVal Value As Boolean)
            MSegunCliente = Value
        End Set
    End Property

    Public ReadOnly Property ValeGenerado() As Boolean
        Get
            Return MValeGenerado
        End Get
    End Property

    ''' <summary>
    ''' Tells the caller the form closed through the print-and-park button, where only header and
    ''' lines were saved and no payment lines.
    ''' </summary>
    Public ReadOnly Property ImprimirAparcar() As Boolean
        Get
            Return mImprimirAparcar
        End Get
    End Property

#Region "Métodos de Carga del Formulario"

    ''' <summary>
    ''' Uses a larger bold font for the three amounts and a smaller one for the voucher fields.
    ''' </summary>
    Protected Overridable Sub LoadFormatos()
        Dim FontDatos As New System.Drawing.Font("Verdana", 16, FontStyle.Bold)
        Me.LblTotal.Font = FontDatos
        Me.LblEntrega.Font = FontDatos
        Me.LblCambio.Font = FontDatos
        Me.NtbTotal.Font = FontDatos
        Me.NtbEntrega.Font = FontDatos
        Me.NtbCambio.Font = FontDatos

        Dim FontVale As New System.Drawing.Font("Verdana", 12, FontStyle.Bold)
        Me.LblValeGenerado.Font = FontVale
        Me.TxtValeGenerado.Font = FontVale
        Me.LblValePedido.Font = FontVale
        Me.TxtValePedido.Font = FontVale
    End Sub

    ''' <summary>
    ''' Shows the total. For a refund (negative total), neither NtbEntrega nor the grid's Entrega
    ''' column can be typed into, so refund amounts only come from the payment buttons and the
    ''' voucher dialog. The text box is compared with 0 through VB's implicit string-to-Double
    ''' conversion.
    ''' </summary>
    Protected Overridable Sub LoadDatos()
        Me.NtbTotal.Text = MDblTotal
        If Me.NtbTotal.Text < 0 Then
            Me.NtbEntrega.ReadOnly = True
            Me.GrdFormasPago.Columns("Entrega").EditType = Janus.Windows.GridEX.EditType.NoEdit
        End If
    End Sub

    ''' <summary>
    ''' Needs at least one payment form loaded for the centre. Otherwise it warns, naming the
    ''' centre, and sets DialogResult to Cancel; ConfigureFormasPago is then not called, so the grid
    ''' gets no payment rows from here.
    ''' </summary>
    Protected Overridable Sub LoadFormasPago()
        If (MSelDataTPV.MFormasPagoLoadedTPV IsNot Nothing AndAlso MSelDataTPV.MFormasPagoLoadedTPV.Rows.Count > 0) Then
            ConfigureFormasPago(MSelDataTPV.MFormasPagoLoadedTPV)
        Else
            ExpertisApp.GenerateMessage("No se han configurado formas de pago para el centro de gestión: |.|Por favor, revise la configuración." _
                    , MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MSelDataTPV.IDCentroGestion, Chr(13) & Chr(10))
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    ''' <summary>
    ''' Adds the working columns Entrega and PredCliente to the loaded configuration table when
    ''' missing, and zeroes them on every row, so each opening starts with nothing paid. These
    ''' changes are made on the table held by MSelDataTPV. The grid is bound to a sorted copy, not
    ''' to that table.
    ''' </summary>
    Protected Overridable Sub ConfigureFormasPago(ByVal DtFP As DataTable)
        If Not DtFP.Columns.Contains("Entrega") Then
            DtFP.Columns.Add("Entrega", GetType(System.Double))
        End If
        If Not DtFP.Columns.Contains("PredCliente") Then
            DtFP.Columns.Add("PredCliente", GetType(System.Boolean))
        End If

        Dim dr As DataRow
        ' Select with no filter returns every row.
        For Each dr In DtFP.Select
            dr("Entrega") = 0
            dr("PredCliente") = 0
        Next

        Dim DtFormasPagoOrdenada As DataTable
        '**-------------------------------- CREAR DATOS
        DtFormasPagoOrdenada = DtFP.Clone

        'Añadimos los registro Preestablecidos
        Dim mydr As DataRow
        ' The descending sort on the three flags puts the default cash row first, then the default
        ' card and voucher rows. Later code takes element 0 of each PredContado, PredTarjeta or
        ' PredVale match. ItemArray copies values, so the source rows are not shared with the
        ' grid.
        For Each mydr In DtFP.Select("", "PredContado DESC, PredTarjeta DESC, PredVale DESC")
            DtFormasPagoOrdenada.Rows.Add(mydr.ItemArray)
        Next

        ' The customer-terms option is a row built here, with ID SGCLIE and PredCliente 1, rather
        ' than one from configuration. It borrows IDCentroGestion from row 0, which exists when
        ' this is called from LoadFormasPago.
        If MSegunCliente Then
            'Para Devoluciones. Si es de tickets, hay venta segun cliente
            Dim drSegCli As DataRow = DtFormasPagoOrdenada.NewRow
            drSegCli("IDCentroGestion") = DtFormasPagoOrdenada.Rows(0).Item("IDCentroGestion")
            drSegCli("IDFormaPago") = "SGCLIE"
            drSegCli("DescFormaPago") = "Según Cliente"
            drSegCli("PredContado") = 0
            drSegCli("PredTarjeta") = 0
            drSegCli("PredVale") = 0
            drSegCli("Entrega") = 0
            drSegCli("PredCliente") = 1
            DtFormasPagoOrdenada.Rows.Add(drSegCli)
        ElseIf MSelDataTPV.MFormasPagoDevolTPV IsNot Nothing AndAlso MSelDataTPV.MFormasPagoDevolTPV.Rows.Count > 0 Then
            Dim FilasClientes As DataRow()
            FilasClientes = MSelDataTPV.MFormasPagoDevolTPV.Select("SegunCliente = 1")
            If FilasClientes.Length > 0 Then
                'Para Devoluciones. Si es de tickets, hay venta segun cliente
                Dim drSegCli As DataRow = DtFormasPagoOrdenada.NewRow
                drSegCli("IDCentroGestion") = DtFormasPagoOrdenada.Rows(0).Item("IDCentroGestion")
                drSegCli("IDFormaPago") = "SGCLIE"
                drSegCli("DescFormaPago") = "Según Cliente"
                drSegCli("PredContado") = 0
                drSegCli("PredTarjeta") = 0
                drSegCli("PredVale") = 0
                drSegCli("Entrega") = 0
                drSegCli("PredCliente") = 1
                DtFormasPagoOrdenada.Rows.Add(drSegCli)

                MSegunCliente = True
            End If
        End If

        ' Commits the built rows so they count as unchanged before the cashier edits Entrega.
        DtFormasPagoOrdenada.AcceptChanges()

        'si solo hay una forma de pago le cargo la cantidad de entrega
        If DtFormasPagoOrdenada.Rows.Count = 1 Then
            DtFormasPagoOrdenada.Rows(0).Item("Entrega") = Me.MDblTotal
            DtFormasPagoOrdenada.AcceptChanges()
            Me.NtbEntrega.Text = Me.MDblTotal
        End If

        Me.GrdFormasPago.DataSource = DtFormasPagoOrdenada
    End Sub

#End Region

#Region "Métodos de Acción"

    ''' <summary>
    ''' Rejects when less than the absolute total was delivered while the change box shows 0, or
    ''' when change is negative (money still owed). Example: total 50 with 40 delivered and change
    ''' -10 fails; 60 delivered and change 10 passes. A refund with 0 delivered and positive change
    ''' also needs a generated voucher.
    ''' </summary>
    Protected Overridable Function Comprobaciones() As Boolean
        If (Math.Abs(CDbl(Me.NtbTotal.Text)) > Me.NtbEntrega.Text AndAlso Me.NtbCambio.Text = 0) OrElse Me.NtbCambio.Text < 0 Then
            ExpertisApp.GenerateMessage("La cantidad de entrega no es válida.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        ElseIf Me.NtbEntrega.Text = 0 AndAlso Me.NtbCambio.Text > 0 AndAlso (MDtVale Is Nothing OrElse MDtVale.Rows.Count = 0) Then
            ExpertisApp.GenerateMessage("No se ha generado un vale para la devolución actual.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Opens the voucher-generation dialog for a positive change amount; it is used when a
    ''' presented voucher is worth more than what is owed. On OK, the dialog's table replaces
    ''' MDtVale and row 0's voucher ID is shown. Cancelling leaves MDtVale as it was.
    ''' </summary>
    Protected Overridable Sub GenerarValeParam(ByVal Cambio As Double)
        If Cambio > 0 Then
            Dim ValeGenerado As New frmGenerarValeTPV
            ValeGenerado.Albaran = Me.MSelDataTPV.IDAlbaran
            ValeGenerado.DatosVale = MDtVale
            ValeGenerado.Importe = Cambio
            ValeGenerado.CentroGestion = MSelDataTPV.IDCentroGestion
            If ValeGenerado.ShowDialog = DialogResult.OK Then
                Me.MDtVale = ValeGenerado.DatosVale
                Me.TxtValeGenerado.Text = Me.MDtVale.Rows(0)("IDVale")
                Me.LblValeGenerado.Visible = True
                Me.TxtValeGenerado.Visible = True
            End If
        Else
            ExpertisApp.GenerateMessage("No se puede generar vale, no hay importe de cambio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Builds the empty table of payment lines that AlbaranVentaFormaPago.Update receives.
    ''' GuardarCambios fills IDAlbaran, IDBancoPropio, IDFormaPago and Importe, and per case
    ''' Entregado, IDVale or SegunCliente; it never sets the other columns.
    ''' </summary>
    Protected Overridable Function GenerarDtAlbFormaPago() As DataTable
        Dim dtFormaPago As New DataTable("AlbaranVentaFormaPago")

        dtFormaPago.Columns.Add("IDAlbVentaFormaPago", GetType(System.Int32))
        dtFormaPago.Columns.Add("IDAlbaran", GetType(System.Int32))
        dtFormaPago.Columns.Add("IDBancoPropio", GetType(System.String))
        dtFormaPago.Columns.Add("IDFormaPago", GetType(System.String))
        dtFormaPago.Columns.Add("Importe", GetType(System.Double))
        dtFormaPago.Columns.Add("ImporteA", GetType(System.Double))
        dtFormaPago.Columns.Add("ImporteB", GetType(System.Double))
        dtFormaPago.Columns.Add("IDVale", GetType(System.String))
        dtFormaPago.Columns.Add("SegunCliente", GetType(System.Boolean))
        dtFormaPago.Columns.Add("Entregado", GetType(System.Double))

        Return dtFormaPago
    End Function

    ''' <summary>
    ''' Saves header (MActualTable) and lines (MLineas) in one BE.Update call, with the lines
    ''' registered as a child UpdatedData of the header update. When invoicing, row 0 of the header
    ''' first gets TipoDocumento Factura. Used by both accept and print-and-park.
    ''' </summary>
    Protected Overridable Sub GuardarAlbaran()
        Dim BE As New Cyrinex.Expertis.Engine.BE.DataEngine
        Dim upd As New Cyrinex.Expertis.Engine.UpdateData
        If (Me.MEsFactura AndAlso Me.MActualTable IsNot Nothing AndAlso Me.MActualTable.Rows.Count > 0) Then
            Me.MActualTable.Rows(0).Item("TipoDocumento") = Lornezo.Business.BusinessEnum.enumTipoDocumento.Factura
        End If
        upd.Data = Me.MActualTable
        upd.EntityName = "AlbaranVentaCabecera"
        upd.Name = "AlbCab"
        Dim updData As New UpdatedData
        updData.Data = Me.MLineas
        updData.EntityName = "AlbaranVentaLinea"
        updData.Name = "AlbLin"
        upd.UpdateDataInfo.Add(updData)

        BE.Update(upd, Nothing)
    End Sub

    ''' <summary>
    ''' GuardarAlbaran runs first. Then the three amount boxes are copied into MSelDataTPV, and one
    ''' of three cases builds dtFormaPago. That table is saved through AlbaranVentaFormaPago.Update
    ''' and left in MFormasPagoTPV.
    ''' </summary>
    Protected Overridable Sub GuardarCambios()
        'Guardamos la Cabecera del Albaran y las Lineas.
        GuardarAlbaran()
        'Guardamos las FormasPago
        Dim mPago As AlbaranVentaFormaPago
        mPago = New AlbaranVentaFormaPago
        Dim dtFormaPago As DataTable = GenerarDtAlbFormaPago()
        MSelDataTPV.PagoEntregado = Me.NtbEntrega.Text
        MSelDataTPV.PagoTotal = Me.NtbTotal.Text
        MSelDataTPV.PagoCambio = Me.NtbCambio.Text
        ' A zero total still gets one payment line, on the default cash form, with Importe and
        ' Entregado 0. Without a default cash row, nothing is saved here.
        If NtbTotal.Value = 0 Then 'Para impresion 0 pesetas            
            Dim FilasFP As DataRow()
            Dim drFP As DataRow
            FilasFP = CType(Me.GrdFormasPago.DataSource, DataTable).Select("PredContado = 1")
            If FilasFP.Length > 0 Then
                drFP = dtFormaPago.NewRow
                drFP("IDAlbaran") = MSelDataTPV.IDAlbaran
                drFP("IDBancoPropio") = FilasFP(0).Item("IDBancoPropio")
                drFP("IDFormaPago") = FilasFP(0).Item("IDFormaPago")
                drFP("Importe") = 0
                drFP("Entregado") = 0
                dtFormaPago.Rows.Add(drFP)
                mPago.Update(dtFormaPago)
                MSelDataTPV.MFormasPagoTPV = dtFormaPago
            End If
        ElseIf Me.NtbTotal.Text < 0 AndAlso Me.NtbEntrega.Text = 0 AndAlso Not (MDtVale Is Nothing AndAlso MDtVale.Rows.Count <> 0) Then
            'Si es Devolucion
            Dim FilasVale As DataRow()
            Dim drVale As DataRow
            FilasVale = CType(Me.GrdFormasPago.DataSource, DataTable).Select("PredVale = 1")
            If FilasVale.Length > 0 Then
                drVale = dtFormaPago.NewRow
                drVale("IDAlbaran") = MSelDataTPV.IDAlbaran
                drVale("IDBancoPropio") = FilasVale(0).Item("IDBancoPropio")
                drVale("IDFormaPago") = FilasVale(0).Item("IDFormaPago")
                drVale("Importe") = CDbl(Me.NtbTotal.Text)
                drVale("Entregado") = CDbl(Me.NtbEntrega.Text)
                drVale("IDVale") = CDbl(Me.TxtValeGenerado.Text)
                dtFormaPago.Rows.Add(drVale)
                mPago.Update(dtFormaPago)
                MSelDataTPV.MFormasPagoTPV = dtFormaPago
            End If
        Else
            ' Sales and the remaining refunds: lines come from the grid rows whose Entrega is not
            ' 0.
            Dim GrdLines As DataTable
            GrdLines = CType(Me.GrdFormasPago.DataSource, DataTable)

            Dim FilasCliente As DataRow()
            FilasCliente = GrdLines.Select("PredCliente = 1 AND Entrega <> 0")
            '**---------- VENTA SEGUN CLIENTE
            If MSegunCliente AndAlso FilasCliente.Length > 0 Then
                Dim clCliente As New Business.Negocio.Cliente
                Dim dtCliente As DataTable
                Dim drFP As DataRow
                'obtenemos el cliente
                If Length(MActualTable.Rows(0)("IDCliente")) <> 0 Then
                    dtCliente = clCliente.SelOnPrimaryKey(MActualTable.Rows(0)("IDCliente"))

                    If dtCliente.Rows.Count > 0 Then
                        'Creamos la fila del pago
                        drFP = dtFormaPago.NewRow
                        drFP("IDAlbaran") = SelDataTPV.IDAlbaran
                        If Length(dtCliente.Rows(0)("IDBancoPropio")) > 0 Then
                            drFP("IDBancoPropio") = dtCliente.Rows(0)("IDBancoPropio")
                        End If
                        If Length(dtCliente.Rows(0)("IDFormaPago")) > 0 Then
                            drFP("IDFormaPago") = dtCliente.Rows(0)("IDFormaPago")
                            drFP("Importe") = FilasCliente(0).Item("Entrega")
                            drFP("SegunCliente") = True
                            dtFormaPago.Rows.Add(drFP)
                            MDblTotal = NtbTotal.Text
                        Else
                            ExpertisApp.GenerateMessage("El cliente no tiene una Forma de Pago.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                End If
            Else
                'Para todas las formas de pago menos clientes
                Dim FilasVentaContado As DataRow()
                Dim drClient As DataRow
                'Obtendremos las lineas de la dataTable con las formas de pago
                FilasVentaContado = GrdLines.Select("Entrega <> 0")
                For Each drClient In FilasVentaContado
                    Dim drFP As DataRow
                    If drClient("PredVale") <> True Then
                        'SI la forma de pago es vale no almaceno el vale con la cantidad entregada.
                        'creamos las filas del albFormaPago
                        drFP = dtFormaPago.NewRow
                        drFP("IDAlbaran") = MSelDataTPV.IDAlbaran
                        drFP("IDBancoPropio") = drClient.Item("IDBancoPropio")
                        drFP("IDFormaPago") = drClient.Item("IDFormaPago")
                        '--------instruiciones para insertar el importe entregado , importe y cambio
                        If drClient("PredContado") AndAlso drClient("Entrega") > 0 Then
                            drFP("Entregado") = drClient.Item("Entrega")
                            drFP("Importe") = drClient.Item("Entrega") - CDbl(NtbCambio.Text)
                        Else
                            drFP("Importe") = drClient.Item("Entrega")
                        End If
                        dtFormaPago.Rows.Add(drFP)
                    End If
                Next

                '*-------------- FIN VENTA SEGUN CLIENTE
                If (Not IsNothing(MDtValePedido) AndAlso MDtValePedido.Rows.Count > 0) Then
                    Dim FilasVale As DataRow()
                    FilasVale = CType(Me.GrdFormasPago.DataSource, DataTable).Select("PredVale = 1")
                    If FilasVale.Length > 0 Then
                        Dim drVale As DataRow = dtFormaPago.NewRow

                        drVale("IDAlbaran") = MSelDataTPV.IDAlbaran
                        drVale("IDBancoPropio") = FilasVale(0).Item("IDBancoPropio")
                        drVale("IDFormaPago") = FilasVale(0).Item("IDFormaPago")
                        drVale("Importe") = FilasVale(0).Item("Entrega")
                        drVale("IDVale") = MDtValePedido.Rows(0).Item("IDVale")

                        dtFormaPago.Rows.Add(drVale)
                    End If
                End If

                ' Each generated voucher adds a line with its amount negated, so a voucher of 15
                ' gives Importe -15 and the change issued as a voucher appears as a negative
                ' payment.
                If (Not IsNothing(MDtVale) AndAlso MDtVale.Rows.Count > 0) Then
                    Dim FilasVale As DataRow()
                    FilasVale = CType(Me.GrdFormasPago.DataSource, DataTable).Select("PredVale = 1")
                    If FilasVale.Length > 0 Then
                        For Each drVale As DataRow In MDtVale.Rows
                            Dim dr As DataRow = dtFormaPago.NewRow
                            dr.Item("IDAlbaran") = MSelDataTPV.IDAlbaran
                            dr.Item("IDBancoPropio") = FilasVale(0).Item("IDBancoPropio")
                            dr.Item("IDFormaPago") = FilasVale(0).Item("IDFormaPago")
                            dr.Item("Importe") = drVale.Item("Importe") * -1
                            dr.Item("IDVale") = drVale.Item("IDVale")

                            dtFormaPago.Rows.Add(dr)

                        Next
                    End If
                End If

            End If
            'Se Aplica el Cambio
            mPago.Update(dtFormaPago)
            MSelDataTPV.MFormasPagoTPV = dtFormaPago
        End If
    End Sub

    ''' <summary>
    ''' Runs after GuardarCambios has copied the generated voucher IDs into the payment lines. It
    ''' then clears IDVale on row 0, saves the voucher table through TPVVale.Update and raises
    ''' ValeGenerado for the caller.
    ''' </summary>
    Protected Overridable Sub ComprobarValeGenerado()
        If Me.MDtVale IsNot Nothing AndAlso Me.MDtVale.Rows.Count > 0 Then
            Dim Vale As New Business.TPV.TPVVale
            Me.MDtVale.Rows(0).Item("IDVale") = DBNull.Value
            Vale.Update(Me.MDtVale)
            Me.MValeGenerado = True
        End If
    End Sub

    ''' <summary>
    ''' Records the presented voucher (row 0 of MDtValePedido) against this delivery note in a new
    ''' TPVVale row. A SaldarTotal voucher is always flagged Saldado. Otherwise the card balance is
    ''' fetched, and the voucher is flagged only when balance minus this purchase is 0 or less:
    ''' balance 30 and purchase 30 gives 0 and Saldado 1; balance 30 and purchase 20 gives 10 and
    ''' stays open.
    ''' </summary>
    Protected Overridable Sub ComprobarValePedido()
        If Me.MDtValePedido IsNot Nothing AndAlso Me.MDtValePedido.Rows.Count > 0 Then
            Dim Vale As New Business.TPV.TPVVale
            Dim dtVale As DataTable
            dtVale = Vale.AddNewForm
            dtVale.Rows(0).Item("IDAlbaran") = MSelDataTPV.IDAlbaran
            dtVale.Rows(0).Item("IDVale") = MDtValePedido.Rows(0).Item("IDVale")
            dtVale.Rows(0).Item("Observaciones") = MDtValePedido.Rows(0).Item("Observaciones")
            dtVale.Rows(0).Item("Importe") = MDtValePedido.Rows(0).Item("Importe")
            dtVale.Rows(0).Item("FechaCaducidad") = MDtValePedido.Rows(0).Item("FechaCaducidad")
            dtVale.Rows(0).Item("SaldarTotal") = MDtValePedido.Rows(0).Item("SaldarTotal")
            If CBool(MDtValePedido.Rows(0).Item("SaldarTotal")) Then
                'Incluimos Tarjetas Saldadas
                dtVale.Rows(0).Item("Saldado") = 1
            Else
                'Incluimos Tarjetas Saldadas Parciales
                'Obtenemos el Saldo de la tarjeta (dado que cuando lees el estado se genera un Abono de 0)
                Dim mSaldo As Double = ExpertisApp.ExecuteTask(Of String, Double)(AddressOf TPVVale.ObtenerSaldoTarjetaVale, CStr(MDtValePedido.Rows(0).Item("IDVale")))
                'SI Hacemos Resto del Saldo de la tarjeta menos el importe del pedido y nos da mayor o menor el vale al cero no seguimos (Tarjeta Saldada parcialmente).
                Dim ResSaldo As Double = mSaldo - MDtValePedido.Rows(0).Item("Importe")
                If ResSaldo <= 0 Then dtVale.Rows(0).Item("Saldado") = 1
            End If
            Vale.Update(dtVale)
        End If
    End Sub

    ''' <summary>
    ''' Duplicate check before accepting a presented voucher: it returns False with a warning when
    ''' the ID is already in MDtValePedido. Single quotes are doubled so the ID is read as a literal
    ''' inside the Select filter. With no vouchers yet, it returns True.
    ''' </summary>
    Protected Overridable Function ComprobarValePedido(ByVal Vale As String) As Boolean
        If Not IsNothing(MDtValePedido) AndAlso MDtValePedido.Rows.Count > 0 Then
            Dim rows As DataRow()
            rows = MDtValePedido.Select("IDVale='" & Replace(Vale, "'", "''") & "'")
            If rows.Length > 0 Then
                ExpertisApp.GenerateMessage("Se ha introducido un vale repetido. " & Vale, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            Else
                Return True
            End If
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Puts what is still owed onto a payment, depending on focus. With NtbEntrega focused, total
    ''' minus delivered is added to the box and to the default cash row: total 50 with 30 delivered
    ''' adds 20, leaving 50 delivered and change 0. With the grid focused on a non-voucher row, that
    ''' row's Entrega becomes the total minus the other rows' sum, delivered becomes the total and
    ''' change 0.
    ''' </summary>
    Protected Overridable Sub GenerarTodoAContado()
        Dim FilasFPreds As DataRow()
        Dim Dt As DataTable
        Dt = CType(Me.GrdFormasPago.DataSource, DataTable)
        FilasFPreds = Dt.Select("PredContado = 1")
        If FilasFPreds.Length > 0 Then
            Dim dblRestante As Double
            'Realizamos la comprobación si el control está en modo edicion en el control de entrega
            If Me.NtbEntrega.Focused Then
                dblRestante = Me.NtbTotal.Text - Me.NtbEntrega.Text
                Me.NtbEntrega.Value += dblRestante
                Me.NtbCambio.Value = (Me.NtbTotal.Text - Me.NtbEntrega.Text) * -1
                FilasFPreds(0)("Entrega") += dblRestante
                AplicarEstilo(Me.NtbCambio.Text)
                Me.GrdFormasPago.DataSource = Dt
            ElseIf Me.GrdFormasPago.Focused Then
                If Not Me.GrdFormasPago.GetValue("PredVale") Then
                    dblRestante = Me.GrdFormasPago.GetTotal(Me.GrdFormasPago.Columns("Entrega"), Janus.Windows.GridEX.AggregateFunction.Sum)
                    dblRestante = dblRestante - Me.GrdFormasPago.GetValue("Entrega")
                    dblRestante = Me.NtbTotal.Text - dblRestante
                    Me.GrdFormasPago.SetValue("Entrega", dblRestante)
                    Me.NtbEntrega.Text = CDbl(Me.NtbTotal.Text)
                    Me.NtbCambio.Text = 0
                    AplicarEstilo(Me.NtbCambio.Text)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Colours the change box: black at 0, red when negative (still owed), blue when positive
    ''' (change to return). Callers pass the box's text, which is converted to Double.
    ''' </summary>
    Protected Overridable Sub AplicarEstilo(ByVal DblColor As Double)
        Select Case DblColor
            Case 0
                Me.NtbCambio.ForeColor = System.Drawing.Color.Black
            Case Is < 0
                Me.NtbCambio.ForeColor = System.Drawing.Color.Red
            Case Is > 0
                Me.NtbCambio.ForeColor = System.Drawing.Color.Blue
        End Select
    End Sub

    ''' <summary>
    ''' Recomputes after a grid edit: a blank Entrega becomes 0, delivered is the column sum, and
    ''' change is delivered minus total. For example, rows of 30 and 25 on a total of 50 give 55
    ''' delivered and change 5 in blue.
    ''' </summary>
    Protected Overridable Sub ActualizarLineaGrid()
        If Length(Me.GrdFormasPago.GetValue("Entrega")) = 0 Then
            Me.GrdFormasPago.SetValue("Entrega", 0)
        End If
        Dim Total As Double = 0
        Dim Restante As Double = 0
        Total = Me.GrdFormasPago.GetTotal(Me.GrdFormasPago.Columns("Entrega"), Janus.Windows.GridEX.AggregateFunction.Sum)
        Me.NtbEntrega.Value = Total
        Restante = Me.NtbTotal.Text - Me.NtbEntrega.Text
        Me.NtbCambio.Value = Restante * -1

        AplicarEstilo(Me.NtbCambio.Text)
    End Sub

    '//-----------------------------------------------------------------------------------------------
    '//   Habilita los botones de las formas de pago según la configuración del centro
    '//   y de la devolución, y añade al panel los que quedan habilitados.
    '//-----------------------------------------------------------------------------------------------
    Protected Overridable Sub LoadButtons()
        ' LoadFormasPago may have left the grid without data when no payment forms exist; in that
        ' case nothing is enabled or placed.
        If Me.GrdFormasPago Is Nothing OrElse Me.GrdFormasPago.DataSource Is Nothing Then
            Exit Sub
        End If

        Dim FilasPreds As DataRow()

        ' Button 0 follows the default cash row. For a refund with a refund configuration, it is
        ' enabled only if that configuration also has an Efectivo row.
        FilasPreds = CType(Me.GrdFormasPago.DataSource, DataTable).Select("PredContado = 1")
        If FilasPreds.Length <= 0 Then
            MSelDataTPV.FormasPagoButtons.Item(0).Enabled = False
        Else
            If Me.MDblTotal < 0 AndAlso MSelDataTPV.MFormasPagoDevolTPV IsNot Nothing AndAlso MSelDataTPV.MFormasPagoDevolTPV.Rows.Count > 0 Then
                Dim FilasCo As DataRow()
                FilasCo = MSelDataTPV.MFormasPagoDevolTPV.Select("Efectivo = 1")
                If FilasCo.Length > 0 Then
                    MSelDataTPV.FormasPagoButtons.Item(0).Enabled = True
                Else
                    MSelDataTPV.FormasPagoButtons.Item(0).Enabled = False
                End If
            Else
                MSelDataTPV.FormasPagoButtons.Item(0).Enabled = True
            End If
        End If

        ' Button 1 follows the default card row in the same way, using the Tarjeta flag. When a
        ' card refund is allowed, button 0 is switched off, so card takes precedence over cash for
        ' refunds.
        FilasPreds = CType(Me.GrdFormasPago.DataSource, DataTable).Select("PredTarjeta = 1")
        If FilasPreds.Length <= 0 Then
            MSelDataTPV.FormasPagoButtons.Item(1).Enabled = False
        Else
            If Me.MDblTotal < 0 AndAlso MSelDataTPV.MFormasPagoDevolTPV IsNot Nothing AndAlso MSelDataTPV.MFormasPagoDevolTPV.Rows.Count > 0 Then
                Dim FilasTa As DataRow()
                FilasTa = MSelDataTPV.MFormasPagoDevolTPV.Select("Tarjeta = 1")
                If FilasTa.Length > 0 Then
                    MSelDataTPV.FormasPagoButtons.Item(0).Enabled = False
                    MSelDataTPV.FormasPagoButtons.Item(1).Enabled = True
                Else
                    MSelDataTPV.FormasPagoButtons.Item(1).Enabled = False
                End If
            Else
                MSelDataTPV.FormasPagoButtons.Item(1).Enabled = True
            End If
        End If

        ' Button 2 only needs a default voucher row.
        FilasPreds = CType(Me.GrdFormasPago.DataSource, DataTable).Select("PredVale = 1")
        If FilasPreds.Length <= 0 Then
            MSelDataTPV.FormasPagoButtons.Item(2).Enabled = False
        Else
            MSelDataTPV.FormasPagoButtons.Item(2).Enabled = True
        End If

        ' Button 3 needs customer terms or a refund configuration. With a refund configuration, it
        ' is enabled only by a SegunCliente row, and then buttons 0 and 1 are disabled.
        If Not (MSegunCliente OrElse (MSelDataTPV.MFormasPagoDevolTPV IsNot Nothing AndAlso MSelDataTPV.MFormasPagoDevolTPV.Rows.Count <> 0)) Then
            MSelDataTPV.FormasPagoButtons.Item(3).Enabled = False
        Else
            If MSelDataTPV.MFormasPagoDevolTPV IsNot Nothing AndAlso MSelDataTPV.MFormasPagoDevolTPV.Rows.Count > 0 Then
                Dim FilasTa As DataRow()
                FilasTa = MSelDataTPV.MFormasPagoDevolTPV.Select("SegunCliente = 1")
                If FilasTa.Length > 0 Then
                    MSelDataTPV.FormasPagoButtons.Item(0).Enabled = False
                    MSelDataTPV.FormasPagoButtons.Item(1).Enabled = False
                    MSelDataTPV.FormasPagoButtons.Item(3).Enabled = True
                Else
                    MSelDataTPV.FormasPagoButtons.Item(3).Enabled = False
                End If
            Else
                MSelDataTPV.FormasPagoButtons.Item(3).Enabled = True
            End If
        End If

        ' Only enabled buttons are placed. Each is sized to a third of the panel width and half
        ' its height, minus 6: a 300 by 200 panel gives 94 by 94 buttons in rows of three. The
        ' handler is removed before being added, so reopening with the same shared buttons does
        ' not attach Btn_Click twice.
        For Each bt As Cyrinex.Expertis.Engine.UI.Button In MSelDataTPV.FormasPagoButtons
            If bt.Enabled Then
                bt.Height = ((FlowFormasPago.Height / 2) - 6)
                bt.Width = Math.Floor(FlowFormasPago.Width / 3 - 6)
                Me.FlowFormasPago.Controls.Add(bt)
                RemoveHandler bt.Click, AddressOf Btn_Click
                AddHandler bt.Click, AddressOf Btn_Click
            End If
        Next

        ' When invoice-based management is on, the plain Accept button is hidden; the
        ' print-and-park button follows its own parameter.
        Dim Parametro As New Business.General.Parametro
        Dim Facturar As Boolean
        Facturar = Parametro.TPVGestionPorFacturas
        Me.BtnAceptar.Visible = Not Facturar
        Me.btnImprimirAparcar.Visible = Parametro.TPVImprimirAparcar
    End Sub

    ''' <summary>
    ''' In disconnected mode, the accept-and-invoice button is disabled.
    ''' </summary>
    Protected Overridable Sub LoadDesconectado()
        If SelDataTPV.TPVDESCONECTADO Then Me.BtnCobrarFacturar.Enabled = False
    End Sub

#End Region

#Region "Eventos de boton de las opciones del TPV"

    ''' <summary>
    ''' Dispatches on the button's Name through late binding. Option Compare Text makes the match
    ''' case-insensitive.
    ''' </summary>
    Protected Overridable Sub Btn_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Select Case sender.name
            Case "BtnEfectivo"
                Action_Efectivo()
            Case "BtnTarjeta"
                Action_Tarjeta()
            Case "BtnSegunCliente"
                Action_SegunCliente()
            Case "BtnVale"
                Action_Vale()
        End Select
    End Sub

    ''//-----------------------------------------------------------------------------------------------
    ''//   Añade la cantidad pulsada a la forma de pago en efectivo o en su lugar lo inicia
    ''//   a cero
    ''//-----------------------------------------------------------------------------------------------
    Protected Overridable Sub Action_Efectivo()
        ' Sale: an empty input with nothing delivered means pay the rest in cash. The cash row is
        ' zeroed first so Compute returns the sum of the other rows; then delivered = input +
        ' others and change = delivered - total. For example, total 50 with card 20 and a cash
        ' input of 40 gives 60 delivered and change 10, and the cash row then holds 40.
        If Me.NtbTotal.Value > 0 Then
            Dim dblColorControl As Double
            Dim dtFormaPago As DataTable
            Dim FilasFormaPago As DataRow()
            If Length(Me.TxtInputData.Text) = 0 AndAlso Me.NtbEntrega.Text = 0 Then
                Me.TxtInputData.Text = IIf((Me.NtbTotal.Text - Me.NtbEntrega.Text) > 0, Me.NtbTotal.Text - Me.NtbEntrega.Text, 0)
            End If
            If Length(Me.TxtInputData.Text) > 0 Then
                dtFormaPago = CType(Me.GrdFormasPago.DataSource, DataTable)
                FilasFormaPago = dtFormaPago.Select("PredContado = 1")
                FilasFormaPago(0).Item("Entrega") = 0
                dblColorControl = dtFormaPago.Compute("SUM(Entrega)", String.Empty)
                Me.NtbEntrega.Text = CDbl(Me.TxtInputData.Text) + dblColorControl

                ' When nothing is delivered, change stays 0 instead of showing minus the total.
                Me.NtbCambio.Text = IIf(Me.NtbEntrega.Text = 0, 0, ((Me.NtbTotal.Text - Me.NtbEntrega.Text) * -1))

                AplicarEstilo(Me.NtbCambio.Text)
                FilasFormaPago(0).Item("Entrega") = CDbl(Me.TxtInputData.Text)
                Me.GrdFormasPago.DataSource = dtFormaPago
                Me.TxtInputData.Text = String.Empty
            End If
        Else
            ' Refund in cash: any typed amount other than "0" triggers it, and a different amount
            ' from the refund is warned about. All other rows are cleared, the cash row gets the
            ' negative total and NtbEntrega its absolute value: total -20 gives cash Entrega -20,
            ' 20 delivered and change 0.
            If Me.TxtInputData.Text.Length > 0 AndAlso Me.TxtInputData.Text <> "0" Then
                If Me.TxtInputData.Text <> Math.Abs(CDbl(Me.NtbTotal.Text)) Then
                    ExpertisApp.GenerateMessage("Se ha de devolver toda la cantidad en efectivo.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.TxtInputData.Text = CDbl(Me.NtbTotal.Text)
                End If

                Dim dtFormaPago As DataTable
                dtFormaPago = CType(Me.GrdFormasPago.DataSource, DataTable)

                Dim Filas As DataRow()
                Filas = dtFormaPago.Select("Entrega <> 0")
                If Filas.Length > 0 Then
                    ExpertisApp.GenerateMessage("Para la devolución en efectivo sólo se permite esta forma de pago y no en varias.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    For Each Fila As DataRow In Filas
                        Fila("Entrega") = 0
                    Next
                End If

                Dim FilasCo As DataRow()
                FilasCo = dtFormaPago.Select("PredContado = 1")
                If FilasCo.Length > 0 Then
                    FilasCo(0).Item("Entrega") = CDbl(Me.NtbTotal.Text)
                    Me.NtbEntrega.Text = CDbl(Me.NtbTotal.Text) * -1
                    Me.NtbCambio.Text = 0
                End If

                Me.TxtInputData.Text = String.Empty
            End If
        End If
    End Sub

    Protected Overridable Sub Action_Tarjeta()
        If Me.NtbTotal.Value > 0 Then
            Dim dblColorControl As Double
            Dim dtFormaPago As DataTable
            Dim FilasFormaPago As DataRow()

            If Length(Me.TxtInputData.Text) = 0 AndAlso Me.NtbEntrega.Text = 0 Then
                Me.TxtInputData.Text = IIf((Me.NtbTotal.Text - Me.NtbEntrega.Text) > 0, Me.NtbTotal.Text - Me.NtbEntrega.Text, 0)
            End If
            If Length(Me.TxtInputData.Text) > 0 Then
                dtFormaPago = CType(Me.GrdFormasPago.DataSource, DataTable)
                ' The target row is the current grid row when it is a card form (default or
                ' flagged Tarjeta); otherwise it is the first default card row. This lets a
                ' non-default card row receive the amount, after which the sums work as in
                ' Action_Efectivo.
                If CBool(Me.GrdFormasPago.CurrentRow.Cells("PredTarjeta").Value) Then
                    FilasFormaPago = dtFormaPago.Select("IDFormaPago = '" & Me.GrdFormasPago.CurrentRow.Cells("IDFormaPago").Value & "'")
                Else
                    If CBool(Me.GrdFormasPago.CurrentRow.Cells("Tarjeta").Value) Then
                        FilasFormaPago = dtFormaPago.Select("IDFormaPago = '" & Me.GrdFormasPago.CurrentRow.Cells("IDFormaPago").Value & "'")
                    Else
                        FilasFormaPago = dtFormaPago.Select("PredTarjeta = 1")
                    End If
                End If
                FilasFormaPago(0).Item("Entrega") = 0
                dblColorControl = dtFormaPago.Compute("SUM(Entrega)", String.Empty)
                Me.NtbEntrega.Text = CDbl(Me.TxtInputData.Text) + dblColorControl

                Me.NtbCambio.Text = IIf(Me.NtbEntrega.Text = 0, 0, ((Me.NtbTotal.Text - Me.NtbEntrega.Text) * -1))

                AplicarEstilo(Me.NtbCambio.Text)
                FilasFormaPago(0).Item("Entrega") = CDbl(Me.TxtInputData.Text)
                Me.GrdFormasPago.DataSource = dtFormaPago
                Me.TxtInputData.Text = String.Empty
            End If
        Else
            ' Card refund: the same rules as the cash refund, applied to the first default card
            ' row.
            If Me.TxtInputData.Text.Length > 0 AndAlso Me.TxtInputData.Text <> "0" Then
                If Me.TxtInputData.Text <> Math.Abs(CDbl(Me.NtbTotal.Text)) Then
                    ExpertisApp.GenerateMessage("Se ha de devolver toda la cantidad en Tarjeta.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.TxtInputData.Text = CDbl(Me.NtbTotal.Text)
                End If

                Dim dtFormaPago As DataTable
                dtFormaPago = CType(Me.GrdFormasPago.DataSource, DataTable)

                Dim Filas As DataRow()
                Filas = dtFormaPago.Select("Entrega <> 0")
                If Filas.Length > 0 Then
                    ExpertisApp.GenerateMessage("Para la devolución en tarjeta sólo se permite esta forma de pago y no en varias.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    For Each Fila As DataRow In Filas
                        Fila("Entrega") = 0
                    Next
                End If

                Dim FilasTa As DataRow()
                FilasTa = dtFormaPago.Select("PredTarjeta = 1")
                If FilasTa.Length > 0 Then
                    FilasTa(0).Item("Entrega") = CDbl(Me.NtbTotal.Text)
                    Me.NtbEntrega.Text = CDbl(Me.NtbTotal.Text) * -1
                    Me.NtbCambio.Text = 0
                End If

                Me.TxtInputData.Text = String.Empty
            End If
        End If
    End Sub

    Protected Overridable Sub Action_SegunCliente()
        ' A customer-terms sale must cover the whole total, and a different typed amount is warned
        ' about. Rows with positive Entrega are cleared, then the PredCliente row gets the total,
        ' with delivered set to the total and change 0, so GuardarCambios writes a single
        ' customer-terms line.
        If CDbl(Me.NtbTotal.Text) > 0 Then
            If Me.TxtInputData.Text.Length > 0 AndAlso Me.TxtInputData.Text <> "0" Then
                If CDbl(Me.TxtInputData.Text) <> Me.NtbTotal.Text Then
                    ExpertisApp.GenerateMessage("Para la opción pago por Cond. de Cliente se ha de pagar el total de la venta.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.TxtInputData.Text = CDbl(Me.NtbTotal.Text)
                End If

                Dim dtFormaPago As DataTable
                dtFormaPago = CType(Me.GrdFormasPago.DataSource, DataTable)

                Dim Filas As DataRow()
                Filas = dtFormaPago.Select("Entrega > 0")
                If Filas.Length > 0 Then
                    ExpertisApp.GenerateMessage("Para la opción pago por Cond. de Cliente sólo se permite esta forma de pago y no en varias.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    For Each Fila As DataRow In Filas
                        Fila("Entrega") = 0
                    Next
                End If

                Dim FilasClientes As DataRow()
                FilasClientes = dtFormaPago.Select("PredCliente = 1")
                If FilasClientes.Length > 0 Then
                    FilasClientes(0).Item("Entrega") = CDbl(Me.NtbTotal.Text)
                    Me.NtbEntrega.Text = CDbl(Me.NtbTotal.Text)
                    Me.NtbCambio.Text = 0
                End If
            End If
        Else 'Tenemos Devolución
            ' Customer-terms refund: the whole amount is required. Other rows are cleared, the
            ' PredCliente row gets the negative total and NtbEntrega its absolute value.
            If Me.TxtInputData.Text.Length > 0 AndAlso Me.TxtInputData.Text <> "0" Then
                If CDbl(Me.TxtInputData.Text) <> Math.Abs(CDbl(Me.NtbTotal.Text)) Then
                    ExpertisApp.GenerateMessage("Se ha de devolver toda la cantidad en Según Cliente.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.TxtInputData.Text = CDbl(Me.NtbTotal.Text)
                End If

                Dim dtFormaPago As DataTable
                dtFormaPago = CType(Me.GrdFormasPago.DataSource, DataTable)

                Dim Filas As DataRow()
                Filas = dtFormaPago.Select("Entrega <> 0")
                If Filas.Length > 0 Then
                    ExpertisApp.GenerateMessage("Para la devolución en Según Cliente sólo se permite esta forma de pago y no en varias.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    For Each Fila As DataRow In Filas
                        Fila("Entrega") = 0
                    Next
                End If

                Dim Filas2 As DataRow()
                Filas2 = dtFormaPago.Select("PredCliente = 1")
                If Filas2.Length > 0 Then
                    Filas2(0).Item("Entrega") = CDbl(Me.NtbTotal.Text)
                    Me.NtbEntrega.Text = CDbl(Me.NtbTotal.Text) * -1
                    Me.NtbCambio.Text = 0
                End If

                Me.TxtInputData.Text = String.Empty
            End If
        End If
    End Sub

    ''' <summary>
    ''' Chooses by the sign of the total. A refund generates a voucher and a sale accepts a
    ''' presented one, each allowed only once, as tracked by the visibility of its text box. A zero
    ''' total does nothing.
    ''' </summary>
    Protected Overridable Sub Action_Vale()
        Select Case CDbl(Me.NtbTotal.Value)
            Case Is < 0
                If Me.TxtValeGenerado.Visible = False Then
                    Action_GenerarVale()
                Else
                    'Solo se permite generar una tarjeta regalo por devolución.
                    ExpertisApp.GenerateMessage("Solo se permite generar una tarjeta regalo por devolución.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            Case Is > 0
                If Me.TxtValePedido.Visible = False Then
                    Action_PedirVale()
                Else
                    'Solo se permite una tarjeta regalo por venta.
                    ExpertisApp.GenerateMessage("Solo se permite una tarjeta regalo por venta.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Issues a gift card for the whole refund, with Importe set to the absolute total. On OK,
    ''' delivered becomes that amount and change 0, so total -20 gives 20 delivered and
    ''' Comprobaciones accepts it.
    ''' </summary>
    Protected Overridable Sub Action_GenerarVale()
        If CDbl(Me.NtbTotal.Text) < 0 Then
            Dim ValeGenerado As New frmGenerarValeTPV
            ValeGenerado.Albaran = MSelDataTPV.IDAlbaran
            ValeGenerado.DatosVale = MDtVale
            ValeGenerado.Importe = Math.Abs(CDbl(Me.NtbTotal.Text))
            ValeGenerado.CentroGestion = MSelDataTPV.IDCentroGestion
            If ValeGenerado.ShowDialog = DialogResult.OK Then
                Me.MDtVale = ValeGenerado.DatosVale
                Me.TxtValeGenerado.Text = Me.MDtVale.Rows(0)("IDVale")
                Me.NtbEntrega.Text = Math.Abs(CDbl(Me.NtbTotal.Text))
                Me.NtbCambio.Text = 0
                Me.LblValeGenerado.Visible = True
                Me.TxtValeGenerado.Visible = True
            End If
        Else
            ExpertisApp.GenerateMessage("No se puede generar vale, el importe total no refleja una devolución.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Asks for a presented voucher covering what is still owed, computed as |total - delivered|:
    ''' total 50 with 20 delivered asks for 30. It needs a default voucher row and a nonzero amount,
    ''' and rejects an ID already presented.
    ''' </summary>
    Protected Overridable Sub Action_PedirVale()
        Dim Dt As DataTable
        Dt = CType(Me.GrdFormasPago.DataSource, DataTable)
        Dim FilasFPreds As DataRow()
        FilasFPreds = Dt.Select("PredVale = 1")
        If FilasFPreds.Length > 0 Then
            Dim Wind As New frmPedirValeTPV
            Dim Diferencia As Double = Math.Abs(Me.NtbTotal.Value - Me.NtbEntrega.Value)
            If Diferencia > 0 Then
                Wind.Importe = Math.Abs(Diferencia)
                If Wind.ShowDialog = DialogResult.OK Then
                    ' Comprobamos si se ha pedido con anterioridad el vale.
                    If ComprobarValePedido(Wind.Vale) Then
                        If CBool(Wind.DatosVale.Rows(0)("SaldarTotal")) Then
                            '**--------------Permite parciales
                            If Wind.Importe < Wind.ImporteVale Then
                                If ExpertisApp.GenerateMessage("¿Desea generar una Tarjeta/Vale con la diferencia?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                                    Me.GenerarValeParam(Math.Abs(Wind.Importe - Wind.ImporteVale))
                                    FilasFPreds(0).Item("Entrega") = CDbl(Me.NtbTotal.Text)
                                    Me.NtbEntrega.Text = CDbl(Me.NtbTotal.Text)
                                    Me.NtbCambio.Text = 0
                                Else
                                    FilasFPreds(0)("Entrega") += Wind.Importe
                                    Me.NtbEntrega.Value += Wind.Importe
                                    Dim dblRestante As Double = Me.NtbTotal.Text - Me.NtbEntrega.Text
                                    Me.NtbCambio.Value = (dblRestante * -1)
                                End If
                            Else
                                FilasFPreds(0)("Entrega") += Wind.Importe
                                Me.NtbEntrega.Value += Wind.Importe
                                Dim dblRestante As Double = Me.NtbTotal.Text - Me.NtbEntrega.Text
                                Me.NtbCambio.Value = (dblRestante * -1)
                            End If
                        Else
                            '**----------- No Permite parciales
                            FilasFPreds(0)("Entrega") += Wind.Importe
                            Me.NtbEntrega.Value += Wind.Importe
                            Dim dblRestante As Double = Me.NtbTotal.Text - Me.NtbEntrega.Text
                            Me.NtbCambio.Value = (dblRestante * -1)
                        End If

                        AplicarEstilo(Me.NtbCambio.Text)
                        Me.TxtValePedido.Text = Wind.Vale
                        Me.GrdFormasPago.Row = 0
                        Me.TxtValePedido.Visible = True
                        Me.LblValePedido.Visible = True

                        ' Later vouchers are appended to MDtValePedido; the first one takes over
                        ' the dialog's table.
                        If Not IsNothing(Me.MDtValePedido) AndAlso Me.MDtValePedido.Rows.Count > 0 Then
                            Dim mydr As DataRow
                            mydr = MDtValePedido.NewRow
                            For Each dr As DataRow In Wind.DatosVale.Rows
                                mydr.ItemArray = dr.ItemArray
                                MDtValePedido.Rows.Add(mydr)
                            Next
                        Else
                            MDtValePedido = Wind.DatosVale
                        End If
                    End If
                End If
            Else
                ExpertisApp.GenerateMessage("No se puede pedir un vale el cambio es: |", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CDbl(Me.NtbCambio.Text))
            End If
        Else
            ' Without a default voucher row, the form warns and closes with Cancel.
            ExpertisApp.GenerateMessage("No se ha configurado una forma de pago vale " _
                        & "predeterminada para el centro de gestión: |.|Por favor, revise los datos." _
                        , MessageBoxButtons.OK, MessageBoxIcon.Exclamation _
                        , MSelDataTPV.IDCentroGestion, Chr(13) & Chr(10))
            DialogResult = DialogResult.Cancel
        End If
    End Sub

#End Region

#Region "Métodos y Eventos del Formulario"

    ''' <summary>
    ''' The order matters: LoadFormasPago binds the grid that LoadButtons reads, and LoadButtons
    ''' stops early when no rows were bound. Nothing runs in designer mode.
    ''' </summary>
    Protected Overridable Sub frmCobrar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Me.DesignMode Then
            Me.LoadFormatos()
            Me.LoadFormasPago()
            Me.LoadDatos()
            Me.LoadButtons()
            Me.LoadDesconectado()
            Me.TxtInputData.Focus()
        End If

    End Sub

    ''' <summary>
    ''' The payment buttons live in the shared MSelDataTPV, so the handler is detached on closing;
    ''' otherwise those buttons would keep calling into this closed form.
    ''' </summary>
    Protected Overridable Sub frmCobrar_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Bt As Cyrinex.Expertis.Engine.UI.Button
        For Each Bt In MSelDataTPV.FormasPagoButtons
            RemoveHandler Bt.Click, AddressOf Btn_Click
        Next
    End Sub

    ''' <summary>
    ''' Releasing Ctrl removes the shortcut labels that KeyDown placed on the buttons of both
    ''' panels.
    ''' </summary>
    Protected Overridable Sub frmCobrar_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Limpiar la letra que hemos asignado a cada botón
        If e.KeyCode = Keys.ControlKey Then
            Dim Control As Control
            Dim cBoton As Cyrinex.Expertis.Engine.UI.Button
            For Each cBoton In Me.FlowFormasPago.Controls
                If cBoton.Controls.Count > 0 Then
                    QuitarEtiquetas(cBoton)
                End If
            Next
            For Each Control In Me.PnlAceptar.Controls
                If TypeOf Control Is Cyrinex.Expertis.Engine.UI.Button Then
                    If CType(Control, Cyrinex.Expertis.Engine.UI.Button).Controls.Count > 0 Then
                        QuitarEtiquetas(Control)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Each payment button's Tag holds its shortcut key, and a matching key clicks it. Every
    ''' control in FlowFormasPago is cast to the engine button, so that panel must hold only those
    ''' buttons.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        Dim Control As Control
        For Each Control In Me.FlowFormasPago.Controls
            If CType(Control, Cyrinex.Expertis.Engine.UI.Button).Tag = keyData Then
                CType(Control, Cyrinex.Expertis.Engine.UI.Button).PerformClick()
                Return False
            End If
        Next
    End Function

    ''' <summary>
    ''' While Ctrl is held, each button without child controls gets a white bordered label showing
    ''' its ToolTipText, centred on it: a 94-wide button with a 40-wide label places it at x 27. The
    ''' Controls.Count check stops repeated KeyDown events from stacking labels.
    ''' </summary>
    Protected Overridable Sub frmCobrar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Modifiers = Keys.Control Then
            'Poner la letra que hemos asignado a cada botón
            Dim cBoton As Cyrinex.Expertis.Engine.UI.Button
            For Each cBoton In FlowFormasPago.Controls
                If cBoton.Controls.Count = 0 Then
                    Dim Label As New Cyrinex.Expertis.Engine.UI.Label
                    cBoton.Controls.Add(Label)
                    Label.Text = cBoton.ToolTipText
                    Label.Font = New System.Drawing.Font("Verdana", 14, FontStyle.Bold)
                    Label.BackColor = System.Drawing.Color.White
                    Label.BorderStyle = BorderStyle.FixedSingle
                    Label.Location = New System.Drawing.Point(cBoton.Width / 2 - Label.Width / 2, cBoton.Height / 2 - Label.Height / 2)
                    Label.BringToFront()
                End If
            Next

            Dim Control As Control
            For Each Control In Me.PnlAceptar.Controls
                If TypeOf Control Is Cyrinex.Expertis.Engine.UI.Button Then
                    If CType(Control, Cyrinex.Expertis.Engine.UI.Button).Controls.Count = 0 Then
                        Dim Label As New Cyrinex.Expertis.Engine.UI.Label
                        CType(Control, Cyrinex.Expertis.Engine.UI.Button).Controls.Add(Label)
                        Label.Text = CType(Control, Cyrinex.Expertis.Engine.UI.Button).ToolTipText
                        Label.Font = New System.Drawing.Font("Verdana", 14, FontStyle.Bold)
                        Label.BackColor = System.Drawing.Color.White
                        Label.BorderStyle = BorderStyle.FixedSingle
                        Label.Location = New System.Drawing.Point(Control.Width / 2 - Label.Width / 2, Control.Height / 2 - Label.Height / 2)
                        Label.BringToFront()
                    End If
                End If
            Next
        End If

        ' Escape closes directly, skipping the pending-voucher confirmation that F12 gets through
        ' BtnCancelar; the other keys route to the on-screen buttons.
        Select Case e.KeyCode
            Case Keys.Escape
                Me.DialogResult = DialogResult.Cancel
            Case Keys.F6
                Me.BtnRestante.PerformClick()
            Case Keys.F11
                Me.BtnAceptar.PerformClick()
            Case Keys.F12
                Me.BtnCancelar.PerformClick()
            Case Keys.NumPad0
                Me.BtnNum0.PerformClick()
            Case Keys.NumPad1
                Me.BtnNum1.PerformClick()
            Case Keys.NumPad2
                Me.BtnNum2.PerformClick()
            Case Keys.NumPad3
                Me.BtnNum3.PerformClick()
            Case Keys.NumPad4
                Me.BtnNum4.PerformClick()
            Case Keys.NumPad5
                Me.BtnNum5.PerformClick()
            Case Keys.NumPad6
                Me.BtnNum6.PerformClick()
            Case Keys.NumPad7
                Me.BtnNum7.PerformClick()
            Case Keys.NumPad8
                Me.BtnNum8.PerformClick()
            Case Keys.NumPad9
                Me.BtnNum9.PerformClick()
            Case Keys.Enter
                Me.BtnAceptar.PerformClick()
            Case Keys.Decimal
                Me.BtnComa.PerformClick()
            Case Keys.Delete
                Me.BtnClearE.PerformClick()
            Case Keys.Back, Keys.C
                Me.BtnClear.PerformClick()
        End Select
    End Sub

    ''' <summary>
    ''' Closing while a generated voucher is still unsaved asks for confirmation, and answering No
    ''' keeps the form open.
    ''' </summary>
    Protected Overridable Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        If Not IsNothing(Me.MDtVale) AndAlso Me.MDtVale.Rows.Count > 0 Then
            If ExpertisApp.GenerateMessage("Hay pendiente una generación de un vale.|¿Desea cancelar todo el proceso y el vale?" _
                        , MessageBoxButtons.YesNo, MessageBoxIcon.Question, Chr(13) & Chr(10)) = DialogResult.Yes Then
                Me.DialogResult = DialogResult.Cancel
            End If
        Else
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    ''' <summary>
    ''' Keypad and accept buttons share one handler, switched on Tag. Digits and "," are appended to
    ''' TxtInputData as text, and CDbl later reads that text using the current culture's decimal
    ''' separator.
    ''' </summary>
    Protected Sub BtnNumPad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNum9.Click, BtnNum8.Click, BtnNum7.Click, BtnNum6.Click, BtnNum5.Click, BtnNum4.Click, BtnNum3.Click, BtnNum2.Click, BtnNum1.Click, BtnNum0.Click, BtnComa.Click, BtnRestante.Click, BtnClear.Click, BtnClearE.Click, BtnAceptar.Click, BtnCobrarFacturar.Click
        Select Case CType(sender, Cyrinex.Expertis.Engine.UI.Button).Tag
            Case Is = "1", Is = "2", Is = "3", Is = "4", Is = "5", Is = "6", Is = "7", Is = "8", Is = "9", Is = "0", Is = ","
                Me.TxtInputData.Text &= CType(sender, Cyrinex.Expertis.Engine.UI.Button).Tag
            Case Is = "C"
                If Me.TxtInputData.Text.Length > 0 Then
                    ' The last keyed character is cut from the typed text, so "1,00" becomes "1,0".
                    Me.TxtInputData.Text = Microsoft.VisualBasic.Left(Me.TxtInputData.Text, Me.TxtInputData.Text.Length - 1)
                End If
            Case Is = "CE"
                Me.TxtInputData.Text = String.Empty
            ' Remaining is |total| minus delivered, never below 0: total 50 with 20 delivered
            ' gives 30, and total -20 with 20 delivered gives 0.
            Case Is = "Restante"
                Me.TxtInputData.Text = IIf(Math.Abs(CDbl(Me.NtbTotal.Text)) - Me.NtbEntrega.Text > 0, Math.Abs(CDbl(Me.NtbTotal.Text)) - Me.NtbEntrega.Text, 0)
            ' Validates, saves the document and payment lines, then the vouchers. GuardarCambios
            ' must run before ComprobarValeGenerado, which clears the voucher ID that
            ' GuardarCambios copies. Total then takes the delivered amount. The invoice button
            ' differs only by setting MEsFactura before saving.
            Case Is = "ACEPTAR", Is = "ACEPTARFACTURAR"
                If Comprobaciones() Then
                    If CType(sender, Cyrinex.Expertis.Engine.UI.Button).Tag = "ACEPTARFACTURAR" Then
                        Me.MEsFactura = True
                        GuardarCambios()
                        ComprobarValeGenerado()
                        ComprobarValePedido()
                        Me.MDblTotal = Me.NtbEntrega.Text
                        Me.DialogResult = DialogResult.OK
                    Else
                        GuardarCambios()
                        ComprobarValeGenerado()
                        ComprobarValePedido()
                        Me.MDblTotal = Me.NtbEntrega.Text
                        Me.DialogResult = DialogResult.OK
                    End If
                End If
        End Select
    End Sub

#End Region

#Region "Métodos y Eventos del GRID"

    Protected Overridable Sub GrdFormasPago_CellEdited(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GrdFormasPago.CellEdited
        MBlnEditandogrid = True
    End Sub

    ''' <summary>
    ''' Each committed grid edit refreshes the delivered and change boxes.
    ''' </summary>
    Protected Overridable Sub GrdFormasPago_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GrdFormasPago.CellUpdated
        Me.ActualizarLineaGrid()
    End Sub

    ''' <summary>
    ''' Voucher rows are never typed into. Editing Entrega on one opens the voucher request while
    ''' something is owed, and the edit is always cancelled.
    ''' </summary>
    Protected Overridable Sub GrdFormasPago_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GrdFormasPago.EditingCell
        Select Case e.Column.Key
            Case "Entrega"
                If CBool(Me.GrdFormasPago.GetValue("PredVale")) Then
                    If Me.NtbTotal.Text - Me.NtbEntrega.Text <> 0 Then
                        Action_PedirVale()
                        Me.BtnAceptar.Focus()
                    Else
                        ExpertisApp.GenerateMessage("No se puede pedir un vale el cambio es: |", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, Me.NtbCambio.Value)
                    End If
                    e.Cancel = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Tab or Enter on a voucher row with something owed opens the voucher request. On the last
    ''' row, focus moves to Accept.
    ''' </summary>
    Protected Overridable Sub GrdFormasPago_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrdFormasPago.KeyDown
        Select Case e.KeyCode
            Case Keys.Tab, Keys.Enter
                If Me.GrdFormasPago.GetValue("PredVale") AndAlso Not (Me.NtbTotal.Text - Me.NtbEntrega.Text = 0) Then
                    Action_PedirVale()
                    Me.BtnAceptar.Focus()
                End If

                If Me.GrdFormasPago.Row = Me.GrdFormasPago.RowCount - 1 Then
                    Me.BtnAceptar.Focus()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Print-and-park: the header is marked Aparcado and given the TPV delivery-note counter. Only
    ''' header and lines are then saved, with no validation and no payment lines. Total takes the
    ''' delivered amount, and ImprimirAparcar is raised for the caller.
    ''' </summary>
    Protected Overridable Sub btnImprimirAparcar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImprimirAparcar.Click
        If MActualTable IsNot Nothing AndAlso MActualTable.Rows.Count > 0 Then
            'en primer lugar aparcamos el documento
            MActualTable.Rows(0).Item("Aparcado") = True
            MActualTable.Rows(0).Item("IDContador") = SelDataTPV.IDContadorAlbaranVentaTPV
        End If

        GuardarAlbaran()

        Me.MDblTotal = Me.NtbEntrega.Text
        mImprimirAparcar = True
        Me.DialogResult = DialogResult.OK
    End Sub

#End Region

End Class
