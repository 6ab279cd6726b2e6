' Lets an operator close a point-of-sale cash session, or edit or view an earlier close. The form
' loads the session row for the given closing ID, then lays out the screen according to the chosen
' mode. It fills two grids, one for coin and note counts and one for payment-method totals. An
' on-screen numpad types into TxtInputData, and its accept key writes that text into whichever
' control FocusedControl and FocusedColumn name; focus handlers and F-keys keep those two fields
' current. Accepting validates the entries, writes them into the session row and runs the closing
' task. Option Compare Text makes the string comparisons here case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Janus.Windows.GridEX

Public Class frmSaldoFinalCajaTPV

    ''' <summary>
    ''' Session table filtered by closing ID. Only row 0 is read or written. SaveData copies the
    ''' edited values into it and passes it to the closing task.
    ''' </summary>
    Public DtCaja As DataTable
    ''' <summary>
    ''' Set through SelDataTPV. It supplies the closing ID, machine, date, seller, currency and
    ''' loaded payment methods. It must be set before the form loads, because LoadForm reads it
    ''' without a check.
    ''' </summary>
    Protected mSelDataTPV As DataTPV

    ''' <summary>
    ''' Which control the numpad's accept key writes to. The default matches the initial focus on
    ''' NtbSaldoFinal in insert mode.
    ''' </summary>
    Public FocusedControl As enumControl = enumControl.NtbSaldoFinal
    ''' <summary>
    ''' Grid column key that receives the numpad value when FocusedControl is a grid. It is empty
    ''' for the single-value controls.
    ''' </summary>
    Public FocusedColumn As String = String.Empty

    ''' <summary>
    ''' Read once by CheckForm during Load. To change the mode, set it through ModoForm before
    ''' showing the form.
    ''' </summary>
    Protected mModoForm As enumModoForm = enumModoForm.InsertarCierre

    Public Enum enumModoForm
        VerCierre = 0
        EditarCierre = 1
        InsertarCierre = 2
    End Enum

    Public WriteOnly Property SelDataTPV() As DataTPV
        Set(ByVal value As DataTPV)
            Me.mSelDataTPV = value
        End Set
    End Property

    Public WriteOnly Property ModoForm() As enumModoForm
        Set(ByVal value As enumModoForm)
            mModoForm = value
        End Set
    End Property

    ''' <summary>
    ''' Fills the header fields. It runs before CheckForm so that DtCaja already holds the session
    ''' row when LoadData reads it.
    ''' </summary>
    Private Sub LoadForm()

        Me.DtCaja = New TPVCaja().Filter(New FilterItem("ID", FilterOperator.Equal, mSelDataTPV.IDCierre))

        ' When no row matches, the balance fields stay empty, but machine, date and seller are
        ' still shown.
        If Not DtCaja Is Nothing AndAlso DtCaja.Rows.Count > 0 Then
            Me.NtbSaldoInicial.Value = DtCaja.Rows(0).Item("SaldoInicial")
            Me.cbxHoraDesde.Value = DtCaja.Rows(0).Item("HoraDesde")
            ' A stored zero or empty final balance leaves the box blank rather than showing 0, so
            ' CheckData then forces the operator to enter one.
            If Length(DtCaja.Rows(0).Item("SaldoFinal")) > 0 AndAlso DtCaja.Rows(0).Item("SaldoFinal") <> 0 Then Me.NtbSaldoFinal.Value = DtCaja.Rows(0).Item("SaldoFinal")
            If Length(DtCaja.Rows(0).Item("DiferenciaCaja")) > 0 AndAlso DtCaja.Rows(0).Item("DiferenciaCaja") <> 0 Then Me.NtbDiferencia.Value = DtCaja.Rows(0).Item("DiferenciaCaja")
        End If
        Me.TxtCaja.Text = mSelDataTPV.IDMaquina
        Me.ClbFecha.Value = mSelDataTPV.FechaAlbaran
        Me.txtVendedor.Text = mSelDataTPV.IDVendedor
    End Sub

    ''' <summary>
    ''' Insert mode builds empty grids from master data. Edit and view modes rebuild both grids from
    ''' the saved close through LoadData.
    ''' </summary>
    Protected Overridable Sub CheckForm()

        Select Case Me.mModoForm

            Case enumModoForm.InsertarCierre
                Me.LoadGridFracciones()
                Me.LoadGridFormasPago()
                ' The current time is the default closing time for a new close.
                Me.cbxHoraHasta.Value = Date.Now
                NtbSaldoFinal.Focus()
                ' The difference box is shown only in view mode; insert and edit hide it.
                Me.NtbDiferencia.Visible = False
                Me.LblDiferencia.Visible = False

            Case enumModoForm.EditarCierre
                ' Only edit mode unlocks the opening balance and the hour fields for changes.
                Me.NtbSaldoInicial.Enabled = True
                Me.FraDatosHoras.Enabled = True
                Me.NtbDiferencia.Visible = False
                Me.LblDiferencia.Visible = False
                Me.LoadData()

            Case enumModoForm.VerCierre
                Me.FrmSaldos.Enabled = False
                Me.FraDatosHoras.Enabled = False
                Me.FraQuebranto.Enabled = False
                Me.FraFormasPago.Enabled = False
                ' Each Button in pnlNumPad is disabled; other child controls are left as they are.
                For Each ctrl As Control In Me.pnlNumPad.Controls
                    If TypeOf ctrl Is Button Then
                        ctrl.Enabled = False
                    End If
                Next
                Me.TxtInputData.Enabled = False
                ' PnlButtons stays enabled while BtnAceptar alone is disabled, so nothing can be
                ' saved from view mode.
                Me.PnlButtons.Enabled = True
                Me.BtnAceptar.Enabled = False
                Me.LoadData()
        End Select

    End Sub

    ''' <summary>
    ''' Rebuilds the payment grid from the totals stored on the session row, and the denomination
    ''' grid from the saved counts. It reads DtCaja.Rows(0) directly, so the session row must exist.
    ''' </summary>
    Protected Overridable Sub LoadData()

        Dim mDataTable As New DataTable

        mDataTable.Columns.Add("IDFormaPago", GetType(String))
        mDataTable.Columns.Add("DescFormaPago", GetType(String))
        mDataTable.Columns.Add("NumOperaciones", GetType(Integer))
        mDataTable.Columns.Add("ImpOperaciones", GetType(Double))
        mDataTable.Columns.Add("PredTarjeta", GetType(Boolean))
        mDataTable.Columns.Add("PredVale", GetType(Boolean))
        mDataTable.Columns.Add("PredSegunCliente", GetType(Boolean))

        ' Each of the three fixed rows sets exactly one Pred flag. SaveData branches on those
        ' flags, so each row's figures return to its own pair of session columns.
        Dim mDataRowTarjeta As DataRow = mDataTable.NewRow
        mDataRowTarjeta("IDFormaPago") = 0
        mDataRowTarjeta("DescFormaPago") = "Tarjeta"
        mDataRowTarjeta("NumOperaciones") = Nz(Me.DtCaja.Rows(0).Item("NumOperTarjeta"), 0)
        mDataRowTarjeta("ImpOperaciones") = Nz(Me.DtCaja.Rows(0).Item("ImpOperTarjeta"), 0)
        mDataRowTarjeta("PredTarjeta") = 1
        mDataRowTarjeta("PredVale") = 0
        mDataRowTarjeta("PredSegunCliente") = 0
        mDataTable.Rows.Add(mDataRowTarjeta)

        Dim mDataRowVale As DataRow = mDataTable.NewRow
        mDataRowVale("IDFormaPago") = 1
        mDataRowVale("DescFormaPago") = "Vale"
        mDataRowVale("NumOperaciones") = Nz(Me.DtCaja.Rows(0).Item("NumOperVale"), 0)
        mDataRowVale("ImpOperaciones") = Nz(Me.DtCaja.Rows(0).Item("ImpOperVale"), 0)
        mDataRowVale("PredTarjeta") = 0
        mDataRowVale("PredVale") = 1
        mDataRowVale("PredSegunCliente") = 0

        mDataTable.Rows.Add(mDataRowVale)

        Dim mDataRowCliente As DataRow = mDataTable.NewRow
        mDataRowCliente("IDFormaPago") = 2
        mDataRowCliente("DescFormaPago") = "Según Cliente"
        mDataRowCliente("NumOperaciones") = Nz(Me.DtCaja.Rows(0).Item("NumOperSegunClie"), 0)
        mDataRowCliente("ImpOperaciones") = Nz(Me.DtCaja.Rows(0).Item("ImpOperSegunClie"), 0)
        mDataRowCliente("PredTarjeta") = 0
        mDataRowCliente("PredVale") = 0
        mDataRowCliente("PredSegunCliente") = 1
        mDataTable.Rows.Add(mDataRowCliente)

        ' Accepting changes leaves the rows Unchanged, so later grid edits are the only
        ' modifications.
        mDataTable.AcceptChanges()
        Me.GrdFormasPago.DataSource = mDataTable

        ' Counts saved for this session, keyed by IDMonedaUnidad.
        Dim dtMonedas As DataTable = New TPVCajaMoneda().Filter(New FilterItem("ID", FilterOperator.Equal, Me.DtCaja.Rows(0).Item("ID")))
        Dim dtMonedasUnidades As DataTable = New MonedasUnidades().Filter(New StringFilterItem("IDMoneda", mSelDataTPV.IDMoneda))
        ' The extra columns match the ones LoadGridFracciones adds, so both modes bind the same
        ' shape. IDTPVCajaMoneda and ID are left null here.
        dtMonedasUnidades.Columns.Add("IDTPVCajaMoneda", GetType(Integer))
        dtMonedasUnidades.Columns.Add("ID", GetType(Integer))
        dtMonedasUnidades.Columns.Add("Cantidad", GetType(Integer))

        ' Merges the saved counts into the currency's full unit list. A unit with a saved row
        ' takes its Cantidad from the first match; a unit with none gets 0. For example, units 5
        ' and 6 with only unit 5 saved as 4 give Cantidad 4 and 0.
        For Each drunidades As DataRow In dtMonedasUnidades.Rows
            Dim mCantidad() As DataRow = dtMonedas.Select("IDMonedaUnidad = " & drunidades.Item("IDMonedaUnidad"))
            If mCantidad.Length > 0 Then
                drunidades.Item("Cantidad") = mCantidad(0).Item("Cantidad")
            Else
                drunidades.Item("Cantidad") = 0
            End If
        Next
        dtMonedasUnidades.AcceptChanges()

        ' When the currency has no units, the grid is filled by LoadGridFracciones instead.
        If dtMonedasUnidades Is Nothing OrElse dtMonedasUnidades.Rows.Count = 0 Then
            Me.LoadGridFracciones()
        Else
            Me.GridFraccion.DataSource = dtMonedasUnidades
        End If

        ' The grid sums ImpOperaciones over all rows to give the payment-method total.
        Me.NtbTotalFP.Value = Me.GrdFormasPago.GetTotal(Me.GrdFormasPago.Columns("ImpOperaciones"), AggregateFunction.Sum)

        ' Same formula as CalcularTotalFraccion: each Cantidad is multiplied by its Factor and the
        ' products are added. For example, 3 units with Factor 0.5 and 2 with Factor 20 give 1.5 +
        ' 40 = 41.5. Null counts or factors count as 0.
        Dim mTotal As Decimal = 0
        For Each drFraccion As DataRow In DirectCast(Me.GridFraccion.DataSource, DataTable).Rows
            mTotal += Nz(drFraccion.Item("Cantidad"), 0) * CType(Nz(drFraccion.Item("Factor"), 0), Decimal)
        Next
        Me.nbxTotal.Value = mTotal
        Me.cbxHoraHasta.Value = Me.DtCaja.Rows(0).Item("HoraHasta")

    End Sub

    ''' <summary>
    ''' Binds every unit of the session currency with Cantidad 0. With no IDMoneda set, the grid
    ''' keeps whatever source it already had.
    ''' </summary>
    Protected Overridable Sub LoadGridFracciones()

        If Length(mSelDataTPV.IDMoneda) > 0 Then
            Dim dtMonedasUnidades As DataTable = New MonedasUnidades().Filter(New StringFilterItem("IDMoneda", mSelDataTPV.IDMoneda))
            dtMonedasUnidades.Columns.Add("IDTPVCajaMoneda", GetType(Integer))
            dtMonedasUnidades.Columns.Add("ID", GetType(Integer))
            dtMonedasUnidades.Columns.Add("Cantidad", GetType(Integer))

            For Each drunidades As DataRow In dtMonedasUnidades.Rows
                drunidades.Item("Cantidad") = 0
            Next
            Me.GridFraccion.DataSource = dtMonedasUnidades
        End If

    End Sub

    ''' <summary>
    ''' Builds the payment grid from the methods already loaded for the terminal. Rows flagged
    ''' PredContado are skipped, and one extra row is added at the end. If no methods are loaded,
    ''' the grid is not touched.
    ''' </summary>
    Protected Overridable Sub LoadGridFormasPago()

        If Not mSelDataTPV.MFormasPagoLoadedTPV Is Nothing AndAlso mSelDataTPV.MFormasPagoLoadedTPV.Rows.Count > 0 Then

            Dim dtFormasPago As New DataTable
            dtFormasPago.Columns.Add("IDFormaPago", GetType(String))
            dtFormasPago.Columns.Add("DescFormaPago", GetType(String))
            dtFormasPago.Columns.Add("NumOperaciones", GetType(Integer))
            dtFormasPago.Columns.Add("ImpOperaciones", GetType(Double))
            dtFormasPago.Columns.Add("PredTarjeta", GetType(Boolean))
            dtFormasPago.Columns.Add("PredVale", GetType(Boolean))
            dtFormasPago.Columns.Add("PredSegunCliente", GetType(Boolean))

            Dim mFormasPagoTodas() As DataRow = mSelDataTPV.MFormasPagoLoadedTPV.Select
            For intContador As Integer = 0 To mFormasPagoTodas.Length - 1
                Dim drFormaPago As DataRow = mFormasPagoTodas(intContador)
                ' Only non-cash methods are counted here. For example, loaded methods Cash
                ' (PredContado), Visa (PredTarjeta) and Voucher (PredVale) give grid rows Visa,
                ' Voucher and Segun Cliente.
                If Not CType(drFormaPago.Item("PredContado"), Boolean) Then
                    Dim drFormaPagoEntero As DataRow = dtFormasPago.NewRow
                    drFormaPagoEntero("IDFormaPago") = drFormaPago.Item("IDFormaPago")
                    drFormaPagoEntero("DescFormaPago") = drFormaPago.Item("DescFormaPago")
                    drFormaPagoEntero("NumOperaciones") = 0
                    drFormaPagoEntero("ImpOperaciones") = 0
                    drFormaPagoEntero("PredTarjeta") = drFormaPago.Item("PredTarjeta")
                    drFormaPagoEntero("PredVale") = drFormaPago.Item("PredVale")
                    drFormaPagoEntero("PredSegunCliente") = 0
                    dtFormasPago.Rows.Add(drFormaPagoEntero)
                End If
            Next

            ' A single extra row carries PredSegunCliente, which SaveData stores in the
            ' NumOperSegunClie and ImpOperSegunClie columns.
            Dim drCliente As DataRow = dtFormasPago.NewRow
            drCliente.Item("IDFormaPago") = "Cliente"
            drCliente.Item("DescFormaPago") = "Segun Cliente"
            drCliente.Item("NumOperaciones") = 0
            drCliente.Item("ImpOperaciones") = 0
            drCliente.Item("PredTarjeta") = 0
            drCliente.Item("PredVale") = 0
            drCliente.Item("PredSegunCliente") = 1
            dtFormasPago.Rows.Add(drCliente)

            dtFormasPago.AcceptChanges()
            Me.GrdFormasPago.DataSource = dtFormasPago

        End If

    End Sub

    ''' <summary>
    ''' Stops at the first failed check, shows its message and returns False. A final balance of
    ''' exactly 0 is rejected along with an empty one.
    ''' </summary>
    Private Function CheckData() As Boolean
        If Length(Me.cbxHoraHasta.Value) = 0 Then
            ExpertisApp.GenerateMessage("La hora final es obligatoria.",
            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False

        ElseIf Length(Me.NtbSaldoFinal.Value) = 0 OrElse Me.NtbSaldoFinal.Value = 0 Then
            ExpertisApp.GenerateMessage("El Saldo Final introducido no es válido.",
            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Copies the header values into row 0, then totals the payment grid into the session's card,
    ''' voucher and customer columns. It runs the closing task only when row 0 is in the Modified
    ''' state after these assignments.
    ''' </summary>
    Protected Overridable Sub SaveData()

        Me.DtCaja.Rows(0).Item("SaldoInicial") = Me.NtbSaldoInicial.Value
        Me.DtCaja.Rows(0).Item("SaldoFinal") = Me.NtbSaldoFinal.Value
        Me.DtCaja.Rows(0).Item("HoraHasta") = Me.cbxHoraHasta.Value
        Me.DtCaja.Rows(0).Item("IDVendedorTPV") = Me.txtVendedor.Text

        If Me.DtCaja.Rows(0).RowState = DataRowState.Modified Then
            Dim mDrFormasPago() As DataRow = CType(Me.GrdFormasPago.DataSource, DataTable).Select
            Dim blnTarjeta As Boolean = False
            Dim blnVale As Boolean = False
            For intContador As Integer = 0 To mDrFormasPago.Length - 1
                Dim drFormasPago As DataRow = mDrFormasPago(intContador)
                ' The ElseIf order means a row flagged both Tarjeta and Vale counts only as
                ' Tarjeta. When several rows carry the same Tarjeta or Vale flag, their figures
                ' are added together.
                If CType(drFormasPago.Item("PredTarjeta"), Boolean) = True Then
                    ' The first card row resets the stored totals so the sum starts from zero
                    ' rather than from the values loaded from the database. For example, card rows
                    ' 3/30 and 2/15.5 give NumOperTarjeta 5 and ImpOperTarjeta 45.5. With no card
                    ' row, the stored totals are kept.
                    If Not blnTarjeta Then
                        Me.DtCaja.Rows(0).Item("NumOperTarjeta") = 0
                        Me.DtCaja.Rows(0).Item("ImpOperTarjeta") = 0
                        blnTarjeta = True
                    End If
                    Me.DtCaja.Rows(0).Item("NumOperTarjeta") = Nz(Me.DtCaja.Rows(0).Item("NumOperTarjeta"), 0) + Nz(drFormasPago.Item("NumOperaciones"), 0)
                    Me.DtCaja.Rows(0).Item("ImpOperTarjeta") = Nz(Me.DtCaja.Rows(0).Item("ImpOperTarjeta"), 0) + Nz(drFormasPago.Item("ImpOperaciones"), 0)
                ElseIf CType(drFormasPago.Item("PredVale"), Boolean) = True Then
                    ' Voucher totals are reset and summed the same way as card totals.
                    If Not blnVale Then
                        Me.DtCaja.Rows(0).Item("NumOperVale") = 0
                        Me.DtCaja.Rows(0).Item("ImpOperVale") = 0
                        blnVale = True
                    End If
                    Me.DtCaja.Rows(0).Item("NumOperVale") = Nz(Me.DtCaja.Rows(0).Item("NumOperVale"), 0) + Nz(drFormasPago.Item("NumOperaciones"), 0)
                    Me.DtCaja.Rows(0).Item("ImpOperVale") = Nz(Me.DtCaja.Rows(0).Item("ImpOperVale"), 0) + Nz(drFormasPago.Item("ImpOperaciones"), 0)
                ElseIf CType(drFormasPago.Item("PredSegunCliente"), Boolean) = True Then
                    ' Customer figures are assigned, not summed, so with several such rows the
                    ' last one wins.
                    Me.DtCaja.Rows(0).Item("NumOperSegunClie") = drFormasPago.Item("NumOperaciones")
                    Me.DtCaja.Rows(0).Item("ImpOperSegunClie") = drFormasPago.Item("ImpOperaciones")
                End If
            Next
            ' Bundles the session table with the denomination table and runs TPVCaja.CierreCajaTPV
            ' on it through ExpertisApp.ExecuteTask.
            Dim mData As New TPVCaja.DataCierreCajaTPV(Me.DtCaja, CType(Me.GridFraccion.DataSource, DataTable))
            ExpertisApp.ExecuteTask(Of TPVCaja.DataCierreCajaTPV)(AddressOf TPVCaja.CierreCajaTPV, mData)
        End If
    End Sub

    ''' <summary>
    ''' While Control is held, a white hint label is laid over each shortcut target. Buttons use
    ''' ToolTipText and the other controls use AccessibleDescription. The existence checks stop
    ''' labels from piling up when the key repeats. Without Control, function keys move focus or
    ''' press buttons.
    ''' </summary>
    Private Sub frmSaldoFinalCajaTPV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.Modifiers = Keys.Control Then
            ' The loop casts each child of PnlButtons to Button, so that panel is expected to hold
            ' buttons only.
            For Each Ctrl As Button In Me.PnlButtons.Controls
                If Ctrl.Controls.Count = 0 Then
                    Dim mLabel As New Label
                    Ctrl.Controls.Add(mLabel)
                    mLabel.Text = Ctrl.ToolTipText
                    mLabel.Font = New Font("Verdana", 14, FontStyle.Bold)
                    mLabel.BackColor = Color.White
                    mLabel.BorderStyle = BorderStyle.FixedSingle
                    ' Centres the label on the button. A new Label keeps its default size, 100 by
                    ' 23, so on a 140 by 61 button it lands at (20, 19).
                    mLabel.Location = New Point(Ctrl.Width / 2 - mLabel.Width / 2, Ctrl.Height / 2 - mLabel.Height / 2)
                    mLabel.BringToFront()
                End If
            Next

            If Me.btnOK.Controls.Count = 0 Then
                Dim mLabel As New Label
                Me.btnOK.Controls.Add(mLabel)
                mLabel.Text = Me.btnOK.ToolTipText
                mLabel.Font = New Font("Verdana", 12, FontStyle.Bold)
                mLabel.BackColor = Color.White
                mLabel.BorderStyle = BorderStyle.FixedSingle
                mLabel.Location = New Point(Me.btnOK.Width / 2 - mLabel.Width / 2, Me.btnOK.Height / 2 - mLabel.Height / 2)
                mLabel.BringToFront()
            End If

            ' Here any child at all counts as an existing hint, which matches KeyUp clearing every
            ' child of this control.
            If Me.cbxHoraHasta.Controls.Count = 0 Then
                Dim mLabel As New Label
                Me.cbxHoraHasta.Controls.Add(mLabel)
                mLabel.Text = Me.cbxHoraHasta.AccessibleDescription
                mLabel.Font = New Font("Verdana", 10, FontStyle.Bold)
                mLabel.BackColor = Color.White
                mLabel.BorderStyle = BorderStyle.FixedSingle
                mLabel.Location = New Point(Me.cbxHoraHasta.Width / 2 - mLabel.Width / 2, Me.cbxHoraHasta.Height / 2 - mLabel.Height / 2)
                mLabel.BringToFront()
            End If

            ' For this control and both grids, only a Label child counts as an existing hint;
            ' other children are ignored by the search.
            Dim blnExiste As Boolean = False
            For Each Ctrl As Control In Me.NtbSaldoFinal.Controls
                If TypeOf Ctrl Is Label Then
                    blnExiste = True
                    Exit For
                End If
            Next
            If blnExiste = False Then
                Dim mLabel As New Label
                Me.NtbSaldoFinal.Controls.Add(mLabel)
                mLabel.Text = Me.NtbSaldoFinal.AccessibleDescription
                mLabel.Font = New Font("Verdana", 10, FontStyle.Bold)
                mLabel.BackColor = Color.White
                mLabel.BorderStyle = BorderStyle.FixedSingle
                mLabel.Location = New Point(Me.NtbSaldoFinal.Width / 2 - mLabel.Width / 2, Me.NtbSaldoFinal.Height / 2 - mLabel.Height / 2)
                mLabel.BringToFront()
            End If


            blnExiste = False
            For Each Ctrl As Control In Me.GridFraccion.Controls
                If TypeOf Ctrl Is Label Then
                    blnExiste = True
                    Exit For
                End If
            Next
            If blnExiste = False Then
                Dim mLabel As New Label
                Me.GridFraccion.Controls.Add(mLabel)
                mLabel.Text = Me.GridFraccion.AccessibleDescription
                mLabel.Font = New Font("Verdana", 30, FontStyle.Bold)
                mLabel.BackColor = Color.White
                mLabel.BorderStyle = BorderStyle.FixedSingle
                mLabel.Location = New Point(Me.GridFraccion.Width / 2 - mLabel.Width / 2, Me.GridFraccion.Height / 2 - mLabel.Height / 2)
                mLabel.BringToFront()
            End If

            blnExiste = False
            For Each Ctrl As Control In Me.GrdFormasPago.Controls
                If TypeOf Ctrl Is Label Then
                    blnExiste = True
                    Exit For
                End If
            Next
            If blnExiste = False Then
                Dim mLabel As New Label
                Me.GrdFormasPago.Controls.Add(mLabel)
                mLabel.Text = Me.GrdFormasPago.AccessibleDescription
                mLabel.Font = New Font("Verdana", 30, FontStyle.Bold)
                mLabel.BackColor = Color.White
                mLabel.BorderStyle = BorderStyle.FixedSingle
                mLabel.Location = New Point(Me.GrdFormasPago.Width / 2 - mLabel.Width / 2, Me.GrdFormasPago.Height / 2 - mLabel.Height / 2)
                mLabel.BringToFront()
            End If
        Else
            ' F6 to F9 set FocusedControl and FocusedColumn together with the focus, so the numpad
            ' writes to the newly chosen field. F10 clicks btnOK, which is handled by
            ' BtnNumPad_Click. F11 accepts, and F12 or Escape cancels.
            Select Case e.KeyCode
                Case Keys.F6
                    Me.NtbSaldoFinal.Focus()
                    FocusedControl = enumControl.NtbSaldoFinal
                Case Keys.F7
                    Me.cbxHoraHasta.Focus()
                    FocusedControl = enumControl.ClbHoraHasta
                Case Keys.F8
                    Me.GridFraccion.Focus()
                    ' Starting at the first row's Cantidad lets numpad entries walk down the
                    ' denominations from the top.
                    Me.GridFraccion.Col = Me.GridFraccion.Columns("Cantidad").Index
                    Me.GridFraccion.Row = 0
                    FocusedColumn = "Cantidad"
                    FocusedControl = enumControl.GrdMonedas
                Case Keys.F9
                    Me.GrdFormasPago.Focus()
                    Me.GrdFormasPago.Col = Me.GrdFormasPago.Columns("NumOperaciones").Index
                    Me.GrdFormasPago.Row = 0
                    FocusedColumn = "NumOperaciones"
                    FocusedControl = enumControl.GrdFP
                Case Keys.F10
                    Me.btnOK.PerformClick()
                Case Keys.F11
                    Me.BtnAceptar.PerformClick()
                Case Keys.F12, Keys.Escape
                    Me.BtnCancelar.PerformClick()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Releasing the Control key passes each hint label added by KeyDown to QuitarEtiqueta, except
    ''' on cbxHoraHasta, whose children are cleared outright.
    ''' </summary>
    Private Sub frmSaldoFinalCajaTPV_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        If e.KeyCode = Keys.ControlKey Then
            For Each Ctrl As Button In Me.PnlButtons.Controls
                If Ctrl.Controls.Count > 0 Then
                    ' KeyDown adds the label as the button's only child, so Controls(0) is taken
                    ' to be the hint.
                    QuitarEtiqueta(Ctrl.Controls(0))
                End If
            Next

            If Me.btnOK.Controls.Count > 0 Then
                QuitarEtiqueta(Me.btnOK.Controls(0))
            End If

            If Me.NtbSaldoFinal.Controls.Count > 0 Then
                ' Only the first Label is handled, since KeyDown adds at most one to this control.
                For Each Ctrl As Control In Me.NtbSaldoFinal.Controls
                    If TypeOf Ctrl Is Label Then
                        QuitarEtiqueta(Ctrl)
                        Exit For
                    End If
                Next
            End If

            If Me.cbxHoraHasta.Controls.Count > 0 Then
                Me.cbxHoraHasta.Controls.Clear()
            End If

            If Me.GrdFormasPago.Controls.Count > 0 Then
                For Each Ctrl As Control In Me.GrdFormasPago.Controls
                    If TypeOf Ctrl Is Label Then
                        QuitarEtiqueta(Ctrl)
                        Exit For
                    End If
                Next
            End If

            If Me.GridFraccion.Controls.Count > 0 Then
                For Each Ctrl As Control In Me.GridFraccion.Controls
                    If TypeOf Ctrl Is Label Then
                        QuitarEtiqueta(Ctrl)
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub frmSaldoFinalCajaTPV_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The DesignMode check keeps the designer from running data queries. LoadForm must run
        ' before CheckForm because LoadData indexes DtCaja.Rows(0).
        If Not Me.DesignMode Then
            Me.LoadForm()
            Me.CheckForm()
        End If
    End Sub

    ''' <summary>
    ''' Editing Cantidad copies its current value into the input box so the numpad edits from it.
    ''' Any other column clears both FocusedColumn and the input box.
    ''' </summary>
    Private Sub GridFraccion_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridFraccion.EditingCell

        Select Case e.Column.Key
            Case "Cantidad"
                Me.FocusedColumn = "Cantidad"
                Me.TxtInputData.Text = Me.GridFraccion.GetValue("Cantidad")
            Case Else
                Me.FocusedColumn = String.Empty
                Me.TxtInputData.Text = String.Empty
        End Select

    End Sub

    ''' <summary>
    ''' Forces the Cantidad column, the only column the numpad writes for this grid, and shows its
    ''' current value in the input box.
    ''' </summary>
    Private Sub GridFraccion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridFraccion.GotFocus
        FocusedControl = enumControl.GrdMonedas
        Me.GridFraccion.Col = Me.GridFraccion.Columns("Cantidad").Index
        FocusedColumn = "Cantidad"
        Me.TxtInputData.Text = Me.GridFraccion.GetValue("Cantidad")
    End Sub

    Private Sub GridFraccion_RecordUpdated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridFraccion.RecordUpdated
        CalcularTotalFraccion()
    End Sub

    ''' <summary>
    ''' Public so other code can refresh the total. It sums Cantidad times Factor over every bound
    ''' row, the same formula LoadData uses.
    ''' </summary>
    Public Sub CalcularTotalFraccion()
        Dim mTotal As Decimal = 0
        For Each drFraccion As DataRow In DirectCast(Me.GridFraccion.DataSource, DataTable).Rows
            mTotal += Nz(drFraccion.Item("Cantidad"), 0) * CType(Nz(drFraccion.Item("Factor"), 0), Decimal)
        Next
        Me.nbxTotal.Value = mTotal
    End Sub

    ''' <summary>
    ''' Only NumOperaciones and ImpOperaciones take numpad input; their current value is copied into
    ''' the input box.
    ''' </summary>
    Private Sub GrdFormasPago_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GrdFormasPago.EditingCell

        Select Case e.Column.Key
            Case "NumOperaciones"
                Me.FocusedColumn = "NumOperaciones"
                Me.TxtInputData.Text = Me.GrdFormasPago.GetValue("NumOperaciones")
            Case "ImpOperaciones"
                Me.FocusedColumn = "ImpOperaciones"
                Me.TxtInputData.Text = Me.GrdFormasPago.GetValue("ImpOperaciones")
            Case Else
                Me.FocusedColumn = String.Empty
                Me.TxtInputData.Text = String.Empty
        End Select

    End Sub

    ''' <summary>
    ''' Keeps the current column if it is one of the two numeric columns, otherwise moves to
    ''' NumOperaciones. Unlike the denomination grid, it does not load the input box.
    ''' </summary>
    Private Sub GrdFormasPago_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdFormasPago.GotFocus
        FocusedControl = enumControl.GrdFP

        Dim intColumna As Integer = Me.GrdFormasPago.Col
        Select Case intColumna
            Case Me.GrdFormasPago.Columns("NumOperaciones").Index
                Me.FocusedColumn = "NumOperaciones"
            Case Me.GrdFormasPago.Columns("ImpOperaciones").Index
                Me.FocusedColumn = "ImpOperaciones"
            Case Else
                Me.GrdFormasPago.Col = Me.GrdFormasPago.Columns("NumOperaciones").Index
                Me.FocusedColumn = "NumOperaciones"
        End Select

    End Sub

    ''' <summary>
    ''' Keeps the payment total in step with each committed row edit.
    ''' </summary>
    Private Sub GrdFormasPago_RecordUpdated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrdFormasPago.RecordUpdated
        Me.NtbTotalFP.Value = Me.GrdFormasPago.GetTotal(Me.GrdFormasPago.Columns("ImpOperaciones"), AggregateFunction.Sum)
    End Sub

    ''' <summary>
    ''' The button's Tag decides the action. Digits, ":" and "," are appended to TxtInputData. "C"
    ''' deletes the last character and "CE" clears the input. "ACEPTAR" commits the text to the
    ''' target named by FocusedControl. Any other tag does nothing.
    ''' </summary>
    Private Sub BtnNumPad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNum4.Click, BtnNum9.Click, BtnNum8.Click, BtnNum7.Click, BtnNum6.Click, BtnNum5.Click, BtnNum3.Click, BtnNum2.Click, BtnNum1.Click, BtnNum0.Click, btnOK.Click, BtnClearE.Click, BtnClear.Click, BtnDosPuntos.Click, BtnComa.Click

        Dim datValue As Object = CType(sender, Button).Tag

        If Not (datValue = "1" Or datValue = "2" Or datValue = "3" Or datValue = "4" Or datValue = "5" Or datValue = "6" Or datValue = "7" Or datValue = "8" Or datValue = "9" Or datValue = "0" Or datValue = ":" Or datValue = ",") Then
            If datValue = "C" Then
                If Me.TxtInputData.Text.Length > 0 Then
                    Me.TxtInputData.Text = Strings.Left(Me.TxtInputData.Text, Me.TxtInputData.Text.Length - 1)
                End If
            ElseIf datValue = "CE" Then
                Me.TxtInputData.Text = String.Empty
            ElseIf datValue = "ACEPTAR" Then

                ' Nothing is committed from an empty input, so the accept key leaves the target
                ' unchanged.
                If Me.TxtInputData.Text.Length > 0 Then
                    Select Case Me.FocusedControl
                        Case enumControl.ClbHoraHasta
                            ' The time text is assigned as typed; the ":" key lets times such as
                            ' 18:30 be entered.
                            Me.cbxHoraHasta.Text = Me.TxtInputData.Text
                            Me.TxtInputData.Text = String.Empty
                            Me.cbxHoraHasta.Focus()
                        Case enumControl.GrdFP
                            ' CDbl parses with the current culture, so the "," key acts as the
                            ' decimal separator where the culture uses a comma.
                            Me.GrdFormasPago.SetValue(Me.FocusedColumn, CDbl(Me.TxtInputData.Text))
                            Me.TxtInputData.Text = String.Empty
                            ' Entry moves from NumOperaciones to ImpOperaciones on the same row,
                            ' then to the next row's NumOperaciones. After the last row it wraps
                            ' to row 0; for example, with 3 rows, row 2 goes back to row 0.
                            Select Case Me.FocusedColumn
                                Case "NumOperaciones"
                                    Me.GrdFormasPago.Col = Me.GrdFormasPago.Columns("ImpOperaciones").Index
                                    Me.FocusedColumn = "ImpOperaciones"
                                Case "ImpOperaciones"
                                    If Me.GrdFormasPago.Row + 1 < Me.GrdFormasPago.RowCount Then
                                        Me.GrdFormasPago.Row += 1
                                    Else
                                        Me.GrdFormasPago.Row = 0
                                    End If
                                    Me.GrdFormasPago.Col = Me.GrdFormasPago.Columns("NumOperaciones").Index
                                    Me.FocusedColumn = "NumOperaciones"
                            End Select
                            Me.GrdFormasPago.Focus()
                        Case enumControl.GrdMonedas
                            Me.GridFraccion.SetValue(Me.FocusedColumn, CDbl(Me.TxtInputData.Text))
                            Me.TxtInputData.Text = String.Empty
                            ' Each committed count advances to the next denomination, wrapping to
                            ' the first after the last row.
                            If Me.GridFraccion.Row + 1 < Me.GridFraccion.RowCount Then
                                Me.GridFraccion.Row += 1
                            Else
                                Me.GridFraccion.Row = 0
                            End If
                            Me.GridFraccion.Col = Me.GridFraccion.Columns("Cantidad").Index
                            Me.GridFraccion.Focus()
                        Case enumControl.NtbSaldoInicial
                            ' Round-tripping through CDbl normalises the text. For example,
                            ' "007,50" becomes "7,5" under a culture that uses a comma.
                            Me.NtbSaldoInicial.Text = CStr(CDbl(Me.TxtInputData.Text))
                            Me.TxtInputData.Text = String.Empty
                            Me.NtbSaldoInicial.Focus()
                        Case enumControl.NtbSaldoFinal
                            Me.NtbSaldoFinal.Text = CStr(CDbl(Me.TxtInputData.Text))
                            Me.TxtInputData.Text = String.Empty
                            Me.NtbSaldoFinal.Focus()
                    End Select
                End If
            End If
        Else

            If TxtInputData.Text.Length = 0 Then
                TxtInputData.Text = CType(sender, Button).Tag
            Else
                TxtInputData.Text &= CType(sender, Button).Tag

            End If
        End If

    End Sub

    ''' <summary>
    ''' Each single-value control's GotFocus handler makes it the numpad target and preloads its
    ''' text, so accepting without changes writes the same value back.
    ''' </summary>
    Private Sub cbxHoraHasta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxHoraHasta.GotFocus
        Me.TxtInputData.Text = Me.cbxHoraHasta.Text
        FocusedControl = enumControl.ClbHoraHasta
        FocusedColumn = String.Empty
    End Sub

    Private Sub NtbSaldoInicial_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NtbSaldoInicial.GotFocus
        FocusedControl = enumControl.NtbSaldoInicial
        FocusedColumn = String.Empty
        Me.TxtInputData.Text = Me.NtbSaldoInicial.Text
    End Sub

    Private Sub NtbSaldoFinal_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbSaldoFinal.GotFocus
        FocusedControl = enumControl.NtbSaldoFinal
        FocusedColumn = String.Empty
        Me.TxtInputData.Text = Me.NtbSaldoFinal.Text
    End Sub

    ''' <summary>
    ''' The form stays open when validation fails. Setting DialogResult after the save closes a
    ''' modally shown form with OK.
    ''' </summary>
    Private Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If CheckData() Then
            SaveData()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Closes without writing anything to DtCaja.
    ''' </summary>
    Private Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' The numpad targets that BtnNumPad_Click can write to, as stored in FocusedControl.
    ''' </summary>
    Public Enum enumControl
        GrdMonedas = 0
        GrdFP = 1
        NtbSaldoFinal = 2
        ClbHoraHasta = 3
        NtbSaldoInicial = 4
    End Enum

End Class
