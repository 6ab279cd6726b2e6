' 019 ControlCaja: the reports the till's screens print reach the report viewer: the cash
' counts' reports filtered by their selection, the rates' listing and the transfer note bound to
' their views, and the till's invoice the invoice dialog prints on A4.
<TestFixture()> Public Class Informes019Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    ''' <summary>The selection formula of the report the viewer shows last, checked to be this one.</summary>
    Private Shared Function Seleccion(ByVal [alias] As String) As String
        Dim doc As Object = Ayudas.Documento()
        Assert.AreEqual([alias], doc.Name)
        Return doc.RecordSelectionFormula
    End Function

    ''' <summary>
    ''' The cash count by sales of the shop's till C019 today, closed: its count prints by the till,
    ''' its sales' breakdown by the centre and the day's invoices.
    ''' </summary>
    <Test()> Public Sub ArqueoPorVentasImprimeElArqueoCerradoYElDesgloseDelCentro()
        Dim form As System.Windows.Forms.Form = Ayudas.Abrir("TPVARQUEOV")
        Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(form, "AdvCentroGestion").Value = "TPV086"
        Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.CalendarBox)(form, "ClbFechaAlbDesde").Value = Date.Today
        Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.CalendarBox)(form, "ClbFechaAlbHasta").Value = Date.Today
        Dim tab As Janus.Windows.UI.Tab.UITab = Ayudas.Control(Of Janus.Windows.UI.Tab.UITab)(form, "tbCtlArqueo")
        tab.SelectedTab = tab.TabPages("tbResumenEco")
        ' The centre's day first (its summary's amounts are worked out), then its till C019.
        Ayudas.SinMensajes(Sub() DirectCast(form, Cyrinex.Expertis.Engine.UI.CIMntoBase).Execute())
        Ayudas.Control(Of System.Windows.Forms.Control)(form, "CmbTPV").Text = "C019"
        Ayudas.SinMensajes(Sub() DirectCast(form, Cyrinex.Expertis.Engine.UI.CIMntoBase).Execute())
        Ayudas.Accion(DirectCast(form, Cyrinex.Expertis.Engine.UI.FormBase), "Arqueo: Cierre", Function(t) System.Windows.Forms.DialogResult.OK)
        Assert.IsEmpty(Ayudas.Imprimir(form, "INFARQUEO"))
        StringAssert.Contains("C019", Seleccion("INFARQUEO"))
        Assert.IsEmpty(Ayudas.Imprimir(form, "INFARDES"))
        Dim filtro As String = Seleccion("INFARDES")
        StringAssert.Contains("TPV086", filtro)
        StringAssert.Contains("FechaFactura", filtro)
    End Sub

    ''' <summary>The cash count of the till C019's closed session today prints by that session; its sales' breakdown by the centre.</summary>
    <Test()> Public Sub ArqueoDeCajaImprimeElCierreElegidoYElDesgloseDelCentro()
        Dim form As System.Windows.Forms.Form = Ayudas.Abrir("TPVARQUEO")
        Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(form, "AdvCentroGestion").Value = "TPV086"
        Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.CalendarBox)(form, "ClbFechaAlbDesde").Value = Date.Today
        Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.CalendarBox)(form, "ClbFechaAlbHasta").Value = Date.Today
        Dim tab As Janus.Windows.UI.Tab.UITab = Ayudas.Control(Of Janus.Windows.UI.Tab.UITab)(form, "tbCtlArqueo")
        tab.SelectedTab = tab.TabPages("tbResumenEco")
        Ayudas.SinMensajes(Sub() DirectCast(form, Cyrinex.Expertis.Engine.UI.CIMntoBase).Execute())
        Ayudas.Control(Of System.Windows.Forms.Control)(form, "CmbTPV").Text = "C019"
        Ayudas.SinMensajes(Sub() DirectCast(form, Cyrinex.Expertis.Engine.UI.CIMntoBase).Execute())
        Ayudas.Valor(form, "CmbCierres", 190901)
        Ayudas.SinMensajes(Sub() DirectCast(form, Cyrinex.Expertis.Engine.UI.CIMntoBase).Execute())
        Assert.IsEmpty(Ayudas.Imprimir(form, "INFARQUEO"))
        StringAssert.Contains("190901", Seleccion("INFARQUEO"))
        Assert.IsEmpty(Ayudas.Imprimir(form, "INFARDES"))
        StringAssert.Contains("TPV086", Seleccion("INFARDES"))
    End Sub

    <Test()> Public Sub ConsultaDeTarifasImprimeLosPreciosDeSuVista()
        Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = Nothing
        Ayudas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("TPVTARIFAS"), Cyrinex.Expertis.Engine.UI.CIMnto), System.Windows.Forms.DialogResult.Yes)
        Assert.IsEmpty(Ayudas.Imprimir(form, "LISTADOTARIFAS"))
        Dim precio As DataRow = Ayudas.Informe().Select("IDTarifa = 'T019' AND IDArticulo = 'CAJ019-CAM'")(0)
        Assert.AreEqual(12.1, CDbl(precio("PVP")), 0.0001)
    End Sub

    <Test()> Public Sub RecepcionDeTransferenciasImprimeElAlbaranActual()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Ayudas.Abrir("ALBTRANS"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
        form.NavigateToPrimaryKey(New Object() {190301})
        System.Windows.Forms.Application.DoEvents()
        Assert.IsEmpty(Ayudas.Imprimir(form, "ALBTRANS"))
        Dim lineas As DataTable = Ayudas.Informe()
        Assert.AreEqual("AT019-1", lineas.Rows(0)("NAlbaranTransferencia"))
        CollectionAssert.Contains(lineas.AsEnumerable().Select(Function(r) r("IDArticulo")).ToList(), "CAJ019-LIB")
    End Sub

    ''' <summary>The invoice dialog the sales control opens over an invoiced ticket prints the invoice on A4.</summary>
    <Test()> Public Sub DialogoDeFacturaImprimeLaFacturaEnA4()
        Dim dialogo As New Cyrinex.Expertis.Application.ERP.ControlCaja.frmFactura
        dialogo.dtFactura = New Cyrinex.Expertis.Business.Negocio.FacturaVentaCabecera().SelOnPrimaryKey(110001)
        Ayudas.Responder(Sub() dialogo.AbrirFormulario(), Function(t) System.Windows.Forms.DialogResult.OK,
                         Sub(f) Ayudas.Control(Of System.Windows.Forms.Button)(f, "btnImprimirA4").PerformClick())
        StringAssert.Contains("110001", Seleccion("IFVATPV"))
    End Sub

End Class
