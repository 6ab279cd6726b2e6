' 026 Empresa: the company and campaign screens moved to their first record with the navigator, as a
' user does: the company's card button gets the company shown, a campaign without a picture shows the
' program's icon in its place; and the quote a company's opportunity generates.
<TestFixture()> Public Class Registro026Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function Primero(ByVal [alias] As String) As SimpleMnto
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir([alias]), SimpleMnto)
        Ayudas.SinMensajes(Sub() form.GotoRecord(Cyrinex.Expertis.Engine.DataProviderActions.GoFirst))
        Return form
    End Function

    <Test()> Public Sub LaFichaDeLaEmpresaEsLaDeLaEmpresaMostrada()
        Try
            Dim form As SimpleMnto = Primero("MNTEMPRESA")
            Assert.AreEqual(form.CurrentRow("IDEmpresa"), DirectCast(form, Cyrinex.Expertis.Application.ERP.Empresa.MntoEmpresa).BFEmpresa.IDEmpresa)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub UnaCampanaSinImagenMuestraElIconoDelPrograma()
        Try
            Dim form As SimpleMnto = Primero("CAMPANA")
            Assert.IsNotNull(form.CurrentRow)
            Assert.IsNotNull(Ayudas.Campo(Of Object)(form, "Data").InitialImage)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>
    ''' The opportunity's "Generar Oferta Comercial" makes the company's commercial quote, of the default
    ''' type and in the user's default management centre (CG01), links it to the opportunity and opens
    ''' it (OFERCON).
    ''' </summary>
    <Test()> Public Sub LaOportunidadGeneraLaOfertaComercialDeLaEmpresa()
        Dim ofertas As BusinessHelper = Nothing, generada As DataTable = Nothing
        Try
            Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("MNTEMPRESA"), SimpleMnto)
            Ayudas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {"EMP260001"}))
            ofertas = BusinessHelper.CreateBusinessObject("OfertaComercialCabecera")
            Dim oportunidades As Grid = Ayudas.Control(Of Grid)(form, "GridOportunidades")
            Ayudas.SinMensajes(Sub() Pantallas.AccionDeRejilla(oportunidades, "Generar Oferta Comercial").Invoke())
            generada = ofertas.Filter(New StringFilterItem("IDEmpresa", "EMP260001"))
            Assert.AreEqual(1, generada.Rows.Count)
            Assert.AreEqual("CG01", generada.Rows(0)("IDCentroGestion"))
            Assert.AreEqual("VENTA", generada.Rows(0)("IDTipoOferta"))
            Assert.AreEqual(generada.Rows(0)("IDOfertaComercial"), oportunidades.GetValue("IDOfertaComercial"))
            Dim oferta As SimpleMnto = Pantallas.Abierto(Of SimpleMnto)("OFERCON")
            Assert.AreEqual(generada.Rows(0)("IDOfertaComercial"), oferta.CurrentRow("IDOfertaComercial"))
        Finally
            Ayudas.Cerrar()
            If generada IsNot Nothing Then ofertas.Delete(generada)
        End Try
    End Sub

End Class
