Option Compare Text

''' <summary>
''' What the sales invoice screen does when it opens and the checks its events call: the needed
''' data of the line taxes, the parameters and currencies it reads once, the combos' values, its
''' actions, the customer's risk and advance payments, the due dates' total and defaults.
''' </summary>
Partial Public Class MntoFacturaVenta
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Protected Const cnCALCULARPRECIOOPTIMO As String = "Calcular Precio Optimo"
    Protected Const cnIMPUTACION As String = "Imputación de rentabilidad"
    Protected Const cnIMPUTACIONLINEA As String = "Imputar línea"
    Protected Const cnDETALLEIMPUTACION As String = "Detalle de imputación"
    Protected Const cnVERARTICULO As String = "Ver Artículo"
    Protected Const cnIMPRIMIRDOCUMENTACION As String = "Imprimir documentación"

    Private mIDClienteBancoAnterior As Object

    ''' <summary>
    ''' The taxes of the invoice's lines (tbFacturaVentaImpuesto) travel with the invoice: the lines'
    ''' tax dialog (CommonMembers.Impuestos) edits them in this needed data.
    ''' </summary>
    Private Sub SettingNeededData()
        ndImpuestos = New ProviderNeededData
        ndImpuestos.ViewName = "vFrmMntoFacturaVentaImpuestos"
        ndImpuestos.EntityName = "FacturaVentaImpuesto"
        ndImpuestos.Name = "FacturaVentaImpuesto"
        ndImpuestos.RelationMode = RelationMode.ChildMode
        ndImpuestos.PrimaryDataFields = New String() {"IDFactura"}
        ndImpuestos.SecondaryDataFields = New String() {"IDFactura"}
        Me.AddDataItem(ndImpuestos)
    End Sub

    Private Sub MntoFacturaVenta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.DesignMode Then Exit Sub
        LoadERPData()
        LoadEnums()
        LoadToolbarActions()
        LoadGridActions()
    End Sub

    ''' <summary>The parameters the screen follows and the two internal currencies (their names and decimals).</summary>
    Private Sub LoadERPData()
        Dim oParam As New Parametro
        mblnGestionAlquileres = oParam.AplicacionGestionAlquiler()
        mblnAnalitica = oParam.CAnaliticPredet()
        MBlnExpertisSAAS = oParam.ExpertisSAAS()
        MBlnExpContabilidad = oParam.Contabilidad()
        mblnGaiaNetExchange = oParam.GAIANetExchange()
        mblnBodegas = oParam.GestionBodegas()
        mblnStkDobleUnidad = oParam.GestionDobleUnidad()

        MonInfoA = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Cyrinex.Expertis.Business.General.Moneda.MonedaA, Date.MinValue)
        MonInfoB = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Cyrinex.Expertis.Business.General.Moneda.MonedaB, Date.MinValue)
        Me.fwiDescMonedaA.Text = MonInfoA.Texto
        Me.fwiDescMonedaB.Text = MonInfoB.Texto
        Me.fwiMonedaA.Text = MonInfoA.Abreviatura
        Me.fwiMonedaB.Text = MonInfoB.Abreviatura
    End Sub

    ''' <summary>The operation keys of the VAT books and the kinds of withholding the combos offer.</summary>
    Private Sub LoadEnums()
        Me.cbxClaveOperacion.DataSource = New EnumData("ClaveOperacion")
    End Sub

    Private Sub LoadToolbarActions()
        If Not MBlnExpertisSAAS Then
            Me.FormActions.Add(cnCALCULARPRECIOOPTIMO, New ActionProcedure(AddressOf AccionPrecioOptimo), ExpertisApp.GetIcon("calculator.ico"))
        End If
        Me.FormActions.Add(cnIMPUTACION, New ActionProcedure(AddressOf AccionImputacion), ExpertisApp.GetIcon("xFacturaVenta.ico"))
        Me.FormActions.Add(cnIMPRIMIRDOCUMENTACION, New ActionProcedure(AddressOf AccionImprimirDocumentacion), ExpertisApp.GetIcon("xImprimir.ico"))
    End Sub

    Private Sub LoadGridActions()
        Me.jngLineaFactura.Actions.Add(cnIMPUTACIONLINEA, AddressOf AccionImputacionLinea, ExpertisApp.GetIcon("xFacturaVenta.ico"))
        Me.jngLineaFactura.Actions.Add(cnDETALLEIMPUTACION, AddressOf AccionDetalleImputacion, ExpertisApp.GetIcon("xFacturaVenta.ico"))
        Me.jngLineaFactura.Actions.Add(cnVERARTICULO, AddressOf CargarMantenimientoArticulo, ExpertisApp.GetIcon("xArticulo.ico"))
        Me.jngVencimientos.Actions.Add(cnINFOCHEQUE, AddressOf AccionGestionCheque, ExpertisApp.GetIcon("xCobro.ico"))
        Me.jngVencimientos.Actions.Add(cnINFOTARJETA, AddressOf AccionGestionTarjeta, ExpertisApp.GetIcon("xCobro.ico"))
    End Sub

    ''' <summary>
    ''' Reprices the lines of the invoice shown at the customer's best tariff for the quantity of each
    ''' article in the whole invoice (FacturaVentaCabecera.PrecioOptimo), then shows it again.
    ''' </summary>
    Private Sub AccionPrecioOptimo()
        If CurrentRow Is Nothing OrElse Length(CurrentRow("IDFactura")) = 0 Then Exit Sub
        If Me.Contabilizado Then
            ExpertisApp.GenerateMessage("La factura está contabilizada.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Try
            ExpertisApp.ExecuteTask(Of Integer)(AddressOf FacturaVentaCabecera.PrecioOptimo, CInt(CurrentRow("IDFactura")))
            Dim f As New Filter
            f.Add(New NumberFilterItem("IDFactura", CurrentRow("IDFactura")))
            Me.GotoRecord(DataProviderActions.gotoWithFilter, f)
            Me.jngLineaFactura.ReQuery()
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The customer's credit risk: the warning sign shows when the customer of the invoice has gone
    ''' beyond the risk granted (RiesgoCliente.ObtenerRiesgo: pending orders, notes and invoices).
    ''' </summary>
    Private Sub ComprobarRiesgoCliente()
        Dim supera As Boolean = False
        If Not CurrentRow Is Nothing AndAlso Length(CurrentRow("IDCliente")) > 0 Then
            Dim r As RiesgoCliente = ExpertisApp.ExecuteTask(Of String, RiesgoCliente)(AddressOf RiesgoCliente.ObtenerRiesgo, CStr(CurrentRow("IDCliente")))
            supera = Not r Is Nothing AndAlso r.SuperaRiesgo
            If supera Then
                Me.ToolTipMensajes.SetToolTip(Me.PnlRiesgo, String.Format("Riesgo concedido: {0:#,##0.00}  Riesgo consumido: {1:#,##0.00}", r.RiesgoConcedido, r.RiesgoConsumido))
            End If
        End If
        Me.PnlRiesgo.Visible = supera
    End Sub

    ''' <summary>
    ''' A new invoice of a customer with advance payments on account not yet deducted in invoices
    ''' (tbEntregaCuenta, sales, Importe above ImporteFacturado) shows their sign and marks the customer.
    ''' </summary>
    Private Sub ComprobarEntregasACuenta()
        Dim hay As Boolean = False
        If Not CurrentRow Is Nothing AndAlso Length(CurrentRow("IDCliente")) > 0 Then
            Dim f As New Filter
            f.Add(New NumberFilterItem("Circuito", 0))
            f.Add(New StringFilterItem("IDCliente", CurrentRow("IDCliente")))
            Dim dt As DataTable = New DataEngine().Filter("tbEntregaCuenta", f, "Importe, ImporteFacturado")
            For Each dr As DataRow In dt.Rows
                If Nz(dr("Importe"), 0) - Nz(dr("ImporteFacturado"), 0) > 0 Then hay = True : Exit For
            Next
        End If
        Me.pnlEntregaCuenta.Visible = hay
        If hay Then
            ErrorProvider1.SetError(lblCliente, "El cliente tiene entregas a cuenta pendientes de descontar.")
        Else
            ErrorProvider1.SetError(lblCliente, String.Empty)
        End If
    End Sub

    ''' <summary>The sum of the invoice's due dates, shown under their grid.</summary>
    Private Sub CalcularTotalVencimientos()
        Dim total As Double = 0
        Dim dt As DataTable = TryCast(Me.jngVencimientos.DataSource, DataTable)
        If Not dt Is Nothing Then
            For Each dr As DataRow In dt.Rows
                If dr.RowState <> DataRowState.Deleted Then total += Nz(dr("ImpVencimiento"), 0)
            Next
        End If
        Me.txtTotalVtos.Text = Format(total, "#,##0.00")
    End Sub

    ''' <summary>
    ''' The due dates must add up to the invoice's total less its withholding. When they do not,
    ''' the total is marked (blnMarcar) and the user told (blnMensaje). True when they add up.
    ''' </summary>
    Private Function ValidarVencimientos(ByVal blnMensaje As Boolean, ByVal blnMarcar As Boolean) As Boolean
        If CurrentRow Is Nothing Then Return True
        Dim dt As DataTable = TryCast(Me.jngVencimientos.DataSource, DataTable)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            ErrorProvider1.SetError(txtTotalVtos, String.Empty)
            Return True
        End If
        Dim total As Double = 0
        For Each dr As DataRow In dt.Rows
            If dr.RowState <> DataRowState.Deleted Then total += Nz(dr("ImpVencimiento"), 0)
        Next
        Dim esperado As Double = Nz(CurrentRow("ImpTotal"), 0) - Nz(CurrentRow("ImpRetencion"), 0)
        Dim ndec As Integer = 2
        If Not MonInfoA Is Nothing Then ndec = MonInfoA.NDecimalesImporte
        Dim cuadra As Boolean = (xRound(total, ndec) = xRound(esperado, ndec))
        If blnMarcar Then
            ErrorProvider1.SetError(txtTotalVtos, IIf(cuadra, String.Empty, "Los vencimientos no suman el total de la factura."))
        End If
        If Not cuadra AndAlso blnMensaje Then
            ExpertisApp.GenerateMessage("La suma de los vencimientos (|) no coincide con el total de la factura (|).", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, Format(total, "#,##0.00"), Format(esperado, "#,##0.00"))
        End If
        Return cuadra
    End Function

    ''' <summary>
    ''' The values a new line and a new due date start with: quantities and discounts at 0, and the
    ''' due date of the invoice's customer, with its payment method and bank.
    ''' </summary>
    Private Sub LoadGridDefaultValues()
        With Me.jngLineaFactura
            For Each c As String In New String() {"Cantidad", "Precio", "Importe", "Dto1", "Dto2", "Dto3", "Dto", "DtoProntoPago"}
                If .Columns.Contains(c) Then .Columns(c).DefaultValue = 0
            Next
            If .Columns.Contains("UdValoracion") Then .Columns("UdValoracion").DefaultValue = 1
        End With
        If CurrentRow Is Nothing Then Exit Sub
        With Me.jngVencimientos
            If .Columns.Contains("IDCliente") Then .Columns("IDCliente").DefaultValue = CurrentRow("IDCliente")
            If .Columns.Contains("NFactura") Then .Columns("NFactura").DefaultValue = CurrentRow("NFactura")
            If .Columns.Contains("IDFormaPago") Then .Columns("IDFormaPago").DefaultValue = CurrentRow("IDFormaPago")
            If .Columns.Contains("IDMoneda") Then .Columns("IDMoneda").DefaultValue = CurrentRow("IDMoneda")
            If .Columns.Contains("CambioA") Then .Columns("CambioA").DefaultValue = CurrentRow("CambioA")
            If .Columns.Contains("CambioB") Then .Columns("CambioB").DefaultValue = CurrentRow("CambioB")
            If .Columns.Contains("IDBancoPropio") Then .Columns("IDBancoPropio").DefaultValue = CurrentRow("IDBancoPropio")
            If .Columns.Contains("FechaVencimiento") Then .Columns("FechaVencimiento").DefaultValue = CurrentRow("FechaFactura")
        End With
    End Sub

