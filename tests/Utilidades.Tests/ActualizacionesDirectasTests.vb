' 204 ActualizacionesDirectas: linking a purchase invoice to its import declaration (DUA) moves the
' declaration's payments onto the invoice; unlinking gives each its own schedule back.
<TestFixture()> Public Class ActualizacionesDirectasTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function Pagos(ByVal idFactura As Integer) As List(Of Double)
        Dim dt As DataTable = New Cyrinex.Expertis.Business.Negocio.Pago().Filter(New NumberFilterItem("IDFactura", idFactura), "FechaVencimiento")
        Return (From r As DataRow In dt.Rows Select CDbl(r("ImpVencimiento"))).ToList()
    End Function

    <Test()> Public Sub AsociarYDesasociarLaFacturaDUARepartenYRehacenLosPagos()
        Dim datos As New Cyrinex.Expertis.Business.ActualizacionesDirectas.ProcesoAsociarFacturaDUA.DataAsociarFacturaDUA(20402, 20401)
        ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.ActualizacionesDirectas.ProcesoAsociarFacturaDUA.DataAsociarFacturaDUA)(AddressOf Cyrinex.Expertis.Business.ActualizacionesDirectas.ProcesoAsociarFacturaDUA.AsociarFacturaDUA, datos)

        Assert.AreEqual(0, Pagos(20401).Count, "the declaration's payments go")
        CollectionAssert.AreEqual(New Double() {650, 650}, Pagos(20402), "300 spread over the invoice's two payments")
        Dim fra As DataRow = New Cyrinex.Expertis.Business.Negocio.FacturaCompraCabecera().SelOnPrimaryKey(20402).Rows(0)
        Assert.AreEqual(20401, CInt(fra("IDFacturaDUA")))
        Assert.IsTrue(CBool(fra("VencimientosManuales")))
        Assert.AreEqual("F5", New Cyrinex.Expertis.Business.Negocio.FacturaCompraCabecera().SelOnPrimaryKey(20401).Rows(0)("IDClaveTipoFactura"))

        ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.ActualizacionesDirectas.ProcesoAsociarFacturaDUA.DataAsociarFacturaDUA)(AddressOf Cyrinex.Expertis.Business.ActualizacionesDirectas.ProcesoAsociarFacturaDUA.DesAsociarFacturaDUA, New Cyrinex.Expertis.Business.ActualizacionesDirectas.ProcesoAsociarFacturaDUA.DataAsociarFacturaDUA(20402))

        CollectionAssert.AreEqual(New Double() {300}, Pagos(20401), "cash terms: one payment of the total")
        CollectionAssert.AreEqual(New Double() {500, 500}, Pagos(20402), "30/60 days, half each")
        Dim dt As DataTable = New Cyrinex.Expertis.Business.Negocio.Pago().Filter(New NumberFilterItem("IDFactura", 20402), "FechaVencimiento")
        Assert.AreEqual(New Date(2024, 3, 31), CDate(dt.Rows(0)("FechaVencimiento")))
        Assert.AreEqual(New Date(2024, 4, 30), CDate(dt.Rows(1)("FechaVencimiento")))
        Assert.IsTrue(IsDBNull(New Cyrinex.Expertis.Business.Negocio.FacturaCompraCabecera().SelOnPrimaryKey(20402).Rows(0)("IDFacturaDUA")))
    End Sub

    ' A declaration whose payments are already gone still gets linked to the invoice, whose own
    ' payments stay as they are.
    <Test()> Public Sub AsociarUnaFacturaDUASinPagosGuardaElVinculo()
        Dim pago As New Cyrinex.Expertis.Business.Negocio.Pago
        Dim pagosDua As DataTable = pago.Filter(New NumberFilterItem("IDFactura", 20401))
        Dim copia As DataTable = pagosDua.Copy()
        pago.Delete(pagosDua)
        Try
            Dim datos As New Cyrinex.Expertis.Business.ActualizacionesDirectas.ProcesoAsociarFacturaDUA.DataAsociarFacturaDUA(20402, 20401)
            ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.ActualizacionesDirectas.ProcesoAsociarFacturaDUA.DataAsociarFacturaDUA)(AddressOf Cyrinex.Expertis.Business.ActualizacionesDirectas.ProcesoAsociarFacturaDUA.AsociarFacturaDUA, datos)

            Assert.AreEqual(20401, CInt(New Cyrinex.Expertis.Business.Negocio.FacturaCompraCabecera().SelOnPrimaryKey(20402).Rows(0)("IDFacturaDUA")))
            CollectionAssert.AreEqual(New Double() {500, 500}, Pagos(20402))
        Finally
            ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.ActualizacionesDirectas.ProcesoAsociarFacturaDUA.DataAsociarFacturaDUA)(AddressOf Cyrinex.Expertis.Business.ActualizacionesDirectas.ProcesoAsociarFacturaDUA.DesAsociarFacturaDUA, New Cyrinex.Expertis.Business.ActualizacionesDirectas.ProcesoAsociarFacturaDUA.DataAsociarFacturaDUA(20402))
            If Pagos(20401).Count = 0 Then
                For Each r As DataRow In copia.Rows
                    r.SetAdded()
                Next
                pago.Update(copia)
            End If
        End Try
    End Sub

End Class
