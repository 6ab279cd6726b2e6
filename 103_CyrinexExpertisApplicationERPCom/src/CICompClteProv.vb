' Lets the user choose a customer and a supplier, lists the customer's collections (cobros) and
' the supplier's payments (pagos) in two grids, and keeps a running sum of the checked amounts in
' currency A for each grid. From the checked rows it can open an accounting simulation that
' offsets collections against payments, or open a breakdown dialog for one collection or payment.
' Queries go through the base class for whichever grid is CIPrimaryObject. QueryExecuting adds the
' customer or supplier filter and can cancel the query or uncheck every row first, as the module
' flags ask. QueryExecuted totals the grid and, after collections, moves CIPrimaryObject on to
' payments.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class CICompClteProv
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Añadir cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Number of decimals for currency A amounts, read once on load; it stays 0 when no currency
    ''' row comes back, so the grid totals are then rounded to whole units.
    ''' </summary>
    Dim mlngDecimales_A As Long
    ''' <summary>
    ''' One-shot flag: while True, the next QueryExecuting cancels its query and resets the flag.
    ''' Callers raise it around a CIPrimaryObject assignment so that switching grids does not start
    ''' a query.
    ''' </summary>
    Dim mblnCancelarConsulta As Boolean
    ''' <summary>
    ''' When True, the next query for the payments grid first unchecks every record and then clears
    ''' the flag. It is set after a breakdown or a compensation simulation closes.
    ''' </summary>
    Dim mblnDesmarcarPagos As Boolean
    ''' <summary>
    ''' When True, the next query for the collections grid first unchecks every record and then
    ''' clears the flag.
    ''' </summary>
    Dim mblnDesmarcarCobros As Boolean


    ''' <summary>
    ''' Registers the toolbar and grid actions, then reads the currency A decimal count that
    ''' CalcularTotales uses for rounding.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadToolbarActions()
        LoadGridActions()
        Dim odtbDecimalesA As DataTable
        Dim mobjMoneda As Moneda
        mobjMoneda = New Moneda
        odtbDecimalesA = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Moneda.ObtenerMonedaA, New Object)
        mobjMoneda = Nothing
        ' Only the first row returned is used; a null or empty result leaves mlngDecimales_A at
        ' its default.
        If Not IsNothing(odtbDecimalesA) AndAlso odtbDecimalesA.Rows.Count > 0 Then
            mlngDecimales_A = CType(odtbDecimalesA.Rows(0).Item("NDecimalesImp"), Long)
        End If
        odtbDecimalesA = Nothing
    End Sub

#Region "Configuración del formulario"

    ''' <summary>
    ''' Clearing first means a second call rebuilds the list instead of adding the same captions
    ''' twice. These toolbar actions work on the checked rows.
    ''' </summary>
    Private Sub LoadToolbarActions()
        Me.FormActions.Clear()
        Me.FormActions.Add("Desglose de Cobro", New ActionProcedure(AddressOf AccionToolbarDesgloseCobros))
        Me.FormActions.Add("Desglose de Pago", New ActionProcedure(AddressOf AccionToolbarDesglosePagos))
        Me.FormActions.Add("Compensación", New ActionProcedure(AddressOf AccionToolbarCompensacion))
    End Sub

    ''' <summary>
    ''' Grid actions work on the grid's current row, not on the checked rows, by passing that row's
    ''' ID to the shared breakdown routines.
    ''' </summary>
    Private Sub LoadGridActions()
        With Me.jngPagos
            .Actions.Clear()
            .Actions.Add("Desglose de Pago", New ActionProcedure(AddressOf AccionGridDesglosePagos))
        End With
        With Me.jngCobros
            .Actions.Clear()
            .Actions.Add("Desglose de Cobro", New ActionProcedure(AddressOf AccionGridDesgloseCobros))
        End With
    End Sub

#End Region


    ''' <summary>
    ''' Builds an empty table for combined compensation rows; the Tipo column tells payments from
    ''' collections, and the amounts are kept in both currencies A and B.
    ''' </summary>
    Private Function CrearDTCompensacion() As DataTable
        Dim odtb As New DataTable
        With odtb
            .Columns.add("ID", GetType(Integer))
            .Columns.add("Tipo", GetType(Integer))
            .Columns.add("Contabilizado", GetType(Integer))
            .Columns.add("CContable", GetType(String))
            .Columns.add("NFactura", GetType(String))
            .Columns.add("ImpVencimientoA", GetType(Double))
            .Columns.add("ImpVencimientoB", GetType(Double))
        End With
        Return odtb
    End Function

