' 211 OfertaCompra: the purchase offer screen (MntoOfertaCompra, Compras > Ofertas > Ofertas de Compra)
' and the offers query (ConsOfertasCompra) over the seeded offers O211-0001 (awarded) and O211-0002
' (in progress) of db/app/seed/50_211_OfertaCompra.sql, opened from their menu items in the Shell;
' then the purchase orders an awarded offer ends in (PrcCrearPedidoCompraOfertaCompra).
<TestFixture()> Public Class OfertaCompraTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function Control(Of T As System.Windows.Forms.Control)(ByVal form As System.Windows.Forms.Form, ByVal name As String) As T
        Return DirectCast(form.GetType().GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(form, Nothing), T)
    End Function

    Private Shared Function Accion(ByVal form As Cyrinex.Expertis.Engine.UI.SimpleMnto, ByVal nombre As String) As Cyrinex.Expertis.Engine.UI.Action
        Return form.FormActions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = nombre)
    End Function

    Private Shared Function NuevoID() As Integer
        Using TestSession.EnterCall()
            Return AdminData.GetAutoNumeric()
        End Using
    End Function

    ''' <summary>
    ''' A new offer (numbered by the offers' counter) of the seeded article, awarded (or not) to the
    ''' seeded supplier at 45 less 10%, 8 units by 2026-06-28; its number.
    ''' </summary>
    Private Shared Function NuevaOferta(ByVal adjudicada As Boolean) As String
        Dim desc As String = "Oferta de prueba " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim cab As New OfertaCabecera
        Dim dt As DataTable = cab.AddNew()
        Dim dr As DataRow = dt.NewRow()
        dr("DescOferta") = desc : dr("FechaOferta") = Today
        dr("IDArticulo") = "O211-ART" : dr("IDUDCompra") = "O211U" : dr("IDUDInterna") = "O211U"
        dr("QOferta") = 8 : dr("QOfertaInterna") = 8 : dr("FechaEntrega") = #6/30/2026#
        dt.Rows.Add(dr)
        cab.Update(dt)
        Dim id As String = cab.Filter(New StringFilterItem("DescOferta", desc)).Rows(0)("IDOferta")
        Dim lin As New OfertaLinea
        Dim dtl As DataTable = lin.AddNew()
        Dim drl As DataRow = dtl.NewRow()
        drl("IDLineaOferta") = NuevoID() : drl("IDOferta") = id
        drl("IDProveedor") = "O211PROV" : drl("DescProveedor") = "Ferretería Central" : drl("IDUDCompra") = "O211U"
        drl("Factor") = 1 : drl("QCompra") = 8 : drl("PrecioOfertado") = 45 : drl("Dto1") = 10
        drl("Enviado") = adjudicada : drl("Confirmado") = adjudicada : drl("Adjudicado") = adjudicada
        drl("FechaEntr") = #6/28/2026#
        dtl.Rows.Add(drl)
        lin.Update(dtl)
        ' Saved again, the header takes the state of its lines (ProcesoOfertaCompra.TratarEstadoOferta).
        Dim dtCab As DataTable = cab.SelOnPrimaryKey(id)
        dtCab.Rows(0)("ObservacionInterna") = "Pedir al proveedor adjudicado"
        cab.Update(dtCab)
        Assert.AreEqual(CInt(IIf(adjudicada, enumOfertaCabecera.Adjudicada, enumOfertaCabecera.Pendiente)), CInt(cab.SelOnPrimaryKey(id).Rows(0)("Estado")))
        Return id
    End Function

    <Test()> Public Sub MntoOfertaCompraMuestraLaOfertaConSusProveedoresYGuardaSuDescripcion()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Pantallas.Abrir("MNTOOFCOMP"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
        Dim cab As New OfertaCabecera
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {"O211-0002"}))
            Assert.AreEqual("O211-ART", form.CurrentRow("IDArticulo"))
            CollectionAssert.AreEquivalent({"O211PROV2"}, Pantallas.Columna(Control(Of Cyrinex.Expertis.Engine.UI.Grid)(form, "GridOfertas"), "IDProveedor"))

            form.CurrentRow("DescOferta") = "Taladros de reserva (revisada)"
            Pantallas.SinMensajes(Sub() form.UpdateData())

            Assert.AreEqual("Taladros de reserva (revisada)", cab.SelOnPrimaryKey("O211-0002").Rows(0)("DescOferta"))
        Finally
            Dim dt As DataTable = cab.SelOnPrimaryKey("O211-0002")
            dt.Rows(0)("DescOferta") = "Taladros de reserva"
            cab.Update(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

    ' A supplier typed on the offer's new line is looked up in its search (vProveedorMoneda), which gives
    ' the line its name.
    <Test()> Public Sub ElProveedorEscritoEnUnaLineaNuevaLeDaSuNombre()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Pantallas.Abrir("MNTOOFCOMP"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {"O211-0002"}))
            Dim grid As Cyrinex.Expertis.Engine.UI.Grid = Control(Of Cyrinex.Expertis.Engine.UI.Grid)(form, "GridOfertas")
            Pantallas.SinMensajes(Sub() Pantallas.Escribir(grid, -1, "IDProveedor", "O211PROV"))
            Assert.AreEqual("Ferretería Central", CStr(grid.GetValue("DescProveedor")))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub ConsOfertasCompraMuestraLasLineasDeLasOfertas()
        Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Pantallas.Abrir("CONSOFCOMP"), Cyrinex.Expertis.Engine.UI.CIMnto)
        Try
            Pantallas.SinMensajes(Sub() form.Execute())
            CollectionAssert.IsSupersetOf(Pantallas.Columna(form.Grid, "IDLineaOferta"), {"992111", "992112"})
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ' A line of the offer still in progress (O211-0002) is not awarded: its notice of non-acceptance
    ' is asked about first, and answering No prints none.
    <Test()> Public Sub LaNoAceptacionDeUnaOfertaSinAdjudicarSePreguntaAntes()
        Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Pantallas.Abrir("CONSOFCOMP"), Cyrinex.Expertis.Engine.UI.CIMnto)
        Try
            Pantallas.SinMensajes(Sub() form.Execute())
            Pantallas.Marcar(form, "IDOferta", "O211-0002")
            Dim textos As List(Of String) = Pantallas.Accion(form, "Notificaciones de no-Aceptación de Ofertas", Function(f As System.Windows.Forms.Form, t As String) System.Windows.Forms.DialogResult.No)
            CollectionAssert.AreEqual({"Ha seleccionado Ofertas que no se encuentran Adjudicadas, ¿Desea continuar?"}, textos)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub GenerarPedidoDeLaOfertaAdjudicadaCreaElPedidoDelProveedorAdjudicado()
        Dim id As String = NuevaOferta(True)
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Pantallas.Abrir("MNTOOFCOMP"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {id}))
            Pantallas.Responder(Sub() Accion(form, "Generar Pedido de Compra").ActionSub.Invoke())

            Dim idPedido As Object = New OfertaCabecera().SelOnPrimaryKey(id).Rows(0)("IDPedido")
            Assert.IsFalse(IsDBNull(idPedido), "La oferta no guarda su pedido")
            Assert.AreEqual("O211PROV", New PedidoCompraCabecera().SelOnPrimaryKey(idPedido).Rows(0)("IDProveedor"))
            Dim lineas As DataTable = New PedidoCompraLinea().Filter(New NumberFilterItem("IDPedido", idPedido))
            Assert.AreEqual(1, lineas.Rows.Count)
            With lineas.Rows(0)
                Assert.AreEqual(id, .Item("IDOferta"))
                Assert.AreEqual("O211-ART", .Item("IDArticulo"))
                Assert.AreEqual("O211ALM", .Item("IDAlmacen"))
                Assert.AreEqual(8.0, CDbl(.Item("QPedida")))
                Assert.AreEqual(45.0, CDbl(.Item("Precio")))
                Assert.AreEqual(324.0, CDbl(.Item("Importe")), 0.0001)
                Assert.AreEqual(#6/28/2026#, CDate(.Item("FechaEntrega")))
            End With
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub ConsOfertasCompraGeneraElPedidoDeLaLineaAdjudicadaMarcada()
        Dim id As String = NuevaOferta(True)
        Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Pantallas.Abrir("CONSOFCOMP"), Cyrinex.Expertis.Engine.UI.CIMnto)
        Try
            Pantallas.SinMensajes(Sub() form.Execute())
            form.Grid.CheckRecord(Pantallas.Columna(form.Grid, "IDOferta").IndexOf(id))
            Dim accion As Cyrinex.Expertis.Engine.UI.Action = form.FormActions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = "Generación de Pedidos de Compra a Proveedores")
            ' Yes to generating the orders; No to opening the order made (the order screen is another part's).
            Ayudas.Responder(Sub() accion.ActionSub.Invoke(),
                             Function(texto) If(texto.StartsWith("Se generarán"), System.Windows.Forms.DialogResult.Yes, System.Windows.Forms.DialogResult.No),
                             Sub(f)
                                 f.DialogResult = System.Windows.Forms.DialogResult.OK
                                 f.Close()
                             End Sub)

            Dim idPedido As Object = New OfertaCabecera().SelOnPrimaryKey(id).Rows(0)("IDPedido")
            Assert.IsFalse(IsDBNull(idPedido), "La oferta no guarda su pedido")
            Assert.AreEqual(1, New PedidoCompraLinea().Filter(New StringFilterItem("IDOferta", id)).Rows.Count)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub UnaOfertaConPedidoOSinAdjudicarNoSePideOtraVez()
        Dim pedida As String = NuevaOferta(True)
        Dim pendiente As String = NuevaOferta(False)
        Dim lineas As New List(Of DataOfertaCompra)
        For Each id As String In {pedida, pendiente}
            Dim dr As DataRow = New OfertaLinea().Filter(New StringFilterItem("IDOferta", id)).Rows(0)
            lineas.Add(New DataOfertaCompra(dr("IDLineaOferta"), dr("QCompra")))
        Next
        Dim engine As New DataEngine
        Dim primero As LogProcess = engine.RunProcess(GetType(PrcCrearPedidoCompraOfertaCompra), New DataPrcCrearPedidoCompraOfertaCompra(lineas.ToArray()))
        Assert.AreEqual(1, primero.CreatedElements.Length)
        Assert.AreEqual(1, primero.Errors.Length, "La línea sin adjudicar se anota como error")

        Dim segundo As LogProcess = engine.RunProcess(GetType(PrcCrearPedidoCompraOfertaCompra), New DataPrcCrearPedidoCompraOfertaCompra(lineas.Take(1).ToArray()))
        Assert.AreEqual(0, segundo.CreatedElements.Length)
        Assert.AreEqual(1, New PedidoCompraLinea().Filter(New StringFilterItem("IDOferta", pedida)).Rows.Count)
        Assert.IsTrue(IsDBNull(New OfertaCabecera().SelOnPrimaryKey(pendiente).Rows(0)("IDPedido")))
    End Sub

End Class
