' 115 AnalisisRiesgo: CIBloqueoCltes (Ventas > Riesgo > Análisis de riesgo y bloqueo de clientes), the
' customers' risk against what they have pending, and their block set for many at once.
<TestFixture()> Public Class AnalisisRiesgoTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Pantallas.Cerrar()
    End Sub

    <Test()> Public Sub CIBloqueoCltesMuestraElRiesgoExcedido()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("CIBLOQUEOCLTES"), CIMnto)
        Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "FwIExcedidos").Value = enumBoolean.Si
        Pantallas.SinMensajes(Sub() form.Execute())
        Dim ids As List(Of String) = Pantallas.Columna(form.Grid, "IDCliente")
        CollectionAssert.Contains(ids, "C115EXC")
        CollectionAssert.DoesNotContain(ids, "C115BLQ")
        Dim i As Integer = Pantallas.Fila(form.Grid, "IDCliente", "C115EXC")
        ' Granted 100 against an invoice of 500 not posted: 400 over.
        Assert.AreEqual(-400.0, CDbl(form.Grid.GetRow(i).Cells("PorAplicar").Value))
    End Sub

    <Test()> Public Sub CIRiesgoClteDaElRiesgoConsumidoYElQueQueda()
        ' 148 CIRiesgoClte (Ventas > Riesgo): C115EXC, granted 100, holds an invoice of 500 not posted.
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("CIRIESGOCLTE"), CIMnto)
        Pantallas.Control(Of AdvSearch)(form, "fwiCliente").Text = "C115EXC"
        Pantallas.SinMensajes(Sub() form.Execute())
        Assert.AreEqual(1, form.Grid.RowCount)
        Assert.AreEqual(500.0, CDbl(form.Grid.GetRow(0).Cells("RiesgoConsumido").Value))
        Assert.AreEqual(-400.0, CDbl(form.Grid.GetRow(0).Cells("RiesgoPendiente").Value))
    End Sub

    <Test()> Public Sub BloqueoYDesbloqueoMasivoDeClientes()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("CIBLOQUEOCLTES"), CIMnto)
        Pantallas.Control(Of AdvSearch)(form, "FwIIdCliente").Text = "C115EXC"
        Pantallas.SinMensajes(Sub() form.Execute())
        Pantallas.Marcar(form, "IDCliente", "C115EXC")
        ' The notice is accepted and the operator responsible chosen in the dialog.
        Dim textos As List(Of String) = Pantallas.Accion(form, "Bloqueo Masivo de Clientes",
            Function(f As Form, texto As String)
                If TypeOf f Is Cyrinex.Expertis.Application.ERP.AnalisisRiesgo.frmResponsableBloqueo Then
                    Pantallas.Campo(Of System.Windows.Forms.Control)(f, "FwiIDOperarioBloqueo").Text = "O115"
                    Pantallas.Campo(Of System.Windows.Forms.Control)(f, "txtDescOperario").Text = "Carmen Vidal"
                    Pantallas.Campo(Of System.Windows.Forms.Button)(f, "cmbAceptar").PerformClick()
                End If
                Return DialogResult.OK
            End Function)
        Dim cliente As DataRow = New Cliente().SelOnPrimaryKey("C115EXC").Rows(0)
        Assert.IsTrue(CBool(cliente("Bloqueado")), String.Join(" | ", textos))
        Assert.AreEqual("O115", cliente("IDOperarioBloqueo"))

        ' Unblocked: the block and its operator go.
        Pantallas.Marcar(form, "IDCliente", "C115EXC")
        Pantallas.Accion(form, "Desbloqueo Masivo de Clientes", Function(f As Form, texto As String) DialogResult.Yes)
        cliente = New Cliente().SelOnPrimaryKey("C115EXC").Rows(0)
        Assert.IsFalse(CBool(cliente("Bloqueado")))
        Assert.IsTrue(cliente.IsNull("IDOperarioBloqueo"))
    End Sub

    <Test()> Public Sub ElCalculoDelRiesgoSustituyeElAnalisisDeLosClientesYFechaElProceso()
        Dim car As New ClienteAnalisisRiesgo
        Dim fecha As Date = New Date(2026, 7, 1, 10, 30, 0)
        Dim registros As New DataTable
        registros.Columns.Add("IDCliente", GetType(String))
        registros.Rows.Add("C115EXC")
        registros.Rows.Add("C115BLQ")
        Dim riesgo As DataTable = car.AddNew()
        riesgo.Rows.Add(riesgo.NewRow())
        riesgo.Rows(0)("IDCliente") = "C115EXC"
        riesgo.Rows(0)("PorAplicar") = "-400"
        riesgo.Rows(0)("Excedido") = -1
        riesgo.Rows(0)("FechaUltimaActualizacionProceso") = fecha
        Dim datos As New ClienteAnalisisRiesgo.DataCambioRegistro With {.DtRegistro = registros, .DtRiesgo = riesgo}
        Try
            ExpertisApp.ExecuteTask(Of ClienteAnalisisRiesgo.DataCambioRegistro)(AddressOf ClienteAnalisisRiesgo.CambioRegistros, datos)
            Assert.AreEqual(1, car.SelOnPrimaryKey("C115EXC").Rows.Count)
            Assert.AreEqual(fecha, ExpertisApp.ExecuteTask(Of Object, DateTime)(AddressOf ClienteAnalisisRiesgo.ObtenerFechaUltimaActualizacionProceso, New Object))

            ' Run again for the same customers with no analysis for them: what they had goes.
            datos.DtRiesgo = car.AddNew()
            ExpertisApp.ExecuteTask(Of ClienteAnalisisRiesgo.DataCambioRegistro)(AddressOf ClienteAnalisisRiesgo.CambioRegistros, datos)
            Assert.AreEqual(0, car.SelOnPrimaryKey("C115EXC").Rows.Count)
        Finally
            Dim resto As DataTable = car.SelOnPrimaryKey("C115EXC")
            If resto.Rows.Count > 0 Then car.Delete(resto)
        End Try
    End Sub

End Class