#Region " Events the designer left unwired "

    Private Sub chkIVAManual_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkIVAManual.Validated
        ComprobarIVAVencManual()
    End Sub

    Private Sub chkVencimientoManual_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkVencimientoManual.Click
        ComprobarIVAVencManual()
    End Sub

    Private Sub fwiIdClteBanco_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiIdClteBanco.Enter
        If Not CurrentRow Is Nothing Then mIDClienteBancoAnterior = CurrentRow("IDClienteBanco")
    End Sub

    Private Sub fwiIdClteBanco_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles fwiIdClteBanco.SelectionChanged
        If CurrentRow Is Nothing OrElse Length(Me.fwiIdClteBanco.Value) = 0 OrElse Length(CurrentRow("IDCliente")) = 0 Then Exit Sub
        ActualizarMandatoFactura(CStr(CurrentRow("IDCliente")), CInt(Me.fwiIdClteBanco.Value), CInt(Nz(mIDClienteBancoAnterior, 0)))
    End Sub

    Private Sub jngLineaFactura_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngLineaFactura.RecordAdded
        Me.DesglosarImporteLineas()
    End Sub

    Private Sub jngLineaFactura_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngLineaFactura.RecordUpdated
        Me.DesglosarImporteLineas()
    End Sub

    Private Sub jngLineaFactura_RecordsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngLineaFactura.RecordsDeleted
        Me.DesglosarImporteLineas()
    End Sub

    Private Sub jngVencimientos_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles jngVencimientos.AddingRecord
        Me.LoadGridDefaultValues()
    End Sub

    Private Sub jngVencimientos_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngVencimientos.RecordUpdated
        Me.CalcularTotalVencimientos()
    End Sub

#End Region

End Class
