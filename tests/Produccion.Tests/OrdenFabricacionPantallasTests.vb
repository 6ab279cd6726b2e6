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

End Class
