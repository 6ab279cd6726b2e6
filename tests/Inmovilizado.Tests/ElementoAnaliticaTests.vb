' 037 Inmovilizado, the analytic levels of a depreciable element's analytic split (MELAMORT, element
' INM-EL1 and its line 370401; the three levels and their relations of db/app/seed/50_109_CentroCoste.sql),
' with the company working with analytics (parameter CANALPRED, set for the test and put back): the
' search of a level offers only the codes related to the level above, and the codes chosen make up the
' line's cost centre, which is saved with the element.
<TestFixture()> Public Class ElementoAnaliticaTests

    Private Const Flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    ''' <summary>The search of a level as the screen holds it.</summary>
    Private Shared Function Nivel(ByVal form As Form, ByVal n As Integer) As AdvancedSearch
        Return Pantallas.Campo(Of AdvancedSearch)(form, "sctIDAnalitica" & n)
    End Function

    ''' <summary>The codes a level's search offers: its predefined filter over its entity's rows.</summary>
    Private Shared Function Ofrecidos(ByVal busqueda As AdvancedSearch, ByVal entidad As BusinessHelper) As DataTable
        Dim e As New AdvSearchFilterEventArgs(New Filter)
        GetType(AdvancedSearch).GetMethod("OnSetPredefinedFilter", Flags).Invoke(busqueda, New Object() {e})
        Return entidad.Filter(e.Filter)
    End Function

    ''' <summary>The user chooses the row of the search whose level code is this one.</summary>
    Private Shared Sub Elegir(ByVal busqueda As AdvancedSearch, ByVal filas As DataTable, ByVal campo As String, ByVal codigo As String)
        Dim elegida As DataTable = filas.Clone()
        elegida.ImportRow(filas.Select(campo & " = '" & codigo & "'")(0))
        GetType(AdvancedSearch).GetMethod("OnSelectionChanged", Flags).Invoke(busqueda, New Object() {New AdvSearchSelectionChangedEventArgs(elegida)})
        Application.DoEvents()
    End Sub

    Private Shared Sub Parametro(ByVal id As String, ByVal valor As Object)
        Dim p As New Cyrinex.Expertis.Business.General.Parametro
        Dim dt As DataTable = p.SelOnPrimaryKey(id)
        If dt.Rows.Count = 0 Then
            dt = p.AddNew()
            dt.Rows.Add(dt.NewRow())
            dt.Rows(0)("IDParametro") = id
        End If
        dt.Rows(0)("Valor") = valor
        p.Update(dt)
    End Sub

    <Test()> Public Sub LosNivelesSeBuscanPorElNivelSuperiorYFormanElCentroDeCosteDeLaLinea()
        Dim antes As DataTable = New Cyrinex.Expertis.Business.General.Parametro().SelOnPrimaryKey("CANALPRED")
        Dim valorAntes As Object = If(antes.Rows.Count > 0, antes.Rows(0)("Valor"), DBNull.Value)
        Parametro("CANALPRED", "1")
        Try
            Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("MELAMORT"), SimpleMnto)
            Ayudas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {"INM-EL1"}))
            Dim lineas As Grid = Pantallas.Campo(Of Grid)(form, "GridAnalitica")
            lineas.Row = Ayudas.Fila(lineas, "IDLineaAnalitica", "370401")
            Dim niveles As Grid = Pantallas.Campo(Of Grid)(form, "SubGrid")

            Elegir(Nivel(form, 1), New AnaliticaNivel1().Filter(New Filter), "IDAnalitica1", "PRD")
            ' Level 2 offers the codes related to PRD only; choosing it leaves level 3 to fill.
            Dim segundo As DataTable = Ofrecidos(Nivel(form, 2), New AnaliticaR12())
            CollectionAssert.AreEquivalent({"BCN"}, From r As DataRow In segundo.Rows Select CStr(r("IDAnalitica2")))
            Elegir(Nivel(form, 2), segundo, "IDAnalitica2", "BCN")
            Assert.AreEqual("PRDBCN@@@", lineas.GetValue("IdCentroCoste"), "an empty level counts as @@@")

            ' Another first level clears the levels below it, whose codes depended on it.
            Elegir(Nivel(form, 1), New AnaliticaNivel1().Filter(New Filter), "IDAnalitica1", "ADM")
            Assert.AreEqual("", CStr(Nz(niveles.GetValue("IDAnalitica2"), "")))
            Dim segundoAdm As DataTable = Ofrecidos(Nivel(form, 2), New AnaliticaR12())
            CollectionAssert.AreEquivalent({"MAD"}, From r As DataRow In segundoAdm.Rows Select CStr(r("IDAnalitica2")))
            Elegir(Nivel(form, 2), segundoAdm, "IDAnalitica2", "MAD")
            Elegir(Nivel(form, 3), Ofrecidos(Nivel(form, 3), New AnaliticaR23()), "IDAnalitica3", "GEN")
            Assert.AreEqual("ADMMADGEN", lineas.GetValue("IdCentroCoste"))

            ' The user leaves the line and saves.
            lineas.UpdateData()
            Ayudas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("ADMMADGEN", CStr(New ElementoAmortizAnalitica().SelOnPrimaryKey(370401).Rows(0)("IdCentroCoste")))
        Finally
            If antes.Rows.Count > 0 Then
                Parametro("CANALPRED", valorAntes)
            Else
                Dim p As New Cyrinex.Expertis.Business.General.Parametro
                p.Delete(p.SelOnPrimaryKey("CANALPRED"))
            End If
            Dim linea As New ElementoAmortizAnalitica
            Dim dt As DataTable = linea.SelOnPrimaryKey(370401)
            If dt.Rows.Count > 0 AndAlso Not dt.Rows(0).IsNull("IdCentroCoste") Then
                dt.Rows(0)("IdCentroCoste") = DBNull.Value
                linea.Update(dt)
            End If
        End Try
    End Sub

End Class
