' Runs a point-of-sale payment dialog that splits a sale total among the payment methods
' configured for a management centre, tracks the amount handed over and the change, and lets the
' user redeem vouchers or issue a voucher for money owed back. Loading runs in a fixed order:
' fonts, then the payment-method grid, then the amount boxes, then the filter for the requested
' payment type, which does nothing if an earlier step has already cancelled the dialog. The three
' amount boxes stay linked by the rule change = delivered − total, and the grid's Entrega column
' is kept in step with the delivered box through the cash row. Redeemed vouchers collect in
' MDtValePedido and the issued voucher in MDtVale. On accept, the form writes the payment lines
' for the delivery note, saves the issued voucher, marks redeemed vouchers as settled, and hands
' the delivered amount back through Total.
Option Compare Text

Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE

Public Class frmMultFormasPago
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    ''' <summary>
    ''' Amount to be paid, set by the caller. On accept it is overwritten with the delivered amount,
    ''' so after the dialog closes Total reads back what was handed over rather than the original
    ''' total.
    ''' </summary>
    Private MDblTotal As Double
    Private MDblEntregado As Double
    ''' <summary>
    ''' Management centre ID. It filters the payment methods read from vFrmCentroGestFP and fills
    ''' the placeholder in the warning messages.
    ''' </summary>
    Private MStrCentroGest As String
    ''' <summary>
    ''' Delivery note ID. It keys every saved payment row and is passed to the voucher-generation
    ''' dialog.
    ''' </summary>
    Private MIntAlbaran As Integer
    ''' <summary>
    ''' Table returned by frmGenerarVale for the voucher issued to the customer. Having at least one
    ''' row means a voucher is pending: it changes validation, saving and cancel behaviour.
    ''' BorrarValeGenerado empties it without dropping it.
    ''' </summary>
    Private MDtVale As DataTable
    Private MStrIDVend As String
    ''' <summary>
    ''' Vouchers redeemed as payment. It starts as an empty table, so the first PedirVale adopts the
    ''' dialog's table and later ones add rows to it. Its IDVale values are used for the duplicate
    ''' check and for marking vouchers settled.
    ''' </summary>
    Private MDtValePedido As New DataTable
    Private MStrDescVend As String
    ''' <summary>
    ''' Requested payment type. Efectivo and Tarjeta narrow the grid in ComprobarFormaPago; any
    ''' other value leaves every configured method visible.
    ''' </summary>
    Private MEnTipoFP As EnumTipoFormasPagoTPV
    ''' <summary>
    ''' Set when a grid cell has been edited, so the next quantity picked with BtnCantidades goes
    ''' into the current grid cell instead of the delivered box. It is reset once used.
    ''' </summary>
    Private MBlnEditandogrid As Boolean
    ''' <summary>
    ''' Outcome flag of GenerarValeParam. It is reset to False on each call and becomes True only if
    ''' the voucher dialog was accepted.
    ''' </summary>
    Private MBlnValeParamOK As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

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

    Public WriteOnly Property CentroGestion() As String
        Set(ByVal Value As String)
            MStrCentroGest = Value
        End Set
    End Property

    Public WriteOnly Property Albaran() As Integer
        Set(ByVal Value As Integer)
            MIntAlbaran = Value
        End Set
    End Property

    Public WriteOnly Property IDVendedor() As String
        Set(ByVal Value As String)
            MStrIDVend = Value
        End Set
    End Property

    Public WriteOnly Property DescVendedor() As String
        Set(ByVal Value As String)
            MStrDescVend = Value
        End Set
    End Property

    Public WriteOnly Property TipoFormaPago() As EnumTipoFormasPagoTPV
        Set(ByVal Value As EnumTipoFormasPagoTPV)
            MEnTipoFP = Value
        End Set
    End Property

#Region " Carga del formulario "

    ''' <summary>
    ''' Uses a 20-point bold font for the total, delivered and change fields and a 14-point bold
    ''' font for the voucher fields.
    ''' </summary>
    Private Sub LoadFormatos()
        Dim FuenteBase As New Drawing.Font("Verdana", 20, Drawing.FontStyle.Bold)
        LblTotal.Font = FuenteBase
        LblEntrega.Font = FuenteBase
        LblCambio.Font = FuenteBase

        NtbTotal.Font = FuenteBase
        NtbEntrega.Font = FuenteBase
        NtbCambio.Font = FuenteBase

        Dim FuenteInt As New Drawing.Font("Verdana", 14, Drawing.FontStyle.Bold)
        LblValeGenerado.Font = FuenteInt
        TxtValeGenerado.Font = FuenteInt
        LblValePedido.Font = FuenteInt
        TxtValePedido.Font = FuenteInt

    End Sub

    ''' <summary>
    ''' Must run after LoadFormasPago. When exactly one payment method exists, that method already
    ''' received the full total, so the amounts are kept. Otherwise delivered is reset to 0 and
    ''' change to the negated total. For example, a total of 25 gives change −25, which is shown in
    ''' red.
    ''' </summary>
    Private Sub LoadDatos()
        TxtIDVendedor.Text = MStrIDVend
        TxtDescVendedor.Text = MStrDescVend

        NtbTotal.Value = MDblTotal
        Dim DteFP As DataTable = TryCast(GrdFormasPago.DataSource, DataTable)
        ' An unbound grid also counts as "not exactly one row", so the amounts still get a
        ' consistent starting value.
        If DteFP Is Nothing OrElse DteFP.Rows.Count <> 1 Then
            NtbEntrega.Value = 0
            NtbCambio.Value = MDblTotal * -1
        End If

        ' Aplicar estilo cambio
        AplicarEstilo(NtbCambio.Value)

        ' Si total es menor que 0 solo se puede generar vale
        If NtbTotal.Value < 0 Then
            ' A negative total is a return, so nothing can be typed as delivered. BtnGenerarVale
            ' is left as the only way to settle it.
            NtbEntrega.ReadOnly = True
            BtnCantidades.Enabled = False
            GrdFormasPago.Columns("Entrega").EditType = EditType.NoEdit
        End If

    End Sub

    Private Sub LoadFormasPago()

        Dim MDtFP As DataTable
        Dim DrIn As DataRow
        Dim DteNew As DataTable

        ' Reads the payment methods linked to the centre. The rows carry IDFormaPago,
        ' IDBancoPropio and the PredContado, PredTarjeta and PredVale flags used throughout the
        ' form.
        MDtFP = New DataEngine().Filter("vFrmCentroGestFP", New FilterItem("IDCentroGestion", FilterOperator.Equal, MStrCentroGest))

        ' Si no existen formas de pago, se genera un error

        If Not MDtFP Is Nothing AndAlso MDtFP.Rows.Count > 0 Then

            ' Crear la columna de entrega en la tabla de formas de pago para el grid
            MDtFP.Columns.Add("Entrega", GetType(Double))

            ' Poner la cantidad de entrega a 0
            For Each DrIn In MDtFP.Select
                ' The new column starts as DBNull, and the later sums and += updates need a number
                ' in every row.
                DrIn("Entrega") = 0
            Next

            ' La forma de pago predeterminada contado debe ir siempre la primera
            DteNew = MDtFP.Clone

            ' Al ordenar por predeterminados, siempre iran los de contado primero
            ' después los de vale
            For Each DrIn In MDtFP.Select("", "PredContado DESC, PredTarjeta DESC, PredVale DESC")
                DteNew.Rows.Add(DrIn.ItemArray)
            Next

            ' Marks the copied rows as unchanged. The table is only a working set for the grid;
            ' saving builds separate rows.
            DteNew.AcceptChanges()

            ' Si solo existe una forma de pago, ponerle todo la cantidad
            If DteNew.Rows.Count = 1 Then
                ' With a single method there is nothing to split, so it takes the whole total and
                ' the change starts at 0.
                DteNew.Rows(0)("Entrega") = MDblTotal
                DteNew.AcceptChanges()
                NtbEntrega.Value = MDblTotal
                NtbCambio.Value = 0
            End If

            ' Every later method reads this same DataTable back through GrdFormasPago.DataSource,
            ' so edits to its rows are the form's working state.
            GrdFormasPago.DataSource = DteNew

        Else
            ' No existen formas de pago, hay que generar un error
            ExpertisApp.GenerateMessage("No se han configurado formas de pago para el centro de gestión: |.|Por favor, revise la configuración.", MessageBoxButtons.OK, MessageBoxIcon.Warning, MStrCentroGest, ControlChars.NewLine)
            ' Cancelling here also makes ComprobarFormaPago return at once, because it checks
            ' DialogResult first.
            Me.DialogResult = DialogResult.Cancel
        End If

    End Sub

#End Region

#Region " Lógica del formulario "

    Private Sub ComprobarFormaPago()
        ' Se ha pasado por parámetro si se va a hacer efectivo
        ' tarjeta o vales. Se filtra el grid para que muestre solo
        ' los vales predeterminados, y a efectivo se pone todo el grid
        ' excepto vales, creando una única prevista si no existe.
        ' Para efectivo no hay opcion de vale, se quita la opcion de generar vale.

        Dim DrIn As DataRow

        ' Skips the filtering when loading has already cancelled the dialog, for example when the
        ' centre has no payment methods.
        If Me.DialogResult = DialogResult.Cancel Then
            Exit Sub
        End If

        Select Case MEnTipoFP
            ' Cash mode: only the default cash method remains, delivered restarts at 0, and change
            ' shows the full amount owed.
            Case EnumTipoFormasPagoTPV.Efectivo
                Me.Text = "Forma de Pago: Efectivo"
                NtbEntrega.Value = 0
                NtbCambio.Value = MDblTotal * -1
                ' Rows deleted and then accepted are physically removed from the shared grid
                ' table, so the rest of the form only sees the cash rows.
                Dim DteIn As DataTable = GrdFormasPago.DataSource
                ' Eliminar todos los que no son efectivo
                For Each DrIn In DteIn.Select("PredContado <> 1")
                    DrIn.Delete()
                Next
                DteIn.AcceptChanges()
                GrdFormasPago.DataSource = DteIn
                BtnPedirVale.Visible = False
                ' Shrinks the window, presumably to hide the voucher area below that height.
                Me.Height = 312

            ' Card mode charges exactly the total: delivered equals the total, change is 0, and
            ' the amount cannot be edited. Vouchers are not offered.
            Case EnumTipoFormasPagoTPV.Tarjeta
                Me.Text = "Forma de Pago: Tarjeta"
                NtbEntrega.Value = MDblTotal
                NtbCambio.Value = 0
                Dim DteIn As DataTable = GrdFormasPago.DataSource
                ' Eliminar todos los que no son tarjeta
                For Each DrIn In DteIn.Select("PredTarjeta <> 1")
                    DrIn.Delete()
                Next
                DteIn.AcceptChanges()
                ' A centre without a default card method cannot take card payment, so the dialog
                ' is cancelled.
                If DteIn.Rows.Count = 0 Then
                    ExpertisApp.GenerateMessage("No se ha configurado una forma de pago tarjeta predeterminada para el centro de gestión: |.|Por favor, revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Warning, MStrCentroGest, ControlChars.NewLine)
                    Me.DialogResult = DialogResult.Cancel
                    Exit Sub
                End If
                ' Poner en entrega la cantidad total
                DteIn.Rows(0)("Entrega") = MDblTotal
                ' Rebinding shows the full total in the first remaining card row.
                GrdFormasPago.DataSource = DteIn
                ' No se puede modificar el entregado
                NtbEntrega.ReadOnly = True
                BtnCantidades.Enabled = False
                BtnPedirVale.Visible = False
                BtnGenerarVale.Visible = False
                Me.Height = 312
        End Select

        ' Aplicar estilo cambio
        AplicarEstilo(NtbCambio.Value)

    End Sub

    ''' <summary>
    ''' Gate run before saving. It rejects a delivered amount that disagrees with the total while
    ''' change reads 0, or any negative change, meaning money still owed. For example, total 20 and
    ''' delivered 15 gives change −5 and is rejected. It also rejects a refund, where delivered is 0
    ''' and change is positive, unless a voucher has been issued. For example, total −10 gives
    ''' change 10 and needs MDtVale to have rows.
    ''' </summary>
    Private Function Comprobaciones() As Boolean
        'Compobación de la cantidad de entrega o cambio
        If (NtbTotal.Value <> NtbEntrega.Value AndAlso NtbCambio.Value = 0) OrElse NtbCambio.Value < 0 Then
            ExpertisApp.GenerateMessage("La cantidad de entrega no es válida.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        If NtbEntrega.Value = 0 AndAlso NtbCambio.Value > 0 AndAlso _
            (MDtVale Is Nothing OrElse MDtVale.Rows.Count = 0) Then
            ExpertisApp.GenerateMessage("No se ha generado un vale para la devolución actual.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Redeems a voucher as payment. It needs a default voucher row and an amount still owed
    ''' (change &lt; 0). If the voucher covers more than is owed, the surplus is issued as a new
    ''' voucher and the voucher row takes only the amount that was owed. For example, total 50,
    ''' delivered 20 and a voucher worth 40 give a new voucher of (50 − 60) × −1 = 10; the voucher
    ''' row gains 30, delivered becomes 50 and change 0. A voucher worth 20 instead adds 20, leaving
    ''' delivered 40 and change −10.
    ''' </summary>
    Private Sub PedirVale()
        'Buscar el primer vale predeterminado
        'Preguntar el importe
        'Quitarse el importe del total
        'Poner en la primera linea el da de vale pedido
        'Restarle a la cantidad de entrega 

        'comprobar si hay vale
        'si hay sino crearlo
        'si no restarle el importe de entrega
        'restarle el importe de entrega al cambio y sumarselo el vale generado

        Dim Dte As DataTable = GrdFormasPago.DataSource
        ' Only the first default voucher row, Drs(0), receives redeemed amounts.
        Dim Drs As DataRow() = Dte.Select("PredVale = 1")
        Dim Frm As frmPedirVale
        Dim DblCambioAux As Double
        Dim DrTemp As DataRow
        Dim DteAux As DataTable
        Dim Dtl As DataRow

        If Drs.Length > 0 Then

            If NtbCambio.Value < 0 Then

                Frm = New frmPedirVale
                If Frm.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    ' Stops here when the same voucher code is already in MDtValePedido.
                    If ComprobarValePedido(Frm.Vale) Then

                        If Frm.Importe + Nz(NtbEntrega.Value, 0) > NtbTotal.Value Then

                            If ExpertisApp.GenerateMessage("Se va a proceder a generar un Vale con la diferencia.", _
                                                MessageBoxButtons.OK, MessageBoxIcon.Information) = DialogResult.OK Then

                                GenerarValeParam((NtbTotal.Value - (Frm.Importe + Nz(NtbEntrega.Value, 0))) * -1)
                                ' If the surplus voucher dialog was cancelled, nothing else
                                ' changes: amounts stay as they were and the voucher is not
                                ' recorded as redeemed.
                                If Not MBlnValeParamOK Then
                                    Exit Sub
                                End If
                                ' Adds only the part that was still owed (total minus what was
                                ' delivered before), not the whole voucher value.
                                Drs(0).Item("Entrega") += NtbTotal.Value - Nz(NtbEntrega.Value, 0)
                                NtbEntrega.Value = NtbTotal.Value
                                NtbCambio.Value = 0
                            End If
                        Else
                            With Drs(0)
                                .Item("Entrega") += Frm.Importe
                            End With

                            NtbEntrega.Value += Frm.Importe

                            DblCambioAux = NtbTotal.Value - NtbEntrega.Value
                            ' Change is delivered minus total, so it stays negative while
                            ' something is still owed.
                            NtbCambio.Value = DblCambioAux * -1
                        End If

                        ' Aplicar estilo cambio
                        AplicarEstilo(NtbCambio.Value)


                        ' Poner a visible en el formulario los campos relativos al vale pedido
                        LblValePedido.Visible = True
                        TxtValePedido.Visible = True
                        TxtValePedido.Text = Frm.Vale
                        BtnBorrarValePed.Visible = True
                        FrmSepBorrar.Visible = True
                        ' Returns the grid cursor to the first row, the cash row after the load
                        ' sort.
                        GrdFormasPago.Row = 0

                        'Comprobar si en la columna se ha introducido anteriormente un vale debe estar la tabla rellena
                        'sino lo esta se debe copiar.
                        If Not IsNothing(MDtValePedido) AndAlso MDtValePedido.Rows.Count > 0 Then

                            DrTemp = MDtValePedido.NewRow
                            DteAux = Frm.DatosVale

                            For Each Dtl In DteAux.Rows
                                DrTemp.ItemArray = Dtl.ItemArray
                                MDtValePedido.Rows.Add(DrTemp)
                            Next
                        Else
                            MDtValePedido = Frm.DatosVale
                        End If

                    End If
                End If
            Else
                ExpertisApp.GenerateMessage("No se puede pedir un vale el cambio es: |", MessageBoxButtons.OK, MessageBoxIcon.Warning, NtbCambio.Value)
            End If

        Else
            ExpertisApp.GenerateMessage("No se ha configurado una forma de pago vale predeterminada para el centro de gestión: |.|Por favor, revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Warning, MStrCentroGest, ControlChars.NewLine)
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    ''' <summary>
    ''' Returns False and warns when the voucher code already appears in MDtValePedido. Single
    ''' quotes are doubled so the code can sit inside the Select filter string. An empty store
    ''' always passes.
    ''' </summary>
    Private Function ComprobarValePedido(ByVal Vale As String) As Boolean
        If Not IsNothing(MDtValePedido) AndAlso MDtValePedido.Rows.Count > 0 Then

            Dim Drs As DataRow()
            Drs = MDtValePedido.Select("IDVale='" & Replace(Vale, "'", "''") & "'")

            If Drs.Length > 0 Then
                ExpertisApp.GenerateMessage("Se ha introducido un vale repetido. " & Vale, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            Else
                Return True
            End If
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Issues a voucher for a positive surplus amount passed in by PedirVale. The dialog receives
    ''' the current MDtVale, so it can build on an existing issued voucher. On OK, the first row's
    ''' IDVale is shown and the generate button is hidden. The caller reads MBlnValeParamOK to know
    ''' whether to go on.
    ''' </summary>
    Private Sub GenerarValeParam(ByVal Cambio As Double)
        'todo esto si cuando antes las restricciones se ha metido un vale en la lista
        'En este caso hay que contemplar la posibilidad de que se intente devolver más cantidad 
        Dim Frm As frmGenerarVale
        ' Cleared first so an earlier success cannot leak into this call.
        MBlnValeParamOK = False

        If Cambio > 0 Then

            Frm = New frmGenerarVale
            Frm.Albaran = MIntAlbaran
            Frm.DatosVale = MDtVale
            Frm.Importe = Cambio
            Frm.CentroGestion = MStrCentroGest

            If Frm.ShowDialog() = DialogResult.OK Then

                MDtVale = Frm.DatosVale

                LblValeGenerado.Visible = True
                TxtValeGenerado.Visible = True
                TxtValeGenerado.Text = MDtVale.Rows(0)("IDVale")
                BtnBorrarValeGen.Visible = True
                BtnGenerarVale.Visible = False
                MBlnValeParamOK = True
                FrmSepBorrar.Visible = True

            End If
        Else
            ExpertisApp.GenerateMessage("No se puede generar vale, no hay importe de cambio.", _
                                 MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If


    End Sub

    ''' <summary>
    ''' Issues a voucher for a return. It only runs while the total is negative, and the voucher
    ''' amount is the current change. For example, total −15 and delivered 0 give change 15, so a
    ''' voucher worth 15 is requested. Unlike GenerarValeParam, it sets no outcome flag.
    ''' </summary>
    Private Sub GenerarVale()
        'comprobar si hay vale
        'si hay sino crearlo
        'si no restarle el importe de entrega
        Dim Frm As frmGenerarVale

        If NtbTotal.Value < 0 Then

            Frm = New frmGenerarVale
            Frm.Albaran = MIntAlbaran
            Frm.DatosVale = MDtVale
            Frm.Importe = CDbl(NtbCambio.Value)
            Frm.CentroGestion = MStrCentroGest

            If Frm.ShowDialog() = DialogResult.OK Then

                MDtVale = Frm.DatosVale

                LblValeGenerado.Visible = True
                TxtValeGenerado.Visible = True
                ' Only the first row's code is shown, even though the dialog's table may hold more
                ' rows.
                TxtValeGenerado.Text = MDtVale.Rows(0)("IDVale")
                BtnBorrarValeGen.Visible = True
                BtnGenerarVale.Visible = False
                FrmSepBorrar.Visible = True


            End If

        Else
            ExpertisApp.GenerateMessage("No se puede generar vale, el importe total no refleja una devolución.", _
                                 MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    ''' <summary>
    ''' Undoes every redeemed voucher at once: it empties MDtValePedido, removes the voucher row's
    ''' amount from delivered, recalculates change and zeroes that row. For example, total 50 with
    ''' delivered 50, of which 30 is on the voucher row, becomes delivered 20 and change −30.
    ''' </summary>
    Private Sub BorrarValePedido()
        Dim DrIn As DataRow()
        Dim Dte As DataTable
        Dim DblAux As Double

        LblValePedido.Visible = False
        TxtValePedido.Visible = False
        BtnBorrarValePed.Visible = False

        ' The separator stays visible while the issued-voucher delete button still needs it.
        If Not BtnBorrarValeGen.Visible Then
            FrmSepBorrar.Visible = False
        End If

        ' Rows are cleared rather than the table replaced, so the next PedirVale sees an empty
        ' store and adopts the dialog's table again.
        MDtValePedido.Rows.Clear()
        TxtValePedido.Text = String.Empty

        Dte = GrdFormasPago.DataSource
        DrIn = Dte.Select("PredVale = 1")
        If DrIn.Length > 0 Then
            NtbEntrega.Value -= DrIn(0).Item("Entrega")

            'Poner a cero el grid
            DblAux = NtbTotal.Value - NtbEntrega.Value
            NtbCambio.Value = DblAux * -1

            ' Aplicar estilo cambio
            AplicarEstilo(NtbCambio.Value)
            DrIn(0).Item("Entrega") = 0
        End If

        BtnPedirVale.Visible = True

    End Sub

    ''' <summary>
    ''' Drops the issued voucher by clearing MDtVale's rows. The amount boxes are not touched. The
    ''' separator is hidden only if the redeemed-voucher delete button is also hidden.
    ''' </summary>
    Private Sub BorrarValeGenerado()
        LblValeGenerado.Visible = False
        TxtValeGenerado.Visible = False
        TxtValeGenerado.Text = String.Empty
        MDtVale.Rows.Clear()
        BtnBorrarValeGen.Visible = False

        If Not BtnBorrarValePed.Visible Then
            FrmSepBorrar.Visible = False
        End If

        BtnGenerarVale.Visible = True


    End Sub


#End Region

#Region " Guardar cambios "

    ''' <summary>
    ''' Writes the delivery note's payment lines through AlbaranVentaFormaPago, in one of three
    ''' ways. A zero total stores a single zero line under the centre's first listed method. A
    ''' return with nothing delivered stores one line under the default voucher method, with the
    ''' negative total as Importe and the issued voucher code. Otherwise it builds lines from the
    ''' grid and the voucher tables. Each branch first deletes any stored line with the same
    ''' albarán, bank and payment method, so saving again replaces lines instead of duplicating
    ''' them.
    ''' </summary>
    Private Sub GuardarCambios()
        If NtbTotal.Value = 0 Then
            Dim Dtb As DataTable
            Dim filtro As New Filter()
            Dim Bus2 As AlbaranVentaFormaPago
            Dim DrNew As DataRow
            Dim DteFP As DataTable
            filtro.Add("IDCentroGestion", FilterOperator.Equal, MStrCentroGest)
            Dtb = New DataEngine().Filter("vFrmCentroGestFP", filtro)
            If Not Dtb Is Nothing AndAlso Dtb.Rows.Count > 0 Then
                Bus2 = New AlbaranVentaFormaPago
                filtro.Clear()
                filtro.Add("IDAlbaran", FilterOperator.Equal, MIntAlbaran)
                ' The first row of the unsorted view is used, so which method receives the zero
                ' line depends on the order the view returns.
                filtro.Add("IDBancoPropio", FilterOperator.Equal, Dtb.Rows(0)("IDBancoPropio"))
                filtro.Add("IDFormaPago", FilterOperator.Equal, Dtb.Rows(0)("IDFormaPago"))
                Dim Dte As DataTable = Bus2.Filter(filtro)

                If Not IsNothing(Dte) AndAlso Dte.Rows.Count > 0 Then
                    Bus2.Delete(Dte)
                End If

                DteFP = Bus2.AddNew
                DrNew = DteFP.NewRow
                DrNew("IDAlbaran") = MIntAlbaran
                DrNew("IDBancoPropio") = Dtb.Rows(0)("IDBancoPropio")
                DrNew("IDFormaPago") = Dtb.Rows(0)("IDFormaPago")
                DrNew("Importe") = 0
                DrNew("Entregado") = 0
                DteFP.Rows.Add(DrNew)
                Bus2.Update(DteFP)

            End If

        ElseIf NtbTotal.Value < 0 AndAlso NtbEntrega.Value = 0 AndAlso _
         (Not MDtVale Is Nothing OrElse MDtVale.Rows.Count = 0) Then
            'GUARDAR CON LOS DATOS DEL vale POR EL IMPORTE DEL TOTAL

            Dim Dtb As DataTable
            Dim filtro As New Filter()
            Dim Bus2 As AlbaranVentaFormaPago
            Dim DrNew As DataRow
            Dim DteFP As DataTable
            filtro.Add("IDCentroGestion", FilterOperator.Equal, MStrCentroGest)
            ' Restricts the lookup to the centre's default voucher method.
            filtro.Add("PredVale", FilterOperator.Equal, 1)
            Dtb = New DataEngine().Filter("vFrmCentroGestFP", filtro)
            If Not Dtb Is Nothing AndAlso Dtb.Rows.Count > 0 Then
                Bus2 = New AlbaranVentaFormaPago
                filtro.Clear()
                filtro.Add("IDAlbaran", FilterOperator.Equal, MIntAlbaran)
                filtro.Add("IDBancoPropio", FilterOperator.Equal, Dtb.Rows(0)("IDBancoPropio"))
                filtro.Add("IDFormaPago", FilterOperator.Equal, Dtb.Rows(0)("IDFormaPago"))
                Dim Dte As DataTable = Bus2.Filter(filtro)

                If Not IsNothing(Dte) AndAlso Dte.Rows.Count > 0 Then
                    Bus2.Delete(Dte)
                End If

                DteFP = Bus2.AddNew
                DrNew = DteFP.NewRow
                DrNew("IDAlbaran") = MIntAlbaran
                DrNew("IDBancoPropio") = Dtb.Rows(0)("IDBancoPropio")
                DrNew("IDFormaPago") = Dtb.Rows(0)("IDFormaPago")
                ' Importe keeps the negative total, and IDVale links the line to the voucher shown
                ' in TxtValeGenerado.
                DrNew("Importe") = NtbTotal.Value
                DrNew("Entregado") = NtbEntrega.Value
                DrNew("IDVale") = TxtValeGenerado.Text
                DteFP.Rows.Add(DrNew)
                Bus2.Update(DteFP)
            End If
        Else
            'Coger datos del Grid

            Dim Dte As DataTable = GrdFormasPago.DataSource
            Dim Bus As New AlbaranVentaFormaPago
            Dim DrIn As DataRow
            Dim Dtl As DataTable
            Dim DrNew As DataRow
            Dim DteValidation As DataTable
            Dim filtro As Filter
            Dim Dte1 As DataTable
            Dim DrAux As DataRow

            ' All lines for this branch go into the one table from AddNew and are sent together by
            ' the single Update at the end.
            Dtl = Bus.AddNew

            For Each DrIn In Dte.Select("Entrega <> 0")

                ' Voucher rows are skipped here because their amounts are written below, one line
                ' per voucher from MDtValePedido, each carrying its IDVale.
                If DrIn("PredVale") <> True Then

                    filtro = New Filter
                    filtro.Add("IDAlbaran", FilterOperator.Equal, MIntAlbaran)
                    filtro.Add("IDBancoPropio", FilterOperator.Equal, DrIn("IDBancoPropio"))
                    filtro.Add("IDFormaPago", FilterOperator.Equal, DrIn("IDFormaPago"))
                    Dte1 = Bus.Filter(filtro)

                    If Not IsNothing(Dte1) AndAlso Dte1.Rows.Count > 0 Then
                        Bus.Delete(Dte1)
                    End If

                    DrNew = Dtl.NewRow
                    DrNew("IDAlbaran") = MIntAlbaran
                    DrNew("IDBancoPropio") = DrIn("IDBancoPropio")
                    DrNew("IDFormaPago") = DrIn("IDFormaPago")


                    ' Cash overpayment keeps the handed-over amount in Entregado and subtracts the
                    ' change for Importe. For example, total 42 paid with 50 in cash gives change
                    ' 8: Entregado 50, Importe 42.
                    If DrIn("PredContado") AndAlso DrIn("Entrega") > 0 Then

                        DrNew("Entregado") = DrIn("Entrega")
                        DrNew("Importe") = DrIn("Entrega") - NtbCambio.Value

                    Else


                        DrNew("Importe") = DrIn("Entrega")

                    End If

                    Dtl.Rows.Add(DrNew)

                End If

            Next

            ' Redeemed vouchers are stored with their positive Importe under the default voucher
            ' method.
            If Not IsNothing(MDtValePedido) AndAlso MDtValePedido.Rows.Count > 0 Then

                filtro = New Filter
                filtro.Add("IDCentroGestion", FilterOperator.Equal, MStrCentroGest)
                filtro.Add("PredVale", FilterOperator.Equal, 1)
                DteValidation = New DataEngine().Filter("vFrmCentroGestFP", filtro)

                If Not DteValidation Is Nothing AndAlso DteValidation.Rows.Count > 0 Then
                    For Each DrAux In MDtValePedido.Rows
                        DrNew = Dtl.NewRow
                        DrNew("IDAlbaran") = MIntAlbaran
                        DrNew("IDBancoPropio") = DteValidation.Rows(0)("IDBancoPropio")
                        DrNew("IDFormaPago") = DteValidation.Rows(0)("IDFormaPago")
                        DrNew("Importe") = DrAux("Importe")
                        DrNew("IDVale") = DrAux("IDVale")
                        Dtl.Rows.Add(DrNew)
                    Next
                End If
            End If

            ' The issued voucher is money going back to the customer, so its Importe is stored
            ' negated.
            If Not IsNothing(MDtVale) AndAlso MDtVale.Rows.Count > 0 Then

                filtro = New Filter
                filtro.Add("IDCentroGestion", FilterOperator.Equal, MStrCentroGest)
                filtro.Add("PredVale", FilterOperator.Equal, 1)
                DteValidation = New DataEngine().Filter("vFrmCentroGestFP", filtro)

                If Not DteValidation Is Nothing AndAlso DteValidation.Rows.Count > 0 Then

                    For Each DrAux In MDtVale.Rows
                        DrNew = Dtl.NewRow
                        DrNew("IDAlbaran") = MIntAlbaran
                        DrNew("IDBancoPropio") = DteValidation.Rows(0)("IDBancoPropio")
                        DrNew("IDFormaPago") = DteValidation.Rows(0)("IDFormaPago")
                        DrNew("Importe") = (DrAux("Importe") * -1)
                        DrNew("IDVale") = DrAux("IDVale")
                        Dtl.Rows.Add(DrNew)
                    Next
                End If
            End If

            Bus.Update(Dtl)

        End If
    End Sub

    ''' <summary>
    ''' Saves the issued voucher table through TPVVale. Called on accept after the payment lines are
    ''' written; does nothing when no voucher was issued.
    ''' </summary>
    Private Sub ComprobarValeGenerado()
        Dim Bus1 As TPVVale

        If Not MDtVale Is Nothing AndAlso MDtVale.Rows.Count > 0 Then

            Bus1 = New TPVVale
            Bus1.Update(MDtVale)
        End If
    End Sub

    ''' <summary>
    ''' Overload without arguments: marks every redeemed voucher as settled. It collects the IDVale
    ''' values into an array sized to the table's row count, loads the matching voucher records with
    ''' an IN-list filter, sets Saldado to 1 on each and saves them together.
    ''' </summary>
    Private Sub ComprobarValePedido()
        Dim AuxVale As String()
        Dim Drw As DataRow
        Dim Bus1 As TPVVale
        Dim Dte As DataTable
        Dim counter As Integer

        If Not MDtValePedido Is Nothing AndAlso MDtValePedido.Rows.Count > 0 Then

            Bus1 = New TPVVale

            'Generamos los valores de IDVale en el array para filtrar por InListFilterItem
            ReDim AuxVale(MDtValePedido.Rows.Count - 1)

            counter = 0
            For Each Drw In MDtValePedido.Rows
                AuxVale(counter) = Drw("IDVale")
                counter += 1
            Next

            Dte = Bus1.Filter(New InListFilterItem("IDVale", AuxVale, FilterType.String))

            For Each Drw In Dte.Rows
                Drw("Saldado") = 1
            Next

            Bus1.Update(Dte)

        End If

    End Sub

    ''' <summary>
    ''' Bound to F6: puts the outstanding balance on cash, depending on which control has focus.
    ''' With the delivered box focused, the difference goes onto delivered and the cash row; for
    ''' example, total 30 and delivered 12 add 18, giving delivered 30 and change 0. With the grid
    ''' focused on a non-voucher row, that row is set to the total minus the other rows. With
    ''' neither focused, nothing happens.
    ''' </summary>
    Private Sub GenerarTodoAContado()
        Dim Dte As DataTable = GrdFormasPago.DataSource
        Dim DrIn As DataRow() = Dte.Select("PredContado = 1")
        Dim DblDif As Double
        Dim DblSum As Double

        If DrIn.Length > 0 Then

            If NtbEntrega.Focused Then
                DblDif = NtbTotal.Value - NtbEntrega.Value
                NtbEntrega.Value += DblDif
                NtbCambio.Value = (NtbTotal.Value - NtbEntrega.Value) * -1
                With DrIn(0)
                    .Item("Entrega") += DblDif
                End With

                ' Aplicar estilo cambio
                AplicarEstilo(NtbCambio.Value)

                ' Rebinding makes the grid show the updated cash row.
                GrdFormasPago.DataSource = Dte

            ElseIf GrdFormasPago.Focused Then

                ' Sólo si no fue el que se puso a visible primero
                If Not GrdFormasPago.GetValue("PredVale") Then

                    ' Column sum minus the current cell gives the other rows. For example, a sum
                    ' of 20 with 5 in the current row leaves 15, so the row becomes 30 − 15 = 15
                    ' for a total of 30.
                    DblSum = CDbl(GrdFormasPago.GetTotal(GrdFormasPago.Columns("Entrega"), AggregateFunction.Sum))

                    DblSum -= GrdFormasPago.GetValue("Entrega")

                    DblSum = NtbTotal.Value - DblSum

                    GrdFormasPago.SetValue("Entrega", DblSum)
                    NtbEntrega.Value = NtbTotal.Value
                    NtbCambio.Value = 0

                    ' Aplicar estilo cambio
                    AplicarEstilo(NtbCambio.Value)
                End If

            End If

        Else
            ' In card mode the cash rows have already been filtered out, so a missing cash row is
            ' expected there and stays silent.
            If MEnTipoFP <> EnumTipoFormasPagoTPV.Tarjeta Then
                ExpertisApp.GenerateMessage("No se ha configurado una forma de pago contado predeterminada para el centro de gestión: |.|Por favor, revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Warning, MStrCentroGest, ControlChars.NewLine)
                Me.DialogResult = DialogResult.Cancel
            End If
        End If

    End Sub

    ''' <summary>
    ''' Colours the change: black when it is settled, red when money is still owed (negative), blue
    ''' when change is due back (positive).
    ''' </summary>
    Private Sub AplicarEstilo(ByVal DblColor As Double)
        Select Case DblColor
            Case Is = 0
                NtbCambio.ForeColor = Drawing.Color.Black
            Case Is < 0
                NtbCambio.ForeColor = Drawing.Color.Red
            Case Is > 0
                NtbCambio.ForeColor = Drawing.Color.Blue
        End Select
    End Sub

    ''' <summary>
    ''' Recalculates after a grid edit. A blank Entrega cell is set to 0 before summing, delivered
    ''' becomes the column sum, and change becomes sum − total. For example, total 40 and rows of 25
    ''' and 10 give delivered 35 and change −5.
    ''' </summary>
    Private Sub ActualizarLineaGrid()

        Dim DblDif As Double
        Dim DblSum As Double

        If Cyrinex.Expertis.Engine.Length(GrdFormasPago.GetValue("Entrega")) = 0 Then
            GrdFormasPago.SetValue("Entrega", 0)
        End If

        DblSum = CDbl(GrdFormasPago.GetTotal(GrdFormasPago.Columns("Entrega"), AggregateFunction.Sum))

        NtbEntrega.Value = DblSum

        DblDif = NtbTotal.Value - NtbEntrega.Value

        NtbCambio.Value = DblDif * -1

        ' Aplicar estilo cambio
        AplicarEstilo(NtbCambio.Value)

    End Sub
#End Region

#Region " Eventos del formulario "

    ''' <summary>
    ''' The order is required: the grid table must exist before LoadDatos reads it, and
    ''' ComprobarFormaPago filters that table and relies on LoadFormasPago's cancel flag.
    ''' </summary>
    Private Sub frmMultFormasPago_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadFormatos()
        LoadFormasPago()
        LoadDatos()
        ComprobarFormaPago()
    End Sub

    Private Sub frmMultFormasPago_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Each time the dialog is activated, the cursor returns to the delivered amount, which is
        ' the main input.
        NtbEntrega.Focus()
        FrmSepImp.BackColor = Color.Black
        FrmSepBorrar.BackColor = Color.Black
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts for the dialog's buttons. F9 and F10 go through PerformClick, which does
    ''' nothing on a hidden button, so they follow the buttons' current visibility just as F7 and F8
    ''' do explicitly.
    ''' </summary>
    Private Sub frmMultFormasPago_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode

            Case Keys.Escape
                Me.DialogResult = Windows.Forms.DialogResult.Cancel

            Case Keys.F6
                GenerarTodoAContado()

            Case Keys.F7  ' Borrar vale pedido
                If BtnBorrarValePed.Visible Then
                    BtnBorrarValePed.PerformClick()
                End If

            Case Keys.F8  ' Borrar vale generado
                If BtnBorrarValeGen.Visible Then
                    BtnBorrarValeGen.PerformClick()
                End If

            Case Keys.F9  ' Pedir vale
                BtnPedirVale.PerformClick()

            Case Keys.F10 ' Generar vale
                BtnGenerarVale.PerformClick()

            Case Keys.F11  ' Aceptar
                ' Moving focus first makes the delivered box lose focus and run its Validated
                ' handler, so a typed amount is applied before the accept checks run.
                BtnAceptar.Focus()
                BtnAceptar.PerformClick()

            Case Keys.F12  ' Cancelar
                BtnCancelar.PerformClick()

        End Select

    End Sub

    'Eventos para los Botones

    Private Sub BtnBorrarValePed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBorrarValePed.Click
        BorrarValePedido()
    End Sub

    Private Sub BtnBorrarValeGen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBorrarValeGen.Click
        BorrarValeGenerado()
    End Sub

    Private Sub BtnPedirVale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPedirVale.Click
        PedirVale()
    End Sub

    Private Sub BtnGenerarVale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGenerarVale.Click
        GenerarVale()
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        ' Runs only when the amounts pass validation. It saves the payment lines, then the issued
        ' voucher, then the redeemed vouchers as settled. Total then returns the delivered amount.
        If Comprobaciones() Then
            GuardarCambios()
            ComprobarValeGenerado()
            ComprobarValePedido()
            MDblTotal = NtbEntrega.Value
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        ' Asks for confirmation before cancelling only when an issued voucher is pending.
        ' Otherwise it closes straight away.
        If Not MDtVale Is Nothing AndAlso MDtVale.Rows.Count > 0 Then

            If ExpertisApp.GenerateMessage("Hay pendiente una generación de un vale.|¿Desea cancelar todo el proceso y el vale?", _
                            MessageBoxButtons.YesNo, MessageBoxIcon.Question, ControlChars.NewLine) = DialogResult.Yes Then
                Me.DialogResult = DialogResult.Cancel
            End If
        Else
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    ''' <summary>
    ''' Opens a quantity picker. After a grid edit the amount goes into the current grid cell and
    ''' the totals are recalculated, leaving the cursor on the first row. Otherwise it becomes the
    ''' delivered amount and goes through the same handler as leaving the delivered box.
    ''' </summary>
    Private Sub BtnCantidades_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCantidades.Click

        Dim Frm As New FrmSelCantidad()

        If Frm.ShowDialog() = DialogResult.OK Then
            If MBlnEditandogrid Then
                GrdFormasPago.SetValue("Entrega", Frm.Cantidad)
                MBlnEditandogrid = False
                Call ActualizarLineaGrid()
                GrdFormasPago.Row = GrdFormasPago.RowCount - 1
                GrdFormasPago.Row = 0
            Else
                NtbEntrega.Value = Frm.Cantidad
                Call NtbEntrega_Validated(Me, New EventArgs)
            End If
        End If

    End Sub

    'Llama al evento de la lista para reflejar los cambios por teclado
    Private Sub NtbEntrega_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NtbEntrega.KeyUp

        ' Each press moves the cash row by 1, never below 0.
        If ((e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down) AndAlso (MEnTipoFP <> EnumTipoFormasPagoTPV.Tarjeta)) Then

            Dim DrIn As DataRow()
            Dim Dte As DataTable
            Dim DblDif As Double
            Dim DblIncre As Double

            ' Buscar efectivo
            Dte = GrdFormasPago.DataSource
            DrIn = Dte.Select("PredContado = 1")

            If DrIn.Length > 0 Then

                ' DblIncre stays 0 for any other key, but only Up and Down get past the outer
                ' check.
                Select Case CType(e.KeyCode, System.Windows.Forms.Keys)
                    Case System.Windows.Forms.Keys.Up
                        DblIncre = 1
                    Case System.Windows.Forms.Keys.Down
                        DblIncre = -1
                End Select

                ' The cash row and the delivered box move together, so the grid sum keeps matching
                ' delivered.
                If (NtbEntrega.Value + DblIncre >= 0) Then
                    NtbEntrega.Value += DblIncre
                    DblDif = NtbTotal.Value - NtbEntrega.Value
                    NtbCambio.Value = DblDif * -1
                    With DrIn(0)
                        .Item("Entrega") += DblIncre
                    End With

                    GrdFormasPago.DataSource = Dte
                    GrdFormasPago.Row = 0

                End If

                ' Aplicar estilo cambio
                AplicarEstilo(NtbCambio.Value)


            Else

                ' Without a default cash method there is no row to adjust, so the dialog is
                ' cancelled.
                ExpertisApp.GenerateMessage("No se ha configurado una forma de pago contado predeterminada para el centro de gestión: |.|Por favor, revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Warning, MStrCentroGest, ControlChars.NewLine)
                Me.DialogResult = DialogResult.Cancel

            End If

        End If

    End Sub

    ''' <summary>
    ''' After the delivered amount changes, it recalculates change and has the cash row absorb the
    ''' difference between the new delivered amount and the current grid sum, so the grid total
    ''' matches the box again. For example, a grid sum of 20 and a typed 35 add 15 to the cash row.
    ''' </summary>
    Private Sub NtbEntrega_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbEntrega.Validated
        Dim DblDif As Double
        Dim DblSum As Double

        DblDif = NtbTotal.Value - NtbEntrega.Value

        NtbCambio.Value = DblDif * -1

        ' Aplicar estilo cambio
        AplicarEstilo(NtbCambio.Value)

        Dim DrIn As DataRow()
        Dim Dte As DataTable

        Dte = GrdFormasPago.DataSource
        DrIn = Dte.Select("PredContado = 1")
        ' The sum is taken before the cash row is adjusted; the difference from the new delivered
        ' value is what the cash row gains.
        DblSum = CDbl(GrdFormasPago.GetTotal(GrdFormasPago.Columns("Entrega"), AggregateFunction.Sum))

        If DrIn.Length > 0 Then
            ' Ha cambiado la entrega, actualizar el efectivo
            With DrIn(0)
                .Item("Entrega") += (NtbEntrega.Value - DblSum)
            End With
        End If

        GrdFormasPago.DataSource = Dte
    End Sub

    Private Sub GrdFormasPago_CellEdited(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GrdFormasPago.CellEdited
        'Cuando se puede editar el grid esta rutina sirve para controlar que cuando se vuelve a clicar en discreta pulse sobre una linea que no sea la primera
        'Va bien porque factura ventas se llama a este frmulario con datos.
        'Y en estos datos va fijo la primera linea.
        MBlnEditandogrid = True
    End Sub

    Private Sub GrdFormasPago_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GrdFormasPago.CellUpdated
        ' Fires once the edited value is committed, so the column sum already includes it.
        ActualizarLineaGrid()
    End Sub

    ''' <summary>
    ''' The voucher row's amount is never typed directly: editing is always cancelled there. When a
    ''' balance remains, the voucher request dialog opens instead.
    ''' </summary>
    Private Sub GrdFormasPago_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GrdFormasPago.EditingCell
        Select Case e.Column.Key
            Case "Entrega"

                'Control, si la fila es la primera de una forma de pago de vale

                If GrdFormasPago.GetValue("PredVale") Then
                    'Si se selecciona el vale con toda la cantidad puesta se avisa si se quiere sacar un vale del restante pendiente.
                    'Se permite que lo ponga a mano si quiere.
                    If (NtbTotal.Value - NtbEntrega.Value <> 0) Then
                        PedirVale()
                        NtbEntrega.Focus()
                    Else
                        ExpertisApp.GenerateMessage("No se puede pedir un vale el cambio es: |", MessageBoxButtons.OK, MessageBoxIcon.Warning, NtbCambio.Value)
                    End If
                    e.Cancel = True
                End If
        End Select

    End Sub

    Private Sub GrdFormasPago_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrdFormasPago.KeyDown

        Select Case CType(e.KeyCode, System.Windows.Forms.Keys)

            Case System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.Tab

                ' Enter or Tab on the voucher row with a balance remaining also opens the voucher
                ' request dialog.
                If GrdFormasPago.GetValue("PredVale") AndAlso _
                   NtbTotal.Value - NtbEntrega.Value <> 0 Then

                    PedirVale()
                    NtbEntrega.Focus()

                End If

                ' Leaving the last row moves focus to the accept button, so keyboard entry runs
                ' straight through to confirming.
                If GrdFormasPago.Row = GrdFormasPago.RowCount - 1 Then
                    BtnAceptar.Focus()
                End If

        End Select

    End Sub

#End Region

End Class
