' 005 Bodega: the vineyards' campaign projects (Bodega > Campo > Generación de Obras de Campaña), opened
' from its menu item; 064 BdgFinca.GeneracionObrasCampaña copies the model project for each vineyard.
Partial Public Class BodegaMaestrosTests

    Private Shared ReadOnly LaLoma As New Guid("00500000-0000-0000-0000-0000000000f1")
    Private Shared ReadOnly ParcelaAlta As New Guid("00500000-0000-0000-0000-0000000000f2")

    ''' <summary>The vineyards' campaign projects before a test.</summary>
    Private Shared Function ObrasCampaña(ByVal ParamArray fincas() As Guid) As Dictionary(Of Guid, Object)
        Return fincas.ToDictionary(Function(id) id, Function(id) New BdgFinca().SelOnPrimaryKey(id).Rows(0)("IDObraCampaña"))
    End Function

    ''' <summary>The campaign projects a test made are deleted and the vineyards get back the ones they had.</summary>
    Private Shared Sub RestaurarObrasCampaña(ByVal antes As Dictionary(Of Guid, Object))
        Dim bo As New BdgFinca
        Dim obras As BusinessHelper = BusinessHelper.CreateBusinessObject("ObraCabecera")
        Dim trabajos As BusinessHelper = BusinessHelper.CreateBusinessObject("ObraTrabajo")
        For Each kv As KeyValuePair(Of Guid, Object) In antes
            Dim dt As DataTable = bo.SelOnPrimaryKey(kv.Key)
            Dim obra As Object = dt.Rows(0)("IDObraCampaña")
            If obra.Equals(kv.Value) Then Continue For
            Dim t As DataTable = trabajos.Filter(New NumberFilterItem("IDObra", obra))
            If t.Rows.Count > 0 Then trabajos.Delete(t)
            obras.Delete(obras.SelOnPrimaryKey(obra))
            dt.Rows(0)("IDObraCampaña") = kv.Value
            bo.Update(dt)
        Next
    End Sub

    ''' <summary>
    ''' The two La Loma vineyards ticked, "Crear y asignar nueva Obra de Campaña" with model B005MOD and
    ''' the campaign's dates: each gets its own copy of the model (its pruning work), dated and naming
    ''' the vineyard, shown in the query as its campaign project.
    ''' </summary>
    <Test()> Public Sub GeneracionObraFincaCreaUnaObraPorFinca()
        Dim antes As Dictionary(Of Guid, Object) = ObrasCampaña(LaLoma, ParcelaAlta)
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCIGENOBRAFINCA"), CIMnto)
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Pantallas.Marcar(form, "CFinca", "F005-1")
            Pantallas.Marcar(form, "CFinca", "F005-2")
            Dim textos As List(Of String) = Pantallas.Accion(form, "Crear y asignar nueva Obra de Campaña",
                Function(f As Form, texto As String)
                    If TypeOf f Is Cyrinex.Expertis.Application.ERP.Bodega.frmGeneracionObraFinca Then
                        Pantallas.Control(Of AdvSearch)(f, "advObra").Text = "B005MOD"
                        Pantallas.Control(Of CalendarBox)(f, "clbFechaDesde").Value = #1/1/2026#
                        Pantallas.Control(Of CalendarBox)(f, "clbFechaHasta").Value = #12/31/2026#
                        Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(f, "BtnAceptar").PerformClick()
                        Return f.DialogResult
                    End If
                    Return DialogResult.No
                End Function)
            Assert.AreEqual(2, textos.Count, String.Join(" | ", textos))
            StringAssert.StartsWith("El proceso ha terminado correctamente", textos(1))

            Dim obras As BusinessHelper = BusinessHelper.CreateBusinessObject("ObraCabecera")
            Dim nobras As New List(Of String)
            For Each id As Guid In New Guid() {LaLoma, ParcelaAlta}
                Dim obra As DataRow = obras.SelOnPrimaryKey(New BdgFinca().SelOnPrimaryKey(id).Rows(0)("IDObraCampaña")).Rows(0)
                Assert.AreEqual(id, obra("IDFinca"))
                Assert.AreEqual(#1/1/2026#, CDate(obra("FechaInicio")))
                Assert.AreEqual(#12/31/2026#, CDate(obra("FechaFin")))
                Dim trabajos As DataTable = BusinessHelper.CreateBusinessObject("ObraTrabajo").Filter(New NumberFilterItem("IDObra", obra("IDObra")))
                CollectionAssert.AreEqual(New String() {"PODA"}, (From t As DataRow In trabajos.Rows Select CStr(t("CodTrabajo"))).ToArray())
                nobras.Add(CStr(obra("NObra")))
            Next
            Assert.AreNotEqual(nobras(0), nobras(1))
            Assert.AreEqual(nobras(1), form.Grid.GetRow(Pantallas.Fila(form.Grid, "CFinca", "F005-2")).Cells("NObraCampaña").Value)
        Finally
            Pantallas.Cerrar()
            RestaurarObrasCampaña(antes)
        End Try
    End Sub

    ''' <summary>A model project that doesn't exist gives the vineyard no project: it is named among the errors and keeps none.</summary>
    <Test()> Public Sub GeneracionObraFincaSinModeloNombraLaFincaEnLosErrores()
        Dim fincas As DataTable = New BdgFinca().SelOnPrimaryKey(ParcelaAlta)
        Dim res As BdgFinca.StGeneracionObrasCampañaResult = ExpertisApp.ExecuteTask(Of BdgFinca.StGeneracionObrasCampaña, BdgFinca.StGeneracionObrasCampañaResult)(
            AddressOf BdgFinca.GeneracionObrasCampaña, New BdgFinca.StGeneracionObrasCampaña(fincas, 90059999, #1/1/2026#, #12/31/2026#))
        Assert.AreEqual(0, res.NObra.Length)
        Assert.AreEqual(1, res.Errores.Length)
        StringAssert.StartsWith("F005-2: ", res.Errores(0))
        Assert.IsTrue(IsDBNull(New BdgFinca().SelOnPrimaryKey(ParcelaAlta).Rows(0)("IDObraCampaña")))
    End Sub

    ''' <summary>The dialog refuses a range whose start is after its end, and stays open.</summary>
    <Test()> Public Sub GeneracionObraFincaRechazaFechasInvertidas()
        Dim dlg As New Cyrinex.Expertis.Application.ERP.Bodega.frmGeneracionObraFinca
        Dim textos As List(Of String) = Pantallas.Responder(
            Sub()
                dlg.Show()
                Pantallas.Control(Of AdvSearch)(dlg, "advObra").Text = "B005MOD"
                Pantallas.Control(Of CalendarBox)(dlg, "clbFechaDesde").Value = #12/31/2026#
                Pantallas.Control(Of CalendarBox)(dlg, "clbFechaHasta").Value = #1/1/2026#
                Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(dlg, "BtnAceptar").PerformClick()
            End Sub)
        Try
            CollectionAssert.AreEqual(New String() {"Rango de fechas no válido."}, textos)
            Assert.AreNotEqual(DialogResult.OK, dlg.DialogResult)
        Finally
            dlg.Dispose()
        End Try
    End Sub

End Class
