' Manages rejection records that each belong to a production control row, and keeps that row's
' rejected totals and the stock in step with them. A new record gets an autonumber key and zero
' quantities. Field rules keep QRechazada and QRechazadaUdProduccion linked through
' FactorProduccion. On update, an added record adds its quantity to the parent OFControl row and a
' modified one adds the difference; on delete, the stored quantities are subtracted. Each path
' then builds control-production data from the parent row and runs the stock update with
' rejected-goods handling switched on.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.Negocio

Public Class OFControlRechazo
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Const cnEntidad As String = "tbOFControlRechazo"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " AddNew "

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addNewProcess)
        ' Base add tasks run first, then the key and zero quantities are set.
        addNewProcess.AddTask(Of DataRow)(AddressOf AsignDefaultValues)
    End Sub

    <Task()> Public Shared Sub AsignDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("IDOFControlRechazo") = AdminData.GetAutoNumeric
        data("QRechazadaUdProduccion") = 0
        data("QRechazada") = 0
    End Sub


#End Region

#Region " Delete "

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf ActualizarCantidades)
    End Sub

    <Task()> Public Shared Sub ActualizarCantidades(ByVal data As DataRow, ByVal services As ServiceProvider)

        Dim oBusiness As New OFControlRechazo
        ' Re-reads the saved row by key so the subtraction uses the stored quantities. If the row
        ' is not found, nothing is adjusted.
        Dim dr As DataRow = oBusiness.GetItemRow(New Object() {data("IDOFControlRechazo")})
        If Not dr Is Nothing Then
            Dim otOF As New OFControl
            Dim oTb As DataTable = otOF.SelOnPrimaryKey(dr("IDOFControl"))
            If oTb.Rows.Count > 0 Then
                Dim oRow As DataRow
                oRow = oTb.Rows(0)
                ' Both parent totals are reduced directly; for example, a parent total of 10 and a
                ' record of 4 leave 6. The update path instead recomputes the production-unit
                ' figure from the total.
                oRow("QRechazada") -= dr("QRechazada")
                oRow("QRechazadaUdProduccion") -= dr("QRechazadaUdProduccion")

                Dim oData As DataControlProduccion
                oData = ProcessServer.ExecuteTask(Of DataRow, DataControlProduccion)(AddressOf StockControlProduccion.CrearControlProduccion, oTb.Rows(0), services)
                oData.GestionRechazadas = True
                oData.EsBorrado = True
                ' Only this path passes a quantity, negated, together with EsBorrado; the update
                ' paths leave both unset.
                oData.QRechazada = -dr("QRechazada")
                oData.OFCompletaOrigen = IIf(oTb.Rows(0)!ControlOFCompleta, True, False)

                ProcessServer.ExecuteTask(Of DataControlProduccion, ControlProduccionUpdateData)(AddressOf StockControlProduccion.ActualizarStockProduccion, oData, services)

            End If
        End If
    End Sub

#End Region

#Region " BusinessRules "

    Public Overrides Function GetBusinessRules() As Engine.BE.BusinessRules
        GetBusinessRules = New Engine.BE.BusinessRules
        ' Each rule is keyed by column name and recalculates the dependent quantity on the same
        ' row.
        GetBusinessRules.Add("FactorProduccion", AddressOf CambioFactorProduc)
        GetBusinessRules.Add("QRechazadaUdProduccion", AddressOf CambioUdProduccion)
        GetBusinessRules.Add("QRechazada", AddressOf CambioQRechazada)
    End Function

    <Task()> Public Shared Sub CambioFactorProduc(ByVal data As Engine.BE.BusinessRuleData, ByVal services As ServiceProvider)
        ' A missing or zero factor is taken as 1.
        If Nz(data.Value, 0) = 0 Then data.Value = 1
        ' For example, 5 in production units with a factor of 2.5 gives QRechazada 12.5, rounded
        ' to two decimals.
        data.Current("QRechazada") = xRound(Nz(data.Current("QRechazadaUdProduccion"), 0) * data.Value, 2)
    End Sub

    <Task()> Public Shared Sub CambioUdProduccion(ByVal data As Engine.BE.BusinessRuleData, ByVal services As ServiceProvider)
        If Not IsNumeric(data.Value) Then data.Value = 0

        ' A zero or null factor is written back to the row as 1, so the later rules and the
        ' division in the update path see that value.
        If Nz(data.Current("FactorProduccion"), 0) = 0 Then data.Current("FactorProduccion") = 1
        data.Current("QRechazada") = xRound(data.Value * data.Current("FactorProduccion"), 2)
    End Sub

    <Task()> Public Shared Sub CambioQRechazada(ByVal data As Engine.BE.BusinessRuleData, ByVal services As ServiceProvider)
        If Not IsNumeric(data.Value) Then data.Value = 0

        If Nz(data.Current("FactorProduccion"), 0) = 0 Then data.Current("FactorProduccion") = 1
        ' This is the inverse rule. QRechazada 10 with a factor of 3 gives 3.33, so converting
        ' back yields 9.99 rather than 10.
        data.Current("QRechazadaUdProduccion") = xRound(data.Value / data.Current("FactorProduccion"), 2)
    End Sub

