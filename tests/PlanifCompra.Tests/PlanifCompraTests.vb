' 048 PlanifCompra: the purchase planning (CIPlanifCompra, Compras > Planificación > Planificación de
' Compras) over the administrator's seeded need of 40 of P048-ART for sales order PV-P048, the
' generation of its purchase order (CIGenerarCompra) and the reorder point (CIPuntoPedido) over
' P048-ART in P048ALM, 20 below its reorder point (db/app/seed/50_048_PlanifCompra.sql).
<TestFixture()> Public Class PlanifCompraPantallasTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
        PlanDelArticulo()
    End Sub

    ''' <summary>
    ''' The session user's last plan for P048-ART as the seed leaves it (a planning run by another
    ''' test replaces the user's plan): the need of 40 for PV-P048 and its work store.
    ''' </summary>
    Private Shared Sub PlanDelArticulo()
        Dim usuario As Guid = Cyrinex.Expertis.Engine.UI.ExpertisApp.Token.UserID
        Dim f As New Filter
        f.Add(New GuidFilterItem("IDUsuario", usuario))
        f.Add(New StringFilterItem("IDArticulo", "P048-ART"))
        Dim nec As New Cyrinex.Expertis.Business.Planificacion.NecesidadesCompra
        Dim dt As DataTable = nec.Filter(f)
        If dt.Rows.Count > 0 Then nec.Delete(dt)
        dt = nec.AddNew()
        Dim n As DataRow = dt.NewRow()
        For Each kv In New Dictionary(Of String, Object) From {{"IDUsuario", usuario}, {"Origen", 3}, {"Identificador", "990481"}, {"IDDocumento", "990481"}, {"NDocumento", "PV-P048"}, _
            {"IDArticulo", "P048-ART"}, {"IDArticuloInicial", "P048-ART"}, {"IDProveedor", "P048PROV"}, {"Cantidad", 40}, {"CantidadNeta", 40}, {"Necesidad", 40}, _
            {"FechaCompra", Date.Today.AddDays(60)}, {"FechaNecesidad", Date.Today.AddDays(65)}, {"FechaEntrega", Date.Today.AddDays(65)}, {"IDGrupo", 990481}, {"Plazo", 5}}
            n(kv.Key) = kv.Value
        Next
        dt.Rows.Add(n)
        nec.Update(dt)
        Dim alm As New Cyrinex.Expertis.Business.Planificacion.AlmacenTrabajoCompras
        dt = alm.Filter(f)
        If dt.Rows.Count = 0 Then
            dt = alm.AddNew()
            Dim a As DataRow = dt.NewRow()
            a("IDUsuario") = usuario
            a("IDArticulo") = "P048-ART"
            dt.Rows.Add(a)
        End If
        For Each kv In New Dictionary(Of String, Object) From {{"IDProveedor", "P048PROV"}, {"IDUdCompra", "KG"}, {"Stock", 0}, {"Neto", 40}, {"Bruto", 40}, {"EnCurso", 0}, _
            {"Lote", 0}, {"Plazo", 5}, {"Compra", 1}, {"Produccion", 0}, {"Comercial", 0}, {"NivelMaximo", 0}, {"Tratar", 0}, {"StockSeguridad", 0}, {"Factor", 1}}
            dt.Rows(0)(kv.Key) = kv.Value
        Next
        alm.Update(dt)
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function Control(Of T As System.Windows.Forms.Control)(ByVal form As System.Windows.Forms.Form, ByVal name As String) As T
        Return DirectCast(form.GetType().GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(form, Nothing), T)
    End Function

    Private Shared Sub Accion(ByVal form As Cyrinex.Expertis.Engine.UI.CIMntoBase, ByVal nombre As String)
        Dim a As Cyrinex.Expertis.Engine.UI.Action = form.FormActions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = nombre)
        Pantallas.Responder(Sub() a.ActionSub.Invoke())
    End Sub

    Private Shared Function Generador() As Cyrinex.Expertis.Engine.UI.CIMnto
        Return System.Windows.Forms.Application.OpenForms.OfType(Of Cyrinex.Expertis.Engine.UI.CIMnto)().First(Function(f) f.GetType().Name = "CIGenerarCompra")
    End Function

    Private Shared Function PedidosDe(ByVal IDProveedor As String) As List(Of Integer)
        Return (From r As DataRow In New PedidoCompraCabecera().Filter(New StringFilterItem("IDProveedor", IDProveedor)).Rows Select CInt(r("IDPedido"))).ToList()
    End Function

    <Test()> Public Sub CIPlanifCompraMuestraLaNecesidadYGeneraSuPedidoDeCompra()
        Dim antes As List(Of Integer) = PedidosDe("P048PROV")
        Dim form As Cyrinex.Expertis.Engine.UI.CIMntoBase = DirectCast(Pantallas.Abrir("PLANIFCOMP"), Cyrinex.Expertis.Engine.UI.CIMntoBase)
        Try
            Pantallas.SinMensajes(Sub() form.Execute())
            Dim grid As Cyrinex.Expertis.Engine.UI.Grid = Control(Of Cyrinex.Expertis.Engine.UI.Grid)(form, "GridSinAgrupar")
            Dim documentos As List(Of String) = Pantallas.Columna(grid, "NDocumento")
            Dim i As Integer = documentos.IndexOf("PV-P048")
            Assert.GreaterOrEqual(i, 0, "the seeded need")
            Assert.AreEqual("P048-ART", grid.GetRow(i).Cells("IDArticulo").Value)
            Assert.AreEqual(40, CDbl(grid.GetRow(i).Cells("Necesidad").Value))

            grid.CheckRecord(i)
            Accion(form, "Generar Compras")
            Dim gen As Cyrinex.Expertis.Engine.UI.CIMnto = Generador()
            Assert.AreEqual(1, gen.Grid.RowCount)
            Assert.AreEqual("P048PROV", gen.Grid.GetRow(0).Cells("IDProveedor").Value)
            Assert.AreEqual(40, CDbl(gen.Grid.GetRow(0).Cells("Cantidad").Value))

            gen.Grid.CheckRecord(0)
            Accion(gen, "Generar Pedidos Compra")

            Dim nuevos As List(Of Integer) = PedidosDe("P048PROV").Except(antes).ToList()
            Assert.AreEqual(1, nuevos.Count, "one order for the supplier")
            Dim lp As DataRow = New PedidoCompraLinea().Filter(New NumberFilterItem("IDPedido", nuevos(0))).Rows(0)
            Assert.AreEqual("P048-ART", lp("IDArticulo"))
            Assert.AreEqual(40, lp("QPedida"))
            Assert.AreEqual(40 * 1.5 * 0.8, CDbl(lp("Importe")), 0.0001, "the supplier's price less its 20% discount")
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub CIGenerarCompraSolicitaLasLineasConFechaDeEntregaCuandoOtraNoLaTiene()
        Dim f As New Filter
        f.Add(New GuidFilterItem("IDUsuario", Cyrinex.Expertis.Engine.UI.ExpertisApp.Token.UserID))
        f.Add(New StringFilterItem("IDArticulo", "P048-ART"))
        Dim nec As New Cyrinex.Expertis.Business.Planificacion.NecesidadesCompra
        Dim seed As DataRow = nec.Filter(f).Rows(0)
        Dim dt As DataTable = nec.AddNew()
        Dim n As DataRow = dt.NewRow()
        For Each c As DataColumn In seed.Table.Columns
            If c.ColumnName <> "IDNecesidad" AndAlso dt.Columns.Contains(c.ColumnName) Then n(c.ColumnName) = seed(c)
        Next
        n("NDocumento") = "PV-P048B"
        n("Necesidad") = 15
        dt.Rows.Add(n)
        nec.Update(dt)
        Dim lineas As New StringFilterItem("IDArticulo", "P048-ART")
        Dim antes As List(Of Object) = (From r As DataRow In New DataEngine().Filter("tbSolicitudCompraLinea", lineas).Rows Select r("IDLineaSolicitud")).ToList()
        Dim form As Cyrinex.Expertis.Engine.UI.CIMntoBase = DirectCast(Pantallas.Abrir("PLANIFCOMP"), Cyrinex.Expertis.Engine.UI.CIMntoBase)
        Try
            Pantallas.SinMensajes(Sub() form.Execute())
            Dim grid As Cyrinex.Expertis.Engine.UI.Grid = Control(Of Cyrinex.Expertis.Engine.UI.Grid)(form, "GridSinAgrupar")
            grid.CheckRecord(Pantallas.Fila(grid, "NDocumento", "PV-P048"))
            grid.CheckRecord(Pantallas.Fila(grid, "NDocumento", "PV-P048B"))
            Accion(form, "Generar Compras")
            Dim gen As Cyrinex.Expertis.Engine.UI.CIMnto = Generador()
            For i As Integer = 0 To 1
                gen.Grid.GetRow(i).Cells("FechaTopeResp").Value = Date.Today.AddDays(30)
                If CDbl(gen.Grid.GetRow(i).Cells("Cantidad").Value) = 15 Then gen.Grid.GetRow(i).Cells("FechaEntrega").Value = DBNull.Value
                gen.Grid.CheckRecord(i)
            Next
            Dim textos As List(Of String) = Pantallas.Accion(gen, "Generar Solicitudes Compra", _
                Function(dlg As System.Windows.Forms.Form, texto As String)
                    If dlg.GetType().Name = "FrmGeneraSolicitudCompra" Then
                        Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(dlg, "AdvOperario").Text = "S057OP"
                        Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(dlg, "AdvCentroGestion").Text = "CG01"
                    End If
                    Return If(texto.Contains("Fecha de Entrega"), System.Windows.Forms.DialogResult.Yes, System.Windows.Forms.DialogResult.OK)
                End Function)
            Dim nuevas As DataRow() = New DataEngine().Filter("tbSolicitudCompraLinea", lineas).Select().Where(Function(r) Not antes.Contains(r("IDLineaSolicitud"))).ToArray()
            Assert.AreEqual(1, nuevas.Length, String.Join(" | ", textos))
            Assert.AreEqual(40, CDbl(nuevas(0)("QSolicitada")), "the line with a delivery date")
        Finally
            ShellSession.CloseForms()
            PlanDelArticulo()
        End Try
    End Sub

    ''' <summary>
    ''' Two needs checked in the generator, the first with its quantity set to 0: answered Yes to
    ''' "no seran incluidos", the request is made from the second one all the same.
    ''' </summary>
    <Test()> Public Sub CIGenerarCompraSolicitaLasLineasQueSiguenAUnaDeCantidadCero()
        Dim f As New Filter
        f.Add(New GuidFilterItem("IDUsuario", Cyrinex.Expertis.Engine.UI.ExpertisApp.Token.UserID))
        f.Add(New StringFilterItem("IDArticulo", "P048-ART"))
        Dim nec As New Cyrinex.Expertis.Business.Planificacion.NecesidadesCompra
        Dim seed As DataRow = nec.Filter(f).Rows(0)
        Dim dt As DataTable = nec.AddNew()
        Dim n As DataRow = dt.NewRow()
        For Each c As DataColumn In seed.Table.Columns
            If c.ColumnName <> "IDNecesidad" AndAlso dt.Columns.Contains(c.ColumnName) Then n(c.ColumnName) = seed(c)
        Next
        n("NDocumento") = "PV-P048B"
        n("Necesidad") = 15
        dt.Rows.Add(n)
        nec.Update(dt)
        Dim lineas As New StringFilterItem("IDArticulo", "P048-ART")
        Dim antes As List(Of Object) = (From r As DataRow In New DataEngine().Filter("tbSolicitudCompraLinea", lineas).Rows Select r("IDLineaSolicitud")).ToList()
        Dim form As Cyrinex.Expertis.Engine.UI.CIMntoBase = DirectCast(Pantallas.Abrir("PLANIFCOMP"), Cyrinex.Expertis.Engine.UI.CIMntoBase)
        Try
            Pantallas.SinMensajes(Sub() form.Execute())
            Dim grid As Cyrinex.Expertis.Engine.UI.Grid = Control(Of Cyrinex.Expertis.Engine.UI.Grid)(form, "GridSinAgrupar")
            grid.CheckRecord(Pantallas.Fila(grid, "NDocumento", "PV-P048"))
            grid.CheckRecord(Pantallas.Fila(grid, "NDocumento", "PV-P048B"))
            Accion(form, "Generar Compras")
            Dim gen As Cyrinex.Expertis.Engine.UI.CIMnto = Generador()
            Dim segunda As Double = CDbl(gen.Grid.GetRow(1).Cells("Cantidad").Value)
            gen.Grid.GetRow(0).Cells("Cantidad").Value = 0
            For i As Integer = 0 To 1
                gen.Grid.GetRow(i).Cells("FechaTopeResp").Value = Date.Today.AddDays(30)
                gen.Grid.CheckRecord(i)
            Next
            Dim textos As List(Of String) = Pantallas.Accion(gen, "Generar Solicitudes Compra", _
                Function(dlg As System.Windows.Forms.Form, texto As String)
                    If dlg.GetType().Name = "FrmGeneraSolicitudCompra" Then
                        Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(dlg, "AdvOperario").Text = "S057OP"
                        Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(dlg, "AdvCentroGestion").Text = "CG01"
                    End If
                    Return If(texto.Contains("mayor de cero"), System.Windows.Forms.DialogResult.Yes, System.Windows.Forms.DialogResult.OK)
                End Function)
            Dim nuevas As DataRow() = New DataEngine().Filter("tbSolicitudCompraLinea", lineas).Select().Where(Function(r) Not antes.Contains(r("IDLineaSolicitud"))).ToArray()
            Assert.AreEqual(1, nuevas.Length, String.Join(" | ", textos))
            Assert.AreEqual(segunda, CDbl(nuevas(0)("QSolicitada")), "the line after the one of quantity 0")
        Finally
            ShellSession.CloseForms()
            PlanDelArticulo()
        End Try
    End Sub

    <Test()> Public Sub CIPuntoPedidoPideElLoteMinimoDelProveedorDeLoQueFalta()
        Dim antes As List(Of Integer) = PedidosDe("P048PROV")
        Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Pantallas.Abrir("PLAPUNTOP"), Cyrinex.Expertis.Engine.UI.CIMnto)
        Try
            Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "CmbFabComp").Value = enumaFabricadoComprado.Comprado
            Pantallas.SinMensajes(Sub() form.Execute())
            Dim marcas As List(Of String) = Pantallas.Columna(form.Grid, "IDMarca")
            Dim i As Integer = marcas.IndexOf("P048-ART|P048ALM")
            Assert.GreaterOrEqual(i, 0)
            Assert.AreEqual(-20, CDbl(form.Grid.GetRow(i).Cells("Diferencia").Value), "10 in stock against a reorder point of 30")

            form.Grid.CheckRecord(i)
            Accion(form, "Generar Pedidos de Compra")
            Dim gen As Cyrinex.Expertis.Engine.UI.CIMnto = Generador()
            Assert.AreEqual(50, CDbl(gen.Grid.GetRow(0).Cells("Cantidad").Value), "the 20 missing, raised to the supplier's lot of 50")

            gen.Grid.CheckRecord(0)
            Accion(gen, "Generar Pedidos Compra")
            Dim nuevos As List(Of Integer) = PedidosDe("P048PROV").Except(antes).ToList()
            Assert.AreEqual(1, nuevos.Count)
            Dim lp As DataRow = New PedidoCompraLinea().Filter(New NumberFilterItem("IDPedido", nuevos(0))).Rows(0)
            Assert.AreEqual(50, lp("QPedida"))
            Assert.AreEqual("P048ALM", lp("IDAlmacen"))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub CIPlanifCompraAgrupaLasNecesidadesPorArticulo()
        Dim form As Cyrinex.Expertis.Engine.UI.CIMntoBase = DirectCast(Pantallas.Abrir("PLANIFCOMP"), Cyrinex.Expertis.Engine.UI.CIMntoBase)
        Try
            Control(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(form, "AdvArticulo").Text = "P048-ART"
            Pantallas.SinMensajes(Sub() form.Execute())
            Accion(form, "Agrupar Artículo")
            Pantallas.SinMensajes(Sub() form.Execute())
            Dim grid As Cyrinex.Expertis.Engine.UI.Grid = Control(Of Cyrinex.Expertis.Engine.UI.Grid)(form, "GridAgrupFecha")
            Assert.IsTrue(grid.Visible, "the grouped grid is shown")
            Dim i As Integer = Pantallas.Columna(grid, "IDArticulo").IndexOf("P048-ART")
            Assert.GreaterOrEqual(i, 0)
            Assert.AreEqual("P048PROV", grid.GetRow(i).Cells("IDProveedor").Value, "the article's default supplier")
            Assert.AreEqual(40, CDbl(grid.GetRow(i).Cells("Comprar").Value))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub AgruparPorDiasSeparaLasNecesidadesPasadasDeDistintoPeriodo()
        Dim usuario As Guid = Cyrinex.Expertis.Engine.UI.ExpertisApp.Token.UserID
        Dim f As New Filter
        f.Add(New GuidFilterItem("IDUsuario", usuario))
        f.Add(New StringFilterItem("IDArticulo", "P048-ART"))
        Dim param As New Cyrinex.Expertis.Business.Planificacion.ParamPlanifCompras
        Dim dias As Object = param.SelOnPrimaryKey(usuario).Rows(0)("DiasAgrupacion")
        Dim nec As New Cyrinex.Expertis.Business.Planificacion.NecesidadesCompra
        Dim dt As DataTable = nec.Filter(f)
        If dt.Rows.Count > 0 Then nec.Delete(dt)
        dt = nec.AddNew()
        ' Needs of 20 days and 1 day ago: with 15 days a group, the first group ends 16 days ago.
        For Each d As Integer In New Integer() {-20, -1}
            Dim n As DataRow = dt.NewRow()
            For Each kv In New Dictionary(Of String, Object) From {{"IDUsuario", usuario}, {"Origen", 3}, {"IDArticulo", "P048-ART"}, _
                {"IDArticuloInicial", "P048-ART"}, {"IDProveedor", "P048PROV"}, {"Cantidad", 10}, {"CantidadNeta", 10}, {"Necesidad", 10}, _
                {"StockInicial", 0}, {"FechaNecesidad", Date.Today.AddDays(d)}, {"Plazo", 5}}
                n(kv.Key) = kv.Value
            Next
            dt.Rows.Add(n)
        Next
        nec.Update(dt)
        Try
            Dim data As New Cyrinex.Expertis.Business.Planificacion.PlanificacionCompras.DataAgrupNecCompras
            data.Dias = 15
            data.FilNec = New Filter
            data.FilNec.Add(New StringFilterItem("IDArticulo", "P048-ART"))
            Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Planificacion.PlanificacionCompras.DataAgrupNecCompras)( _
                AddressOf Cyrinex.Expertis.Business.Planificacion.PlanificacionCompras.AgruparNecesidadesCompras, data)
            Dim grupos As DataTable = New Cyrinex.Expertis.Business.Planificacion.NecesidadesCompraAgrup().Filter(f)
            Assert.AreEqual(2, grupos.Rows.Count, "one group per 15-day period")
        Finally
            Dim dtp As DataTable = param.SelOnPrimaryKey(usuario)
            dtp.Rows(0)("DiasAgrupacion") = dias
            param.Update(dtp)
            PlanDelArticulo()
        End Try
    End Sub

End Class
