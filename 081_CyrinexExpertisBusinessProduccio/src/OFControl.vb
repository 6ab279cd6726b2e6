' Records work reports against manufacturing order routes and keeps their derived figures
' consistent: quantities in production units versus base units, and man time versus machine time.
' When a field changes, its rule stores the value and recomputes the linked field through the
' shared Calculo tasks. Saving runs ordered tasks that fill defaults, build times, copy rates from
' the work centre, and pass changed rows to stock production control through ControlProduccion.
' Deleting first removes the linked reject and doubtful rows, then reverses the stored quantities.
' GetInfoCalculoOEE adds a per-centre SQL query for availability, performance and quality, and
' Option Compare Text makes string comparisons here case-insensitive.
Option Compare Text
#If Not PocketPC Then
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General

''' <summary>
''' Binds the business helper to the tbOFControl entity and implements IControlProduccion, so
''' callers can push a work report into production control or delete one by key.
''' </summary>
Public Class OFControl
    Inherits BusinessHelper
    Implements IControlProduccion

#Region "Constantes"

    ''' <summary>
    ''' Entity name passed to the base constructor; Filter, SelOnPrimaryKey and AddNew on any
    ''' OFControl instance work on this table.
    ''' </summary>
    Private Const cnEntidad As String = "tbOFControl"

#End Region

