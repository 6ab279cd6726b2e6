' 003 Alquiler: the rental contracts' screen opened from its menu item (Obras > Alquileres, OBALQUILER)
' on the seeded rental ALQ-003 (db/app/seed/51_003_Alquiler.sql: work order 1 with 10 units of
' OBRA-MAT in process, its contact person and a billing incident); a work order added from the orders'
' menu is saved with the contract, one with material out can't be deleted, and the contacts' and the
' billing incidents' dialogs list the rental's.
<TestFixture()> Public Class MntoAlquilerTests

    Private Const IDObra As Integer = 300301
    Private Const IDTrabajo As Integer = 300311

    <OneTimeSetUp()> Public Sub Abrir()
        Expertis.ScreenSupport.ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Expertis.ScreenSupport.ShellSession.Close()
    End Sub

    Private Shared Function AbrirAlquiler() As Cyrinex.Expertis.Engine.UI.SimpleMnto
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Expertis.ScreenSupport.Pantallas.Abrir("OBALQUILER"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
        Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {IDObra}))
        Return form
    End Function

    <Test()> Public Sub MntoAlquilerMuestraElAlquilerSusOrdenesYGuardaSuDescripcion()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = AbrirAlquiler()
        Try
            Assert.AreEqual("Alquiler de andamios (Valle)", form.CurrentRow("DescObra"))
            Dim arbol As System.Windows.Forms.TreeView = Expertis.ScreenSupport.Pantallas.Campo(Of System.Windows.Forms.TreeView)(form, "TvwTrabajos")
            Assert.AreEqual("1 -> PC-003", String.Join("|", (From n As System.Windows.Forms.TreeNode In arbol.Nodes Select n.Text).ToArray()))
            Assert.AreEqual("1", Expertis.ScreenSupport.Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "txtCodTrabajo").Text)
            form.CurrentRow("DescObra") = "Alquiler de andamios y vallas"
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Alquiler de andamios y vallas", New ObraCabecera().SelOnPrimaryKey(IDObra).Rows(0)("DescObra"))
        Finally
            Expertis.ScreenSupport.Pantallas.Cerrar()
            Dim o As New ObraCabecera
            Dim dt As DataTable = o.SelOnPrimaryKey(IDObra)
            dt.Rows(0)("DescObra") = "Alquiler de andamios (Valle)"
            o.Update(dt)
        End Try
    End Sub

    <Test()> Public Sub UnaOrdenNuevaDelMenuSeGuardaConElAlquiler()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = AbrirAlquiler()
        Dim nueva As Object = Nothing
        Try
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() Expertis.ScreenSupport.Pantallas.Comando(form, "MnuNuevaOrden"))
            Assert.AreEqual("2", Expertis.ScreenSupport.Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "txtCodTrabajo").Text)
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() form.UpdateData())
            Dim dt As DataTable = New ObraTrabajo().Filter(New NumberFilterItem("IDObra", IDObra))
            Assert.AreEqual(New String() {"1", "2"}, (From r As DataRow In dt.Rows Order By CStr(r("CodTrabajo")) Select CStr(r("CodTrabajo"))).ToArray())
            nueva = (From r As DataRow In dt.Rows Where CStr(r("CodTrabajo")) = "2" Select r("IDTrabajo")).First()
        Finally
            Expertis.ScreenSupport.Pantallas.Cerrar()
            If nueva IsNot Nothing Then
                Dim t As New ObraTrabajo
                t.Delete(t.SelOnPrimaryKey(nueva))
            End If
        End Try
    End Sub

    <Test()> Public Sub UnaOrdenConMaterialEnProcesoNoSeBorra()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = AbrirAlquiler()
        Try
            Dim textos As List(Of String) = Expertis.ScreenSupport.Pantallas.Responder(Sub() Expertis.ScreenSupport.Pantallas.Comando(form, "MnuDeleteOrden"))
            StringAssert.Contains("Material en proceso", String.Join("|", textos))
            Assert.AreEqual(1, New ObraTrabajo().SelOnPrimaryKey(IDTrabajo).Rows.Count)
        Finally
            Expertis.ScreenSupport.Pantallas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub LasPersonasDeContactoSonLasDelAlquiler()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = AbrirAlquiler()
        Try
            Dim nombres As New List(Of String)
            Dim titulos As New List(Of String)
            Expertis.ScreenSupport.Pantallas.Accion(form, "Personas de Contacto", _
                Function(f As System.Windows.Forms.Form, texto As String)
                    titulos.Add(texto)
                    nombres.AddRange(Expertis.ScreenSupport.Pantallas.Columna(Expertis.ScreenSupport.Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(f, "GridContactos"), "Nombre"))
                    Return System.Windows.Forms.DialogResult.Cancel
                End Function)
            Assert.AreEqual(New String() {"Personas de Contacto - O78CLI"}, titulos.ToArray())
            Assert.AreEqual(New String() {"Ana Ruiz (jefa de obra)"}, nombres.ToArray())
        Finally
            Expertis.ScreenSupport.Pantallas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub LasIncidenciasDeFacturacionSonLasDelAlquiler()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = AbrirAlquiler()
        Try
            Dim incidencias As New List(Of String)
            Expertis.ScreenSupport.Pantallas.Accion(form, "Incidencias en la Facturación", _
                Function(f As System.Windows.Forms.Form, texto As String)
                    incidencias.AddRange(Expertis.ScreenSupport.Pantallas.Columna(Expertis.ScreenSupport.Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(f, "GridIncidencias"), "DescIncidenciasAlquiler"))
                    Return System.Windows.Forms.DialogResult.Cancel
                End Function)
            Assert.AreEqual(New String() {"Lluvia: obra parada"}, incidencias.ToArray())
        Finally
            Expertis.ScreenSupport.Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>
    ''' The deposit of the rental ALQ-003F (db/app/seed/71_078_FianzaAlquiler.sql) typed in its job's
    ''' card and posted ("Contabilizar Fianza": FianzaAlquiler.ADDFianza): its collection and the one
    ''' that compensates it are written, the deposit's posted with the own bank BP078 debited and the
    ''' customer's deposit account credited (templates FNZ073), and the job is left with its deposit
    ''' posted; "Descontabilizar Fianza" takes the entries out of the journal and the
    ''' collections away.
    ''' </summary>
    <Test()> Public Sub LaFianzaDeUnaOrdenSeContabilizaYSeDescontabiliza()
        Const IDTrabajoFianza As Integer = 300312
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Expertis.ScreenSupport.Pantallas.Abrir("OBALQUILER"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDTipoApunte", CInt(enumDiarioTipoApunte.CobroFianzaAlq)))
        Dim asiento As Func(Of String()) = Function() (From r As DataRow In New Cyrinex.Expertis.Business.Financiero.DiarioContable().Filter(f).Rows
                                                       Select CStr(r("IDCContable") & " " & r("DH") & " " & CDbl(r("ImpApunteA")))).ToArray()
        Try
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {300302}))
            Expertis.ScreenSupport.Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.NumericTextBox)(form, "txtFianza").Value = 500
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() Expertis.ScreenSupport.Pantallas.Comando(form, "mnuADDFianza"))
            Dim trabajo As DataRow = New ObraTrabajo().SelOnPrimaryKey(IDTrabajoFianza).Rows(0)
            Assert.IsTrue(CBool(trabajo("FianzaContabilizada")))
            Dim cobros As DataTable = New Cobro().Filter(New NumberFilterItem("IDObra", 300302))
            CollectionAssert.AreEquivalent({"500 1", "-500 0"}, (From r As DataRow In cobros.Rows Select CDbl(r("ImpVencimientoA")) & " " & CInt(r("Contabilizado"))).ToArray())
            f.Add(New NumberFilterItem("IDDocumento", CInt(trabajo("IDCobroContabilizacion"))))
            CollectionAssert.AreEquivalent({"572000078 D 500", "180000078 H -500"}, asiento())
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() Expertis.ScreenSupport.Pantallas.Comando(form, "mnuDeleteFianza"))
            CollectionAssert.IsEmpty(asiento())
            Assert.AreEqual(0, New Cobro().Filter(New NumberFilterItem("IDObra", 300302)).Rows.Count)
            Assert.IsFalse(CBool(New ObraTrabajo().SelOnPrimaryKey(IDTrabajoFianza).Rows(0)("FianzaContabilizada")))
        Finally
            Expertis.ScreenSupport.Pantallas.Cerrar()
        End Try
    End Sub

End Class
