' 008 BodegaCuadernoCampo: the notebook's masters (Bodega > Cuaderno de Campo), the specific zones
' with their vineyards and the agronomic data of operators, machinery and customers.
Partial Public Class CuadernoCampoTests

    ''' <summary>
    ''' Opens the grid program from its menu item, checks that the seeded row shows, adds a row through
    ''' the grid's data and saves it with the form; the row as its business object reads it.
    ''' </summary>
    <TestCase("BDGAIRELIBRE", "BdgAireLibre", "ClaveDeclaracion", "AL", "DescAireLibre")>
    <TestCase("BDGEFICACIA", "BdgEficacia", "IDEficacia", "B", "DescEficacia")>
    <TestCase("BDGESPECIE", "BdgEspecie", "IDEspecie", "B005VID", "DescEspecie")>
    <TestCase("BDGGESTPLAGAS", "BdgGestionPlagas", "ClaveDeclaracion", "GIP", "DescGestionPlagas")>
    <TestCase("BDGJUSTFITO", "BdgJustificacionFitosanitaria", "IDJustificacionFitosanitaria", "UMBRAL", "DescJustificacionFitosanitaria")>
    <TestCase("BDGMATANALIZADO", "BdgMaterialAnalizado", "IDMaterialAnalizado", "HOJA", "DescMaterialAnalizado")>
    <TestCase("BDGMEDINTERV", "BdgMedidaIntervencion", "IDMedidaIntervencion", "QUIM", "DescMedidaIntervencion")>
    <TestCase("BDGPROBFITO", "BdgProblematicaFitosanitaria", "IDProblematicaFitosanitaria", "MILDIU", "DescProblematicaFitosanitaria")>
    <TestCase("BDGPROVSIGPAC", "BdgProvinciaSigPac", "IDProvinciaSigPac", "26", "DescProvinciaSigPac")>
    <TestCase("BDGMUNISIGPAC", "BdgMunicipioSigPac", "IDMunicipioSigPac", "26-102", "DescMunicipioSigPac")>
    <TestCase("BDGREGFITO", "BdgRegistroFitosanitario", "IDRegistroFitosanitario", "ES-00008", "DescRegistroFitosanitario")>
    <TestCase("BDGTIPOABONO", "BdgTipoAbono", "IDTipoAbono", "ORG", "DescTipoAbono")>
    <TestCase("BDGTIPOFERT", "BdgTipoFertilizacion", "IDTipoFertilizacion", "FOND", "DescTipoFertilizacion")>
    <TestCase("BDGTIPOZONAESP", "BdgTipoZonaEspecifica", "IDTipoZonaEspecifica", "ZEPA", "DescTipoZonaEspecifica")>
    <TestCase("BDGUSOSIGPAC", "BdgUsoSigPac", "IDUsoSigPac", "VI", "DescUsoSigPac")>
    Public Sub MaestroMuestraSusFilasYGuardaUna(ByVal [alias] As String, ByVal entidad As String, ByVal clave As String, ByVal sembrado As String, ByVal descripcion As String)
        Dim bo As BusinessHelper = BusinessHelper.CreateBusinessObject(entidad)
        Dim form As GridMnto = DirectCast(Pantallas.Abrir([alias]), GridMnto)
        Try
            CollectionAssert.Contains(Pantallas.Columna(form.Grid, clave), sembrado)
            Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim r As DataRow = data.NewRow()
            r(clave) = "T008"
            r(descripcion) = "Prueba " & [alias]
            data.Rows.Add(r)
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Dim saved As DataTable = bo.SelOnPrimaryKey("T008")
            Assert.AreEqual(1, saved.Rows.Count, [alias])
            Assert.AreEqual("Prueba " & [alias], saved.Rows(0)(descripcion))
        Finally
            Pantallas.Cerrar()
            Dim dt As DataTable = bo.SelOnPrimaryKey("T008")
            If dt.Rows.Count > 0 Then bo.Delete(dt)
        End Try
    End Sub

    ''' <summary>
    ''' The specific zone ZE008 shows its vineyard; a new zone saved with the form keeps the vineyard
    ''' added in its grid, which takes the zone's id.
    ''' </summary>
    <Test()> Public Sub ZonaEspecificaMuestraSusFincasYGuardaUnaZonaConSuFinca()
        Dim zonas As New BdgZonaEspecifica
        Dim fincas As New BdgFincaZonaEspecifica
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("FINCZONESP"), SimpleMnto)
        Dim nueva As Object = Nothing
        Try
            form.NavigateToPrimaryKey(New Object() {New Guid("00800000-0000-0000-0000-0000000000e1")})
            Application.DoEvents()
            Assert.AreEqual("ZE008", form.CurrentRow("NZonaEspecifica"))
            Dim grid As Grid = Pantallas.Control(Of Grid)(form, "fwiGridFincaZonaEsp")
            CollectionAssert.AreEqual(New String() {"F008-1"}, Pantallas.Columna(grid, "CFinca"))

            form.NewRow.PerformClick()
            Application.DoEvents()
            nueva = Guid.NewGuid
            form.CurrentRow("IDZonaEspecifica") = nueva
            form.CurrentRow("NZonaEspecifica") = "ZE008-B"
            form.CurrentRow("DescZonaEspecifica") = "Monte de prueba"
            form.CurrentRow("IDTipoZonaEspecifica") = "ZEPA"
            Dim data As DataTable = DirectCast(grid.DataSource, DataTable)
            Dim r As DataRow = data.NewRow()
            r("IDZonaEspecifica") = nueva
            r("IDFinca") = New Guid("00800000-0000-0000-0000-0000000000f2")
            data.Rows.Add(r)
            Pantallas.SinMensajes(Sub() form.UpdateData())

            Assert.AreEqual("Monte de prueba", zonas.SelOnPrimaryKey(nueva).Rows(0)("DescZonaEspecifica"))
            Dim f As DataTable = fincas.Filter(New GuidFilterItem("IDZonaEspecifica", nueva))
            Assert.AreEqual(1, f.Rows.Count)
            Assert.AreEqual(New Guid("00800000-0000-0000-0000-0000000000f2"), f.Rows(0)("IDFinca"))
        Finally
            Pantallas.Cerrar()
            If nueva IsNot Nothing Then
                Dim f As DataTable = fincas.Filter(New GuidFilterItem("IDZonaEspecifica", nueva))
                If f.Rows.Count > 0 Then fincas.Delete(f)
                Dim z As DataTable = zonas.SelOnPrimaryKey(nueva)
                If z.Rows.Count > 0 Then zonas.Delete(z)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The applicators' query lists the operators with their licences; the ROPO number typed in the grid
    ''' is saved on the operator.
    ''' </summary>
    <Test()> Public Sub AplicadoresMuestraSusCarnesYGuardaElROPO()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGAGRIOPERARIO"), CIMnto)
        Dim op As BusinessHelper = BusinessHelper.CreateBusinessObject("Operario")
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Dim i As Integer = Pantallas.Fila(form.Grid, "IDOperario", "OP008")
            Assert.AreEqual("ROPO-008", CStr(form.Grid.GetRow(i).Cells("NumeroIncripcionROPO").Value))
            Assert.IsTrue(CBool(form.Grid.GetRow(i).Cells("Asesor").Value))
            Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            data.Select("IDOperario = 'OP008'")(0)("NumeroIncripcionROPO") = "ROPO-008B"
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("ROPO-008B", op.SelOnPrimaryKey("OP008").Rows(0)("NumeroIncripcionROPO"))
        Finally
            Pantallas.Cerrar()
            Dim dt As DataTable = op.SelOnPrimaryKey("OP008")
            dt.Rows(0)("NumeroIncripcionROPO") = "ROPO-008"
            op.Update(dt)
        End Try
    End Sub

    ''' <summary>The machinery query lists the centres with their ROMA registration; one typed in the grid is saved on the centre.</summary>
    <Test()> Public Sub MaquinariaMuestraSuROMAYLoGuarda()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGAGRICENTRO"), CIMnto)
        Dim c As BusinessHelper = BusinessHelper.CreateBusinessObject("Centro")
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Dim i As Integer = Pantallas.Fila(form.Grid, "IDCentro", "C008PULV")
            Assert.AreEqual("ROMA-008", CStr(form.Grid.GetRow(i).Cells("NumeroIncripcionROMA").Value))
            Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            data.Select("IDCentro = 'C008PULV'")(0)("NumeroIncripcionROMA") = "ROMA-008B"
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("ROMA-008B", c.SelOnPrimaryKey("C008PULV").Rows(0)("NumeroIncripcionROMA"))
        Finally
            Pantallas.Cerrar()
            Dim dt As DataTable = c.SelOnPrimaryKey("C008PULV")
            dt.Rows(0)("NumeroIncripcionROMA") = "ROMA-008"
            c.Update(dt)
        End Try
    End Sub

    ''' <summary>The agricultural customers' query lists the customers; the registration typed in the grid is saved on the customer.</summary>
    <Test()> Public Sub ClientesAgricolasMuestraLosClientesYGuardaSuRegistro()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGAGRICLIENTE"), CIMnto)
        Dim cl As BusinessHelper = BusinessHelper.CreateBusinessObject("Cliente")
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Pantallas.Fila(form.Grid, "IDCliente", "V001CLI")
            Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            data.Select("IDCliente = 'V001CLI'")(0)("NumeroRegistroAgricola") = "RA-008"
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("RA-008", cl.SelOnPrimaryKey("V001CLI").Rows(0)("NumeroRegistroAgricola"))
        Finally
            Pantallas.Cerrar()
            Dim dt As DataTable = cl.SelOnPrimaryKey("V001CLI")
            dt.Rows(0)("NumeroRegistroAgricola") = DBNull.Value
            cl.Update(dt)
        End Try
    End Sub

End Class
