' 008 BodegaCuadernoCampo: the state field notebook (Bodega > Cuaderno de Campo), its copy and the
' dump of the vineyard works into it, the specific zones, the agronomic data of operators and the
' notebook's masters, each opened from its menu item.
<TestFixture()> Partial Public Class CuadernoCampoTests

    Private Shared ReadOnly CuadernoAbierto As New Guid("00800000-0000-0000-0000-0000000000c1")
    Private Shared ReadOnly CuadernoCerrado As New Guid("00800000-0000-0000-0000-0000000000c2")
    Private Shared ReadOnly Finca As New Guid("00800000-0000-0000-0000-0000000000f1")

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function AbrirCuaderno() As SimpleMnto
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGCUADCAMPEST"), SimpleMnto)
        form.NavigateToPrimaryKey(New Object() {CuadernoAbierto})
        Application.DoEvents()
        Return form
    End Function

    Private Shared Function Lineas(ByVal bo As BusinessHelper, ByVal IDCuaderno As Guid) As DataTable
        Return bo.Filter(New GuidFilterItem("IDCuaderno", IDCuaderno))
    End Function

    Private Shared Sub BorrarCuaderno(ByVal IDCuaderno As Guid)
        For Each bo As BusinessHelper In New BusinessHelper() {New BdgCuadernoCampoEstatalParcelasAgro, New BdgCuadernoCampoEstatalFitosanitario, New BdgCuadernoCampoEstatalMOD}
            Dim dt As DataTable = Lineas(bo, IDCuaderno)
            If dt.Rows.Count > 0 Then bo.Delete(dt)
        Next
        Dim cab As New BdgCuadernoCampoEstatalCabecera
        Dim c As DataTable = cab.SelOnPrimaryKey(IDCuaderno)
        If c.Rows.Count > 0 Then cab.Delete(c)
    End Sub

    ''' <summary>
    ''' The notebook shows its crop parcel and its parcel treatment; a treatment added in the parcels'
    ''' treatments grid is saved with the form as a line of that kind (IDTipoRegistro 0).
    ''' </summary>
    <Test()> Public Sub CuadernoMuestraSusParcelasYTratamientosYGuardaUnTratamiento()
        Dim bo As New BdgCuadernoCampoEstatalFitosanitario
        Dim form As SimpleMnto = AbrirCuaderno()
        Try
            Assert.AreEqual("CC008-1", form.CurrentRow("NCuaderno"))
            Dim parcelas As Grid = Pantallas.Control(Of Grid)(form, "GridFincasSigpac")
            CollectionAssert.AreEqual(New String() {"F008-1"}, Pantallas.Columna(parcelas, "CFinca"))
            Dim tratamientos As Grid = Pantallas.Control(Of Grid)(form, "GridFitoParcela")
            CollectionAssert.AreEqual(New String() {"FITO008"}, Pantallas.Columna(tratamientos, "IDArticulo"))

            Dim data As DataTable = DirectCast(tratamientos.DataSource, DataTable)
            Dim r As DataRow = data.NewRow()
            r("IDCuaderno") = CuadernoAbierto
            r("IDTipoRegistro") = 0
            r("Fecha") = New Date(2026, 6, 2)
            r("IDFinca") = Finca
            r("IDArticulo") = "FITO008-B"
            r("Cantidad") = 8
            r("IDProblematicaFitosanitaria") = "MILDIU"
            data.Rows.Add(r)
            Pantallas.SinMensajes(Sub() form.UpdateData())

            Dim saved As DataRow() = Lineas(bo, CuadernoAbierto).Select("IDArticulo = 'FITO008-B'")
            Assert.AreEqual(1, saved.Length)
            Assert.AreEqual(0, CInt(saved(0)("IDTipoRegistro")))
            Assert.AreEqual("MILDIU", saved(0)("IDProblematicaFitosanitaria"))
            Assert.AreNotEqual(Guid.Empty, saved(0)("IDLinea"))
        Finally
            Pantallas.Cerrar()
            Dim dt As DataTable = bo.Filter(New StringFilterItem("IDArticulo", "FITO008-B"))
            If dt.Rows.Count > 0 Then bo.Delete(dt)
        End Try
    End Sub

    ''' <summary>
    ''' "Copiar Cuaderno de Explotación" with its dialog accepted copies the notebook into a new one
    ''' numbered from the notebooks' counter, with the parts ticked (its crop parcels, not its treatments);
    ''' the new notebook is shown.
    ''' </summary>
    <Test()> Public Sub CopiarCuadernoCreaOtroConLasPartesMarcadas()
        Dim form As SimpleMnto = AbrirCuaderno()
        Dim nuevo As Object = Nothing
        Try
            Dim textos As List(Of String) = Pantallas.Accion(form, "Copiar Cuaderno de Explotación",
                Function(f As Form, texto As String)
                    Dim copia As Cyrinex.Expertis.Application.ERP.BodegaCuadernoCampo.FrmCopiarCuaderno = TryCast(f, Cyrinex.Expertis.Application.ERP.BodegaCuadernoCampo.FrmCopiarCuaderno)
                    If copia IsNot Nothing Then
                        Pantallas.Campo(Of System.Windows.Forms.CheckBox)(copia, "chkFincas").Checked = True
                        Pantallas.Campo(Of System.Windows.Forms.CheckBox)(copia, "chkDatosGenerales").Checked = True
                        Pantallas.Campo(Of System.Windows.Forms.Button)(copia, "CmbAceptar").PerformClick()
                        Return DialogResult.OK
                    End If
                    Return DialogResult.Yes
                End Function)
            Assert.IsTrue(textos.Any(Function(t) t IsNot Nothing AndAlso t.Contains("se ha creado correctamente")), String.Join(" | ", textos))

            Dim cab As DataTable = New BdgCuadernoCampoEstatalCabecera().Filter(New StringFilterItem("NCuaderno", FilterOperator.NotEqual, "CC008-1"))
            Dim copias As DataRow() = cab.Select("RazonSocialExplotacion = 'Bodegas del Cerro' AND NCuaderno <> 'CC008-1'")
            Assert.AreEqual(1, copias.Length)
            nuevo = copias(0)("IDCuaderno")
            Assert.AreEqual("CC008-2", copias(0)("NCuaderno"))
            Assert.IsFalse(CBool(copias(0)("SoloLectura")))
            Assert.AreEqual(1, Lineas(New BdgCuadernoCampoEstatalParcelasAgro, nuevo).Rows.Count)
            Assert.AreEqual(0, Lineas(New BdgCuadernoCampoEstatalFitosanitario, nuevo).Rows.Count)
            Assert.AreEqual(nuevo, form.CurrentRow("IDCuaderno"))
        Finally
            Pantallas.Cerrar()
            If nuevo IsNot Nothing Then BorrarCuaderno(nuevo)
            Dim cnt As New Cyrinex.Expertis.Business.General.Contador
            Dim c As DataTable = cnt.SelOnPrimaryKey("CC008")
            c.Rows(0)("Contador") = 2
            cnt.Update(c)
        End Try
    End Sub

    ''' <summary>
    ''' The dump of the chosen works puts the operators (with their name) and the vineyards' parcels in
    ''' a notebook, each operator once (also when dumped again); dumping with "replace" leaves only the
    ''' new selection of that part.
    ''' </summary>
    <Test()> Public Sub ElVolcadoAñadeOperariosYParcelasYReemplazaLosDeLaParte()
        Dim mod_ As New BdgCuadernoCampoEstatalMOD
        Dim parcelas As New BdgCuadernoCampoEstatalParcelasAgro
        Dim cab As New BdgCuadernoCampoEstatalCabecera
        Dim nuevo As DataTable = cab.AddNewForm()
        Dim IDCuaderno As Guid = nuevo.Rows(0)("IDCuaderno")
        nuevo.Rows(0)("IDContador") = DBNull.Value
        nuevo.Rows(0)("NCuaderno") = "CC008-V"
        cab.Update(nuevo)
        Try
            Dim fincas As DataTable = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("vFrmBdgGenerarCuadernoCampoFincaSigpac", New GuidFilterItem("IDFinca", Finca))
            Dim datos As New BdgCuadernoCampoEstatalCabecera.VolcarDatosCuaderno
            datos.IDCuaderno = IDCuaderno
            datos.blnInsertar = True
            datos.blnOperarios = True
            datos.lstOperariosSelect = New List(Of String) From {"OP008", "OP008"}
            datos.blnFincas = True
            datos.dtFincasSelect = fincas
            Dim id As Guid = ExpertisApp.ExecuteTask(Of BdgCuadernoCampoEstatalCabecera.VolcarDatosCuaderno, Guid)(AddressOf BdgCuadernoCampoEstatalCabecera.VolcadoDatosCuaderno, datos)
            Assert.AreEqual(IDCuaderno, id)
            Dim ops As DataTable = Lineas(mod_, IDCuaderno)
            Assert.AreEqual(1, ops.Rows.Count)
            Assert.AreEqual("Aplicador de prueba", ops.Rows(0)("DescOperario"))
            ExpertisApp.ExecuteTask(Of BdgCuadernoCampoEstatalCabecera.VolcarDatosCuaderno, Guid)(AddressOf BdgCuadernoCampoEstatalCabecera.VolcadoDatosCuaderno, datos)
            Assert.AreEqual(2, Lineas(parcelas, IDCuaderno).Rows.Count)
            Assert.AreEqual(1, Lineas(mod_, IDCuaderno).Rows.Count)

            datos.blnInsertar = False
            datos.blnReemplazar = True
            datos.blnOperarios = False
            ExpertisApp.ExecuteTask(Of BdgCuadernoCampoEstatalCabecera.VolcarDatosCuaderno, Guid)(AddressOf BdgCuadernoCampoEstatalCabecera.VolcadoDatosCuaderno, datos)
            Dim p As DataTable = Lineas(parcelas, IDCuaderno)
            Assert.AreEqual(1, p.Rows.Count)
            Assert.AreEqual("120", p.Rows(0)("Parcela"))
            Assert.AreEqual(1, Lineas(mod_, IDCuaderno).Rows.Count)
        Finally
            BorrarCuaderno(IDCuaderno)
        End Try
    End Sub

    ''' <summary>
    ''' The generation lists the SIGPAC parcels of the municipality asked for; "Volcar Datos Cuaderno" with the
    ''' ticked parcel and notebook CC008-1 chosen in its dialog adds the parcel to the notebook.
    ''' </summary>
    <Test()> Public Sub GeneracionMuestraLasParcelasDeLaFincaYLasVuelcaEnElCuaderno()
        Dim parcelas As New BdgCuadernoCampoEstatalParcelasAgro
        Dim antes As Integer = Lineas(parcelas, CuadernoAbierto).Rows.Count
        Dim form As CIMntoBase = DirectCast(Pantallas.Abrir("BDGGENCUAD"), CIMntoBase)
        Try
            Dim tab As Janus.Windows.UI.Tab.UITab = Pantallas.Campo(Of Janus.Windows.UI.Tab.UITab)(form, "TabDatos")
            tab.SelectedTab = Pantallas.Campo(Of Janus.Windows.UI.Tab.UITabPage)(form, "TabPageFincasSigPac")
            Application.DoEvents()
            Pantallas.Campo(Of AdvSearch)(form, "advIDMunicipioSigpac").Text = "26-102"
            ' Its Load leaves it Detached: its first query only attaches it (its QueryExecuting's own
            ' rule), the next one loads the tab's grid.
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Dim grid As Grid = Pantallas.Campo(Of Grid)(form, "GridFincasSigpac")
            grid.CheckRecord(Pantallas.Fila(grid, "Parcela", "120"))
            Application.DoEvents()

            Dim textos As List(Of String) = Pantallas.Accion(form, "Volcar Datos Cuaderno",
                Function(f As Form, texto As String)
                    Dim volcar As Cyrinex.Expertis.Application.ERP.BodegaCuadernoCampo.FrmVolcarCuaderno = TryCast(f, Cyrinex.Expertis.Application.ERP.BodegaCuadernoCampo.FrmVolcarCuaderno)
                    If volcar IsNot Nothing Then
                        Dim cuaderno As AdvSearch = Pantallas.Campo(Of AdvSearch)(volcar, "fwiAdvCuaderno")
                        cuaderno.Value = CuadernoAbierto
                        cuaderno.Text = "CC008-1"
                        Pantallas.Campo(Of System.Windows.Forms.CheckBox)(volcar, "chkAñadir").Checked = True
                        Pantallas.Campo(Of System.Windows.Forms.Button)(volcar, "CmbAceptar").PerformClick()
                        Return DialogResult.OK
                    End If
                    Return DialogResult.No
                End Function)
            Assert.IsTrue(textos.Any(Function(t) t IsNot Nothing AndAlso t.Contains("se ha realizado correctamente")), String.Join(" | ", textos))
            Assert.AreEqual(antes + 1, Lineas(parcelas, CuadernoAbierto).Rows.Count)
        Finally
            Pantallas.Cerrar()
            For Each r As DataRow In Lineas(parcelas, CuadernoAbierto).Select("IDLinea <> '00800000-0000-0000-0000-0000000000b1'")
                parcelas.Delete(parcelas.SelOnPrimaryKey(r("IDLinea")))
            Next
        End Try
    End Sub

    ''' <summary>A read-only notebook is not editable: nothing is dumped into it.</summary>
    <Test()> Public Sub NoSeVuelcaEnUnCuadernoDeSoloLectura()
        Assert.IsFalse(ExpertisApp.ExecuteTask(Of Guid, Boolean)(AddressOf BdgCuadernoCampoEstatalCabecera.EsCuadernoEditable, CuadernoCerrado))
        Dim datos As New BdgCuadernoCampoEstatalCabecera.VolcarDatosCuaderno
        datos.IDCuaderno = CuadernoCerrado
        datos.blnOperarios = True
        datos.lstOperariosSelect = New List(Of String) From {"OP008"}
        Dim ex As Exception = Assert.Catch(Sub() ExpertisApp.ExecuteTask(Of BdgCuadernoCampoEstatalCabecera.VolcarDatosCuaderno, Guid)(AddressOf BdgCuadernoCampoEstatalCabecera.VolcadoDatosCuaderno, datos))
        StringAssert.Contains("no es editable", ex.Message)
        Assert.AreEqual(0, Lineas(New BdgCuadernoCampoEstatalMOD, CuadernoCerrado).Rows.Count)
    End Sub

End Class
