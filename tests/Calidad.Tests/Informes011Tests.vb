' 011 Calidad: the reports its screens print reach the report viewer: the customer's
' incidents by article and their causes bound to the tables CINUMINCCLI's query filled, and the
' monthly reports that PARTEMENSRECL's and PARTERECHAZOS' actions open by what is typed.
<TestFixture()> Public Class Informes011Tests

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

    <Test()> Public Sub IncidenciasPorArticuloYSusCausasImprimenLasFilasDeLaConsulta()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CINUMINCCLI"), CIMnto)
        Ayudas.SinMensajes(Sub() form.Execute())
        Assert.IsEmpty(Ayudas.Imprimir(form, "NUMEROINCIDENCIASARTICULO"))
        CollectionAssert.Contains(Ayudas.Informe().AsEnumerable().Select(Function(r) r("IDArticulo")).ToList(), "CAL-VALV")
        Assert.IsEmpty(Ayudas.Imprimir(form, "SUBINFORMECAUSAS"))
        Assert.IsTrue(Ayudas.Informe().Columns.Contains("IDCausaRechazo"))
    End Sub

    <Test()> Public Sub ParteMensualDeReclamacionesSeFiltraPorElAnoTecleado()
        Dim form As FormBase = DirectCast(Ayudas.Abrir("PARTEMENSRECL"), FormBase)
        Ayudas.Control(Of Control)(form, "TxtAño").Text = "2026"
        Assert.IsEmpty(Ayudas.Accion(form, "Lanzar Parte Mensual de Reclamaciones Internas", Function(t) DialogResult.OK))
        StringAssert.Contains("2026", Seleccion("INCMENS"))
    End Sub

    <Test()> Public Sub ParteMensualDeIncidenciasDeProveedoresSeAbre()
        Dim form As FormBase = DirectCast(Ayudas.Abrir("PARTERECHAZOS"), FormBase)
        Assert.IsEmpty(Ayudas.Accion(form, "Lanzar Parte Mensual de Incidencias Proveedores", Function(t) DialogResult.OK))
        Seleccion("PARTMENSIN")
    End Sub

End Class
