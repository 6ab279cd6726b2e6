' 019 ControlCaja, the till's open points and events: the till (TPV) opened from its menu
' row after its session dialog is filled, the cash count by sales (TPVARQUEOV) and its close, and
' the sales control's (TPVGV) seller and lines.
<TestFixture()> Public Class CajaEventosTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarPantallas()
        Pantallas.Cerrar()
    End Sub

    ''' <summary>
    ''' The till's session dialog filled as the seller does (till C019, the shop TPV086, seller
    ''' VEN086, 100 in the drawer) and accepted: it saves the session and the till opens.
    ''' </summary>
    <Test()> Public Sub CajaAbreTrasElDialogoDeSesionYGuardaLaSesionConSuVendedor()
        Dim form As System.Windows.Forms.Form = Nothing
        Dim textos As List(Of String) = AbrirConSesion("TPV", form)
        Assert.AreEqual(1, textos.Count, String.Join(" | ", textos))
        Assert.IsInstanceOf(Of Cyrinex.Expertis.Application.ERP.ControlCaja.MntoTPV)(form)
        Dim f2 As New Filter
        f2.Add("IDTPV", FilterOperator.Equal, "C019")
        f2.Add(New IsNullFilterItem("HoraHasta", True))
        Dim sesion As DataTable = New Cyrinex.Expertis.Business.TPV.TPVCaja().Filter(f2)
        Assert.AreEqual(1, sesion.Rows.Count)
        Assert.AreEqual("VEN086", sesion.Rows(0)("IDVendedorTPV"))
        Assert.AreEqual(100, CDbl(sesion.Rows(0)("SaldoInicial")), 0.0001)
    End Sub

    ''' <summary>
    ''' The cash count by sales of the shop's till C019 today: its summary works out the cash of the
    ''' day (the ticket TK019-1 paid in cash); its close marks the day's tickets of the till as
    ''' counted, with no session chosen.
    ''' </summary>
    <Test()> Public Sub ArqueoPorVentasCalculaElEfectivoYSuCierreMarcaLosTicketsDelDia()
        Dim form As Cyrinex.Expertis.Engine.UI.CIMntoBase = DirectCast(Pantallas.Abrir("TPVARQUEOV"), Cyrinex.Expertis.Engine.UI.CIMntoBase)
        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(form, "AdvCentroGestion").Value = "TPV086"
        Pantallas.Campo(Of System.Windows.Forms.Control)(form, "CmbTPV").Text = "C019"
        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.CalendarBox)(form, "ClbFechaAlbDesde").Value = Date.Today
        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.CalendarBox)(form, "ClbFechaAlbHasta").Value = Date.Today
        Dim tab As Janus.Windows.UI.Tab.UITab = Pantallas.Campo(Of Janus.Windows.UI.Tab.UITab)(form, "tbCtlArqueo")
        tab.SelectedTab = tab.TabPages("tbResumenEco")
        Pantallas.SinMensajes(Sub() form.Execute())
        Dim efectivo As Object = Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.NumericTextBox)(form, "NtbTotalEfectivo").Value
        Assert.AreEqual(24.2, CDbl(efectivo), 0.0001)

        Dim textos As List(Of String) = Pantallas.Accion(form, "Arqueo: Cierre", Function(f As System.Windows.Forms.Form, t As String) System.Windows.Forms.DialogResult.OK)
        Assert.IsTrue(CBool(New AlbaranVentaCabecera().SelOnPrimaryKey(190101).Rows(0)("Arqueo")), String.Join(" | ", textos))
    End Sub

    ''' <summary>
    ''' The cash count by sales of the till C019 for yesterday, a single past day: its summary shows the
    ''' opening and closing balances of yesterday's session (55 and 66), not today's.
    ''' </summary>
    <Test()> Public Sub ArqueoPorVentasDeUnDiaPasadoMuestraLosSaldosDeEseDia()
        Dim caja As New Cyrinex.Expertis.Business.TPV.TPVCaja
        Dim sesion As DataTable = caja.AddNewForm()
        sesion.Rows(0)("IDTPV") = "C019"
        sesion.Rows(0)("IDCentroGestion") = "TPV086"
        sesion.Rows(0)("Fecha") = Date.Today.AddDays(-1)
        sesion.Rows(0)("SaldoInicial") = 55
        sesion.Rows(0)("SaldoFinal") = 66
        sesion.Rows(0)("Cerrado") = True
        caja.Update(sesion)
        Dim ID As Integer = CInt(sesion.Rows(0)("ID"))
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.CIMntoBase = DirectCast(Pantallas.Abrir("TPVARQUEOV"), Cyrinex.Expertis.Engine.UI.CIMntoBase)
            Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(form, "AdvCentroGestion").Value = "TPV086"
            Pantallas.Campo(Of System.Windows.Forms.Control)(form, "CmbTPV").Text = "C019"
            Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.CalendarBox)(form, "ClbFechaAlbDesde").Value = Date.Today.AddDays(-1)
            Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.CalendarBox)(form, "ClbFechaAlbHasta").Value = Date.Today.AddDays(-1)
            Dim tab As Janus.Windows.UI.Tab.UITab = Pantallas.Campo(Of Janus.Windows.UI.Tab.UITab)(form, "tbCtlArqueo")
            tab.SelectedTab = tab.TabPages("tbResumenEco")
            Pantallas.SinMensajes(Sub() form.Execute())
            Assert.AreEqual(55, CDbl(Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.NumericTextBox)(form, "NtbSaldoInicialCaja").Value), 0.0001)
            Assert.AreEqual(66, CDbl(Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.NumericTextBox)(form, "NtbSaldoFinalCaja").Value), 0.0001)
        Finally
            caja.Delete(caja.SelOnPrimaryKey(ID))
        End Try
    End Sub

    ''' <summary>
    ''' The sales control's seller search offers the till's sellers only, and the seller chosen is
    ''' also the ticket's till seller.
    ''' </summary>
    <Test()> Public Sub ControlDeVentasOfreceLosVendedoresDeCajaYCopiaElElegidoAlTicket()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = CajaEventosEvfTests.AbrirControlDeVentas()
        form.NavigateToPrimaryKey(New Object() {190101})
        System.Windows.Forms.Application.DoEvents()
        Dim vendedor As Cyrinex.Expertis.Engine.UI.AdvSearch = Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(form, "advIdVendedor")
        form.CurrentRow("IDVendedorTPV") = DBNull.Value
        ' VEN01 is an operator, not a till seller: the search does not find it.
        vendedor.Value = "VEN01"
        Assert.AreNotEqual("VEN01", form.CurrentRow("IDVendedorTPV") & String.Empty)
        vendedor.Value = "VEN086"
        Assert.AreEqual("VEN086", form.CurrentRow("IDVendedorTPV"))
    End Sub

    ''' <summary>
    ''' A till program opened from its menu row, its session dialog filled as the seller does (till
    ''' C019, the shop TPV086, seller VEN086, 100 in the drawer) and accepted; the texts of the
    ''' dialogs it showed.
    ''' </summary>
    Private Shared Function AbrirConSesion(ByVal [alias] As String, ByRef form As System.Windows.Forms.Form) As List(Of String)
        Dim abierto As System.Windows.Forms.Form = Nothing
        Dim textos As List(Of String) = Pantallas.Responder(Sub() abierto = ShellSession.OpenProgram([alias]),
            Function(f As System.Windows.Forms.Form, texto As String)
                If TypeOf f Is Cyrinex.Expertis.Application.ERP.ControlCaja.FrmSelCentroGest Then
                    Pantallas.Control(Of System.Windows.Forms.Control)(f, "TxtCaja").Text = "C019"
                    Pantallas.Control(Of System.Windows.Forms.Control)(f, "TxtCentroGest").Text = "TPV086"
                    Pantallas.Control(Of System.Windows.Forms.Control)(f, "TxtVendedor").Text = "VEN086"
                    Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.NumericTextBox)(f, "NtbSaldoInicial").Value = 100
                    f.GetType().GetMethod("ValidateData", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, Nothing)
                    Return f.DialogResult
                End If
                Return System.Windows.Forms.DialogResult.OK
            End Function)
        form = abierto
        Return textos
    End Function

    ''' <summary>The till's orders (TPVPV) open after the same session dialog.</summary>
    <Test()> Public Sub PedidosEnCajaAbreTrasElDialogoDeSesion()
        Dim form As System.Windows.Forms.Form = Nothing
        Dim textos As List(Of String) = AbrirConSesion("TPVPV", form)
        Assert.AreEqual(1, textos.Count, String.Join(" | ", textos))
        Assert.IsInstanceOf(Of Cyrinex.Expertis.Application.ERP.ControlCaja.MntoTPVPV)(form)
    End Sub

End Class
