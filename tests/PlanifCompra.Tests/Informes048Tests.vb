' 048 PlanifCompra: the purchase planning (PLANIFCOMP) prints what its query shows, in the fixture's
' plan of P048-ART: ungrouped (RPTPC) or grouped by article (RPTPCAGRUP), each only in its mode.
Partial Public Class PlanifCompraPantallasTests

    <Test()> Public Sub CIPlanifCompraImprimeLaPlanificacionComoLaMuestra()
        Dim form As Cyrinex.Expertis.Engine.UI.CIMntoBase = DirectCast(Pantallas.Abrir("PLANIFCOMP"), Cyrinex.Expertis.Engine.UI.CIMntoBase)
        Try
            Control(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(form, "AdvArticulo").Text = "P048-ART"
            Pantallas.SinMensajes(Sub() form.Execute())
            Assert.IsEmpty(Ayudas.Imprimir(form, "RPTPC"))
            CollectionAssert.Contains(Ayudas.Informe().Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("NDocumento"))).ToList(), "PV-P048")
            StringAssert.StartsWith("El informe no se puede cargar.", Ayudas.Imprimir(form, "RPTPCAGRUP").Single())

            Accion(form, "Agrupar Artículo")
            Pantallas.SinMensajes(Sub() form.Execute())
            Assert.IsEmpty(Ayudas.Imprimir(form, "RPTPCAGRUP"))
            Assert.AreEqual(40, CDbl(Ayudas.Informe().Select("IDArticulo = 'P048-ART'").Single()("Comprar")))
            Dim d As Object = Ayudas.Documento()
            Assert.AreEqual("'Artículo'", d.DataDefinition.FormulaFields("TipoAgrupacion").Text)
        Finally
            Ayudas.Cerrar()
        End Try
    End Sub

End Class
