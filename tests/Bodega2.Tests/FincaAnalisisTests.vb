' 005 Bodega: the vineyards' analyses by day (Bodega > Análisis > Análisis de Fincas por Día), opened from
' their menu item, with the chart of a variable's values over the season (BdgGraf).
Partial Public Class BodegaMaestrosTests

    Private Shared Function AbrirFincaAnalisisConVariable(ByVal variable As String) As CIMnto
        ' Opening runs its query at once, which asks first for a vineyard.
        Dim form As CIMnto = Nothing
        Dim textos As List(Of String) = Pantallas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("BDGANFIN"), CIMnto))
        CollectionAssert.AreEqual(New String() {"Seleccione una finca para filtrar los datos."}, textos)
        Pantallas.Control(Of AdvSearch)(form, "Finca").Text = "F008-1"
        Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(form, "cmdVariables").PerformClick()
        Pantallas.Control(Of AdvSearch)(form, "advVariable").Text = variable
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Vineyard F008-1's sugar readings of September 2026 are charted on their days, over the variable's range.</summary>
    <Test()> Public Sub FincaAnalisisDibujaLosValoresDeLaVariable()
        Dim form As CIMnto = AbrirFincaAnalisisConVariable("AZUC116")
        Try
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "Year").Value = 2026
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Dim graf As Cyrinex.Expertis.Application.ERP.Bodega.BdgGraf = Pantallas.Control(Of Cyrinex.Expertis.Application.ERP.Bodega.BdgGraf)(form, "BdgGraf1")
            ' From 1 August to 31 October, one point a day; the readings fall on 1, 8 and 15 September.
            Assert.AreEqual(92, graf.Data.Length)
            Dim leidos = (From p In graf.Data Where Not p.Vacio Select p.Fecha, p.Valor).ToList()
            CollectionAssert.AreEqual(New Double() {190, 215, 260}, leidos.Select(Function(x) x.Valor).ToList())
            Assert.AreEqual(#9/8/2026#, graf.Data(38).Fecha)
            Assert.AreEqual(250, graf.RangoMax)
            Assert.AreEqual(150, graf.RangoMin)
            Assert.AreEqual("Az", graf.Variable)
            Dim rejilla As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Assert.AreEqual(215, CDbl(rejilla.Select("i = 9")(0)("D8")))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>Vineyard F008-1's readings queried, a vineyard code that does not exist typed in clears the day cells.</summary>
    <Test()> Public Sub FincaAnalisisFincaInexistenteLimpiaLosDias()
        Dim form As CIMnto = AbrirFincaAnalisisConVariable("AZUC116")
        Try
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "Year").Value = 2026
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Dim textos As List(Of String) = Pantallas.Responder(Sub() Pantallas.Control(Of AdvSearch)(form, "Finca").Text = "F999-9")
            Assert.AreEqual("El código de la finca no existe.", textos(0))
            Dim rejilla As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Assert.IsTrue(IsDBNull(rejilla.Select("i = 9")(0)("D8")))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class

Partial Public Class BodegaMaestrosTests

    ''' <summary>A new analysis of a day takes its template's variables and, saved, its counter's number.</summary>
    <Test()> Public Sub FincaAnalisisNuevoTomaLasVariablesYSuNumero()
        Dim finca As New Guid("00800000-0000-0000-0000-0000000000f1")
        Dim f As New Filter
        f.Add(New GuidFilterItem("IDFinca", finca))
        f.Add(New DateFilterItem("Fecha", #9/20/2026#))
        Dim form As CIMnto = Nothing
        Pantallas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("BDGANFIN"), CIMnto))
        Try
            Pantallas.Control(Of AdvSearch)(form, "Finca").Text = "F008-1"
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "Year").Value = 2026
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Pantallas.Control(Of CalendarBox)(form, "FechaAnalisisCmb").Value = #9/20/2026#
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "AnalisisCmb").Value = "AN007"
            Pantallas.SinMensajes(Sub() Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(form, "AddBtn").PerformClick())
            CollectionAssert.AreEquivalent(New String() {"AZUC116", "ACID116"}, Pantallas.Columna(Pantallas.Control(Of Grid)(form, "VariableGrd"), "IDVariable"))
            Pantallas.SinMensajes(Sub() form.UpdateData())

            Dim analisis As DataTable = New BdgFincaAnalisis().Filter(f)
            Assert.AreEqual(1, analisis.Rows.Count)
            StringAssert.StartsWith("FA005-", CStr(analisis.Rows(0)("NFincaAnalisis")))
            Assert.AreEqual(2, New BdgFincaVariable().Filter(f).Rows.Count)
        Finally
            Pantallas.Cerrar()
            Dim bv As New BdgFincaVariable
            bv.Delete(bv.Filter(f))
            Dim ba As New BdgFincaAnalisis
            ba.Delete(ba.Filter(f))
        End Try
    End Sub

End Class
