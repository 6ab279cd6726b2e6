' 050 PlanifProduccion: the production planning (PLANIFPROD) prints what its query shows, after the
' fixture's planning of P50-MESA: ungrouped (RPTPP) or grouped by article (RPTPPAGRUP), each only in its
' mode, the article's description as the report's denomination.
Partial Public Class PlanifProduccionPantallasTests

    <Test()> Public Sub CIPlanifProduccionImprimeLaPlanificacionComoLaMuestra()
        Parametros()
        Dim form As Cyrinex.Expertis.Engine.UI.CIMntoBase = DirectCast(Pantallas.Abrir("PLANIFPROD"), Cyrinex.Expertis.Engine.UI.CIMntoBase)
        Try
            Pantallas.Accion(form, "Lanzar Planificación", Function(f, texto) System.Windows.Forms.DialogResult.OK)
            Assert.IsEmpty(Ayudas.Imprimir(form, "RPTPP"))
            Dim fila As DataRow = Ayudas.Informe().Select("NDocumento = 'PV-P50-1'").Single()
            Assert.AreEqual(fila("DescArticulo"), fila("DenominacionArticulo"))
            StringAssert.StartsWith("El informe no se puede cargar.", Ayudas.Imprimir(form, "RPTPPAGRUP").Single())

            Pantallas.Accion(form, "Agrupar Artículo", Function(f, texto) System.Windows.Forms.DialogResult.OK)
            Assert.IsEmpty(Ayudas.Imprimir(form, "RPTPPAGRUP"))
            CollectionAssert.Contains(Ayudas.Informe().Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("IDArticulo"))).ToList(), "P50-MESA")
            Dim d As Object = Ayudas.Documento()
            Assert.AreEqual("'Artículo'", d.DataDefinition.FormulaFields("TipoAgrupacion").Text)
        Finally
            Ayudas.Cerrar()
        End Try
    End Sub

End Class