#End Region

#Region " Update "

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        ' Runs in order: the key is set first, then the parent totals are adjusted for added rows,
        ' then for modified rows.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
        updateProcess.AddTask(Of DataRow)(AddressOf ComprobarParte)
        updateProcess.AddTask(Of DataRow)(AddressOf ComprobarQRechazada)
    End Sub

    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            ' Fills the key only when it is still empty, for example when the row was not created
            ' through AddNew.
            If Length(data("IDOFControlRechazo")) = 0 Then data("IDOFControlRechazo") = AdminData.GetAutoNumeric
        End If
    End Sub

    <Task()> Public Shared Sub ComprobarParte(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            Dim otOF As New OFControl
            Dim oTb As DataTable = otOF.SelOnPrimaryKey(data("IDOFControl"))
            If oTb.Rows.Count > 0 Then
                Dim oRow As DataRow
                oRow = oTb.Rows(0)
                ' A null quantity counts as 0. The parent's production-unit total is then derived
                ' from its new QRechazada and its own FactorProduccion rather than summed.
                oRow("QRechazada") += Nz(data("QRechazada"), 0)
                oTb.Rows(0)!QRechazadaUdProduccion = oTb.Rows(0)!QRechazada / oTb.Rows(0)!FactorProduccion

                Dim oDatos As New DatosControlProdActua
                oDatos.Dr = oTb.Rows(0)
                oDatos.OFCompleta = IIf(oTb.Rows(0)!ControlOFCompleta, True, False)
                ProcessServer.ExecuteTask(Of DatosControlProdActua)(AddressOf ControlProduccionActualizar, oDatos, services)

            End If
        End If
    End Sub

    <Task()> Public Shared Sub ComprobarQRechazada(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Modified Then
            ' Acts only when QRechazada changed, and adds just the difference; for example, 4
            ' changed to 7 raises the parent total by 3.
            If (data("QRechazada", DataRowVersion.Original) <> Nz(data("QRechazada"), 0)) Then
                Dim otOF As New OFControl
                Dim oTb As DataTable = otOF.SelOnPrimaryKey(data("IDOFControl"))
                If oTb.Rows.Count > 0 Then
                    Dim oRow As DataRow
                    oRow = oTb.Rows(0)
                    oRow("QRechazada") += (Nz(data("QRechazada"), 0) - data("QRechazada", DataRowVersion.Original))
                    oTb.Rows(0)!QRechazadaUdProduccion = oTb.Rows(0)!QRechazada / oTb.Rows(0)!FactorProduccion

                    Dim oDatos As New DatosControlProdActua
                    oDatos.Dr = oTb.Rows(0)
                    oDatos.OFCompleta = IIf(oTb.Rows(0)!ControlOFCompleta, True, False)
                    ProcessServer.ExecuteTask(Of DatosControlProdActua)(AddressOf ControlProduccionActualizar, oDatos, services)

                End If
            End If
        End If
    End Sub

    <Serializable()> _
    Public Class DatosControlProdActua
        ''' <summary>
        ''' Carries the parent row and its complete-order flag into ControlProduccionAtualizar.
        ''' </summary>
        Public Dr As DataRow
        Public OFCompleta As Boolean
    End Class

    ''' <summary>
    ''' Shared by both update paths. Unlike the delete path, it sets neither a quantity nor
    ''' EsBorrado, so the stock update works from the parent row as rebuilt by
    ''' CrearControlProduccion.
    ''' </summary>
    <Task()> Public Shared Sub ControlProduccionActualizar(ByVal data As DatosControlProdActua, ByVal services As ServiceProvider)
        Dim oData As DataControlProduccion
        oData = ProcessServer.ExecuteTask(Of DataRow, DataControlProduccion)(AddressOf StockControlProduccion.CrearControlProduccion, data.Dr, services)
        oData.GestionRechazadas = True
        oData.OFCompletaOrigen = data.OFCompleta
        ProcessServer.ExecuteTask(Of DataControlProduccion, ControlProduccionUpdateData)(AddressOf StockControlProduccion.ActualizarStockProduccion, oData, services)
    End Sub

#End Region


End Class