#Region "Toolbar Actions"

    ''' <summary>
    ''' Offsets the checked collections against the checked payments. The two checked totals must
    ''' match, a posting date is asked for, and both sides need at least one checked row. It then
    ''' opens the accounting simulation form in compensation mode.
    ''' </summary>
    Private Sub AccionToolbarCompensacion()
        ' The check compares the text shown in the two checked-total boxes, so 150,00 against
        ' 150,00 passes and any other pair stops here with a warning.
        If Me.fwiTotalMarcadoCobro.Text <> Me.fwiTotalMarcadoPago.Text Then
            ExpertisApp.GenerateMessage("La suma de los cobros y de los pagos debe ser igual para realizar la compensación.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim frmFechaApunte As New FrmFechaApunte 'Para pedir la Fecha de Asiento
        Dim odtbPagos As DataTable
        Dim odtbCobros As DataTable
        ' If the date dialog is cancelled, the method ends without a message.
        If frmFechaApunte.ShowDialog = Windows.Forms.DialogResult.OK Then
            odtbPagos = jngPagos.CheckedRecords
            odtbCobros = jngCobros.CheckedRecords
            If Not IsNothing(odtbPagos) AndAlso Not IsNothing(odtbPagos) Then
                ' Both grids need checked rows; checking only payments or only collections is
                ' rejected with the same message as having nothing checked.
                If jngPagos.CheckedRecordsCount > 0 And jngCobros.CheckedRecordsCount > 0 Then
                    Dim odtbCompensacion As DataTable
                    odtbCompensacion = CrearDTCompensacion()
                    'tomamos el Ejercicio predeterminado a partir de la fecha indicada:
                    Dim strIDEjercicio As String
                    ' The default fiscal year is taken from the posting date chosen in the dialog,
                    ' not from the current date.
                    strIDEjercicio = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, frmFechaApunte.FechaApunte)
                    Dim odrw As DataRow
                    Dim odrwCobro As DataRow
                    For Each odrw In odtbPagos.Rows
                        odrwCobro = odtbCompensacion.NewRow
                        odrwCobro("ID") = odrw("IDPago")
                        odrwCobro("Tipo") = enumDiarioTipoApunte.Pago
                        odrwCobro("Contabilizado") = odrw("Contabilizado")
                        odrwCobro("CContable") = odrw("CContable")
                        odrwCobro("NFactura") = odrw("NFactura")
                        odrwCobro("ImpVencimientoA") = odrw("ImpVencimientoA")
                        odrwCobro("ImpVencimientoB") = odrw("ImpVencimientoB")
                        odtbCompensacion.Rows.Add(odrwCobro)
                    Next
                    For Each odrw In odtbCobros.Rows
                        odrwCobro = odtbCompensacion.NewRow
                        odrwCobro("ID") = odrw("IDCobro")
                        odrwCobro("Tipo") = enumDiarioTipoApunte.Cobro
                        odrwCobro("Contabilizado") = odrw("Contabilizado")
                        odrwCobro("CContable") = odrw("CContable")
                        odrwCobro("NFactura") = odrw("NFactura")
                        odrwCobro("ImpVencimientoA") = odrw("ImpVencimientoA")
                        odrwCobro("ImpVencimientoB") = odrw("ImpVencimientoB")
                        odtbCompensacion.Rows.Add(odrwCobro)
                    Next
                    'Creamos la clase que va a recopilar los datos de la compensación
                    Dim odscsi As New DataSimulacionContableInfoCompensacion(jngPagos.SaveServerChecks(), jngCobros.SaveServerChecks())
                    odscsi.IDEjercicio = strIDEjercicio
                    odscsi.FechaApunte = frmFechaApunte.FechaApunte
                    odscsi.Caption = "Simulación Contable - COMPENSACIÓN -"
                    Dim frm As Windows.Forms.Form
                    ' The simulation form opens without blocking this form, so the follow-up work
                    ' is done in its Closed handler instead of here.
                    frm = ExpertisApp.OpenForm("CISIMUCONT", Nothing, odscsi, Nothing)
                    ' A handler is attached for each form opened, and FrmActionClosed detaches it,
                    ' so closing the form does not leave a reference to this form behind.
                    AddHandler frm.Closed, AddressOf FrmActionClosed
                Else
                    ExpertisApp.GenerateMessage("Debe seleccionar alguna fila.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                End If
            Else ' No hay filas seleccionadas
                ExpertisApp.GenerateMessage("Debe seleccionar alguna fila.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    Private Sub AccionToolbarDesglosePagos()
        AccionDesglosePagos()
    End Sub

    Private Sub AccionToolbarDesgloseCobros()
        AccionDesgloseCobros()
    End Sub

    ''' <summary>
    ''' After the simulation closes, both grids are flagged to drop their checks on their next
    ''' query. CIPrimaryObject goes back to collections, and because QueryExecuted moves on from
    ''' collections to payments, the two grids can be refreshed in turn.
    ''' </summary>
    Private Sub FrmActionClosed(ByVal sender As Object, ByVal e As System.EventArgs)
        RemoveHandler CType(sender, Windows.Forms.Form).Closed, AddressOf FrmActionClosed
        mblnDesmarcarCobros = True
        mblnDesmarcarPagos = True
        Me.CIPrimaryObject = Me.jngCobros
    End Sub

