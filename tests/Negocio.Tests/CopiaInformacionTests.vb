' ProcesoCopiaInformacionAdicional: what a line copied into another invoice takes along from its source
' line (representatives, taxes, analytic split), into the destination document's tables.
<TestFixture()> Public Class CopiaInformacionTests

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    Private Function Factura(ByRef linea As Integer) As Integer
        Dim id As Integer = NuevoID()
        Insertar(New FacturaVentaCabecera(), "IDFactura", id, "NFactura", "F" & id, "IDMoneda", Moneda, "FechaFactura", Today)
        linea = NuevoID()
        Insertar(New FacturaVentaLinea(), "IDLineaFactura", linea, "IDFactura", id, "Cantidad", 1, "Precio", 100, "Importe", 100)
        Return id
    End Function

    <Test()> Public Sub UnaLineaCopiadaAOtraFacturaSeLlevaSusRepresentantesImpuestosYAnaliticaSinLoLiquidado()
        Dim lineaOrigen, lineaDestino As Integer
        Factura(lineaOrigen)
        Dim destino As Integer = Factura(lineaDestino)
        Dim marca As Integer = NuevoID()
        Insertar(New FacturaVentaRepresentante(), "MarcaRepresentante", marca, "IDLineaFactura", lineaOrigen, "IDRepresentante", "R1", _
                 "Comision", 3, "EstadoComision", 1, "IDLiquidacion", 7, "ImporteLiquidado", 50)
        Insertar(New FacturaVentaImpuesto(), "IDLineaImpuesto", NuevoID(), "IDFactura", 1, "IDLineaFactura", lineaOrigen, "IDImpuesto", "ECO", "Importe", 2)
        Insertar(New FacturaVentaAnalitica(), "IDLineaFactura", lineaOrigen, "IDCentroCoste", "CC1", "Porcentaje", 60, "Importe", 60)

        Dim doc As New DocumentoFacturaVenta(destino)
        Dim data As New ProcesoCopiaInformacionAdicional(lineaOrigen, lineaDestino, doc)
        Dim engine As New DataEngine
        engine.ExecuteTask(GetType(ProcesoCopiaInformacionAdicional), "CopiarRepresentanteFacturaVenta", data)
        engine.ExecuteTask(GetType(ProcesoCopiaInformacionAdicional), "CopiarImpuestoFacturaVenta", data)
        engine.ExecuteTask(GetType(ProcesoCopiaInformacionAdicional), "CopiarAnalitica", data)

        Assert.AreEqual(1, doc.dtVentaRepresentante.Rows.Count)
        Dim r As DataRow = doc.dtVentaRepresentante.Rows(0)
        Assert.AreEqual(lineaDestino, r("IDLineaFactura"))
        Assert.AreEqual("R1", r("IDRepresentante"))
        Assert.AreEqual(3, r("Comision"))
        Assert.AreNotEqual(marca, r("MarcaRepresentante"), "a fresh mark")
        Assert.IsTrue(r.IsNull("IDLiquidacion"), "the settlement is not carried")
        Assert.AreNotEqual(50, r("ImporteLiquidado"))
        Assert.AreNotEqual(1, r("EstadoComision"))

        Assert.AreEqual(1, doc.dtImpuestos.Rows.Count)
        Assert.AreEqual(destino, doc.dtImpuestos.Rows(0)("IDFactura"), "the destination's invoice")
        Assert.AreEqual(lineaDestino, doc.dtImpuestos.Rows(0)("IDLineaFactura"))

        Assert.AreEqual(1, doc.dtAnalitica.Rows.Count)
        Assert.AreEqual(lineaDestino, doc.dtAnalitica.Rows(0)("IDLineaFactura"))
        Assert.AreEqual("CC1", doc.dtAnalitica.Rows(0)("IDCentroCoste"))

        ' Saved with the document, the copies are the destination line's.
        Dim engine2 As New DataEngine
        engine2.ExecuteTask(GetType(CopiaInformacionTests), "Grabar", doc)
        Assert.AreEqual(1, New FacturaVentaRepresentante().Filter(New NumberFilterItem("IDLineaFactura", lineaDestino)).Rows.Count)
        Assert.AreEqual(1, New FacturaVentaAnalitica().Filter(New NumberFilterItem("IDLineaFactura", lineaDestino)).Rows.Count)
    End Sub

    ''' <summary>Saves a document inside a business call (its transaction commits when the call returns).</summary>
    <Task()> Public Shared Sub Grabar(ByVal doc As Document, ByVal services As ServiceProvider)
        doc.SetData()
    End Sub

End Class
