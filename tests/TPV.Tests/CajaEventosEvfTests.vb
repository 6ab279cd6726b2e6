' 019 ControlCaja, the events joined last: the sales control (TPVGV) starts by asking for its centre,
' seller and starting cash, shows the sale chosen with its state and totals, and saves a sale only
' with its customer's address; the till (TPV) closes when its session dialog is cancelled.
<TestFixture()> Public Class CajaEventosEvfTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    ''' <summary>
    ''' The sessions the sales control's dialog opened today for this machine's till are dropped, so
    ''' the till's own session tests find only theirs.
    ''' </summary>
    <OneTimeTearDown()> Public Sub Cerrar()
        Dim f As New Filter
        f.Add("IDTPV", FilterOperator.Equal, Cyrinex.Expertis.Engine.UI.ExpertisApp.ComputerName)
        f.Add("Fecha", FilterOperator.Equal, Date.Today, FilterType.DateType)
        Dim caja As New Cyrinex.Expertis.Business.TPV.TPVCaja
        Dim sesiones As DataTable = caja.Filter(f)
        If sesiones.Rows.Count > 0 Then caja.Delete(sesiones)
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarPantallas()
        Pantallas.Cerrar()
    End Sub

    ''' <summary>
    ''' The sales control opened from its menu row, its centre dialog answered as the seller does
    ''' (the shop TPV086, seller VEN086, 100 in the drawer, the till this machine proposes); a
    ''' message it shows besides that dialog fails the test. The user's own centres (the seeded CG01),
    ''' which would fix the dialog's centre, are set aside while it opens.
    ''' </summary>
    Public Shared Function AbrirControlDeVentas() As Cyrinex.Expertis.Engine.UI.SimpleMnto
        Dim centros As New UsuarioCentroGestion
        Dim propios As DataTable = centros.Filter(New GuidFilterItem("IDUsuario", Cyrinex.Expertis.Engine.UI.ExpertisApp.Token.UserID))
        centros.Delete(propios.Copy())
        Dim form As System.Windows.Forms.Form = Nothing
        Dim textos As List(Of String) = Nothing
        Try
            textos = Pantallas.Responder(Sub() form = ShellSession.OpenProgram("TPVGV"),
                Function(f As System.Windows.Forms.Form, texto As String)
                    If TypeOf f Is Cyrinex.Expertis.Application.ERP.ControlCaja.frmSeleccionCentroGestion Then
                        Dim centro As Cyrinex.Expertis.Engine.UI.AdvSearch = Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(f, "AdvCentroGestion")
                        If centro.Enabled Then centro.Value = "TPV086"
                        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(f, "AdvVendedor").Value = "VEN086"
                        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.NumericTextBox)(f, "NtbSaldoInicialCaja").Value = 100
                        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Button)(f, "btnAceptar").PerformClick()
                        Return f.DialogResult
                    End If
                    Return System.Windows.Forms.DialogResult.OK
                End Function)
        Finally
            For Each r As DataRow In propios.Rows
                r.SetAdded()
            Next
            centros.Update(propios)
        End Try
        Assert.AreEqual(1, textos.Count, String.Join(" | ", textos))
        Return DirectCast(form, Cyrinex.Expertis.Engine.UI.SimpleMnto)
    End Function

    ''' <summary>
    ''' The sales control asks for its centre on opening and then shows the sale chosen with its
    ''' state and its total (the ticket TK019-1: 24,20).
    ''' </summary>
    <Test()> Public Sub ControlDeVentasPideElCentroYMuestraElEstadoYTotalDeLaVenta()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = AbrirControlDeVentas()
        form.NavigateToPrimaryKey(New Object() {190101})
        System.Windows.Forms.Application.DoEvents()
        Assert.AreEqual("TK019-1", form.CurrentRow("NAlbaran"))
        Assert.AreEqual(24.2, CDbl(Pantallas.Campo(Of System.Windows.Forms.Control)(form, "NtbImpTotalA").Text), 0.0001)
        Assert.IsNotEmpty(Pantallas.Campo(Of System.Windows.Forms.Control)(form, "ULblEstado").Text)
    End Sub

    ''' <summary>
    ''' A sale changed and left without its customer's address is not saved when the window closes
    ''' and the user answers to save it: the screen says why.
    ''' </summary>
    <Test()> Public Sub ControlDeVentasNoGuardaUnaVentaSinDireccion()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = AbrirControlDeVentas()
        form.NavigateToPrimaryKey(New Object() {190101})
        System.Windows.Forms.Application.DoEvents()
        form.CurrentRow("IDDireccion") = DBNull.Value
        form.CurrentRow("Texto") = "Sin dirección"
        Dim textos As List(Of String) = Pantallas.Responder(Sub() form.Close(),
            Function(f As System.Windows.Forms.Form, texto As String) If(texto IsNot Nothing AndAlso (texto.Contains("guardar") OrElse texto.Contains("cerrar")), System.Windows.Forms.DialogResult.Yes, System.Windows.Forms.DialogResult.OK))
        Assert.IsTrue(textos.Any(Function(t) t.Contains("direccion")), String.Join(" | ", textos))
        Assert.AreNotEqual("Sin dirección", New AlbaranVentaCabecera().SelOnPrimaryKey(190101).Rows(0)("Texto") & String.Empty, String.Join(" | ", textos))
    End Sub

    ''' <summary>The till's session dialog cancelled: the till's window closes as it shows.</summary>
    <Test()> Public Sub CajaSeCierraAlCancelarElDialogoDeSesion()
        Dim form As System.Windows.Forms.Form = Nothing
        Pantallas.Responder(Sub() form = ShellSession.OpenProgram("TPV"), System.Windows.Forms.DialogResult.Cancel)
        System.Windows.Forms.Application.DoEvents()
        Assert.IsTrue(form Is Nothing OrElse form.IsDisposed OrElse Not form.Visible)
    End Sub

End Class
