' 027 Encuestas: MntoEncuestasSatisfaccion under its customers' alias (ENCUCLI, Ventas > CRM): a
' customer's surveys, the dimensions of the selected one and their answers, whose text is saved
' through RHEncuestaRespuestas; the surveys its "Generar Encuestas" action makes for the customer.
<TestFixture()> Public Class EncuestasTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub EncuestasDeClienteMuestraSusRespuestasYGuardaElTexto()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("ENCUCLI"), SimpleMnto)
        Dim respuestas As New Cyrinex.Expertis.Business.RH.RHEncuestaRespuestas
        Try
            form.NavigateToPrimaryKey(New Object() {"C027CLI"})
            Application.DoEvents()
            Dim encuestas As Grid = Pantallas.Campo(Of Grid)(form, "GridEncuesta")
            CollectionAssert.AreEqual({"270001"}, Pantallas.Columna(encuestas, "IDEncuesta"))
            encuestas.Row = 0
            Application.DoEvents()
            Dim dimensiones As Grid = Pantallas.Campo(Of Grid)(form, "GridDimension")
            CollectionAssert.AreEqual({"D027SERV"}, Pantallas.Columna(dimensiones, "IDDimension"))
            Dim resultados As Grid = Pantallas.Campo(Of Grid)(form, "GridResultadoEncuesta")
            CollectionAssert.AreEqual({"R027BIEN"}, Pantallas.Columna(resultados, "IDResultado"))

            DirectCast(resultados.DataSource, DataTable).Rows(0)("Texto") = "Entregas a tiempo, sin incidencias"
            form.UpdateData()
            Assert.AreEqual("Entregas a tiempo, sin incidencias", respuestas.SelOnPrimaryKey(270001).Rows(0)("Texto"))
        Finally
            Dim dt As DataTable = respuestas.SelOnPrimaryKey(270001)
            dt.Rows(0)("Texto") = "Entregas a tiempo"
            respuestas.Update(dt)
            Pantallas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub EncuestasDeProveedoresYDeCuentasNaveganPorSuOrigen()
        For Each programa As String() In New String()() {New String() {"ENCUPROV", "pnlProveedor", "IDProveedor"}, New String() {"ENCUCUEN", "pnlCuenta", "IDEmpresa"}}
            Dim form As SimpleMnto = DirectCast(Pantallas.Abrir(programa(0)), SimpleMnto)
            Try
                Assert.IsTrue(Pantallas.Campo(Of Control)(form, programa(1)).Visible, programa(0))
                Assert.AreEqual(programa(2), form.NavigationFields, programa(0))
                Assert.AreEqual(programa(2), Pantallas.Campo(Of Grid)(form, "GridEncuesta").PrimaryDataFields, programa(0))
            Finally
                Pantallas.Cerrar()
            End Try
        Next
    End Sub

    <Test()> Public Sub GenerarEncuestasDeClienteCreaLaDelCliente()
        Dim info As New Cyrinex.Expertis.Business.RH.RHEncuesta.infoEncuesta("SATCLI027", New Date(2026, 6, 1), "Segundo trimestre",
            Cyrinex.Expertis.Business.RH.RHEncuesta.infoEncuesta.enumOrigenEncuesta.Cliente, New String() {"C027CLI"})
        Try
            ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.RH.RHEncuesta.infoEncuesta)(AddressOf Cyrinex.Expertis.Business.RH.RHEncuesta.GenerarEncuestas, info)
            Dim f As New Filter
            f.Add(New StringFilterItem("IDCliente", "C027CLI"))
            f.Add(New DateFilterItem("Fecha", New Date(2026, 6, 1)))
            Dim nuevas As DataTable = New Cyrinex.Expertis.Business.RH.RHEncuesta().Filter(f)
            Assert.AreEqual(1, nuevas.Rows.Count)
            Assert.AreEqual("SATCLI027", nuevas.Rows(0)("IDTipoEncuesta"))
        Finally
            Dim encuesta As New Cyrinex.Expertis.Business.RH.RHEncuesta
            Dim respuestas As New Cyrinex.Expertis.Business.RH.RHEncuestaRespuestas
            For Each id As Object In (From r As DataRow In encuesta.Filter(New StringFilterItem("IDCliente", "C027CLI")).Rows Where CInt(r("IDEncuesta")) <> 270001 Select r("IDEncuesta")).ToList()
                respuestas.Delete(respuestas.Filter(New NumberFilterItem("IDEncuesta", id)))
                encuesta.Delete(encuesta.SelOnPrimaryKey(id))
            Next
        End Try
    End Sub

End Class
