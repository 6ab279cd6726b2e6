' 043 ObraPromo: the reports the sale card (OBPROFICHA) prints from its print command, on the seeded
' unit 4300301 (three due dates).
<TestFixture()> Public Class Informes043Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    ''' <summary>The receipts: the unit's due dates, each numbered n/3 and with its amount in words.</summary>
    <Test()> Public Sub FichaVentaImprimeLosRecibosNumeradosYEnLetra()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Ayudas.Abrir("OBPROFICHA"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {4300301})
            Dim textos As List(Of String) = Ayudas.Imprimir(form, "vFichaVentaRecibos")
            Assert.IsEmpty(textos)
            Dim dt As DataTable = Ayudas.Informe()
            CollectionAssert.AreEquivalent(New String() {"1/3", "2/3", "3/3"}, dt.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Recibo"))).ToArray())
            Assert.IsTrue(dt.Rows.Cast(Of DataRow)().All(Function(r) CStr(r("ImporteLetras")).EndsWith(" EUROS") AndAlso CStr(r("ImporteLetras")).Length > 7))
        Finally
            Ayudas.Cerrar()
        End Try
    End Sub

End Class
