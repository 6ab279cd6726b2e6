' 005 Bodega: the winery's factory situation (Bodega > Operaciones > BDGSITFABRICA) and the generation of the
' cellar operations of its ticked work orders (064 GenerarOperacionDesdeOFs). OF099-2 (99_005_BodegaSituacionFabrica)
' makes 100 of V005-TINTO into T99G in D099G from the wine T99H of D099H, by the route type whose operation type
' is B099OF; OF099-3 has no route type.
Partial Public Class BodegaMaestrosTests

    ''' <summary>The query shows OF099-2; ticked (its quantity, type, lots and tanks taken from the order) and generated, its operation is saved.</summary>
    <Test()> Public Sub SituacionFabricaGeneraLaOperacionDeLaOrdenMarcada()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGSITFABRICA"), CIMnto)
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Pantallas.Marcar(form, "NOrden", "OF099-2")
            Dim textos As List(Of String) = Pantallas.Accion(form, "Generar Operación de Bodega", Function(d As Form, t As String) DialogResult.OK)
            Dim ops As DataTable = New DataEngine().Filter("tbBdgOperacion", New FilterItem("IDOrden", FilterOperator.Equal, 990995))
            Assert.AreEqual(1, ops.Rows.Count, String.Join(" | ", textos))
            Assert.AreEqual("B099OF", ops.Rows(0)("IDTipoOperacion"))
            Dim f As New Filter
            f.Add(New FilterItem("NOperacion", FilterOperator.Equal, ops.Rows(0)("NOperacion")))
            f.Add(New BooleanFilterItem("Destino", True))
            Dim destino As DataRow = New DataEngine().Filter("tbBdgOperacionVino", f).Rows(0)
            Assert.AreEqual("D099G", destino("IDDeposito"))
            Assert.AreEqual("T99G", destino("Lote"))
            Assert.AreEqual(100, CDbl(destino("Cantidad")))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>An order of no operation type (none given, none by its route type) is reported under its number and not generated.</summary>
    <Test()> Public Sub SituacionFabricaInformaUnaOrdenSinTipoDeOperacion()
        Dim data As New GenerarOperacionDesdeOFs.DataGeneraOperacion(Cyrinex.Expertis.Business.BusinessEnum.BdgClaseOperacion.Real, Now, New Dictionary(Of Integer, Double) From {{990997, 50}}, String.Empty, True)
        data.MostrarErrores = False
        Dim rslt As DataPrcPropuestaOperacionResultLog = Nothing
        Assert.IsTrue(New GenerarOperacionDesdeOFs().GenerarOperacion(data, rslt))
        Assert.AreEqual(1, rslt.logPropuesta.Errors.Length)
        Assert.AreEqual("OF099-3", rslt.logPropuesta.Errors(0).Elements)
        Assert.AreEqual(0, New DataEngine().Filter("tbBdgOperacion", New FilterItem("IDOrden", FilterOperator.Equal, 990997)).Rows.Count)
    End Sub

    ''' <summary>"Mostrar Propuesta Operación de Bodega" shows the ticked order's proposal in the real operations' side panel, unsaved.</summary>
    <Test()> Public Sub SituacionFabricaMuestraLaPropuestaEnElPanelDeReales()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGSITFABRICA"), CIMnto)
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Pantallas.Marcar(form, "NOrden", "OF099-2")
            form.Grid.Row = Pantallas.Fila(form.Grid, "NOrden", "OF099-2")
            Dim a As Cyrinex.Expertis.Engine.UI.Action = form.Grid.Actions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = "Mostrar Propuesta Operación de Bodega")
            Pantallas.SinMensajes(Sub() a.ActionSub.Invoke())
            Dim ctrl As Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacionGrafico = Pantallas.Campo(Of Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacionGrafico)(form, "BdgCtrlOperacionGraficoReal")
            CollectionAssert.AreEqual(New String() {"D099H"}, Pantallas.Columna(ctrl.GridOrigen, "IDDeposito"))
            CollectionAssert.AreEqual(New String() {"D099G"}, Pantallas.Columna(ctrl.GridDestino, "IDDeposito"))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