#Region "Constructores"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region "Añadir"

    ''' <summary>
    ''' FillDefaultValues is added after the base add tasks, so it writes onto the row the base
    ''' process has already prepared.
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of System.Data.DataRow)(AddressOf FillDefaultValues)
    End Sub
    
    ''' <summary>
    ''' Both factors start at 1, so the first conversions are identities (5 production units × 1 =
    ''' 5). All quantities and times start at 0, and both dates start as today.
    ''' </summary>
    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)

        data.Item("IDOFControl") = AdminData.GetAutoNumeric
        data.Item("QBuena") = 0
        data.Item("QBuenaUdProduccion") = 0
        data.Item("QRechazada") = 0
        data.Item("QRechazadaUdProduccion") = 0
        data.Item("QDudosa") = 0
        data.Item("QDudosaUdProduccion") = 0
        data.Item("FactorProduccion") = 1
        data.Item("FechaInicio") = Today
        data.Item("FechaFin") = Today
        ' The default hour code comes from a parameter. If it returns an empty string, an error is
        ' reported and IdHora stays unset.
        Dim strHora As String = New Parametro().HoraPred()
        If Len(strHora) = 0 Then
            ApplicationService.GenerateError("El parámetro 'PR_T_HORA' no existe o no está correctamente configurado.")
        Else
            data("IdHora") = strHora
        End If
        data.Item("THombre") = 0
        data.Item("TMaquina") = 0
        data.Item("FactorHombre") = 1
        data("ControlOFCompleta") = 0

    End Sub

#End Region

#Region "Borrar"
    ''' <summary>
    ''' Order matters: the child reject and doubtful rows are removed first, and the production
    ''' reversal runs last, working from the stored quantities.
    ''' </summary>
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf ComprobarPartesRechazo)
        deleteProcess.AddTask(Of DataRow)(AddressOf ComprobarDudosas)
        deleteProcess.AddTask(Of DataRow)(AddressOf ActualizarControlProduccion)
    End Sub

    ''' <summary>
    ''' Finds every reject row linked by IDOFControl and deletes them in one call through
    ''' OFControlRechazo. When no rows are found, nothing is deleted.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarPartesRechazo(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oDt As DataTable = New OFControlRechazo().Filter(New FilterItem("IDOFControl", FilterOperator.Equal, data("IDOFControl")))
        If Not oDt Is Nothing AndAlso oDt.Rows.Count > 0 Then
            Dim oBP As New OFControlRechazo
            oBP.Delete(oDt)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as ComprobarPartesRechazo, for the doubtful-quantity rows in OFControlDudosa.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarDudosas(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oDt As DataTable = New OFControlDudosa().Filter(New FilterItem("IDOFControl", FilterOperator.Equal, data("IDOFControl")))
        If Not oDt Is Nothing AndAlso oDt.Rows.Count > 0 Then
            Dim oBP As New OFControlDudosa
            oBP.Delete(oDt)
        End If
    End Sub

    ''' <summary>
    ''' The row is reloaded by primary key, so the quantities used are the saved ones, not any edits
    ''' in the row being deleted. Good quantity is zeroed before building the control data. The
    ''' saved rejected and doubtful quantities are passed as increments, and EsBorrado marks the
    ''' update as a deletion for ActualizarStockProduccion.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarControlProduccion(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Recuperamos el control de producción que acabamos de borrar y lo nulamos.
        ' Hacemos uso de las cantidades antiguas para calcular los descuentos
        data = New OFControl().SelOnPrimaryKey(data("IDOFControl")).Rows(0)
        data("QBuena") = 0
        data("QBuenaUDProduccion") = 0
        Dim oCtrlAct As DataControlProduccion = ProcessServer.ExecuteTask(Of DataRow, DataControlProduccion)(AddressOf StockControlProduccion.CrearControlProduccion, data, services)
        oCtrlAct.IncQDudosa = data("QDudosa")
        oCtrlAct.IncQDudosaUDProduccion = data("QDudosaUDProduccion")
        oCtrlAct.IncQRechazada = data("QRechazada")
        oCtrlAct.IncQRechazadaUDProduccion = data("QRechazadaUDProduccion")
        oCtrlAct.EsBorrado = True
        ProcessServer.ExecuteTask(Of DataControlProduccion, ControlProduccionUpdateData)(AddressOf StockControlProduccion.ActualizarStockProduccion, oCtrlAct, services)
    End Sub
#End Region


#Region "Reglas de Negocio"
    ''' <summary>
    ''' Maps each column to its change handler. The four date and hour columns share
    ''' CambioFechasHoras. Quantities and factors come in pairs: changing one side recomputes the
    ''' other through the Calculo tasks below.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules
        Dim businessRules As BusinessRules = New BusinessRules
        businessRules.Add("NOrden", AddressOf CambioNOrden)
        businessRules.Add("IDOrden", AddressOf CambioIDOrden)
        businessRules.Add("Secuencia", AddressOf CambioSecuencia)
        businessRules.Add("IDOrdenRuta", AddressOf CambioOrdenRuta)
        businessRules.Add("FechaInicio", AddressOf CambioFechasHoras)
        businessRules.Add("FechaFin", AddressOf CambioFechasHoras)
        businessRules.Add("HoraInicio", AddressOf CambioFechasHoras)
        businessRules.Add("HoraFin", AddressOf CambioFechasHoras)
        businessRules.Add("QBuenaUdProduccion", AddressOf CambioQBuenaProd)
        businessRules.Add("QBuena", AddressOf CambioQBuena)
        businessRules.Add("QRechazadaUdProduccion", AddressOf CambioQRechazadaProd)
        businessRules.Add("QRechazada", AddressOf CambioQRechazada)
        businessRules.Add("QDudosaUdProduccion", AddressOf CambioQDudosaProd)
        businessRules.Add("QDudosa", AddressOf CambioQDudosa)
        businessRules.Add("FactorProduccion", AddressOf CambioFactor)
        businessRules.Add("FactorHombre", AddressOf CambioFactorHombre)
        businessRules.Add("THombre", AddressOf CambioTHombre)
        businessRules.Add("TMaquina", AddressOf CambioTMaquina)

        Return businessRules
    End Function

    ''' <summary>
    ''' Re-runs the IDOrden rule on the current IDOrden. That rule clears NOrden and reloads it from
    ''' the order, so a typed NOrden is replaced by the order's own number. With no IDOrden, the row
    ''' is left as is.
    ''' </summary>
    <Task()> Public Shared Sub CambioNOrden(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Current("IDOrden")) > 0 Then data.Current = New OFControl().ApplyBusinessRule("IDOrden", data.Current("IDOrden"), data.Current, data.Context)
    End Sub

    ''' <summary>
    ''' Stores the new order, then clears everything that depended on the old one: sequence,
    ''' operation, centre and unit. It also resets the factor to 1 and all six quantities to 0. If
    ''' the order is not found, these fields stay cleared.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDOrden(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current.item(data.ColumnName) = data.Value
        data.Current("NOrden") = DBNull.Value
        data.Current("IDArticulo") = DBNull.Value
        data.Current("Secuencia") = DBNull.Value
        data.Current("IDOperacion") = DBNull.Value
        data.Current("IDCentro") = DBNull.Value

        data.Current("FactorProduccion") = 1
        data.Current("IDUdProduccion") = DBNull.Value
        data.Current("QBuena") = 0
        data.Current("QBuenaUdProduccion") = 0
        data.Current("QRechazada") = 0
        data.Current("QRechazadaUdProduccion") = 0
        data.Current("QDudosa") = 0
        data.Current("QDudosaUdProduccion") = 0
        Dim oBP As New OrdenFabricacion
        Dim aDr As DataRow = oBP.GetItemRow(data.Current("IDOrden"))
        If Not aDr Is Nothing Then
            ' AndAlso binds tighter than OrElse. The order is accepted when the context carries an
            ' IDAlbaran, whatever its state, or else when its state is neither Anulada nor
            ' Terminada. The plain And evaluates both state comparisons.
            If Not IsNothing(data.Context) AndAlso Length(data.Context("IDAlbaran")) > 0 OrElse _
               (aDr("Estado") <> enumofEstado.Anulada And aDr("Estado") <> enumofEstado.Terminada) Then

                data.Current.item("IDOrden") = aDr("IDOrden")
                data.Current.item("NOrden") = aDr("NOrden")
                data.Current.item("IDArticulo") = aDr("IDArticulo")

            Else
                ApplicationService.GenerateError("La orden de fabricación esta anulada o terminada.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the operation-dependent fields. If IDOrdenRuta is numeric, it re-applies that rule so
    ''' they are reloaded from the route; otherwise they stay cleared.
    ''' </summary>
    <Task()> Public Shared Sub CambioSecuencia(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current("IDOperacion") = DBNull.Value
        data.Current("IDCentro") = DBNull.Value
        data.Current("FactorProduccion") = 1
        data.Current("IDUdProduccion") = DBNull.Value
        If IsNumeric(data.Current("IDOrdenRuta")) Then data.Current = New OFControl().ApplyBusinessRule("IDOrdenRuta", data.Current("IDOrdenRuta"), data.Current, data.Context)
    End Sub

    ''' <summary>
    ''' Stores IDOrdenRuta, then copies operation, centre, factors and unit from the route, but only
    ''' when the route's ControlProduccion flag is set.
    ''' </summary>
    <Task()> Public Shared Sub CambioOrdenRuta(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current.item(data.ColumnName) = data.Value
        Dim oBP As New OrdenRuta
        Dim aDr As DataRow = oBP.GetItemRow(data.Current("IDOrdenRuta"))
        If aDr("ControlProduccion") Then
            If IsNumeric(aDr("IdRutaOp")) Then data.Current("IDRutaOp") = aDr("IDRutaOp")
            data.Current("IDOperacion") = aDr("IDOperacion")
            data.Current("DescOperacion") = aDr("DescOperacion")
            data.Current("IDCentro") = aDr("IDCentro")
            ' Actualizamos el factor de producción
            data.Current("FactorProduccion") = 1
            data.Current("FactorProduccion") = aDr("FactorProduccion")
            ' Going through the FactorProduccion rule, instead of only assigning the value, also
            ' recomputes the three production-unit quantities from the base quantities under the
            ' route's factor.
            data.Current = New OFControl().ApplyBusinessRule("FactorProduccion", data.Current("FactorProduccion"), data.Current, data.Context)
            ' La unidad de producción. 
            data.Current.Item("IdUdProduccion") = aDr("IDUdProduccion")
            ' Si no hay factor horario de la maquina, lo inicializamos con el que traiga la operación.
            If Nz(data.Current("FactorHombre"), 0) = 0 Then
                data.Current("FactorHombre") = aDr("FactorHombre")
            End If
        End If
    End Sub


    ''' <summary>
    ''' Empty or non-date values are ignored and not stored. Once both dates and both hours are
    ''' present, it builds start and end timestamps from each date plus hour and minute, dropping
    ''' seconds. Example: 22:00 to 06:30 the next day gives THombre 8.5; with FactorHombre 2,
    ''' TMaquina becomes 4.25.
    ''' </summary>
    <Task()> Public Shared Sub CambioFechasHoras(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim oFecIni As Date
        Dim oFecFin As Date
        Dim oHoraIni As System.TimeSpan
        Dim oHoraxIni As Date
        Dim oHoraxFin As Date

        If Length(data.Value) > 0 AndAlso IsDate(data.Value) Then
            data.Current.item(data.ColumnName) = data.Value
            If Length(data.Current("FechaInicio")) > 0 AndAlso Length(data.Current("FechaFin")) > 0 _
                AndAlso Length(data.Current("HoraInicio")) > 0 AndAlso Length(data.Current("HoraFin")) > 0 Then
                oFecIni = data.Current("FechaInicio")
                oFecFin = data.Current("FechaFin")
                oHoraIni = New System.TimeSpan(Hour(data.Current("HoraInicio")), Minute(data.Current("HoraInicio")), 0)
                oHoraxIni = oFecIni.Add(oHoraIni)
                oHoraIni = New System.TimeSpan(Hour(data.Current("HoraFin")), Minute(data.Current("HoraFin")), 0)
                oHoraxFin = oFecFin.Add(oHoraIni)

                ' Rewrites both hour columns so their date part matches their own Fecha column,
                ' keeping only hour and minute.
                data.Current("HoraInicio") = New Date(DateAndTime.Year(data.Current("FechaInicio")), Month(data.Current("FechaInicio")), _
                                                      CDate(data.Current("FechaInicio")).Day, Hour(Nz(data.Current("HoraInicio"), Nothing)), _
                                                      Minute(Nz(data.Current("HoraInicio"), Nothing)), 0)
                data.Current("HoraFin") = New Date(DateAndTime.Year(data.Current("FechaFin")), Month(data.Current("FechaFin")), _
                                                      CDate(data.Current("FechaFin")).Day, Hour(Nz(data.Current("HoraFin"), Nothing)), _
                                                      Minute(Nz(data.Current("HoraFin"), Nothing)), 0)

                ' A reversed range leaves THombre and TMaquina untouched. The error for it is only
                ' raised on save, in AsignarTiemposYHorasHombre.
                If oHoraxIni <= oHoraxFin Then
                    data.Current("THombre") = oHoraxFin.Subtract(oHoraxIni).TotalHours
                    ' Forces FactorHombre to 1 when it is missing or zero, so the TMaquina
                    ' division has a non-zero divisor.
                    If Not IsNumeric(data.Current("FactorHombre")) OrElse data.Current("FactorHombre") = 0 Then data.Current("FactorHombre") = 1
                    ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalculoTMaquina, data, services)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' A non-numeric entry becomes 0. The base quantity is then derived as production units ×
    ''' factor.
    ''' </summary>
    <Task()> Public Shared Sub CambioQBuenaProd(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Not IsNumeric(data.Value) Then data.Value = 0
        data.Current.item(data.ColumnName) = data.Value
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalculoQBuena, data, services)
    End Sub

    ''' <summary>
    ''' A non-numeric entry becomes 0. The production-unit quantity is then derived as base quantity
    ''' ÷ factor.
    ''' </summary>
    <Task()> Public Shared Sub CambioQBuena(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Not IsNumeric(data.Value) Then data.Value = 0
        data.Current.item(data.ColumnName) = data.Value
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalculoQBuenaUdProduccion, data, services)
    End Sub

    ''' <summary>
    ''' Rejected counterpart of CambioQBuenaProd: the production-unit value drives QRechazada.
    ''' </summary>
    <Task()> Public Shared Sub CambioQRechazadaProd(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Not IsNumeric(data.Value) Then data.Value = 0
        data.Current.item(data.ColumnName) = data.Value
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalculoQRechazada, data, services)
    End Sub


    ''' <summary>
    ''' Rejected counterpart of CambioQBuena: QRechazada drives its production-unit value.
    ''' </summary>
    <Task()> Public Shared Sub CambioQRechazada(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Not IsNumeric(data.Value) Then data.Value = 0
        data.Current.item(data.ColumnName) = data.Value
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalculoQRechazadaUdProduccion, data, services)
    End Sub

    ''' <summary>
    ''' Doubtful counterpart of CambioQBuenaProd: the production-unit value drives QDudosa.
    ''' </summary>
    <Task()> Public Shared Sub CambioQDudosaProd(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Not IsNumeric(data.Value) Then data.Value = 0
        data.Current.item(data.ColumnName) = data.Value
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalculoQDudosa, data, services)
    End Sub


    ''' <summary>
    ''' Doubtful counterpart of CambioQBuena: QDudosa drives its production-unit value.
    ''' </summary>
    <Task()> Public Shared Sub CambioQDudosa(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Not IsNumeric(data.Value) Then data.Value = 0
        data.Current.item(data.ColumnName) = data.Value
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalculoQDudosaUdProduccion, data, services)
    End Sub

    ''' <summary>
    ''' A zero or non-numeric factor becomes 1. Base quantities are kept and the three
    ''' production-unit quantities are recomputed. Example: QBuena 60 with the factor changed from
    ''' 12 to 10 moves QBuenaUdProduccion from 5 to 6.
    ''' </summary>
    <Task()> Public Shared Sub CambioFactor(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Not IsNumeric(data.Value) OrElse data.Value = 0 Then data.Value = 1
        data.Current.item(data.ColumnName) = data.Value
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalculoQBuenaUdProduccion, data, services)
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalculoQRechazadaUdProduccion, data, services)
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalculoQDudosaUdProduccion, data, services)
    End Sub

    ''' <summary>
    ''' A zero or non-numeric man factor becomes 1, then TMaquina is recomputed as THombre ÷
    ''' FactorHombre.
    ''' </summary>
    <Task()> Public Shared Sub CambioFactorHombre(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Not IsNumeric(data.Value) OrElse data.Value = 0 Then data.Value = 1
        data.Current.item(data.ColumnName) = data.Value
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalculoTMaquina, data, services)
    End Sub

    ''' <summary>
    ''' A non-numeric entry becomes 0, then TMaquina is recomputed from the new THombre.
    ''' </summary>
    <Task()> Public Shared Sub CambioTHombre(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Not IsNumeric(data.Value) Then data.Value = 0
        data.Current.item(data.ColumnName) = data.Value
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalculoTMaquina, data, services)
    End Sub

    ''' <summary>
    ''' A zero or non-numeric machine time becomes 1. The man factor is derived from it, rather than
    ''' the reverse. Example: THombre 8 and TMaquina 3 give FactorHombre 2.67.
    ''' </summary>
    <Task()> Public Shared Sub CambioTMaquina(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Not IsNumeric(data.Value) OrElse data.Value = 0 Then data.Value = 1
        data.Current.item(data.ColumnName) = data.Value
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalculoFactorHombre, data, services)
    End Sub

#End Region

#Region "Calculos"
    ''' <summary>
    ''' A missing production-unit quantity counts as 0 and a missing factor as 1. Example: 5 × 12 =
    ''' 60. The same applies to the rejected and doubtful variants below.
    ''' </summary>
    <Task()> Public Shared Sub CalculoQBuena(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current("QBuena") = Nz(data.Current("QBuenaUdProduccion"), 0) * Nz(data.Current("FactorProduccion"), 1)
    End Sub

    <Task()> Public Shared Sub CalculoQRechazada(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current("QRechazada") = Nz(data.Current("QRechazadaUdProduccion"), 0) * Nz(data.Current("FactorProduccion"), 1)
    End Sub

    <Task()> Public Shared Sub CalculoQDudosa(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current("QDudosa") = Nz(data.Current("QDudosaUdProduccion"), 0) * Nz(data.Current("FactorProduccion"), 1)
    End Sub

    ''' <summary>
    ''' Divides by the factor, with a missing factor taken as 1 and a zero factor giving 0 instead
    ''' of a division error. Example: 60 ÷ 12 = 5. The two following tasks mirror this for rejected
    ''' and doubtful quantities.
    ''' </summary>
    <Task()> Public Shared Sub CalculoQBuenaUdProduccion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Nz(data.Current("FactorProduccion"), 1) <> 0 Then
            data.Current("QBuenaUdProduccion") = data.Current("QBuena") / Nz(data.Current("FactorProduccion"), 1)
        Else
            data.Current("QBuenaUdProduccion") = 0
        End If
    End Sub

    <Task()> Public Shared Sub CalculoQRechazadaUdProduccion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Nz(data.Current("FactorProduccion"), 1) <> 0 Then
            data.Current("QRechazadaUdProduccion") = data.Current("QRechazada") / Nz(data.Current("FactorProduccion"), 1)
        Else
            data.Current("QRechazadaUdProduccion") = 0
        End If
    End Sub

    <Task()> Public Shared Sub CalculoQDudosaUdProduccion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Nz(data.Current("FactorProduccion"), 1) <> 0 Then
            data.Current("QDudosaUdProduccion") = data.Current("QDudosa") / Nz(data.Current("FactorProduccion"), 1)
        Else
            data.Current("QDudosaUdProduccion") = 0
        End If
    End Sub

    ''' <summary>
    ''' Math.Round to two decimals uses .NET's default midpoint-to-even rounding. Example: THombre 8
    ''' with FactorHombre 3 gives 2.67. A zero or missing factor sets TMaquina to 0.
    ''' </summary>
    <Task()> Public Shared Sub CalculoTMaquina(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Nz(data.Current("FactorHombre"), 0) <> 0 Then
            data.Current("TMaquina") = Math.Round(Nz(data.Current("THombre"), 0) / Nz(data.Current("FactorHombre"), 0), 2)
        Else
            data.Current("TMaquina") = 0
        End If
    End Sub

    ''' <summary>
    ''' Inverse of CalculoTMaquina: FactorHombre = THombre ÷ TMaquina, rounded to two decimals. A
    ''' zero or missing machine time gives 0.
    ''' </summary>
    <Task()> Public Shared Sub CalculoFactorHombre(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Nz(data.Current("TMaquina"), 0) <> 0 Then
            data.Current("FactorHombre") = Math.Round(Nz(data.Current("THombre"), 0) / Nz(data.Current("TMaquina"), 0), 2)
        Else
            data.Current("FactorHombre") = 0
        End If
    End Sub


#End Region

#Region "Validaciones"
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    ''' <summary>
    ''' Each missing required field reports its own error. FechaInicio must be a date and Secuencia
    ''' numeric. FechaFin and the hour columns are not checked here; their ordering is checked on
    ''' update.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDOrden")) = 0 Then ApplicationService.GenerateError("El campo IDOrden es obligatorio.")
        If Length(data("NOrden")) = 0 Then ApplicationService.GenerateError("El Nº de Orden es obligatorio.")
        If Length(data("IDArticulo")) = 0 Then ApplicationService.GenerateError("El artículo es obligatorio.")
        If Length(data("IDCentro")) = 0 Then ApplicationService.GenerateError("El centro de trabajo es obligatorio.")
        If Length(data("IDOperacion")) = 0 Then ApplicationService.GenerateError("El código de la operación es obligatorio.")
        If Length(data("IdOperario")) = 0 Then ApplicationService.GenerateError("El operario es obligatorio.")
        If Length(data("IDUDProduccion")) = 0 Then ApplicationService.GenerateError("La unidad de producción es obligatoria.")
        If Length(data("IDHora")) = 0 Then ApplicationService.GenerateError("El código de la hora es obligatorio.")
        If Length(data("IDOrdenRuta")) = 0 Then ApplicationService.GenerateError("El campo IDOrdenRuta es obligatorio.")
        If Not IsDate(data("FechaInicio")) Then ApplicationService.GenerateError("La fecha de inicio no es válida.")
        If Not IsNumeric(data("Secuencia")) Then ApplicationService.GenerateError("El valor de la secuencia no es válido.")
    End Sub

#End Region

#Region "Métodos"
    ''' <summary>
    ''' Order matters. The key and defaults come first, and the factor is fixed before quantities
    ''' are used. Times are derived before AsignarHoraInicio rewrites the hour columns.
    ''' ComprobarControlProduccion runs last, so it sees the finished row.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarControlOFCompleta)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarFactorProduccion)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarTiemposYHorasHombre)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarHoraInicio)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarTasas)
        updateProcess.AddTask(Of DataRow)(AddressOf ComprobarControlProduccion)
    End Sub

    ''' <summary>
    ''' Only new rows without a key get one; FillDefaultValues normally assigns it already.
    ''' </summary>
    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDOFControl")) = 0 Then data("IDOFControl") = AdminData.GetAutoNumeric
        End If
    End Sub

    ''' <summary>
    ''' A null or empty ControlOFCompleta is stored as 0.
    ''' </summary>
    <Task()> Public Shared Sub AsignarControlOFCompleta(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("ControlOFCompleta")) = 0 Then data("ControlOFCompleta") = 0
    End Sub

    ''' <summary>
    ''' A zero or non-numeric production factor is saved as 1, matching the add default and the
    ''' rule.
    ''' </summary>
    <Task()> Public Shared Sub AsignarFactorProduccion(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Not IsNumeric(data("FactorProduccion")) OrElse data("FactorProduccion") = 0 Then data("FactorProduccion") = 1
    End Sub

    ''' <summary>
    ''' Builds full start and end timestamps from each date plus hour and minute. An empty hour
    ''' falls to the Date default, which is midnight. A start later than the end reports an error;
    ''' otherwise times may be recomputed.
    ''' </summary>
    <Task()> Public Shared Sub AsignarTiemposYHorasHombre(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oFecIni As Date = New Date(Year(data("FechaInicio")), Month(data("FechaInicio")), CDate(data("FechaInicio")).Day, Hour(Nz(data("HoraInicio"), Nothing)), Minute(Nz(data("HoraInicio"), Nothing)), 0)
        Dim oFecFin As Date = New Date(Year(data("FechaFin")), Month(data("FechaFin")), CDate(data("FechaFin")).Day, Hour(Nz(data("HoraFin"), Nothing)), Minute(Nz(data("HoraFin"), Nothing)), 0)
        Dim oHora As System.TimeSpan
        Dim oHoraINT, oHoraFIN As Date

        ' Controlamos que la hora incio sea siempre menor a la fin
        If oFecIni > oFecFin Then
            ApplicationService.GenerateError("La Fecha Inicio debe ser menor o igual que la Fecha Fin. Si las fechas son iguales, la Hora Inicio debe ser menor a la Hora Fin.")
        Else
            ' Recomputes only for new rows, or for modified rows where any date or hour differs
            ' from its original version. Nz with Nothing lets null values take part in the
            ' comparison.
            If data.RowState = DataRowState.Added OrElse _
                (data.RowState = DataRowState.Modified AndAlso _
                 (Nz(data("FechaInicio", DataRowVersion.Original), Nothing) <> Nz(data("FechaInicio"), Nothing) _
                  OrElse Nz(data("FechaFin", DataRowVersion.Original), Nothing) <> Nz(data("FechaFin"), Nothing) _
                  OrElse Nz(data("HoraInicio", DataRowVersion.Original), Nothing) <> Nz(data("HoraInicio"), Nothing) _
                  OrElse Nz(data("HoraFin", DataRowVersion.Original), Nothing) <> Nz(data("HoraFin"), Nothing))) Then

                oHora = New System.TimeSpan(Hour(Nz(data("HoraInicio"), Nothing)), Minute(Nz(data("HoraInicio"), Nothing)), 0)
                oHoraINT = CDate(data("FechaInicio")).Add(oHora)
                oHora = New System.TimeSpan(Hour(Nz(data("HoraFin"), Nothing)), Minute(Nz(data("HoraFin"), Nothing)), 0)
                oHoraFIN = CDate(data("FechaFin")).Add(oHora)


                ' With both hours present, THombre comes from the timestamps. Without them, a
                ' typed non-zero THombre is kept and only TMaquina is derived. Example: THombre 6
                ' with FactorHombre 0 gives factor 1 and TMaquina 6.
                If Length(data("HoraInicio")) > 0 AndAlso Length(data("HoraFin")) > 0 Then
                    If oHoraINT <= oHoraFIN Then
                        data("THombre") = oHoraFIN.Subtract(oHoraINT).TotalHours
                        If Not IsNumeric(data("FactorHombre")) OrElse data("FactorHombre") = 0 Then data("FactorHombre") = 1
                        data("TMaquina") = Math.Round(Nz(data("THombre"), 0) / data("FactorHombre"), 2)
                    End If
                ElseIf Length(data("THombre")) > 0 AndAlso data("THombre") <> 0 Then
                    If Not IsNumeric(data("FactorHombre")) OrElse data("FactorHombre") = 0 Then data("FactorHombre") = 1
                    data("TMaquina") = Math.Round(Nz(data("THombre"), 0) / data("FactorHombre"), 2)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores the hour columns as full timestamps carrying the date of FechaInicio and FechaFin,
    ''' with seconds dropped. Both are rewritten on every save, changed or not.
    ''' </summary>
    <Task()> Public Shared Sub AsignarHoraInicio(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oHoraIni As Date = New Date(Year(data("FechaInicio")), Month(data("FechaInicio")), CDate(data("FechaInicio")).Day, Hour(Nz(data("HoraInicio"), Nothing)), Minute(Nz(data("HoraInicio"), Nothing)), 0)
        Dim oHoraFin As Date = New Date(Year(data("FechaFin")), Month(data("FechaFin")), CDate(data("FechaFin")).Day, Hour(Nz(data("HoraFin"), Nothing)), Minute(Nz(data("HoraFin"), Nothing)), 0)
        data("HoraInicio") = oHoraIni
        data("HoraFin") = oHoraFin

    End Sub


    ''' <summary>
    ''' Copies the six preparation, execution and labour rates from the row's work centre, with null
    ''' rates becoming 0. If the centre is not found, the existing rate values stay as they were.
    ''' </summary>
    <Task()> Public Shared Sub AsignarTasas(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Leemos del centro las tasas. 
        Dim oDtC As DataTable = New Centro().SelOnPrimaryKey(data("IDCentro"))
        If Not oDtC Is Nothing AndAlso oDtC.Rows.Count > 0 Then
            data("TasaPreparacionA") = Nz(oDtC.Rows(0)("TasaPreparacionA"), 0)
            data("TasaPreparacionB") = Nz(oDtC.Rows(0)("TasaPreparacionB"), 0)
            data("TasaEjecucionA") = Nz(oDtC.Rows(0)("TasaEjecucionA"), 0)
            data("TasaEjecucionB") = Nz(oDtC.Rows(0)("TasaEjecucionB"), 0)
            data("TasaManoObraA") = Nz(oDtC.Rows(0)("TasaManoObraA"), 0)
            data("TasaManoObraB") = Nz(oDtC.Rows(0)("TasaManoObraB"), 0)
        End If
    End Sub

    ''' <summary>
    ''' New rows always go to production control. Modified rows go only when a quantity, the order,
    ''' the sequence or QBuena2 differs from its original value.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarControlProduccion(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oPd As OFControl
        Dim bComprobarProduccion As Boolean = False
        Dim bComprobarDudosas As Boolean = False
        If data.RowState = DataRowState.Added Then
            bComprobarProduccion = True
            bComprobarDudosas = True
        End If
        If data.RowState = DataRowState.Modified Then
            ' Si ha cambiado alguna cantidad, comprobamos la producción
            If (Nz(data("QBuena"), Nothing) <> Nz(data("QBuena", DataRowVersion.Original), Nothing) _
                Or Nz(data("QRechazada"), Nothing) <> Nz(data("QRechazada", DataRowVersion.Original), Nothing) _
                Or Nz(data("QDudosa"), Nothing) <> Nz(data("QDudosa", DataRowVersion.Original), Nothing) _
                Or Nz(data("IDOrden"), Nothing) <> Nz(data("IDOrden", DataRowVersion.Original), Nothing) _
                Or Nz(data("Secuencia"), Nothing) <> Nz(data("Secuencia", DataRowVersion.Original), Nothing) _
                Or Nz(data("QBuena2"), Nothing) <> Nz(data("QBuena2", DataRowVersion.Original), Nothing)) Then
                bComprobarProduccion = True
            End If
        End If
        If bComprobarProduccion Then
            oPd = New OFControl
            ' After production control, AcceptChanges makes the current values the row's originals
            ' and marks it unchanged.
            oPd.ControlProduccion(data)
            data.AcceptChanges()
        End If
    End Sub

#End Region

#Region " Obtener informacion para calcular datos OEE "

    ''' <summary>
    ''' Parameter object for GetInfoCalculoOEE. It is marked Serializable and has a parameterless
    ''' constructor. An empty IDCentro means all centres.
    ''' </summary>
    <Serializable()> _
    Public Class DataInfoCalcOEE

        Public IDCentro As String
        Public FechaDesde As Date
        Public FechaHasta As Date

        Public Sub New()
        End Sub

        Public Sub New(ByVal IDCentro As String, ByVal FechaDesde As Date, ByVal FechaHasta As Date)
            Me.IDCentro = IDCentro
            Me.FechaDesde = FechaDesde
            Me.FechaHasta = FechaHasta
        End Sub

    End Class

    ''' <summary>
    ''' Returns one row per work centre that has control rows with FechaInicio inside the inclusive
    ''' range. Each ratio is rounded to two decimals, null numerators become 0, and zero or null
    ''' denominators are replaced by 1.
    ''' </summary>
    <Task()> Public Shared Function GetInfoCalculoOEE(ByVal data As DataInfoCalcOEE, ByVal services As ServiceProvider) As DataTable
        ' Both bounds keep their time of day, so the range is compared down to the second. The
        ' formatted text is embedded as a literal inside CONVERT.
        Dim fromInicio As String = "CONVERT(DATETIME, '" + Format(data.FechaDesde, "yyyy-MM-dd HH:mm:ss") + "', 102)"
        Dim fromFin As String = "CONVERT(DATETIME, '" + Format(data.FechaHasta, "yyyy-MM-dd HH:mm:ss") + "', 102)"
        Dim strSQL As String = String.Empty

        ' Cabecera
        strSQL = "SELECT tbOFControl.IDCentro, tbMaestroCentro.DescCentro, "

        ' Disponibilidad
        strSQL += "ROUND(COALESCE(((SELECT SUM(DATEDIFF(minute, OFCtrlDisp.HoraInicio, OFCtrlDisp.HoraFin)) AS MinutosProductivos " & _
                                  "FROM tbOFControl AS OFCtrlDisp LEFT OUTER JOIN tbMaestroIncidencia ON OFCtrlDisp.IDIncidencia = tbMaestroIncidencia.IDIncidencia " & _
                                  "WHERE (COALESCE (tbMaestroIncidencia.Preparacion, 0) = 0) AND OFCtrlDisp.FechaInicio >= " & fromInicio & _
                                  " AND OFCtrlDisp.FechaInicio <= " & fromFin & " AND OFCtrlDisp.IDCentro = tbOFControl.IDCentro) "
        ' The CASE repeats the whole subquery so that a zero or missing total divides by 1 instead
        ' of failing.
        strSQL += "/ CASE WHEN COALESCE((SELECT SUM(tbTipoTurnoLinea.Duracion) AS HorasDisponibles " & _
                                  "FROM tbCalendarioCentro INNER JOIN tbTipoTurnoLinea ON tbCalendarioCentro.IDTipoTurno = tbTipoTurnoLinea.IDTipoTurno " & _
                                  "WHERE tbCalendarioCentro.Fecha >= " & fromInicio & _
                                  " AND tbCalendarioCentro.Fecha <= " & fromFin & _
                                  " AND tbCalendarioCentro.IDCentro = tbOFControl.IDCentro),0) <> 0 THEN (SELECT SUM(tbTipoTurnoLinea.Duracion) AS HorasDisponibles " & _
                                  "FROM tbCalendarioCentro INNER JOIN tbTipoTurnoLinea ON tbCalendarioCentro.IDTipoTurno = tbTipoTurnoLinea.IDTipoTurno " & _
                                  "WHERE tbCalendarioCentro.Fecha >= " & fromInicio & _
                                  " AND tbCalendarioCentro.Fecha <= " & fromFin & _
                                  " AND tbCalendarioCentro.IDCentro = tbOFControl.IDCentro) ELSE 1 END),0),2) AS Disponibilidad, "

        ' Rendimiento
        strSQL += "ROUND(COALESCE(((SELECT SUM(OFCtrlRend.QBuena + OFCtrlRend.QRechazada + OFCtrlRend.QDudosa) AS PiezasReales " & _
                                  "FROM tbOFControl AS OFCtrlRend WHERE OFCtrlRend.FechaInicio >= " & fromInicio & _
                                  " AND OFCtrlRend.FechaInicio <= " & fromFin & _
                                  " AND OFCtrlRend.IDCentro = tbOFControl.IDCentro) "
        strSQL += "/ CASE WHEN COALESCE((SELECT SUM(OFCtrlRend2.TMaquina / tbOrdenRuta.TiempoEjecUnit) AS PiezasTeoricas " & _
                                  "FROM tbOFControl AS OFCtrlRend2 INNER JOIN tbOrdenRuta ON OFCtrlRend2.IdOrdenRuta = tbOrdenRuta.IDOrdenRuta " & _
                                  "WHERE  (tbOrdenRuta.TiempoEjecUnit > 0) AND OFCtrlRend2.FechaInicio >= " & fromInicio & _
                                  " AND OFCtrlRend2.FechaInicio <= " & fromFin & _
                                  " AND OFCtrlRend2.IDCentro = tbOFControl.IDCentro),0) <> 0 THEN (SELECT SUM(OFCtrlRend2.TMaquina / tbOrdenRuta.TiempoEjecUnit) AS PiezasTeoricas " & _
                                  "FROM tbOFControl AS OFCtrlRend2 INNER JOIN tbOrdenRuta ON OFCtrlRend2.IdOrdenRuta = tbOrdenRuta.IDOrdenRuta " & _
                                  "WHERE  (tbOrdenRuta.TiempoEjecUnit > 0) AND OFCtrlRend2.FechaInicio >= " & fromInicio & _
                                  " AND OFCtrlRend2.FechaInicio <= " & fromFin & _
                                  " AND OFCtrlRend2.IDCentro = tbOFControl.IDCentro) ELSE 1 END),0),2) AS Rendimiento, "

        ' Calidad
        strSQL += "ROUND(COALESCE(((SELECT SUM(OFCtrlCal.QBuena) AS PiezasBuenas " & _
                                  "FROM tbOFControl AS OFCtrlCal " & _
                                  "WHERE OFCtrlCal.FechaInicio >= " & fromInicio & _
                                  " AND OFCtrlCal.FechaInicio <= " & fromFin & _
                                  " AND OFCtrlCal.IDCentro = tbOFControl.IDCentro) "
        strSQL += "/ CASE WHEN COALESCE((SELECT SUM(OFCtrlCal2.QBuena + OFCtrlCal2.QRechazada + OFCtrlCal2.QDudosa) AS PiezasReales " & _
                                  "FROM tbOFControl AS OFCtrlCal2 WHERE OFCtrlCal2.FechaInicio >= " & fromInicio & _
                                  " AND OFCtrlCal2.FechaInicio <= " & fromFin & _
                                  " AND OFCtrlCal2.IDCentro = tbOFControl.IDCentro),0) <> 0 THEN (SELECT SUM(OFCtrlCal2.QBuena + OFCtrlCal2.QRechazada + OFCtrlCal2.QDudosa) AS PiezasReales " & _
                                  "FROM tbOFControl AS OFCtrlCal2 WHERE OFCtrlCal2.FechaInicio >= " & fromInicio & _
                                  " AND OFCtrlCal2.FechaInicio <= " & fromFin & _
                                  " AND OFCtrlCal2.IDCentro = tbOFControl.IDCentro) ELSE 1 END),0),2) AS Calidad "

        ' The outer query joins the centre master, so only centres present there appear, each
        ' grouped with its description.
        strSQL += "FROM tbOFControl INNER JOIN tbMaestroCentro ON tbOFControl.IDCentro = tbMaestroCentro.IDCentro "
        strSQL += "WHERE tbOFControl.FechaInicio >= " & fromInicio & _
                  " AND tbOFControl.FechaInicio <= " & fromFin

        If Length(data.IDCentro) > 0 Then
            ' Single quotes in the centre code are doubled so the value stays inside the SQL
            ' string literal.
            strSQL += " AND tbOFControl.IDCentro = '" & data.IDCentro.Replace("'", "''") & "'"
        End If

        strSQL += " GROUP BY tbOFControl.IDCentro, tbMaestroCentro.DescCentro"

        Dim oDt As DataTable = AdminData.Execute(strSQL, ExecuteCommand.ExecuteReader, False)
        Dim newColumn As DataColumn = New DataColumn()
        newColumn.ColumnName = "OEE"
        newColumn.DataType = System.Type.GetType("System.Double")
        ' The DataTable computes OEE from the already rounded ratios rather than the database
        ' storing it. Example: 0.88 × 0.95 × 0.9 = 0.7524.
        newColumn.Expression = "Disponibilidad * Rendimiento * Calidad"
        oDt.Columns.Add(newColumn)

        Return oDt

    End Function

#End Region

#Region "Control Produccion"

    ''' <summary>
    ''' Wraps a single row in a table from AddNew, which has the tbOFControl schema. ImportRow
    ''' copies the row's values and state into it.
    ''' </summary>
    Public Function ControlProduccion(ByVal parteTrabajo As DataRow) As ControlProduccionUpdateData Implements IControlProduccion.ControlProduccion
        Dim oDt As DataTable = Me.AddNew()
        oDt.ImportRow(parteTrabajo)
        Return ControlProduccion(oDt)
    End Function

    ''' <summary>
    ''' A new ServiceProvider is shared by both tasks. Exit For means only the first row is turned
    ''' into control data and applied to stock, and its result is returned. An empty table returns
    ''' Nothing.
    ''' </summary>
    Public Function ControlProduccion(ByVal parteTrabajo As DataTable) As ControlProduccionUpdateData Implements IControlProduccion.ControlProduccion
        Dim services As ServiceProvider = New ServiceProvider
        Dim oCtrlAct As ControlProduccionUpdateData
        For Each dr As DataRow In parteTrabajo.Rows
            Dim oCtrl As DataControlProduccion = ProcessServer.ExecuteTask(Of DataRow, DataControlProduccion)(AddressOf StockControlProduccion.CrearControlProduccion, dr, services)
            oCtrlAct = ProcessServer.ExecuteTask(Of DataControlProduccion, ControlProduccionUpdateData)(AddressOf StockControlProduccion.ActualizarStockProduccion, oCtrl, services)
            Exit For
        Next
        Return oCtrlAct

    End Function

    ''' <summary>
    ''' Loads the record by key and hands the table to Delete. When no row matches, nothing happens.
    ''' </summary>
    Public Sub EliminarOFControl(ByVal IDOFControl As Integer) Implements IControlProduccion.EliminarOFControl
        Dim oPot As OFControl = New OFControl
        Dim oDt As DataTable = oPot.SelOnPrimaryKey(IDOFControl)
        If Not oDt Is Nothing AndAlso oDt.Rows.Count > 0 Then Delete(oDt)
    End Sub

#End Region

End Class
#End If
