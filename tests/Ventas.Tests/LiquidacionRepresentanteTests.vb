' 205 LiquidacionRepresentante: LiquidRepres (Ventas > Representantes > Liquidación de representantes),
' the invoice lines' agents with their commission; settling the checked ones and undoing it.
<TestFixture()> Public Class LiquidacionRepresentanteTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Pantallas.Cerrar()
    End Sub

    Private Shared Function LineaAgente(ByVal marca As Integer) As DataRow
        Return New FacturaVentaRepresentante().SelOnPrimaryKey(marca).Rows(0)
    End Function

    <Test()> Public Sub LiquidRepresLiquidaLasLineasMarcadasYAnulaLaLiquidacion()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("LIQREPRES"), CIMnto)
        Pantallas.Control(Of AdvSearch)(form, "fwiRepresentante").Text = "R205"
        Pantallas.SinMensajes(Sub() form.Execute())
        Assert.AreEqual(New String() {"992051", "992052"}, Pantallas.Columna(form.Grid, "MarcaRepresentante").OrderBy(Function(x) x).ToArray())

        ' Both lines checked: the dialog shows the agent's amount; accepted, the settlement is made and printed.
        Pantallas.Marcar(form, "MarcaRepresentante", "992051")
        Pantallas.Marcar(form, "MarcaRepresentante", "992052")
        Dim importes As DataTable = Nothing
        Dim textos As List(Of String) = Pantallas.Accion(form, "Liquidar Representante",
            Function(f As Form, texto As String)
                If TypeOf f Is Cyrinex.Expertis.Application.ERP.LiquidacionRepresentante.frmImportesRep Then
                    importes = DirectCast(Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(f, "GridImportes").DataSource, DataTable)
                End If
                Return DialogResult.OK
            End Function)
        Assert.IsNotNull(importes, String.Join(" | ", textos))
        Assert.AreEqual("R205", importes.Rows(0)("IDRepresentante"))
        Assert.AreEqual(70.0, CDbl(importes.Rows(0)("Importe")))

        Dim l1 As DataRow = LineaAgente(992051)
        Dim l2 As DataRow = LineaAgente(992052)
        Assert.IsFalse(l1.IsNull("IDLiquidacion"))
        Assert.AreEqual(l1("IDLiquidacion"), l2("IDLiquidacion"))
        Assert.AreEqual(50.0, CDbl(l1("ImporteLiquidado")))
        Assert.AreEqual(CInt(enumfvlEstadoComision.fvlLiquidado), CInt(l1("EstadoComision")))
        Dim liquidacion As DataTable = New LiquidacionRepresentante().SelOnPrimaryKey(l1("IDLiquidacion"))
        Assert.AreEqual("R205", liquidacion.Rows(0)("IDRepresentante"))
        Assert.AreEqual(70.0, CDbl(liquidacion.Rows(0)("ImporteLiquidacion")))
        Dim idLiquidacion As Object = l1("IDLiquidacion")

        ' Undone: the lines are pending again and the settlement, left empty, is gone.
        Pantallas.Marcar(form, "MarcaRepresentante", "992051")
        Pantallas.Marcar(form, "MarcaRepresentante", "992052")
        Pantallas.Accion(form, "Anular Liquidación", Function(f As Form, texto As String) DialogResult.OK)
        l1 = LineaAgente(992051)
        Assert.IsTrue(l1.IsNull("IDLiquidacion"))
        Assert.AreEqual(0.0, CDbl(l1("ImporteLiquidado")))
        Assert.AreEqual(CInt(enumfvlEstadoComision.fvlNoLiquidado), CInt(l1("EstadoComision")))
        Assert.AreEqual(0, New LiquidacionRepresentante().SelOnPrimaryKey(idLiquidacion).Rows.Count)
    End Sub

    <Test()> Public Sub LiquidandoPorFacturaUnaLineaYaLiquidadaNoSeVuelveALiquidar()
        Parametro("LIQREPRES", "1")
        Dim marcas As New DataTable
        marcas.Columns.Add("MarcaRepresentante", GetType(Integer))
        marcas.Columns.Add("ImpALiquidar", GetType(Double))
        marcas.Rows.Add(992052, 20)
        Try
            Dim primera As DataTable = ExpertisApp.ExecuteTask(Of DataTable, DataTable)(AddressOf Liquidacion.LiquidarRepresentante, marcas)
            Assert.AreEqual(1, primera.Rows.Count)
            Assert.AreEqual(20.0, CDbl(LineaAgente(992052)("ImporteLiquidado")))
            ' Settled by invoice, the line now has its settlement: a second run passes it over.
            Dim segunda As DataTable = ExpertisApp.ExecuteTask(Of DataTable, DataTable)(AddressOf Liquidacion.LiquidarRepresentante, marcas)
            Assert.AreEqual(0, segunda.Rows.Count)
            Assert.AreEqual(20.0, CDbl(LineaAgente(992052)("ImporteLiquidado")))
        Finally
            ExpertisApp.ExecuteTask(Of DataTable)(AddressOf New Liquidacion().AnularLiquidacion, marcas)
            Parametro("LIQREPRES", "0")
        End Try
    End Sub

End Class
