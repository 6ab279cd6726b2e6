' 161 Graphics: the chart list (GridGrafico, Empresa > Gráficos) and the dashboards
' (MntoCuadroMando) opened from their menu items over the seeded charts and dashboard
' (db/app/seed/50_161_Graphics.sql): 161001 articles by type (SQL, filter on IDTipo), 161003 the
' customers' grid source, 161004 an MDX chart; dashboard 161101 of the commercial area with the
' customers' grid. The chart screens host the WPF chart, which does not run under Mono: their jobs
' are followed up to the chart, through the rows the charts are drawn from (Graficos).
<TestFixture()> Public Class GraphicsTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function Campo(Of T)(ByVal form As Object, ByVal name As String) As T
        Return DatosEmpresaTests.Campo(Of T)(form, name)
    End Function

    ''' <summary>The rows of a table (its fields, the rows meeting the condition) read through the engine.</summary>
    Private Shared Function Leer(ByVal tabla As String, ByVal campos As String, ByVal condicion As String) As DataTable
        Return New Cyrinex.Expertis.Engine.BE.DataEngine().Filter(tabla, campos, condicion)
    End Function

    <Test()> Public Sub GridGraficoMuestraLosGraficosSQLYGuardaUnoNuevo()
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("GRDGRAPH"), GridMnto)
        Dim graficos As New Graficos
        Try
            Dim grid As Grid = form.Grid
            Dim ids As List(Of Integer) = (From i As Integer In Enumerable.Range(0, grid.RowCount) Select CInt(grid.GetRow(i).Cells("IDGrafico").Value)).ToList()
            CollectionAssert.Contains(ids, 161001)
            ' With no analysis server in the parameters only the SQL charts are listed.
            CollectionAssert.DoesNotContain(ids, 161004)

            Dim data As DataTable = DirectCast(grid.DataSource, DataTable)
            Dim fila As DataRow = data.NewRow()
            fila("Descripcion") = "Clientes por país (prueba)"
            fila("Sentencia") = "SELECT IDPais, COUNT(*) AS Clientes FROM tbMaestroCliente GROUP BY IDPais"
            fila("TipoSentencia") = 1
            fila("TipoGrafico") = 0
            fila("TipoRegistro") = 0
            data.Rows.Add(fila)
            form.UpdateData()

            Dim saved As DataTable = graficos.Filter(New FilterItem("Descripcion", FilterOperator.Equal, "Clientes por país (prueba)"))
            Assert.AreEqual(1, saved.Rows.Count)
            Assert.Greater(CInt(saved.Rows(0)("IDGrafico")), 0)
            Assert.AreEqual(0, CInt(saved.Rows(0)("TipoGrafico")))
        Finally
            Dim dt As DataTable = graficos.Filter(New FilterItem("Descripcion", FilterOperator.Equal, "Clientes por país (prueba)"))
            If dt.Rows.Count > 0 Then graficos.Delete(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

    ' The rows a chart is drawn from: its statement run, the labels first; with a filter value,
    ' only the rows meeting the chart's filter condition.
    <Test()> Public Sub UnGraficoSeEjecutaConYSinSuFiltro()
        Dim info As New GraphicInfo(161001, False)
        Assert.AreEqual("Artículos por tipo", info.Descripcion)
        Assert.AreEqual(-1, info.TipoAreaGrafico)
        Dim todos As DataTable = ExpertisApp.ExecuteTask(Of GraphicInfo, DataTable)(AddressOf Graficos.EjecutarSentencia, info)
        Dim articulos As DataTable = Leer("tbMaestroArticulo", "IDArticulo, IDTipo", "IDTipo IS NOT NULL")
        Assert.AreEqual(articulos.AsEnumerable().Select(Function(r) CStr(r("IDTipo"))).Distinct().Count(), todos.Rows.Count)
        Assert.AreEqual(articulos.Rows.Count, todos.AsEnumerable().Sum(Function(r) CInt(r(1))))

        Dim tipo As String = CStr(todos.Rows(0)(0))
        info.ValorCampoFiltro1 = tipo
        Dim filtrado As DataTable = ExpertisApp.ExecuteTask(Of GraphicInfo, DataTable)(AddressOf Graficos.EjecutarSentencia, info)
        Assert.AreEqual(1, filtrado.Rows.Count)
        Assert.AreEqual(tipo, CStr(filtrado.Rows(0)(0)))
        Assert.AreEqual(CInt(todos.Rows(0)(1)), CInt(filtrado.Rows(0)(1)))
    End Sub

    ' The chart list runs a chart only when its statement can run: an MDX statement needs the
    ' analysis server of the parameters (frmParamGrafico keeps it), and no parameter may be left
    ' in the statement.
    <Test()> Public Sub SoloSeEjecutanLasSentenciasQuePuedenCorrer()
        Dim mdx As New GraphicInfo(161004, False)
        Dim sql As New GraphicInfo(161001, False)
        Dim servidor As New ParamServerBDInfo
        Try
            Assert.IsFalse(ExpertisApp.ExecuteTask(Of GraphicInfo, Boolean)(AddressOf Graficos.ComprobarEjecucionSentencia, mdx))
            Assert.IsTrue(ExpertisApp.ExecuteTask(Of GraphicInfo, Boolean)(AddressOf Graficos.ComprobarEjecucionSentencia, sql))
            sql.Sentencia = "SELECT IDTipo, COUNT(*) FROM tbMaestroArticulo WHERE IDFamilia = @Familia GROUP BY IDTipo"
            Assert.IsFalse(ExpertisApp.ExecuteTask(Of GraphicInfo, Boolean)(AddressOf Graficos.ComprobarEjecucionSentencia, sql))

            servidor.SaveChanges("OLAP01", "Ventas")
            Dim leido As New ParamServerBDInfo
            Assert.AreEqual("OLAP01", leido.Servidor)
            Assert.AreEqual("Ventas", leido.BaseDatos)
            Assert.IsTrue(ExpertisApp.ExecuteTask(Of GraphicInfo, Boolean)(AddressOf Graficos.ComprobarEjecucionSentencia, mdx))
            ' No analysis server is reached from here: running the MDX chart ends in its message.
            Dim ex As Exception = Assert.Catch(Sub() ExpertisApp.ExecuteTask(Of GraphicInfo, DataTable)(AddressOf Graficos.EjecutarSentencia, mdx))
            StringAssert.Contains("OLAP01", ex.Message)
        Finally
            Dim p As New Parametro
            For Each id As String In {ParamServerBDInfo.ParamServidor, ParamServerBDInfo.ParamBaseDatos}
                Dim dt As DataTable = p.SelOnPrimaryKey(id)
                If dt.Rows.Count > 0 Then p.Delete(dt)
            Next
        End Try
    End Sub

    ' A dashboard of the commercial area (DIAGCMDCLIE) lists the area's dashboards; loading one
    ' puts its grid in its cell, spanning its columns, with the fields of its source.
    <Test()> Public Sub CuadroMandoComercialCargaSuGridDeClientes()
        Dim form As Form = ShellSession.OpenProgram("DIAGCMDCLIE")
        Try
            Dim lista As Janus.Windows.UI.CommandBars.UICommand = Campo(Of Janus.Windows.UI.CommandBars.UICommand)(form, "CmdListConfig")
            Dim cmd As Janus.Windows.UI.CommandBars.UICommand = lista.Commands.Cast(Of Janus.Windows.UI.CommandBars.UICommand)().Single(Function(c) CInt(c.Tag) = 161101)
            Assert.AreEqual("Clientes", cmd.Text)
            cmd.PerformClick()
            Application.DoEvents()

            Dim tabla As TableLayoutPanel = Campo(Of TableLayoutPanel)(form, "TableMain")
            Assert.AreEqual(2, tabla.ColumnCount)
            Dim ctrl As CtrlMgrGrid = DirectCast(tabla.GetControlFromPosition(0, 0), CtrlMgrGrid)
            Assert.AreEqual(2, tabla.GetColumnSpan(ctrl))
            Dim grid As Janus.Windows.GridEX.GridEX = Campo(Of Janus.Windows.GridEX.GridEX)(ctrl, "Grid1")
            CollectionAssert.AreEqual({"IDCliente", "DescCliente"}, (From c As GridEXColumn In grid.RootTable.Columns Select c.Key).ToArray())
            Assert.AreEqual(Leer("tbMaestroCliente", "IDCliente", Nothing).Rows.Count, grid.RowCount)
            Assert.AreEqual("Clientes", grid.RootTable.Caption)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ' The designer (MGR) saves a new dashboard of an area with the controls of its table, each
    ' with its cell, span and options, and lists it among the area's dashboards.
    <Test()> Public Sub CuadroMandoGuardaUnaConfiguracionNueva()
        BorrarCuadroMando("Stocks (prueba)")
        Dim form As Form = ShellSession.OpenProgram("MGR")
        Try
            Dim areas As Janus.Windows.UI.CommandBars.UICommand = Campo(Of Janus.Windows.UI.CommandBars.UICommand)(form, "CmdAreas")
            areas.Commands.Cast(Of Janus.Windows.UI.CommandBars.UICommand)().Single(Function(c) CInt(c.Tag) = 5).PerformClick()
            Campo(Of Janus.Windows.UI.CommandBars.UICommand)(form, "CmdNuevaConfig").PerformClick()
            Application.DoEvents()
            Campo(Of Janus.Windows.UI.CommandBars.UICommand)(form, "CmdTextConfig").ControlValue = "Stocks (prueba)"

            ' A grid of the customers' source dropped on cell (1, 0), as the palette's drop leaves it.
            Dim grid As New CtrlMgrGrid
            grid.OptionsSource = grid.GetOptionsSource("<IDGrafico>161003</IDGrafico><Field1>DescCliente</Field1>")
            grid.LayoutSource = New CtrlMgrGrid.DataLayoutSource(0, 1, 0, 0)
            grid.EstadoDiseño = True
            Dim dsgn As New DesignContainer
            Dim tabla As TableLayoutPanel = Campo(Of TableLayoutPanel)(form, "TableMain")
            dsgn.Table = tabla
            dsgn.Dock = DockStyle.Fill
            dsgn.Content = grid
            tabla.Controls.Add(dsgn, 1, 0)
            tabla.SetColumnSpan(dsgn, 2)

            Using DatosEmpresaTests.Responder(DialogResult.Yes)
                Campo(Of Janus.Windows.UI.CommandBars.UICommand)(form, "CmdGuardarConfig").PerformClick()
            End Using
            Application.DoEvents()

            Dim cab As DataTable = New CuadroMando().Filter(New FilterItem("DescConfig", FilterOperator.Equal, "Stocks (prueba)"))
            Assert.AreEqual(1, cab.Rows.Count)
            Assert.AreEqual(5, CInt(cab.Rows(0)("TipoAreaGrafico")))
            Dim comp As DataTable = New CuadroMandoComponentes().Filter(New FilterItem("IDConfig", FilterOperator.Equal, cab.Rows(0)("IDConfig")))
            Assert.AreEqual(1, comp.Rows.Count)
            Assert.AreEqual(0, CInt(comp.Rows(0)("IDTipoControl")))
            Assert.AreEqual(1, CInt(comp.Rows(0)("Col")))
            Assert.AreEqual(2, CInt(comp.Rows(0)("ColSpan")))
            StringAssert.Contains("<IDGrafico>161003</IDGrafico>", CStr(comp.Rows(0)("Options")))
            StringAssert.Contains("<Field1>DescCliente</Field1>", CStr(comp.Rows(0)("Options")))
            Dim lista As Janus.Windows.UI.CommandBars.UICommand = Campo(Of Janus.Windows.UI.CommandBars.UICommand)(form, "CmdListConfig")
            CollectionAssert.Contains((From c As Janus.Windows.UI.CommandBars.UICommand In lista.Commands Select c.Text).ToList(), "Stocks (prueba)")
        Finally
            BorrarCuadroMando("Stocks (prueba)")
            ShellSession.CloseForms()
        End Try
    End Sub

    Private Shared Sub BorrarCuadroMando(ByVal descripcion As String)
        Dim cabeceras As New CuadroMando
        Dim componentes As New CuadroMandoComponentes
        Dim cab As DataTable = cabeceras.Filter(New FilterItem("DescConfig", FilterOperator.Equal, descripcion))
        For Each r As DataRow In cab.Rows
            Dim comp As DataTable = componentes.Filter(New FilterItem("IDConfig", FilterOperator.Equal, r("IDConfig")))
            If comp.Rows.Count > 0 Then componentes.Delete(comp)
        Next
        If cab.Rows.Count > 0 Then cabeceras.Delete(cab)
    End Sub

    ' A grid of ten fields and ten sorts, saved from the designer (MGR), loads back with its ten
    ' columns and sorts: the tenth tags (Field10, Order10, TypeOrder10) are read whole.
    <Test()> Public Sub UnGridDeDiezCamposSeGuardaYSeCargaConSusDiezColumnas()
        Dim campos As String() = {"IDCliente", "DescCliente", "RazonSocial", "CifCliente", "IDPais", "IDMoneda", "IDFormaPago", "IDCondicionPago", "IDDiaPago", "IDFormaEnvio"}
        Dim graficos As New Graficos
        Dim origen As DataTable = graficos.AddNewForm()
        origen.Rows(0)("Descripcion") = "Clientes en diez campos (prueba)"
        origen.Rows(0)("Sentencia") = "SELECT " & String.Join(", ", campos) & " FROM tbMaestroCliente"
        origen.Rows(0)("TipoSentencia") = 1
        origen.Rows(0)("TipoGrafico") = 3
        origen.Rows(0)("TipoRegistro") = 1
        origen.Rows(0)("TipoAreaGrafico") = 5
        origen = graficos.Update(origen)
        BorrarCuadroMando("Stocks en diez campos (prueba)")
        Dim form As Form = ShellSession.OpenProgram("MGR")
        Try
            Dim areas As Janus.Windows.UI.CommandBars.UICommand = Campo(Of Janus.Windows.UI.CommandBars.UICommand)(form, "CmdAreas")
            areas.Commands.Cast(Of Janus.Windows.UI.CommandBars.UICommand)().Single(Function(c) CInt(c.Tag) = 5).PerformClick()
            Campo(Of Janus.Windows.UI.CommandBars.UICommand)(form, "CmdNuevaConfig").PerformClick()
            Application.DoEvents()
            Campo(Of Janus.Windows.UI.CommandBars.UICommand)(form, "CmdTextConfig").ControlValue = "Stocks en diez campos (prueba)"

            Dim grid As New CtrlMgrGrid
            Dim orden As CtrlMgrGrid.DataOrdersSource() = campos.Select(Function(c, i) New CtrlMgrGrid.DataOrdersSource(c, If(i = 9, 1, 0))).ToArray()
            grid.OptionsSource = New CtrlMgrGrid.DataOptionsSource(campos, CInt(origen.Rows(0)("IDGrafico")), "Clientes en diez campos (prueba)", Nothing, 5, orden)
            grid.LayoutSource = New CtrlMgrGrid.DataLayoutSource(0, 0, 0, 0)
            grid.EstadoDiseño = True
            Dim dsgn As New DesignContainer
            Dim tabla As TableLayoutPanel = Campo(Of TableLayoutPanel)(form, "TableMain")
            dsgn.Table = tabla
            dsgn.Dock = DockStyle.Fill
            dsgn.Content = grid
            tabla.Controls.Add(dsgn, 0, 0)

            Using DatosEmpresaTests.Responder(DialogResult.Yes)
                Campo(Of Janus.Windows.UI.CommandBars.UICommand)(form, "CmdGuardarConfig").PerformClick()
            End Using
            Application.DoEvents()

            Dim cargado As CtrlMgrGrid = DirectCast(tabla.GetControlFromPosition(0, 0), CtrlMgrGrid)
            Dim rejilla As Janus.Windows.GridEX.GridEX = Campo(Of Janus.Windows.GridEX.GridEX)(cargado, "Grid1")
            CollectionAssert.AreEqual(campos, (From c As GridEXColumn In rejilla.RootTable.Columns Select c.Key).ToArray())
            Assert.AreEqual(10, rejilla.RootTable.SortKeys.Count)
            Assert.AreEqual("IDFormaEnvio", rejilla.RootTable.SortKeys(9).Column.Key)
            Assert.AreEqual(Janus.Windows.GridEX.SortOrder.Descending, rejilla.RootTable.SortKeys(9).SortOrder)
        Finally
            BorrarCuadroMando("Stocks en diez campos (prueba)")
            ShellSession.CloseForms()
            graficos.Delete(graficos.Filter(New FilterItem("Descripcion", FilterOperator.Equal, "Clientes en diez campos (prueba)")))
        End Try
    End Sub

    ' In the dashboard designer (MGR), clearing a loaded dashboard's controls and cancelling the
    ' changes loads the saved dashboard again.
    <Test()> Public Sub CancelarLosCambiosDelCuadroMandoLoVuelveACargar()
        Dim form As Form = ShellSession.OpenProgram("MGR")
        Try
            Dim areas As Janus.Windows.UI.CommandBars.UICommand = Campo(Of Janus.Windows.UI.CommandBars.UICommand)(form, "CmdAreas")
            areas.Commands.Cast(Of Janus.Windows.UI.CommandBars.UICommand)().Single(Function(c) CInt(c.Tag) = 0).PerformClick()
            Dim lista As Janus.Windows.UI.CommandBars.UICommand = Campo(Of Janus.Windows.UI.CommandBars.UICommand)(form, "CmdListConfig")
            lista.Commands.Cast(Of Janus.Windows.UI.CommandBars.UICommand)().Single(Function(c) CInt(c.Tag) = 161101).PerformClick()
            Application.DoEvents()
            Campo(Of Janus.Windows.UI.CommandBars.UICommand)(form, "CmdConfig").PerformClick()
            Application.DoEvents()
            Dim tabla As TableLayoutPanel = Campo(Of TableLayoutPanel)(form, "TableMain")
            Using DatosEmpresaTests.Responder(DialogResult.Yes)
                Campo(Of Cyrinex.Expertis.Engine.UI.Button)(form, "BtnClearControls").PerformClick()
            End Using
            Assert.AreEqual(0, tabla.Controls.Count)

            Using DatosEmpresaTests.Responder(DialogResult.Yes)
                Campo(Of Janus.Windows.UI.CommandBars.UICommand)(form, "CmdCancelarConfig").PerformClick()
            End Using
            Application.DoEvents()
            Assert.AreEqual(1, tabla.Controls.Count)
            Assert.IsInstanceOf(Of CtrlMgrGrid)(tabla.GetControlFromPosition(0, 0))
            Assert.AreEqual(2, tabla.GetColumnSpan(tabla.GetControlFromPosition(0, 0)))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ' The grid's configuration dialog gives back the fields left checked: a field checked is added
    ' once, a field unchecked is taken out.
    <Test()> Public Sub LaConfiguracionDelGridAnadeElCampoMarcado()
        CollectionAssert.AreEqual({"DescCliente", "IDCliente"}, CamposTrasPulsarIDCliente("DescCliente"))
    End Sub

    <Test()> Public Sub LaConfiguracionDelGridQuitaElCampoDesmarcado()
        CollectionAssert.AreEqual({"DescCliente"}, CamposTrasPulsarIDCliente("IDCliente", "DescCliente"))
    End Sub

    ''' <summary>
    ''' The fields the configuration dialog of the customers' grid (161003) gives back after the
    ''' user, with the fields given checked, clicks IDCliente in the field list and accepts.
    ''' </summary>
    Private Shared Function CamposTrasPulsarIDCliente(ByVal ParamArray campos As String()) As String()
        Dim frm As New FrmConfigGrids
        Try
            frm.OrigenDatos = 161003
            frm.DescOrigenDatos = "Clientes"
            frm.Campos = campos
            frm.CamposOrders = New CtrlMgrGrid.DataOrdersSource() {}
            frm.Entidad = "Cliente"
            frm.Area = 0
            frm.Show()
            Application.DoEvents()
            Dim lista As CheckedListBox = Campo(Of CheckedListBox)(frm, "ChkCampos")
            lista.SelectedIndex = lista.Items.IndexOf("IDCliente")
            lista.SetItemChecked(lista.SelectedIndex, Not lista.GetItemChecked(lista.SelectedIndex))
            Campo(Of Cyrinex.Expertis.Engine.UI.Button)(frm, "BtnAceptar").PerformClick()
            Assert.AreEqual(DialogResult.OK, frm.DialogResult)
            Return frm.Campos
        Finally
            frm.Close()
            frm.Dispose()
        End Try
    End Function

    ' The dashboard's filters dialog keeps the value typed for each chart's filter.
    <Test()> Public Sub LosFiltrosDelCuadroMandoGuardanElValorDeCadaGrafico()
        Dim info As New GraphicInfo(161001, False)
        Dim frm As New frmFiltrosGraficos
        Try
            frm.GrpInfo = New GraphicInfo() {info}
            frm.Show()
            Application.DoEvents()
            Dim filtro As CtrlFiltro = Campo(Of FlowLayoutPanel)(frm, "FlowFiltros").Controls.Cast(Of CtrlFiltro)().Single()
            Dim texto As Control = Campo(Of Control)(filtro, "TxtFiltro")
            Assert.IsTrue(texto.Visible)
            texto.Text = "TT"
            Campo(Of Cyrinex.Expertis.Engine.UI.Button)(frm, "BtnAceptar").PerformClick()
            Assert.AreEqual(DialogResult.OK, frm.DialogResult)
            Assert.AreEqual("TT", frm.GrpInfo(0).ValorCampoFiltro1)
        Finally
            frm.Close()
            frm.Dispose()
        End Try
    End Sub

End Class
