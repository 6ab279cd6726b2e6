' 045 OrdenFabricacion: the work order screens opened from their menu items in the Shell (Producción >
' Órdenes de fabricación), over the seeded order OF045-0001 (990450) for 10 tables P045-MESA, with its
' board P045-TABLERO, its assembly operation at P045C and the sales order PV045-0001 it came from
' (db/app/seed/50_045_OrdenFabricacion.sql).
<TestFixture()> Public Class OrdenFabricacionPantallasTests

    Private Const IDOrden As Integer = 990450

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub MntoOrdenFabricacionMuestraLaOrdenConSusMaterialesOperacionesYOrigenYGuardaSuTexto()
        Dim bo As New OrdenFabricacion
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Pantallas.Abrir("MORDFABR"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {IDOrden}))
            Assert.AreEqual("OF045-0001", form.CurrentRow("NOrden"))
            Assert.AreEqual("P045-MESA", form.CurrentRow("IDArticulo"))
            CollectionAssert.AreEqual({"P045-TABLERO"}, Pantallas.Columna(Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Grid)(form, "grxMateriales"), "IDComponente"))
            CollectionAssert.AreEqual({"P045C"}, Pantallas.Columna(Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Grid)(form, "grxOperaciones"), "IDCentro"))
            CollectionAssert.AreEqual({"PV045-0001"}, Pantallas.Columna(Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Grid)(form, "grxOrigenes"), "NOrigen"))

            form.CurrentRow("Texto") = "Serie de mesas de roble"
            Pantallas.SinMensajes(Sub() form.UpdateData())

            Assert.AreEqual("Serie de mesas de roble", bo.SelOnPrimaryKey(IDOrden).Rows(0)("Texto"))
        Finally
            ShellSession.CloseForms()
            Dim dt As DataTable = bo.SelOnPrimaryKey(IDOrden)
            dt.Rows(0)("Texto") = "Serie de mesas"
            bo.Update(dt)
        End Try
    End Sub

    Private Shared Function Orden() As Cyrinex.Expertis.Engine.UI.SimpleMnto
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Pantallas.Abrir("MORDFABR"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
        Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {IDOrden}))
        Return form
    End Function

    <Test()> Public Sub AlTerminarseLaOrdenSeAbreSuCosteReal()
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = Orden()
            Dim estado As Cyrinex.Expertis.Engine.UI.ComboBox = Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cboEstado")
            Dim costeReal As Janus.Windows.UI.CommandBars.UICommand = form.ExecuteActions.Commands("Consulta Real de O.F.")
            Assert.AreEqual(Janus.Windows.UI.InheritableBoolean.False, costeReal.Enabled, "a started order has no real cost yet")

            Pantallas.SinMensajes(Sub() estado.Value = CInt(enumofEstado.Terminada))
            Assert.AreEqual(Janus.Windows.UI.InheritableBoolean.True, costeReal.Enabled)

            Pantallas.SinMensajes(Sub() estado.Value = CInt(enumofEstado.Iniciada))
            Assert.AreEqual(Janus.Windows.UI.InheritableBoolean.False, costeReal.Enabled)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ' A new order of the stool by its route R1 takes on saving the route's assembly step at P045C; the
    ' centre typed on that operation is looked up among the step's centre and its alternatives
    ' (vCentroRutayRutaAlternativo): the alternative bench, critical, makes the operation critical
    ' (db/app/seed/70_045_CentroRutaAlternativo.sql).
    <Test()> Public Sub ElCentroAlternativoDeLaRutaHaceCriticaLaOperacion()
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Pantallas.Abrir("MORDFABR"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
            Pantallas.SinMensajes(Sub() form.GetType().GetMethod("AddNewRecord", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(form, Nothing))
            form.CurrentRow("IDArticulo") = "C045-TABURETE"
            form.CurrentRow("IDEstructura") = "E1"
            form.CurrentRow("IDRuta") = "R1"
            form.CurrentRow("IDAlmacen") = "A4ALM"
            form.CurrentRow("QFabricar") = 4
            form.CurrentRow("FechaInicio") = New Date(2026, 2, 4)
            form.CurrentRow("FechaFin") = New Date(2026, 2, 5)
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Dim ops As Cyrinex.Expertis.Engine.UI.Grid = Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Grid)(form, "grxOperaciones")
            CollectionAssert.AreEqual({"P045C"}, Pantallas.Columna(ops, "IDCentro"))
            Assert.IsFalse(CBool(ops.GetValue("Critica")))

            Pantallas.SinMensajes(Sub() Pantallas.Escribir(ops, 0, "IDCentro", "C045ALT"))
            Assert.AreEqual("C045ALT", ops.GetValue("IDCentro"))
            Assert.IsTrue(CBool(ops.GetValue("Critica")))
        Finally
            Pantallas.Responder(Sub() ShellSession.CloseForms(), System.Windows.Forms.DialogResult.No)
        End Try
    End Sub

    ' Saving OF081-0001 from its screen writes it to the capture files of its polishing bench's capture
    ' type (081 TipoCaptura.CapturaDeDatos over vNegDatosOperacionesCapturaDatos): the order's header to
    ' the first file, its operation (sequence, bench, operation) to the second
    ' (db/app/seed/70_081_CapturaDatos.sql).
    <Test()> Public Sub GuardarLaOrdenLaEscribeEnLosFicherosDeCapturaDeSuCentro()
        Dim tipo As New TipoCaptura
        Dim ficheros() As String = {IO.Path.GetTempFileName(), IO.Path.GetTempFileName()}
        Try
            Dim dt As DataTable = tipo.SelOnPrimaryKey("CAP081")
            dt.Rows(0)("Fichero1") = ficheros(0)
            dt.Rows(0)("Fichero2") = ficheros(1)
            tipo.Update(dt)
            Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Pantallas.Abrir("MORDFABR"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {9650811}))
            form.CurrentRow("Texto") = "Pulir antes del barniz"
            Pantallas.SinMensajes(Sub() form.UpdateData())

            Dim cabecera As String = IO.File.ReadAllText(ficheros(0))
            Dim detalle As String = IO.File.ReadAllText(ficheros(1))
            StringAssert.StartsWith("C045TABURETETaburete de roble", cabecera)
            StringAssert.Contains("081-00010000", cabecera)
            StringAssert.StartsWith("C045TABURETE", detalle)
            StringAssert.Contains("000010", detalle)
            StringAssert.Contains("Banco de pulido", detalle)
            StringAssert.Contains("Pulido", detalle)
        Finally
            ShellSession.CloseForms()
            Dim dt As DataTable = tipo.SelOnPrimaryKey("CAP081")
            dt.Rows(0)("Fichero1") = DBNull.Value
            dt.Rows(0)("Fichero2") = DBNull.Value
            tipo.Update(dt)
            For Each f As String In ficheros
                IO.File.Delete(f)
            Next
        End Try
    End Sub

    <Test()> Public Sub ElCentroElegidoEnLaBusquedaDeCentrosPasaALaOperacion()
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = Orden()
            Dim ops As Cyrinex.Expertis.Engine.UI.Grid = Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Grid)(form, "grxOperaciones")
            Dim centro As DataTable = New Centro().SelOnPrimaryKey("C158B")
            Dim manejador As Reflection.MethodInfo = form.GetType().GetMethod("mCentros_SelectionChanged", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            manejador.Invoke(form, New Object() {form, New Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs(centro)})
            Assert.AreEqual("C158B", ops.GetValue("IDCentro"))
        Finally
            Pantallas.Responder(Sub() ShellSession.CloseForms(), System.Windows.Forms.DialogResult.No)
        End Try
    End Sub

    ' With the winery on, the order's "Ajuste negativo de O.F." (frmAjusteNegativoOF, 064's
    ' BdgOperacion.AjusteNegativoOF) takes back 2 of its 5 tables: they leave A4ALM (SAJ), their 2 boards
    ' come back into it (EAJ) and are consumed no more.
    <Test()> Public Sub ElAjusteNegativoDeLaOrdenSacaLasMesasYDevuelveLosTableros()
        Dim parametro As New Parametro
        Dim bodegas As String = parametro.Texto("BODEGAS")
        Dim stock As Func(Of String, DataTable) = Function(a) New ArticuloAlmacen().SelOnPrimaryKey(a, "A4ALM")
        Dim mesas As DataTable = stock("P045-MESA"), tableros As DataTable = stock("P045-TABLERO")
        Dim linea As DataTable = New OrdenEstructura().SelOnPrimaryKey(990451)
        parametro.ActualizarValor("BODEGAS", "S")
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = Orden()
            Dim hecho As Boolean = False
            Dim mensajes As New List(Of String)
            Pantallas.Accion(form, "Ajuste negativo de O.F.",
                Function(f As System.Windows.Forms.Form, texto As String)
                    If TypeOf f Is Cyrinex.Expertis.Application.ERP.OrdenFabricacion.frmAjusteNegativoOF AndAlso Not hecho Then
                        hecho = True
                        Dim cantidad As Cyrinex.Expertis.Engine.UI.NumericTextBox = Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.NumericTextBox)(f, "ntxCantidad")
                        cantidad.Value = -2
                        Pantallas.Salir(cantidad)
                        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(f, "cboTipoMovimientoSalida").Value = 8
                        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(f, "cboTipoMovimientoEntrada").Value = 7
                        ' This tick's timer waits for it: the messages of the click are answered by another.
                        mensajes = Pantallas.Responder(Sub() Pantallas.Campo(Of System.Windows.Forms.Button)(f, "cmbAceptar").PerformClick())
                    End If
                    Return System.Windows.Forms.DialogResult.OK
                End Function)
            CollectionAssert.Contains(mensajes, "Proceso finalizado.")
            Assert.AreEqual(3, CDbl(New OrdenFabricacion().SelOnPrimaryKey(IDOrden).Rows(0)("QFabricada")))
            Assert.AreEqual(CDbl(mesas.Rows(0)("StockFisico")) - 2, CDbl(stock("P045-MESA").Rows(0)("StockFisico")), 0.0001)
            Assert.AreEqual(CDbl(tableros.Rows(0)("StockFisico")) + 2, CDbl(stock("P045-TABLERO").Rows(0)("StockFisico")), 0.0001)
            Assert.AreEqual(CDbl(linea.Rows(0)("QConsumida")) - 2, CDbl(New OrdenEstructura().SelOnPrimaryKey(990451).Rows(0)("QConsumida")), 0.0001)
        Finally
            Pantallas.Cerrar()
            parametro.ActualizarValor("BODEGAS", bodegas)
            Dim orden As DataTable = New OrdenFabricacion().SelOnPrimaryKey(IDOrden)
            orden.Rows(0)("QFabricada") = 5
            Dim ahora As DataTable() = {stock("P045-MESA"), stock("P045-TABLERO"), New OrdenEstructura().SelOnPrimaryKey(990451)}
            ahora(0).Rows(0)("StockFisico") = mesas.Rows(0)("StockFisico")
            ahora(1).Rows(0)("StockFisico") = tableros.Rows(0)("StockFisico")
            ahora(2).Rows(0)("QConsumida") = linea.Rows(0)("QConsumida")
            Using TestSession.EnterCall()
                For Each t As DataTable In {orden, ahora(0), ahora(1), ahora(2)}
                    BusinessHelper.UpdateTable(t)
                Next
            End Using
        End Try
    End Sub

    Private Shared Function Abierta(ByVal [alias] As String, ByVal id As Integer) As Cyrinex.Expertis.Engine.UI.SimpleMnto
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Pantallas.Abrir([alias]), Cyrinex.Expertis.Engine.UI.SimpleMnto)
        Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {id}))
        Return form
    End Function

    <Test()> Public Sub MntoModificaOfMuestraLasOperacionesYGuardaLaOrden()
        Dim bo As New OrdenFabricacion
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = Abierta("MODIFICAOF", IDOrden)
            Assert.AreEqual("OF045-0001", form.CurrentRow("NOrden"))
            CollectionAssert.AreEqual({"MONT"}, Pantallas.Columna(Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Grid)(form, "GridOpTeorico"), "IDOperacion"))
            form.CurrentRow("Texto") = "Montaje revisado"
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Montaje revisado", bo.SelOnPrimaryKey(IDOrden).Rows(0)("Texto"))
        Finally
            ShellSession.CloseForms()
            Dim dt As DataTable = bo.SelOnPrimaryKey(IDOrden)
            dt.Rows(0)("Texto") = "Serie de mesas"
            bo.Update(dt)
        End Try
    End Sub

    <Test()> Public Sub MntoModificaMatMuestraLosMaterialesDeLaOrden()
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = Abierta("MODIFICAMA", IDOrden)
            Assert.AreEqual("OF045-0001", form.CurrentRow("NOrden"))
            CollectionAssert.AreEqual({"P045-TABLERO"}, Pantallas.Columna(Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Grid)(form, "GridListaMateriales"), "IDComponente"))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub MntoCosteRealOFMuestraLaOrdenYSuCantidadFabricada()
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = Abierta("MOFCREAL", IDOrden)
            Assert.AreEqual("OF045-0001", form.CurrentRow("NOrden"))
            Assert.AreEqual(5, CDbl(form.CurrentRow("QFabricada")))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ' The order's actions open, by the aliases the screen names, the process control of the
    ' order (MNTOCTRLPRO, filtered by its IDOrden) and its components' orders (GENOFCOMP, handed its
    ' IDOrden and NOrden).
    <Test()> Public Sub LaOrdenAbreSuControlDeProcesoYSusOrdenesDeComponentes()
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = Orden()
            CollectionAssert.IsEmpty(Pantallas.Accion(form, "Generar control de proceso", Function(f, t) System.Windows.Forms.DialogResult.OK))
            Dim control As Cyrinex.Expertis.Engine.UI.SimpleMnto = Pantallas.Abierto(Of Cyrinex.Expertis.Engine.UI.SimpleMnto)("MNTOCTRLPRO")
            Assert.AreEqual(IDOrden, CInt(control.CurrentRow("IDOrden")))
            Pantallas.Accion(form, "Generación OF Componentes.", Function(f, t) System.Windows.Forms.DialogResult.OK)
            Dim componentes As Cyrinex.Expertis.Engine.UI.CIMnto = Pantallas.Abierto(Of Cyrinex.Expertis.Engine.UI.CIMnto)("GENOFCOMP")
            Assert.AreEqual("OF045-0001", Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(componentes, "AdvNOrden").Text)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ' The operation's "Generar Incidencia" makes an internal incident of it, numbered by the incidents'
    ' default counter (NCI), kept on the operation and opened (MCINCINT); deleted, it leaves the operation.
    <Test()> Public Sub LaOperacionGeneraSuIncidenciaInterna()
        Dim incidencias As BusinessHelper = Nothing, generada As DataTable = Nothing
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = Orden()
            incidencias = BusinessHelper.CreateBusinessObject("IncidenciaInterna")
            CollectionAssert.IsEmpty(Pantallas.Responder(Sub() Pantallas.AccionDeRejilla(Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Grid)(form, "grxOperaciones"), "Generar Incidencia").Invoke()))
            generada = incidencias.Filter(New NumberFilterItem("IDOrdenRuta", 990452))
            Assert.AreEqual(1, generada.Rows.Count)
            StringAssert.StartsWith("NCI", CStr(generada.Rows(0)("IDIncidencia")))
            Assert.AreEqual(generada.Rows(0)("IDIncidencia"), New OrdenRuta().SelOnPrimaryKey(990452).Rows(0)("IDIncidencia"))
            Dim abierta As Cyrinex.Expertis.Engine.UI.SimpleMnto = Pantallas.Abierto(Of Cyrinex.Expertis.Engine.UI.SimpleMnto)("MCINCINT")
            Assert.AreEqual(generada.Rows(0)("IDIncidencia"), abierta.CurrentRow("IDIncidencia"))
        Finally
            Pantallas.Cerrar()
            If generada IsNot Nothing Then incidencias.Delete(generada)
        End Try
    End Sub

    ' A work report with fewer good parts than a box holds gives one label of the parts it made: report
    ' 990454 made 5 tables, and with 10 a box its label says 5.
    <Test()> Public Sub LaEtiquetaDeUnParteConMenosPiezasQueLaCajaLlevaSuCantidad()
        Dim impresora As New Cyrinex.Expertis.Application.ERP.OrdenFabricacion.Impresora(990454)
        impresora.PiezasCaja = 10
        Dim etiquetas As DataTable = impresora.GenerarEtiquetas()
        CollectionAssert.AreEqual({5}, etiquetas.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("Cantidad"))).ToList())
    End Sub

End Class
