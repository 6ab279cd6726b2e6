' Business entities for till cash sessions (tbTPVCaja) and their per-denomination counts
' (tbTPVCajaMoneda), plus the cash-closing routine. TPVCaja registers tasks that assign a primary
' key on add and on update and that check mandatory fields on validation. ComprobarSaldoFinal
' tells whether a closing record exists for a till and date. CierreCajaTPV runs inside one
' transaction: it replaces the denomination rows of a closing, computes the cash difference from
' the session row and three summary views, and saves both tables. Option Compare Text makes string
' comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class TPVCaja
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbTPVCaja"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        ' Gives new rows an ID as soon as they are created; the same task runs again on update for
        ' rows that reach saving without one.
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatos)
    End Sub

    <Task()> Public Shared Sub ValidarDatos(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Each check raises its own error message, and the three fields are tested in this order.
        If Length(data("IDTPV")) = 0 Then
            ApplicationService.GenerateError("La Caja es un dato obligatorio.")
        End If

        If Length(data("Fecha")) = 0 Then
            ApplicationService.GenerateError("La Fecha es un dato obligatorio.")
        End If

        If Length(data("SaldoInicial")) = 0 Then
            ApplicationService.GenerateError("El Saldo Inicial es un dato Obligatorio.")
        End If
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only empty IDs are filled, so a row that already has a key keeps it across repeated
        ' updates.
        If Length(data("ID")) = 0 Then
            data("ID") = AdminData.GetAutoNumeric
        End If
    End Sub

    <Serializable()> _
    Public Class DataComprobarSaldoFinal
        Public IDTPV As String
        Public Fecha As Date
        ''' <summary>
        ''' -1 marks "no particular closing"; with it, ComprobarSaldoFinal does not filter on ID.
        ''' </summary>
        Public IDCierre As Integer = -1

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal IDTPV As String, ByVal Fecha As Date, Optional ByVal IDCierre As Integer = -1)
            MyBase.New()
            Me.IDTPV = IDTPV
            Me.Fecha = Fecha
            Me.IDCierre = IDCierre
        End Sub

    End Class

    ''' <summary>
    ''' Returns True when at least one tbTPVCaja row matches the till, the exact date and the
    ''' IsNullFilterItem condition on HoraHasta. With IDCierre set, for example to 42, the match
    ''' must also have ID 42.
    ''' </summary>
    <Task()> Public Shared Function ComprobarSaldoFinal(ByVal data As DataComprobarSaldoFinal, ByVal services As ServiceProvider) As Boolean
        Dim odatos As DataTable
        Dim objPV As TPVCaja

        Dim oFil As New Filter

        oFil.Add("IDTPV", FilterOperator.Equal, data.IDTPV)
        oFil.Add("Fecha", FilterOperator.Equal, data.Fecha)
        oFil.Add(New IsNullFilterItem("HoraHasta", False))

        If data.IDCierre <> -1 Then
            oFil.Add("ID", FilterOperator.Equal, data.IDCierre)
        End If

        objPV = New TPVCaja
        odatos = objPV.Filter(oFil)

        If Not odatos Is Nothing AndAlso odatos.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    <Serializable()> _
    Public Class DataCierreCajaTPV
        Public DatosCaja As DataTable
        Public DatosFraccion As DataTable

        Public Sub New(ByVal DatosCaja As DataTable, ByVal DatosFraccion As DataTable)
            MyBase.New()

            Me.DatosCaja = DatosCaja
            Me.DatosFraccion = DatosFraccion
        End Sub
    End Class

    ''' <summary>
    ''' Expects DatosCaja to hold the closing in its first row, with ID, SaldoInicial and SaldoFinal
    ''' filled, and uses only that row. DatosFraccion holds the denomination counts for that
    ''' closing.
    ''' </summary>
    <Task()> Public Shared Sub CierreCajaTPV(ByVal data As DataCierreCajaTPV, ByVal services As ServiceProvider)

        Dim odtFraccionMoneda As DataTable
        Dim odtEfectivo As DataTable, odtMovimientos As DataTable

        Dim objPC As TPVCajaMoneda
        Dim odtDetCobros As DataTable

        Dim oFil As Filter

        Dim Importe As Double
        Dim ImporteMov As Double
        Dim Efectivo As Double
        Dim IDCierre As Integer

        AdminData.BeginTx()

        ' Renaming and then cloning yields an empty table with the same columns in which to
        ' rebuild the detail rows, since Clone copies the schema only.
        data.DatosFraccion.TableName = "TPVCajaMoneda"
        odtFraccionMoneda = data.DatosFraccion.Clone

        objPC = New TPVCajaMoneda
        'Comprobamos que no exitan registros en la tabla TPVCajaMoneda asociado al Cierre de Caja.
        odtDetCobros = objPC.Filter(New FilterItem("ID", FilterOperator.Equal, data.DatosCaja.Rows(0)("ID")))
        ' Existing denomination rows for this closing are deleted first, so closing the same
        ' session again replaces them rather than duplicating them.
        If Not odtDetCobros Is Nothing AndAlso odtDetCobros.Rows.Count > 0 Then
            objPC.Delete(odtDetCobros)
        End If

        For Each oRow As DataRow In data.DatosFraccion.Rows
            oRow("ID") = data.DatosCaja.Rows(0)("ID")
            'Si no existe la Clave Primaria de los detalles la creamos
            If Nz(oRow("IDTPVCajaMoneda"), 0) = 0 Then
                oRow("IDTPVCajaMoneda") = AdminData.GetAutoNumeric
            End If

            ' Each incoming row is copied column by column into a fresh row of the clone. Every
            ' detail row is therefore in Added state when saved, matching the deletion above.
            Dim odrMoneda As DataRow = odtFraccionMoneda.NewRow
            For Each oColMoneda As DataColumn In odtFraccionMoneda.Columns
                odrMoneda(oColMoneda.ColumnName) = oRow(oColMoneda.ColumnName)
            Next
            odtFraccionMoneda.Rows.Add(odrMoneda)
        Next

        'Calcular la diferencia de Caja
        'Diferencia de Caja = Saldo Final - (Saldo Inicial + TotalEfectivo + SumaEntradas – SumaSalidas)

        IDCierre = data.DatosCaja.Rows(0)("ID")

        Efectivo = 0
        odtEfectivo = New BE.DataEngine().Filter("vTPVCierreEfectivo", New FilterItem("IDCierre", FilterOperator.Equal, IDCierre), Nothing, Nothing, False, False)
        If Not odtEfectivo Is Nothing AndAlso odtEfectivo.Rows.Count > 0 Then
            ' Only the first row of each summary view is read; a missing row counts as 0.
            Efectivo = odtEfectivo.Rows(0)("ImporteEfectivo")
        End If

        '***MOVIMIENTOS
        'Pagos efectuados en la Caja que hemos hecho a proveedores
        oFil = New Filter
        oFil.Add("IDCierre", FilterOperator.Equal, IDCierre)
        ' Payments to suppliers (Pago) leave the till and are subtracted below as ImporteMov.
        oFil.Add("IDTipoMovimiento", FilterOperator.Equal, enumTipoMovimientoCaja.Pago)

        ImporteMov = 0
        odtMovimientos = New BE.DataEngine().Filter("vTPVCierreEfectivoMov", oFil, Nothing, Nothing, False, False)
        If Not odtMovimientos Is Nothing AndAlso odtMovimientos.Rows.Count > 0 Then
            ImporteMov = odtMovimientos.Rows(0)("ImporteMov")
        End If

        'Cobros realizados en la Caja que hemos hecho a clientes
        oFil.Clear()
        ' The same Filter is cleared and reused for the Cobro total, which goes into Importe and
        ' is added.
        oFil.Add("IDCierre", FilterOperator.Equal, IDCierre)
        oFil.Add("IDTipoMovimiento", FilterOperator.Equal, enumTipoMovimientoCaja.Cobro)

        Importe = 0
        odtMovimientos = New BE.DataEngine().Filter("vTPVCierreEfectivoMov", oFil, Nothing, Nothing, False, False)
        If Not odtMovimientos Is Nothing AndAlso odtMovimientos.Rows.Count > 0 Then
            Importe = odtMovimientos.Rows(0)("ImporteMov")
        End If

        ' For example, SaldoFinal 500, SaldoInicial 100, Efectivo 350, cobros 30 and pagos 20 give
        ' 500 - (100 + 350 + 30 - 20) = 40. A positive value means more was counted than expected.
        data.DatosCaja.Rows(0)("DiferenciaCaja") = data.DatosCaja.Rows(0)("SaldoFinal") - (data.DatosCaja.Rows(0)("SaldoInicial") + Efectivo + Importe - ImporteMov)

        ' The closing row is saved before the rebuilt denomination table, and CommitTx commits
        ' both together.
        UpdateTable(data.DatosCaja)
        UpdateTable(odtFraccionMoneda)

        AdminData.CommitTx(True)
    End Sub

End Class

Public Class TPVCajaMoneda
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbTPVCajaMoneda"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    ''' <summary>
    ''' Assigns a key only to newly added rows that still lack one, so rows already numbered by
    ''' CierreCajaTPV keep theirs.
    ''' </summary>
    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Nz(data("IDTPVCajaMoneda"), 0) = 0 Then
            data("IDTPVCajaMoneda") = AdminData.GetAutoNumeric
        End If
    End Sub

End Class
