' 019 ControlCaja, the till's sale: the till (TPV) opened from its menu row after its session
' dialog starts a sale of the shop's counter customer with the customer's price list; the delivery
' note's customer rule behind it.
<TestFixture()> Public Class CajaVentaTpv2Tests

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
    ''' The till opened from its menu row, its session dialog filled as the seller does (till
    ''' C019, the shop TPV086, seller VEN086, 100 in the drawer); a message besides that dialog fails
    ''' the test.
    ''' </summary>
    Friend Shared Function AbrirCaja(ByVal [alias] As String) As Cyrinex.Expertis.Engine.UI.SimpleMnto
        Dim form As System.Windows.Forms.Form = Nothing
        Dim textos As List(Of String) = Pantallas.Responder(Sub() form = ShellSession.OpenProgram([alias]),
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
        Assert.AreEqual(1, textos.Count, String.Join(" | ", textos))
        Return DirectCast(form, Cyrinex.Expertis.Engine.UI.SimpleMnto)
    End Function

    ''' <summary>
    ''' The till opens on a new sale of the shop's counter customer with its price list, currency and
    ''' default address, numbered from the till's counter.
    ''' </summary>
    <Test()> Public Sub CajaEmpiezaUnaVentaConLaTarifaDelCliente()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = AbrirCaja("TPV")
        Assert.AreEqual("TPV086CLI", form.CurrentRow("IDCliente"))
        Assert.AreEqual("T019", form.CurrentRow("IDTarifa"))
        Assert.AreEqual("EUR", form.CurrentRow("IDMoneda"))
        Assert.AreEqual(190001, CInt(form.CurrentRow("IDDireccion")))

        Assert.IsTrue(Length(form.CurrentRow("NAlbaran")) > 0)
    End Sub

    ''' <summary>
    ''' The delivery note's customer rule: a customer with no price list and no default address
    ''' leaves the header without them, in place of the previous customer's.
    ''' </summary>
    <Test()> Public Sub ClienteSinDatosPorDefectoVaciaLosDelAnterior()
        Dim alb As New AlbaranVentaCabecera
        Dim dt As DataTable = alb.AddNewForm()
        Dim fila As DataRow = dt.Rows(0)
        alb.ApplyBusinessRule("IDCliente", "TPV086CLI", fila)
        Assert.AreEqual("T019", fila("IDTarifa"))
        Assert.AreEqual(190001, CInt(fila("IDDireccion")))
        Dim cli As New Cliente
        Dim otro As DataTable = cli.AddNewForm()
        otro.Rows(0)("IDCliente") = "TPV2CLI"
        otro.Rows(0)("DescCliente") = "Cliente sin condiciones"
        cli.Update(otro)
        alb.ApplyBusinessRule("IDCliente", "TPV2CLI", fila)
        Assert.AreEqual("TPV2CLI", fila("IDCliente"))
        Assert.IsTrue(IsDBNull(fila("IDTarifa")))
        Assert.IsTrue(IsDBNull(fila("IDDireccion")))
    End Sub

    ''' <summary>
    ''' The till's finder (BuscadorTPV) set up as the seller search sets it, without special characters:
    ''' a text with no letter or digit finds nothing, rather than listing every operator.
    ''' </summary>
    <Test()> Public Sub ElBuscadorSinLetrasNiDigitosNoListaTodo()
        Dim frm As New Cyrinex.Expertis.Application.ERP.ControlCaja.BuscadorTPV
        frm.EntityName = "Operario"
        frm.ViewName = "tbMaestroOperario"
        frm.GridCols = New List(Of Cyrinex.Expertis.Application.ERP.ControlCaja.DataGrdColInfo) From {
            New Cyrinex.Expertis.Application.ERP.ControlCaja.DataGrdColInfo("IDOperario", "Vendedor", 150, True)}
        frm.FindCols = New List(Of String) From {"IDOperario", "DescOperario"}
        frm.CampoReferencia = "IDOperario"
        Try
            frm.Show()
            Pantallas.Campo(Of System.Windows.Forms.Control)(frm, "TxtBuscar").Text = "¿?"
            frm.GetType().GetMethod("Search", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, Nothing)
            Assert.AreEqual(0, Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(frm, "GrdResult").RowCount)
        Finally
            frm.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The till's quantity keypad (FrmSelCantidad): 5, the sign key and the clear key leave a zero, not a lone
    ''' minus sign, and the accept key takes it as 0.
    ''' </summary>
    <Test()> Public Sub ElTecladoDeCantidadBorradoHastaElSignoAceptaCero()
        Dim frm As New Cyrinex.Expertis.Application.ERP.ControlCaja.FrmSelCantidad
        Try
            frm.Show()
            For Each boton As String In New String() {"BtnNum5", "BtnSigno", "BtnClear"}
                Pantallas.Campo(Of System.Windows.Forms.Button)(frm, boton).PerformClick()
            Next
            Assert.AreEqual("0", Pantallas.Campo(Of System.Windows.Forms.Control)(frm, "TxtCantidad").Text)
            Pantallas.Campo(Of System.Windows.Forms.Button)(frm, "BtnAceptar").PerformClick()
            Assert.AreEqual(System.Windows.Forms.DialogResult.OK, frm.DialogResult)
            Assert.AreEqual(0, frm.Cantidad)
        Finally
            frm.Close()
        End Try
    End Sub

End Class
