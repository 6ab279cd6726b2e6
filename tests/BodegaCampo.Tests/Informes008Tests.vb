' 008 BdgCuadernoCampoEstatal: the holding's logbook report (CUADEXPL) printed from its print command:
' the logbook's own and each of its subreports' rows are the current logbook's.
Partial Public Class CuadernoCampoTests

    <Test()> Public Sub InformeCuadernoDeExplotacionFiltradoPorElCuaderno()
        Dim form As SimpleMnto = AbrirCuaderno()
        Try
            Ayudas.Imprimir(form, "CUADEXPL")
            Dim documento As Object = Ayudas.Documento()
            StringAssert.Contains(CuadernoAbierto.ToString(), CStr(documento.RecordSelectionFormula).ToLower())
            StringAssert.Contains(CuadernoAbierto.ToString(), CStr(documento.Subreports("RptRegistroDeFertilizacion.rpt").RecordSelectionFormula).ToLower())
        Finally
            Ayudas.Cerrar()
        End Try
    End Sub

End Class
