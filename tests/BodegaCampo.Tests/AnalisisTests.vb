' 007 BodegaCampo: the analyses' calendar (BDGAN), opened by the analyses' results' "Ver Análisis", with the
' chart of a variable's values over the season (005's BdgGraf).
Partial Public Class BodegaCampoTests

    Private Shared Function VerAnalisis(ByVal nAnalisis As String) As CIMntoBase
        Dim resultados As CIMnto = DirectCast(Pantallas.Abrir("BDGCIRESULTANALISIS"), CIMnto)
        Pantallas.SinMensajes(Sub() Pantallas.Comando(resultados, "ExecuteQuery"))
        resultados.Grid.Row = Pantallas.Fila(resultados.Grid, "NFincaAnalisis", nAnalisis)
        Dim ver As Cyrinex.Expertis.Engine.UI.Action = resultados.Grid.Actions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(a) a.ActionName = "Ver Análisis")
        Dim textos As List(Of String) = Pantallas.Responder(Sub() ver.ActionSub.Invoke())
        Assert.IsEmpty(textos, String.Join(" | ", textos))
        Return Application.OpenForms.OfType(Of CIMntoBase)().First(Function(f) f.GetType().Name = "BdgAnalisis")
    End Function

    ''' <summary>Vineyard F008-1's analysis of 1 September shows in the calendar with its values; its sugar is charted on its day.</summary>
    <Test()> Public Sub VerAnalisisMuestraElAnalisisYDibujaSuVariable()
        Try
            Dim form As CIMntoBase = VerAnalisis("AN007-1")
            Dim meses As DataTable = DirectCast(Pantallas.Control(Of Grid)(form, "GrdMeses").DataSource, DataTable)
            Assert.AreEqual("AN007-1", meses.Select("MNum = 9")(0)("DNA1"))
            Dim variables As Grid = Pantallas.Control(Of Grid)(form, "GrdVariables")
            CollectionAssert.AreEquivalent(New String() {"AZUC116", "ACID116"}, Pantallas.Columna(variables, "IDVariable"))

            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(form, "BtnVariables").PerformClick()
            Pantallas.SinMensajes(Sub() Pantallas.Control(Of AdvSearch)(form, "AdvVariable").Text = "AZUC116")
            Dim graf As Cyrinex.Expertis.Application.ERP.Bodega.BdgGraf = Pantallas.Control(Of Cyrinex.Expertis.Application.ERP.Bodega.BdgGraf)(form, "BdgGrafVar")
            Dim leidos = (From p In graf.Data Where Not p.Vacio Select p).ToList()
            Assert.AreEqual(1, leidos.Count)
            Assert.AreEqual(210, leidos(0).Valor)
            Assert.AreEqual(#9/1/2026#, leidos(0).Fecha)
            Assert.AreEqual(250, graf.RangoMax)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class

Partial Public Class BodegaCampoTests

    ''' <summary>A new analysis created on a day of the calendar is saved on the vineyard, numbered from its counter, with its template's variables.</summary>
    <Test()> Public Sub AnalisisNuevoSeGuardaEnLaFincaConSuNumero()
        Dim cab As New Cyrinex.Expertis.Business.Bodega.BdgAnalisisCabecera
        Dim valores As New Cyrinex.Expertis.Business.Bodega.BdgAnalisisLineaValor
        Dim f As New Filter
        f.Add(New GuidFilterItem("IDFinca", Finca))
        f.Add(New DateFilterItem("Fecha", #9/20/2026#))
        Try
            Dim form As CIMntoBase = VerAnalisis("AN007-1")
            Pantallas.Control(Of CalendarBox)(form, "ClbFechaAnalisis").Value = #9/20/2026#
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "CmbAnalisisNew").Value = "AN007"
            Pantallas.SinMensajes(Sub() Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(form, "BtnNuevo").PerformClick())
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "Ok"))

            Dim nuevo As DataTable = cab.Filter(f)
            Assert.AreEqual(1, nuevo.Rows.Count)
            StringAssert.StartsWith("AN007-", CStr(nuevo.Rows(0)("NAnalisisCabecera")))
            Dim lineas As DataTable = valores.Filter(New GuidFilterItem("IDAnalisisCabecera", nuevo.Rows(0)("IDAnalisisCabecera")))
            Assert.AreEqual(2, lineas.Rows.Count)
        Finally
            Pantallas.Cerrar()
            For Each r As DataRow In cab.Filter(f).Rows
                valores.Delete(valores.Filter(New GuidFilterItem("IDAnalisisCabecera", r("IDAnalisisCabecera"))))
                cab.Delete(cab.SelOnPrimaryKey(r("IDAnalisisCabecera")))
            Next
        End Try
    End Sub

    ''' <summary>A new analysis saved and then given another state without a new query keeps that state on itself, not on the analysis of the calendar's day.</summary>
    <Test()> Public Sub AnalisisNuevoGuardadoCambiaSuEstadoSinConsultarDeNuevo()
        Dim cab As New Cyrinex.Expertis.Business.Bodega.BdgAnalisisCabecera
        Dim valores As New Cyrinex.Expertis.Business.Bodega.BdgAnalisisLineaValor
        Dim an1 As New Guid("00700000-0000-0000-0000-0000000000a1")
        Dim f As New Filter
        f.Add(New GuidFilterItem("IDFinca", Finca))
        f.Add(New DateFilterItem("Fecha", #9/21/2026#))
        Try
            Dim form As CIMntoBase = VerAnalisis("AN007-1")
            Pantallas.Control(Of CalendarBox)(form, "ClbFechaAnalisis").Value = #9/21/2026#
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "CmbAnalisisNew").Value = "AN007"
            Pantallas.SinMensajes(Sub() Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(form, "BtnNuevo").PerformClick())
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "Ok"))

            Dim estado As Cyrinex.Expertis.Engine.UI.ComboBox = Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "CmbEstadoNew")
            estado.Value = CInt(Cyrinex.Expertis.Business.BusinessEnum.enumBdgEstadoAnalisisGen.Validado)
            Pantallas.Salir(estado)
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "Ok"))

            Dim nuevo As DataTable = cab.Filter(f)
            Assert.AreEqual(1, nuevo.Rows.Count)
            Assert.AreEqual(2, CInt(nuevo.Rows(0)("Estado")))
            Assert.AreEqual(CInt(Cyrinex.Expertis.Business.BusinessEnum.enumBdgEstadoAnalisisGen.Realizado), CInt(cab.SelOnPrimaryKey(an1).Rows(0)("Estado")))
        Finally
            Pantallas.Cerrar()
            For Each r As DataRow In cab.Filter(f).Rows
                valores.Delete(valores.Filter(New GuidFilterItem("IDAnalisisCabecera", r("IDAnalisisCabecera"))))
                cab.Delete(cab.SelOnPrimaryKey(r("IDAnalisisCabecera")))
            Next
            Dim dt As DataTable = cab.SelOnPrimaryKey(an1)
            If dt.Rows.Count > 0 AndAlso CInt(dt.Rows(0)("Estado")) <> CInt(Cyrinex.Expertis.Business.BusinessEnum.enumBdgEstadoAnalisisGen.Realizado) Then
                dt.Rows(0)("Estado") = CInt(Cyrinex.Expertis.Business.BusinessEnum.enumBdgEstadoAnalisisGen.Realizado)
                cab.Update(dt)
            End If
        End Try
    End Sub

End Class
