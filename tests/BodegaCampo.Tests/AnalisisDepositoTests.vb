' 007 BodegaCampo: the deposits' analyses (Bodega > Análisis > Análisis de Depósitos, BDGANDEP): a row per
' deposit with its values of a template's variables, made into analyses of the wines the deposits hold
' (064's BdgVinoAnalisis.CrearVinoAnalisisDeposito).
Partial Public Class BodegaCampoTests

    Private Shared ReadOnly VinoT26 As New Guid("c0050000-0000-0000-0000-000000000068")

    Private Shared Function AnalisisDeposito(ByVal deposito As String, ByVal lote As String) As CIMnto
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGANDEP"), CIMnto)
        Pantallas.SinMensajes(Sub() Pantallas.Control(Of AdvSearch)(form, "AdvIDAnalisis").Text = "B005AN")
        Application.DoEvents()
        Dim dt As DataTable = DirectCast(form.Grid.DataSource, DataTable)
        Dim r As DataRow = dt.NewRow()
        r("IDAnalisis") = "B005AN" : r("IDDeposito") = deposito : r("Lote") = lote : r("FechaHora") = #1/25/2026 10:30:00 AM#
        r("B005COL") = "Granate" : r("Var/B005COL") = "B005COL"
        dt.Rows.Add(r)
        Return form
    End Function

    Private Shared Function Generar(ByVal form As CIMnto) As List(Of String)
        Return Pantallas.Accion(form, "Generar Análisis", Function(f As Form, texto As String) If(texto.StartsWith("Se va a generar"), DialogResult.Yes, DialogResult.OK))
    End Function

    ''' <summary>The stack D005B's row for the lot T26 makes T26's analysis of 25 January 2026 with its colour.</summary>
    <Test()> Public Sub AnalisisDepositoGeneraElAnalisisDelVinoDelDeposito()
        Dim ba As New Cyrinex.Expertis.Business.Bodega.BdgVinoAnalisis
        Dim f As New Filter
        f.Add(New GuidFilterItem("IDVino", VinoT26))
        f.Add(New StringFilterItem("IDAnalisis", "B005AN"))
        Try
            Dim form As CIMnto = AnalisisDeposito("D005B", "T26")
            Dim textos As List(Of String) = Generar(form)
            Assert.AreEqual("Análisis generados.", textos.Last(), String.Join(" | ", textos))
            Dim dt As DataTable = ba.Filter(f)
            Assert.AreEqual(1, dt.Rows.Count)
            Assert.AreEqual(#1/25/2026 10:30:00 AM#, dt.Rows(0)("Fecha"))
            Dim v As DataTable = New BdgVinoVariable().Filter(New GuidFilterItem("IDVinoAnalisis", dt.Rows(0)("IDVinoAnalisis")))
            Assert.AreEqual("Granate", v.Rows(0)("Valor"))
            Assert.AreEqual(0, DirectCast(form.Grid.DataSource, DataTable).Rows.Count)
        Finally
            Pantallas.Cerrar()
            Dim bv As New BdgVinoVariable
            For Each r As DataRow In ba.Filter(f).Rows
                bv.Delete(bv.Filter(New GuidFilterItem("IDVinoAnalisis", r("IDVinoAnalisis"))))
            Next
            ba.Delete(ba.Filter(f))
        End Try
    End Sub

    ''' <summary>A deposit that holds no wine (the empty tank D005E) gets no analysis: the generation fails saying so.</summary>
    <Test()> Public Sub AnalisisDepositoDeUnDepositoVacioNoSeGenera()
        Dim ba As New Cyrinex.Expertis.Business.Bodega.BdgVinoAnalisis
        Dim antes As Integer = ba.Filter().Rows.Count
        Try
            Dim form As CIMnto = AnalisisDeposito("D005E", Nothing)
            Dim ex As Exception = Assert.Throws(Of Exception)(Sub() Generar(form))
            Assert.AreEqual("El depósito 'D005E' no tiene vino.", ex.Message)
            Assert.AreEqual(antes, ba.Filter().Rows.Count)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
