' 043 ObraPromo: the promotions' screens opened from their menu items (Obras > Promociones) on the seeded
' promotion PR-043 (a unit model 4300701, a sold unit 4300301 with its buyer and three due dates: a
' deposit invoiced on account, an instalment and the final invoice of the unit); then the invoicing of
' the due dates (proposal, saving, the due dates marked) and their collections (made and deleted).
<TestFixture()> Public Class ObraPromoTests

    <OneTimeSetUp()> Public Sub Abrir()
        Expertis.ScreenSupport.ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Expertis.ScreenSupport.ShellSession.Close()
    End Sub

    Private Shared Function Abrir(ByVal [alias] As String) As System.Windows.Forms.Form
        Return Expertis.ScreenSupport.ShellSession.OpenProgram([alias])
    End Function

    Private Shared Function Campo(ByVal grid As Janus.Windows.GridEX.GridEX, ByVal columna As String) As List(Of String)
        Return (From i As Integer In Enumerable.Range(0, grid.RowCount) Select CStr(grid.GetRow(i).Cells(columna).Value & String.Empty)).ToList()
    End Function

    ''' <summary>The seeded due dates back as seeded: not invoiced, with no collection.</summary>
    Private Shared Sub Restaurar(ByVal ids As Object())
        Dim o As New ObraPromoLocalVencimiento
        Dim dt As DataTable = o.Filter(New InListFilterItem("IDLocalVencimiento", ids, FilterType.Numeric))
        For Each dr As DataRow In dt.Rows
            dr("Facturado") = False
            dr("IDFactura") = DBNull.Value
            dr("CobroGenerado") = False
            dr("IDCobro") = DBNull.Value
        Next
        o.Update(dt)
    End Sub

    <Test()> Public Sub MntoObraPromoMuestraLaPromocionYGuardaSuDireccion()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Abrir("MOBPROMO"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {4300100})
            Assert.AreEqual("Residencial Los Olivos", form.CurrentRow("DescObra"))
            form.CurrentRow("Direccion") = "Calle Mayor 3"
            form.UpdateData()
            Assert.AreEqual("Calle Mayor 3", New ObraCabecera().SelOnPrimaryKey(4300100).Rows(0)("Direccion"))
        Finally
            Expertis.ScreenSupport.ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub MntoFichaModeloMuestraElModeloYGuardaSuDescripcion()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Abrir("OBPROFMOD"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {4300701})
            Assert.AreEqual("Vivienda tipo A, 3 dormitorios", form.CurrentRow("DescTipoLocal"))
            form.CurrentRow("Descripcion1") = "Cocina amueblada"
            form.UpdateData()
            Assert.AreEqual("Cocina amueblada", New ObraPromoTipoLocal().SelOnPrimaryKey(4300701).Rows(0)("Descripcion1"))
        Finally
            Expertis.ScreenSupport.ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub MntoFichaVentaMuestraElLocalYGuardaSuContrato()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Abrir("OBPROFICHA"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {4300301})
            Assert.AreEqual("Portal 1, 2º B", form.CurrentRow("DescLocal"))
            form.CurrentRow("NumeroContrato") = "C-043-1"
            form.UpdateData()
            Assert.AreEqual("C-043-1", New ObraPromoLocal().SelOnPrimaryKey(4300301).Rows(0)("NumeroContrato"))
        Finally
            Expertis.ScreenSupport.ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub MntoClaseLocalMuestraLasClasesYGuardaUnaNueva()
        Dim form As Cyrinex.Expertis.Engine.UI.GridMnto = DirectCast(Abrir("OBPROCLASELOCAL"), Cyrinex.Expertis.Engine.UI.GridMnto)
        Try
            CollectionAssert.Contains(Campo(form.Grid, "IDClaseLocal"), "VIV")
            Dim dt As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim dr As DataRow = dt.NewRow()
            dr("IDClaseLocal") = "TRA"
            dr("DescClaseLocal") = "Trastero"
            dt.Rows.Add(dr)
            form.UpdateData()
            Assert.AreEqual("Trastero", New ObraPromoClaseLocal().SelOnPrimaryKey("TRA").Rows(0)("DescClaseLocal"))
        Finally
            Dim c As New ObraPromoClaseLocal
            c.Delete(c.SelOnPrimaryKey("TRA"))
            Expertis.ScreenSupport.ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub MntoClaseVencimientoMuestraLasClasesYGuardaSuDescripcion()
        Dim form As Cyrinex.Expertis.Engine.UI.GridMnto = DirectCast(Abrir("OBPROCLASEVTO"), Cyrinex.Expertis.Engine.UI.GridMnto)
        Try
            CollectionAssert.Contains(Campo(form.Grid, "DescClaseVencimiento"), "Entrada")
            Dim dt As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            dt.Select("IDPromoClaseVencimiento = 4300902")(0)("DescClaseVencimiento") = "Plazos mensuales"
            form.UpdateData()
            Assert.AreEqual("Plazos mensuales", New ObraPromoClaseVencimiento().SelOnPrimaryKey(4300902).Rows(0)("DescClaseVencimiento"))
        Finally
            Expertis.ScreenSupport.ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>The queries: each opened from its menu item shows its seeded row once run.</summary>
    <TestCase("CIOBPROFICHA", "IDLocal", "4300301")>
    <TestCase("CIOBPROCONTR", "DescComprador", "Ana Martín Ruiz")>
    <TestCase("CIOBPROINGGAS", "NObra", "PR-043")>
    Public Sub ConsultaMuestraLoSembrado(ByVal [alias] As String, ByVal columna As String, ByVal valor As String)
        Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Abrir([alias]), Cyrinex.Expertis.Engine.UI.CIMnto)
        Try
            form.Execute()
            CollectionAssert.Contains(Campo(form.Grid, columna), valor)
        Finally
            Expertis.ScreenSupport.ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>The invoicing query opens on the deposits not invoiced yet (its default filter).</summary>
    <Test()> Public Sub CIFacturacionMuestraLosAnticiposPendientes()
        Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Abrir("CIOBPROFACT"), Cyrinex.Expertis.Engine.UI.CIMnto)
        Try
            form.Execute()
            Dim ids As List(Of String) = Campo(form.Grid, "IDLocalVencimiento")
            CollectionAssert.Contains(ids, "4300601")
            CollectionAssert.DoesNotContain(ids, "4300602")
        Finally
            Expertis.ScreenSupport.ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the action answering each message box it opens as respuesta says for its text and letting the
    ''' program's own dialogs be worked by dialogo (as the user closes them).
    ''' </summary>
    Private Shared Sub Responder(ByVal accion As System.Action, ByVal respuesta As Func(Of String, System.Windows.Forms.DialogResult), ByVal dialogo As System.Action(Of System.Windows.Forms.Form))
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().ToList()
                                       If Not f.Modal OrElse Not f.Visible Then Continue For
                                       Dim campo As Reflection.FieldInfo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       If campo Is Nothing Then
                                           dialogo(f)
                                           Continue For
                                       End If
                                       f.DialogResult = respuesta(CStr(campo.GetValue(f)))
                                       f.Close()
                                   Next
                               End Sub
        timer.Start()
        Try
            accion()
            System.Windows.Forms.Application.DoEvents()
        Finally
            timer.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The invoicing screen's Facturar on the deposit checked: Yes to invoicing it, the provisional invoice
    ''' accepted as proposed; the deposit then invoiced and gone from the pending ones.
    ''' </summary>
    <Test()> Public Sub CIFacturacionFacturaElAnticipoMarcado()
        Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Abrir("CIOBPROFACT"), Cyrinex.Expertis.Engine.UI.CIMnto)
        Dim IDFactura As Integer = 0
        Try
            form.Execute()
            Dim ids As List(Of String) = Campo(form.Grid, "IDLocalVencimiento")
            form.Grid.CheckRecord(ids.IndexOf("4300601"))
            DirectCast(form.Controls.Find("advIDContador", True)(0), Cyrinex.Expertis.Engine.UI.AdvSearch).Text = "FVPRO"
            Dim propuesta As Integer = 0
            Dim accion As Cyrinex.Expertis.Engine.UI.Action = form.FormActions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = "Facturar")
            Responder(Sub() accion.ActionSub.Invoke(),
                      Function(texto) If(texto.StartsWith("Se procederá"), System.Windows.Forms.DialogResult.Yes, System.Windows.Forms.DialogResult.No),
                      Sub(f)
                          If f.GetType().Name = "frmFacturacionProvisional" Then
                              propuesta = DirectCast(DirectCast(f.Controls.Find("jngDatos", True)(0), Cyrinex.Expertis.Engine.UI.Grid).DataSource, DataTable).Rows.Count
                              DirectCast(f.Controls.Find("cmbOK", True)(0), Cyrinex.Expertis.Engine.UI.Button).PerformClick()
                          Else
                              f.DialogResult = System.Windows.Forms.DialogResult.OK
                              f.Close()
                          End If
                      End Sub)
            Assert.AreEqual(1, propuesta, "Una factura propuesta")
            Dim vto As DataRow = New ObraPromoLocalVencimiento().SelOnPrimaryKey(4300601).Rows(0)
            Assert.IsTrue(CBool(vto("Facturado")))
            IDFactura = CInt(vto("IDFactura"))
            Assert.AreEqual(21780, CDbl(New FacturaVentaCabecera().SelOnPrimaryKey(IDFactura).Rows(0)("ImpTotal")), 0.001)
            CollectionAssert.DoesNotContain(Campo(form.Grid, "IDLocalVencimiento"), "4300601")
        Finally
            If IDFactura > 0 Then
                Dim lin As New FacturaVentaLinea
                lin.Delete(lin.Filter(New NumberFilterItem("IDFactura", IDFactura)))
                Dim cab As New FacturaVentaCabecera
                cab.Delete(cab.SelOnPrimaryKey(IDFactura))
            End If
            Restaurar(New Object() {4300601})
            Expertis.ScreenSupport.ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>
    ''' The unit's deposit and instalment invoiced together (grouped by unit): one invoice of their
    ''' amounts and VAT, numbered by the counter given; the due dates then invoiced and tied to it.
    ''' </summary>
    <Test()> Public Sub FacturacionPorLocalHaceUnaFacturaYMarcaLosVencimientos()
        Dim be As New DataEngine
        Dim ids As Object() = New Object() {4300601, 4300602}
        Dim propuesta As ResultFacturacion = be.RunProcess(GetType(PrcFacturacionObras), _
            New DataPrcFacturacionObras(ids, "FVPRO", enumTipoFacturacionPromociones.PorLocal, enumTipoFactura.FacturaObraPromocion))
        Assert.AreEqual(1, propuesta.PropuestaFacturas.Rows.Count)
        Assert.AreEqual(2, propuesta.PropuestaLineas.Rows.Count)
        Assert.AreEqual(19000, CDbl(propuesta.PropuestaFacturas.Rows(0)("BaseImponible")), 0.001)
        Assert.AreEqual(3990, CDbl(propuesta.PropuestaFacturas.Rows(0)("ImpIva")), 0.001)

        Dim IDFactura As Integer = 0
        Try
            Dim res As ResultFacturacion = be.RunProcess(GetType(PrcActualizarFactura), _
                New DataPrcActualizarFactura(propuesta, enumTipoFactura.FacturaObraPromocion))
            IDFactura = CInt(res.PropuestaFacturas.Rows(0)("IDFactura"))
            Assert.Greater(IDFactura, 0)
            Dim cab As DataRow = New FacturaVentaCabecera().SelOnPrimaryKey(IDFactura).Rows(0)
            Assert.AreEqual("FVPRO", cab("IDContador"))
            Assert.AreEqual("O78CLI", cab("IDCliente"))
            Assert.AreEqual(22990, CDbl(cab("ImpTotal")), 0.001)
            Assert.AreEqual(2, New FacturaVentaLinea().Filter(New NumberFilterItem("IDFactura", IDFactura)).Rows.Count)
            For Each id As Integer In ids
                Dim vto As DataRow = New ObraPromoLocalVencimiento().SelOnPrimaryKey(id).Rows(0)
                Assert.IsTrue(CBool(vto("Facturado")))
                Assert.AreEqual(IDFactura, CInt(vto("IDFactura")))
            Next

            ' Invoiced again, they are left out of the proposal.
            Dim otra As ResultFacturacion = be.RunProcess(GetType(PrcFacturacionObras), _
                New DataPrcFacturacionObras(ids, "FVPRO", enumTipoFacturacionPromociones.PorLocal, enumTipoFactura.FacturaObraPromocion))
            Assert.AreEqual(0, otra.PropuestaFacturas.Rows.Count)
        Finally
            If IDFactura > 0 Then
                Dim lin As New FacturaVentaLinea
                lin.Delete(lin.Filter(New NumberFilterItem("IDFactura", IDFactura)))
                Dim cab As New FacturaVentaCabecera
                cab.Delete(cab.SelOnPrimaryKey(IDFactura))
            End If
            Restaurar(New Object() {4300601, 4300602})
        End Try
    End Sub

    ''' <summary>Not grouped, each due date makes its own invoice.</summary>
    <Test()> Public Sub FacturacionSinAgruparHaceUnaFacturaPorVencimiento()
        Dim propuesta As ResultFacturacion = New DataEngine().RunProcess(GetType(PrcFacturacionObras), _
            New DataPrcFacturacionObras(New Object() {4300601, 4300602}, "FVPRO", -1, enumTipoFactura.FacturaObraPromocion))
        Assert.AreEqual(2, propuesta.PropuestaFacturas.Rows.Count)
    End Sub

    ''' <summary>
    ''' A collection made of the instalment (its customer, date and amount), the due date marked with it;
    ''' deleting the collection leaves the due date without one.
    ''' </summary>
    <Test()> Public Sub CobroDeUnVencimientoSeGeneraYSeBorra()
        Dim dt As DataTable = New DataEngine().Filter("vObraPromoCIFacturacion", New NumberFilterItem("IDLocalVencimiento", 4300602))
        Dim IDCobro As Integer = 0
        Try
            Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Cobro.dataInsertarCobros)(AddressOf Cobro.InsertarCobros, New Cobro.dataInsertarCobros(dt, True))
            Dim vto As DataRow = New ObraPromoLocalVencimiento().SelOnPrimaryKey(4300602).Rows(0)
            Assert.IsTrue(CBool(vto("CobroGenerado")))
            IDCobro = CInt(vto("IDCobro"))
            Dim drCobro As DataRow = New Cobro().SelOnPrimaryKey(IDCobro).Rows(0)
            Assert.AreEqual("O78CLI", drCobro("IDCliente"))
            Assert.AreEqual(1000, CDbl(drCobro("ImpVencimientoA")), 0.001)
            Assert.AreEqual(New Date(2026, 4, 1), CDate(drCobro("FechaVencimiento")))

            Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Integer)(AddressOf Cobro.DeleteCobro, IDCobro)
            Assert.AreEqual(0, New Cobro().SelOnPrimaryKey(IDCobro).Rows.Count)
            vto = New ObraPromoLocalVencimiento().SelOnPrimaryKey(4300602).Rows(0)
            Assert.IsFalse(CBool(vto("CobroGenerado")))
            Assert.IsTrue(IsDBNull(vto("IDCobro")))
            IDCobro = 0
        Finally
            If IDCobro > 0 Then
                Dim c As New Cobro
                c.Delete(c.SelOnPrimaryKey(IDCobro))
            End If
            Restaurar(New Object() {4300602})
        End Try
    End Sub

    ''' <summary>
    ''' The unit model's payment schedule (12 monthly instalments of 1000 from 1 March, as deposits) made
    ''' into its model due dates (the model card's "Condiciones de Venta"): each dated a month after the one
    ''' before, with the VAT of the type given and the projects' billing article.
    ''' </summary>
    <Test()> Public Sub CondicionesDeVentaGeneranLosVencimientosDelModelo()
        Dim cadencia As DataTable = New DataEngine().Filter("vObraPromoMntoFichaModeloCadenciasVtos", New NumberFilterItem("IDTipoLocal", 4300701))
        Try
            Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of GenerarVencimientos.datosGeneracionVtos)(AddressOf GenerarVencimientos.GenerarVencimientos, _
                New GenerarVencimientos.datosGeneracionVtos(cadencia, "O21"))
            Dim vtos As DataTable = New ObraPromoTipoLocalVencimiento().Filter(New NumberFilterItem("IDTipoLocal", 4300701), "FechaVencimiento")
            Assert.AreEqual(12, vtos.Rows.Count)
            Assert.AreEqual(New Date(2026, 3, 1), CDate(vtos.Rows(0)("FechaVencimiento")))
            Assert.AreEqual(New Date(2026, 4, 1), CDate(vtos.Rows(1)("FechaVencimiento")))
            Assert.AreEqual(New Date(2027, 2, 1), CDate(vtos.Rows(11)("FechaVencimiento")))
            Assert.AreEqual(210, CDbl(vtos.Rows(0)("ImpIvaA")), 0.001)
            Assert.AreEqual(1210, CDbl(vtos.Rows(0)("ImpTotalA")), 0.001)
            Assert.AreEqual("OBRA-FAC", vtos.Rows(0)("IDArticulo"))
            Assert.AreEqual(CInt(enumoptvTipoFactura.AnticipoFactObra), CInt(vtos.Rows(0)("TipoFactura")))
        Finally
            Dim o As New ObraPromoTipoLocalVencimiento
            o.Delete(o.Filter(New NumberFilterItem("IDTipoLocal", 4300701)))
        End Try
    End Sub

    ''' <summary>
    ''' A sale card made from the unit model (the model card's "Generar Ficha de Venta"): the model's data
    ''' (its promotion, class, VAT and amounts), its description as the card's, and one more card generated
    ''' counted on the model.
    ''' </summary>
    <Test()> Public Sub FichaDeVentaSeGeneraDesdeElModelo()
        Dim IDLocal As Integer = 0
        Try
            IDLocal = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Integer, Integer)(AddressOf ObraPromoLocal.GenerarFichaVenta, 4300701)
            Dim local As DataRow = New ObraPromoLocal().SelOnPrimaryKey(IDLocal).Rows(0)
            Assert.AreEqual("Vivienda tipo A, 3 dormitorios", local("DescLocal"))
            Assert.AreEqual(4300100, CInt(local("IDObra")))
            Assert.AreEqual("VIV", local("IDClaseLocal"))
            Assert.AreEqual(180000, CDbl(local("ImpVentaA")), 0.001)
            Assert.AreEqual(2, CInt(New ObraPromoTipoLocal().SelOnPrimaryKey(4300701).Rows(0)("QFichasGeneradas")))
        Finally
            If IDLocal > 0 Then
                Dim l As New ObraPromoLocal
                l.Delete(l.SelOnPrimaryKey(IDLocal))
            End If
            Dim t As New ObraPromoTipoLocal
            Dim dt As DataTable = t.SelOnPrimaryKey(4300701)
            dt.Rows(0)("QFichasGeneradas") = 1
            t.Update(dt)
        End Try
    End Sub

End Class