#End Region

#Region "Grid Actions"

    ''' <summary>
    ''' Passes the IDPago of the grid's current row; nothing happens while the grid has no data
    ''' source.
    ''' </summary>
    Private Sub AccionGridDesglosePagos()
        If Not IsNothing(jngPagos.DataSource) Then
            AccionDesglosePagos(jngPagos.Value(jngPagos.Columns.Item("IDPago").Index))
        End If
    End Sub

    Private Sub AccionGridDesgloseCobros()
        If Not IsNothing(jngCobros.DataSource) Then
            AccionDesgloseCobros(jngCobros.Value(jngCobros.Columns.Item("IDCobro").Index))
        End If
    End Sub

    ''' <summary>
    ''' Works in two modes. With lngPago = 0 it needs exactly one checked payment. With any other
    ''' value it finds that payment in the grid's data source, so an ID of 0 can't be requested
    ''' directly. Grouped payments are refused; any other payment opens the breakdown dialog
    ''' modally, and the grid is then refreshed.
    ''' </summary>
    Private Sub AccionDesglosePagos(Optional ByVal lngPago As Long = 0)

        Dim blnPreparado As Boolean
        Dim odtb As DataTable
        Dim odrw As DataRow
        If lngPago = 0 Then
            odtb = jngPagos.CheckedRecords
            If IsNothing(odtb) OrElse jngPagos.CheckedRecordsCount = 0 Then
                ExpertisApp.GenerateMessage("Debe seleccionar alguna fila.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                blnPreparado = False
            Else
                If jngPagos.CheckedRecordsCount > 1 Then
                    ExpertisApp.GenerateMessage("Debe seleccionar solo una fila.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                    blnPreparado = False
                Else
                    odrw = odtb.Rows(0)
                    blnPreparado = True
                End If
            End If
        Else
            odtb = CType(jngPagos.DataSource, DataTable)
            ' Filters the grid's own DefaultView, for example to "IDPago=57". The filter is
            ' cleared again on both later exit paths; otherwise the grid would keep showing only
            ' that payment.
            odtb.DefaultView.RowFilter = "IDPago=" & lngPago
            ' Expects the filter to match a row; Item(0) raises an error when no row has that ID.
            odrw = odtb.DefaultView.Item(0).Row
            blnPreparado = True
        End If
        If blnPreparado = True Then
            ' A payment that other payments point to through IdPagoAgrupado is a group and can't
            ' be broken down.
            If PagoAgrupado(odrw("IDPago")) = False Then
                Dim [of] As New frmDesglose
                [of].TipoDocumento = frmDesglose.enumTipoDocumento.Pago
                [of].IDDocumento = odrw("IDPago")
                [of].IDEntidad = odrw("IdProveedor")
                ' Optional fields are copied only when they are not null, so the dialog keeps its
                ' own defaults for missing values.
                If Not IsDBNull(odrw("Titulo")) Then [of].Titulo = odrw("Titulo")
                If Not IsDBNull(odrw("IdBancoPropio")) Then [of].IDBancoPropio = odrw("IdBancoPropio")
                If Not IsDBNull(odrw("FechaVencimiento")) Then [of].FechaVencimiento = odrw("FechaVencimiento")
                If Not IsDBNull(odrw("Nfactura")) Then [of].NFactura = odrw("Nfactura")
                If Not IsDBNull(odrw("IdFormaPago")) Then [of].IDFormaPago = odrw("IdFormaPago")
                If Not IsDBNull(odrw("AbrvMoneda")) Then [of].AbreviaturaMoneda = odrw("AbrvMoneda")
                If Not IsDBNull(odrw("ImpVencimiento")) Then [of].ImporteVto = odrw("ImpVencimiento")
                If Not IsDBNull(odrw("ImpVencimientoA")) Then [of].ImporteVtoA = odrw("ImpVencimientoA")
                If Not IsDBNull(odrw("CambioA")) Then [of].CambioA = odrw("CambioA")
                If Not IsDBNull(odrw("CambioB")) Then [of].CambioB = odrw("CambioB")
                [of].ShowDialog()
            Else
                ExpertisApp.GenerateMessage("Sólo se pueden Desglosar Pagos No Contabilizados, No Agrupados o No Pagados.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                odtb.DefaultView.RowFilter = Nothing
                Exit Sub
            End If
            ' Refreshes the payments grid with its checks cleared. If payments is already primary,
            ' Execute runs the query; otherwise assigning CIPrimaryObject makes payments the
            ' active grid. The cancel flag is reset first so that query is not suppressed.
            mblnCancelarConsulta = False
            mblnDesmarcarPagos = True
            odtb.DefaultView.RowFilter = Nothing
            If Me.CIPrimaryObject Is jngPagos Then
                Execute()
            Else
                Me.CIPrimaryObject = jngPagos
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors AccionDesglosePagos for collections. It keys on IDCobro and IdCliente, checks
    ''' grouping with CobroAgrupado, and sets the collections uncheck flag. The same rules apply: an
    ''' ID of 0 means use the single checked row, and the view filter is cleared on both exit paths.
    ''' </summary>
    Private Sub AccionDesgloseCobros(Optional ByVal lngCobro As Long = 0)

        Dim blnPreparado As Boolean
        Dim odtb As DataTable
        Dim odrw As DataRow
        If lngCobro = 0 Then
            odtb = jngCobros.CheckedRecords
            If IsNothing(odtb) OrElse jngCobros.CheckedRecordsCount = 0 Then
                ExpertisApp.GenerateMessage("Debe seleccionar alguna fila.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                blnPreparado = False
            Else
                If jngCobros.CheckedRecordsCount > 1 Then
                    ExpertisApp.GenerateMessage("Debe seleccionar solo una fila.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                    blnPreparado = False
                Else
                    odrw = odtb.Rows(0)
                    blnPreparado = True
                End If
            End If
        Else
            odtb = CType(jngCobros.DataSource, DataTable)
            ' For example, "IDCobro=12" narrows the grid's DefaultView to that collection until
            ' the filter is cleared below.
            odtb.DefaultView.RowFilter = "IDCobro=" & lngCobro
            odrw = odtb.DefaultView.Item(0).Row
            blnPreparado = True
        End If
        If blnPreparado = True Then
            If CobroAgrupado(odrw("IDCobro")) = False Then
                Dim [of] As New frmDesglose
                [of].TipoDocumento = frmDesglose.enumTipoDocumento.Cobro
                [of].IDDocumento = odrw("IDCobro")
                [of].IDEntidad = odrw("IdCliente")
                If Not IsDBNull(odrw("Titulo")) Then [of].Titulo = odrw("Titulo")
                If Not IsDBNull(odrw("IdBancoPropio")) Then [of].IDBancoPropio = odrw("IdBancoPropio")
                If Not IsDBNull(odrw("FechaVencimiento")) Then [of].FechaVencimiento = odrw("FechaVencimiento")
                If Not IsDBNull(odrw("Nfactura")) Then [of].NFactura = odrw("Nfactura")
                If Not IsDBNull(odrw("IdFormaPago")) Then [of].IDFormaPago = odrw("IdFormaPago")
                If Not IsDBNull(odrw("AbrvMoneda")) Then [of].AbreviaturaMoneda = odrw("AbrvMoneda")
                If Not IsDBNull(odrw("ImpVencimiento")) Then [of].ImporteVto = odrw("ImpVencimiento")
                If Not IsDBNull(odrw("ImpVencimientoA")) Then [of].ImporteVtoA = odrw("ImpVencimientoA")
                If Not IsDBNull(odrw("CambioA")) Then [of].CambioA = odrw("CambioA")
                If Not IsDBNull(odrw("CambioB")) Then [of].CambioB = odrw("CambioB")
                [of].ShowDialog()
            Else
                ExpertisApp.GenerateMessage("Sólo se pueden Desglosar Cobros No Contabilizados, No Agrupados o en situación de No Negociado.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                odtb.DefaultView.RowFilter = Nothing
                Exit Sub
            End If
            mblnCancelarConsulta = False
            mblnDesmarcarCobros = True
            odtb.DefaultView.RowFilter = Nothing
            If Me.CIPrimaryObject Is jngCobros Then
                Execute()
            Else
                Me.CIPrimaryObject = jngCobros
            End If
        End If
    End Sub

#End Region

#Region "Manejadores de Grid y Controles"

    ''' <summary>
    ''' When a supplier is entered, the customer search offers only customers whose associated
    ''' supplier is that one; it replaces any other predefined filter.
    ''' </summary>
    Private Sub FwiIDCliente_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles FwiIDCliente.SetPredefinedFilter
        If Len(FwiIDProveedor.Text) > 0 Then
            e.Filter.Clear()
            e.Filter.Add(New StringFilterItem("IDProveedorAsociado", FilterOperator.Equal, FwiIDProveedor.Text))
        End If
    End Sub

    ''' <summary>
    ''' Picking a customer fills the supplier box with that customer's associated supplier, if it
    ''' has one. Appending String.Empty turns the value into text.
    ''' </summary>
    Private Sub FwiIDCliente_AdvancedSearchSelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles FwiIDCliente.SelectionChanged
        If Not IsNothing(e.Selected) AndAlso e.Selected.Rows.Count > 0 Then
            If Length(e.Selected.Rows(0).Item("IDProveedorAsociado")) > 0 Then
                FwiIDProveedor.Text = e.Selected.Rows(0).Item("IDProveedorAsociado") & String.Empty
            End If
        End If
        ' Makes collections the active grid while the cancel flag is raised, so the switch does
        ' not trigger a query.
        If Me.FwiIDCliente.Text.Length > 0 Then
            mblnCancelarConsulta = True
            Me.CIPrimaryObject = Me.jngCobros
            mblnCancelarConsulta = False
        End If
    End Sub

    ''' <summary>
    ''' Checks that the typed customer exists. With a supplier entered, the customer must also be
    ''' associated with that supplier. Without one, the supplier box is filled from the customer's
    ''' associated supplier. Setting e.Cancel keeps the focus on the customer box when no row
    ''' matches.
    ''' </summary>
    Private Sub FwiIDCliente_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles FwiIDCliente.Validating
        Dim odtb As DataTable
        Dim mobjCliente As Cliente
        If Len(Me.FwiIDCliente.Text) > 0 Then
            mobjCliente = New Cliente
            If Len(FwiIDProveedor.Text) > 0 Then
                Dim odtbFilter As Filter
                odtbFilter = New Filter
                odtbFilter.Add(New StringFilterItem("IDCliente", Me.FwiIDCliente.Text))
                odtbFilter.Add(New StringFilterItem("IDProveedorAsociado", FwiIDProveedor.Text))
                odtb = mobjCliente.Filter(odtbFilter, "", "IDProveedorAsociado")
                If IsNothing(odtb) OrElse odtb.Rows.Count = 0 Then
                    e.Cancel = True
                    ExpertisApp.GenerateMessage("El Cliente no existe.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                End If
                If Not IsNothing(odtb) Then odtb.Dispose()
            Else
                Dim odtbFilter As Filter
                odtbFilter = New Filter
                odtbFilter.Add(New StringFilterItem("IDCliente", Me.FwiIDCliente.Text))
                odtb = mobjCliente.Filter(odtbFilter, "", "IDProveedorAsociado")
                If IsNothing(odtb) OrElse odtb.Rows.Count = 0 Then
                    e.Cancel = True
                    ExpertisApp.GenerateMessage("El Cliente no existe.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                Else
                    If Length(odtb.Rows(0).Item("IDProveedorAsociado")) > 0 Then
                        FwiIDProveedor.Text = odtb.Rows(0).Item("IDProveedorAsociado")
                    End If
                    If Not IsNothing(odtb) Then odtb.Dispose()
                End If
                If Not IsNothing(odtb) Then odtb.Dispose()
            End If
            mobjCliente = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Focusing the collections grid makes it the active grid without running a query, using the
    ''' same cancel-flag bracket as a customer selection.
    ''' </summary>
    Private Sub jngCobros_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Me.CIPrimaryObject Is Me.jngCobros Then
            mblnCancelarConsulta = True
            Me.CIPrimaryObject = Me.jngCobros
            mblnCancelarConsulta = False
        End If
    End Sub

    ''' <summary>
    ''' Updates the checked total one row at a time: any state other than UnChecked adds the row's
    ''' currency A amount, and UnChecked subtracts it. Nz counts a null amount as 0. For example, a
    ''' total of 100 and a newly checked row of 25 gives 125.
    ''' </summary>
    Private Sub jngCobros_RecordChecked(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckedEventArgs)
        If e.CheckState <> Cyrinex.Expertis.Engine.UI.CheckStates.UnChecked Then
            Me.fwiTotalMarcadoCobro.Value = Me.fwiTotalMarcadoCobro.Value + Cyrinex.Expertis.Engine.Global.Nz(e.Row.DataRow("ImpVencimientoA"), 0)
        Else
            Me.fwiTotalMarcadoCobro.Value = Me.fwiTotalMarcadoCobro.Value - Cyrinex.Expertis.Engine.Global.Nz(e.Row.DataRow("ImpVencimientoA"), 0)
        End If
    End Sub

    ''' <summary>
    ''' Returns True when at least one collection has IdCobroAgrupado equal to this ID, meaning this
    ''' collection heads a group. A null or empty result gives False.
    ''' </summary>
    Private Function CobroAgrupado(ByVal lngIdCobro As Long) As Boolean
        Dim bln As Boolean = False
        Dim odtb As DataTable
        Dim mobjCobro As New Cobro
        odtb = mobjCobro.Filter(New NumberFilterItem("IdCobroAgrupado", lngIdCobro), "", "IdCobro")
        mobjCobro = Nothing
        If Not IsNothing(odtb) AndAlso odtb.Rows.Count > 0 Then
            bln = True
        End If
        If Not IsNothing(odtb) Then odtb.Dispose()
        Return bln
    End Function

    ''' <summary>
    ''' Same as the collections grid handler: focusing payments makes it active without querying.
    ''' </summary>
    Private Sub jngPagos_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Me.CIPrimaryObject Is Me.jngPagos Then
            mblnCancelarConsulta = True
            Me.CIPrimaryObject = Me.jngPagos
            mblnCancelarConsulta = False
        End If
    End Sub

    ''' <summary>
    ''' Same incremental add and subtract as for collections, applied to the payments checked total.
    ''' </summary>
    Private Sub jngPagos_RecordChecked(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckedEventArgs)
        If e.CheckState <> Cyrinex.Expertis.Engine.UI.CheckStates.UnChecked Then
            Me.fwiTotalMarcadoPago.Value = Me.fwiTotalMarcadoPago.Value + Cyrinex.Expertis.Engine.Global.Nz(e.Row.DataRow("ImpVencimientoA"), 0)
        Else
            Me.fwiTotalMarcadoPago.Value = Me.fwiTotalMarcadoPago.Value - Cyrinex.Expertis.Engine.Global.Nz(e.Row.DataRow("ImpVencimientoA"), 0)
        End If
    End Sub

    ''' <summary>
    ''' Returns True when at least one payment has IdPagoAgrupado equal to this ID; the local
    ''' variable holds a Pago even though it is named after collections.
    ''' </summary>
    Private Function PagoAgrupado(ByVal lngIdPago As Long) As Boolean
        Dim bln As Boolean = False
        Dim odtb As DataTable
        Dim mobjCobro As New Pago
        odtb = mobjCobro.Filter(New NumberFilterItem("IdPagoAgrupado", lngIdPago), "", "IdPago")
        mobjCobro = Nothing
        If Not IsNothing(odtb) AndAlso odtb.Rows.Count > 0 Then
            bln = True
        End If
        If Not IsNothing(odtb) Then odtb.Dispose()
        Return bln
    End Function

    ''' <summary>
    ''' Steps run in order. A pending cancel request wins and is used up. Otherwise the active grid
    ''' drops its checks once if its flag is set, and then gets the customer or supplier filter.
    ''' </summary>
    Private Sub CICompClteProv_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        If mblnCancelarConsulta Then
            e.Cancel = True
            mblnCancelarConsulta = False
            Exit Sub
        End If
        If Me.CIPrimaryObject Is Me.jngCobros Then
            If mblnDesmarcarCobros Then
                UnCheckAllRecords()
                mblnDesmarcarCobros = False
            End If
            ' The customer text is added as an equality filter even when it is empty.
            e.Filter.Add(New StringFilterItem("IDCliente", FilterOperator.Equal, Me.FwiIDCliente.Text))
        ElseIf Me.CIPrimaryObject Is Me.jngPagos Then
            If mblnDesmarcarPagos Then
                UnCheckAllRecords()
                mblnDesmarcarPagos = False
            End If
            e.Filter.Add(New StringFilterItem("IDProveedor", FilterOperator.Equal, Me.FwiIDProveedor.Text))
        End If
    End Sub

    ''' <summary>
    ''' After the collections query, the total is written and CIPrimaryObject moves to payments.
    ''' After the payments query, only its total is written, so the chain stops there.
    ''' </summary>
    Private Sub CICompClteProv_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles MyBase.QueryExecuted
        If Me.CIPrimaryObject Is Me.jngCobros Then
            CalcularTotales(Me.jngCobros, Me.fwiTotalCobro.Value)
            Me.CIPrimaryObject = Me.jngPagos
        ElseIf Me.CIPrimaryObject Is Me.jngPagos Then
            CalcularTotales(Me.jngPagos, Me.fwiTotalPago.Value)
        End If
    End Sub

    ''' <summary>
    ''' After the base clear, the customer and supplier boxes are blanked too, since QueryExecuting
    ''' builds its filters from them.
    ''' </summary>
    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)
        Me.FwiIDCliente.Text = String.Empty
        Me.FwiIDProveedor.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Sums the grid's ImpVencimientoA column and rounds it with xRound to mlngDecimales_A places.
    ''' Callers pass a control's Value property ByRef, and Visual Basic writes the result back to
    ''' that property when the call returns.
    ''' </summary>
    Protected Sub CalcularTotales(ByVal Grid As Grid, ByRef dblTotal As Object)
        dblTotal = CType(Grid.GetTotal(Grid.Columns("ImpVencimientoA"), Janus.Windows.GridEX.AggregateFunction.Sum), Double)
        dblTotal = xRound(dblTotal, mlngDecimales_A)
    End Sub

    ''' <summary>
    ''' Recomputes the checked collections total from all checked rows instead of adjusting it by
    ''' one row. For example, checked amounts of 40 and 60 set the box to 100. If the checked
    ''' records come back null, the box is left as it was.
    ''' </summary>
    Private Sub jngCobros_CheckedRecordsCountChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckedRecordsCountEventArgs) Handles jngCobros.CheckedRecordsCountChanged
        Dim odrw As DataRow
        Dim dblSuma As Double
        If Not IsNothing(jngCobros.CheckedRecords) Then
            For Each odrw In jngCobros.CheckedRecords.Rows
                dblSuma += odrw("ImpVencimientoA")
            Next
            Me.fwiTotalMarcadoCobro.Value = dblSuma
        End If
    End Sub

    ''' <summary>
    ''' Does the same full recount for the payments checked total; the box that
    ''' AccionToolbarCompensacion compares against the collections total.
    ''' </summary>
    Private Sub jngPagos_CheckedRecordsCountChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckedRecordsCountEventArgs) Handles jngPagos.CheckedRecordsCountChanged
        Dim odrw As DataRow
        Dim dblSuma As Double
        If Not IsNothing(jngPagos.CheckedRecords) Then
            For Each odrw In jngPagos.CheckedRecords.Rows
                dblSuma += odrw("ImpVencimientoA")
            Next
            Me.fwiTotalMarcadoPago.Value = dblSuma
        End If
    End Sub

#End Region

End Class
