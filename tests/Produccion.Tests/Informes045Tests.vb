Imports Cyrinex.Expertis.Engine.UI

' 045 OrdenFabricacion: the reports its queries print from their print command and the order's series
' start control its operations' action prints, on the seeded order OF045-0001 (990450, started); the
' order its record prints.
<TestFixture()> Public Class Informes045Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    ''' <summary>The report document the viewer shows (its selection and formulas).</summary>
    ''' <summary>The query opened with its dates (the OEE's asks for them on opening) and run.</summary>
    Private Shared Function Consulta(ByVal [alias] As String) As CIMnto
        Dim form As CIMnto = Nothing
        Ayudas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram([alias]), CIMnto), DialogResult.OK)
        Ayudas.Valor(form, "ClbFechaDesde", New Date(2000, 1, 1))
        Ayudas.Valor(form, "ClbFechaHasta", New Date(2030, 1, 1))
        Ayudas.SinMensajes(Sub() form.Execute())
        Return form
    End Function

    ''' <summary>The OEE prints the rows the query worked out, with its dates.</summary>
    <Test()> Public Sub CalculoOEEImprimeLoCalculadoConSusFechas()
        Dim form As CIMnto = Consulta("CICALCULOOEE")
        Try
            Assert.IsEmpty(Ayudas.Imprimir(form, "CALCOEE"))
            CollectionAssert.Contains(Ayudas.Informe().Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("IDCentro"))).ToList(), "P045C")
            Assert.AreEqual(CStr(New Date(2030, 1, 1)).Quoted(), Ayudas.Documento().DataDefinition.FormulaFields("FechaHasta").Text)
        Finally
            Ayudas.Cerrar()
        End Try
    End Sub

    ''' <summary>The centre's machine load: the query's filter and its values as the report's formulas.</summary>
    <Test()> Public Sub CargaMaquinasImprimeElFiltroYSusValores()
        Dim form As CIMnto = Consulta("CISITFABCEN")
        Try
            Assert.IsEmpty(Ayudas.Imprimir(form, "CARGAMAQCENT"))
            Dim d As Object = Ayudas.Documento()
            StringAssert.Contains("{CARGAMAQCENT.FechaInicio} >= Date (2000, 1, 1)", d.RecordSelectionFormula)
            Assert.AreEqual(CStr(New Date(2000, 1, 1)).Quoted(), d.DataDefinition.FormulaFields("FwIFechaDesde").Text)
        Finally
            Ayudas.Cerrar()
        End Try
    End Sub

    ''' <summary>The orders' progress prints what the query shows: the states it leaves out, no empty criterion.</summary>
    <Test()> Public Sub AvanceImprimeLasOrdenesDeLaConsulta()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CIAVANCEOF"), CIMnto)
        Try
            form.Execute()
            Assert.IsEmpty(Ayudas.Imprimir(form, "LAOF"))
            Assert.AreEqual("({LAOF.Estado} <>  4 and {LAOF.Estado} <>  5)", Ayudas.Documento().RecordSelectionFormula)
        Finally
            Ayudas.Cerrar()
        End Try
    End Sub

    ''' <summary>The route sheets: the ticked order, launched if the user says so, with the copies typed on it.</summary>
    <Test()> Public Sub HojaDeRutaLanzaLaOrdenMarcadaEImprimeSusCopias()
        Dim bo As New Cyrinex.Expertis.Business.Produccion.OrdenFabricacion
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("SITFABRICA"), CIMnto)
        Try
            form.Execute()
            Dim i As Integer = Ayudas.Fila(form.Grid, "NOrden", "OF045-0001")
            form.CheckRecord(i)
            Ayudas.Escribir(form.Grid, i, "NumberofCopies", "2")
            CollectionAssert.AreEqual(New String() {"¿Desea cambiar el Estado de la OF a Lanzada?."}, Ayudas.Imprimir(form, "LHOJARUTA", Function(t As String) DialogResult.Yes))
            Assert.AreEqual(CInt(enumofEstado.ofeLanzada), CInt(bo.SelOnPrimaryKey(990450).Rows(0)("Estado")))
            Dim proceso As String = CStr(Ayudas.Documento().RecordSelectionFormula).Split("'"c)(1)
            Dim aux As DataTable = New DataEngine().Filter("xPrintingAuxiliarTable", New GuidFilterItem("IdProcess", New Guid(proceso)))
            ' A row a copy.
            CollectionAssert.AreEqual(New Integer() {990450, 990450}, aux.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("NumericLink"))).ToArray())
        Finally
            Ayudas.Cerrar()
            Dim dt As DataTable = bo.SelOnPrimaryKey(990450)
            dt.Rows(0)("Estado") = CInt(enumofEstado.ofeIniciada)
            bo.Update(dt)
        End Try
    End Sub

    ''' <summary>The order's operations print its series start control, selected by the order.</summary>
    <Test()> Public Sub OrdenImprimeSuControlDeInicioDeSerie()
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("MORDFABR"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {990450})
            Dim a As Action = Ayudas.Control(Of Grid)(form, "grxOperaciones").Actions.OfType(Of Action)().First(Function(x) x.ActionName = "Informe de Control de Inicio de Serie")
            Ayudas.SinMensajes(Sub() a.ActionSub.Invoke())
            Assert.AreEqual("({OFCTRLISERIE.IDOrden} =  990450)", Ayudas.Documento().RecordSelectionFormula)
        Finally
            Ayudas.Cerrar()
        End Try
    End Sub

    ''' <summary>The order's record prints the order, launched first if the user says so.</summary>
    <Test()> Public Sub OrdenImprimeLaOrdenYLaLanza()
        Dim bo As New Cyrinex.Expertis.Business.Produccion.OrdenFabricacion
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("MORDFABR"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {990450})
            CollectionAssert.AreEqual(New String() {"¿Desea cambiar el Estado de la OF a Lanzada?."}, Ayudas.Imprimir(form, "IMOF", Function(t As String) DialogResult.Yes))
            Assert.AreEqual("({IMOF.IDOrden} =  990450)", Ayudas.Documento().RecordSelectionFormula)
            Assert.AreEqual(CInt(enumofEstado.ofeLanzada), CInt(bo.SelOnPrimaryKey(990450).Rows(0)("Estado")))
        Finally
            Ayudas.Cerrar()
            Dim dt As DataTable = bo.SelOnPrimaryKey(990450)
            dt.Rows(0)("Estado") = CInt(enumofEstado.ofeIniciada)
            bo.Update(dt)
        End Try
    End Sub

End Class
