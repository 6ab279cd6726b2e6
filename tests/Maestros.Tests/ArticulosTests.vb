' 004 Articulos: its screens opened from their menu items (Maestros > Artículos), on the rows of
' db/app/seed/50_004_Articulos.sql: each one shows a seeded row and saves one through its own
' business object; then the jobs of the update screens and the rules behind them (item copy, prices,
' lead times, order points, minimum lots, standard cost, item states, type criteria).
<TestFixture()> Public Class ArticulosTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
        Mensajes.Iniciar()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Mensajes.Parar()
        ShellSession.Close()
    End Sub

    <SetUp()> Public Sub Preparar()
        Mensajes.Textos.Clear()
        Mensajes.Respuesta = DialogResult.Yes
    End Sub

#Region " Mantenimientos "

    <Test()> Public Sub MntoTipoArticulosMuestraElTipoConSusFamiliasYGuardaUnoNuevo()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("MTIPOART"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"A4PT"})
            Assert.AreEqual("Producto terminado", form.CurrentRow("DescTipo"))
            CollectionAssert.Contains(Valores(DirectCast(Control(form, "jngFamilia"), Grid), "IDFamilia"), "A4F1")

            Comando(form, "NewRow")
            form.CurrentRow("IDTipo") = "A4TST"
            form.CurrentRow("DescTipo") = "Tipo de prueba"
            form.CurrentRow("Compra") = True
            Comando(form, "Ok")

            Dim saved As DataTable = New TipoArticulo().SelOnPrimaryKey("A4TST")
            Assert.AreEqual("Tipo de prueba", saved.Rows(0)("DescTipo"))
            Assert.IsTrue(CBool(saved.Rows(0)("Compra")))
        Finally
            ShellSession.CloseForms()
            Borrar(New TipoArticulo(), "A4TST")
        End Try
    End Sub

    <Test()> Public Sub MntoArticuloEstadoMuestraLosEstadosYGuardaUnoNuevo()
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("MARTESTADO"), GridMnto)
        Try
            CollectionAssert.Contains(Valores(form.Grid, "IDEstado"), "ACT")
            AñadirFila(form.Grid, "IDEstado", "A4X", "DescEstado", "Estado de prueba")
            form.UpdateData()
            Assert.AreEqual("Estado de prueba", New ArticuloEstado().SelOnPrimaryKey("A4X").Rows(0)("DescEstado"))
        Finally
            ShellSession.CloseForms()
            Borrar(New ArticuloEstado(), "A4X")
        End Try
    End Sub

    <Test()> Public Sub MntoArticuloCaracteristicasMuestraLosValoresYGuardaUnoNuevo()
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("MARTCARACT"), GridMnto)
        Try
            CollectionAssert.Contains(Valores(form.Grid, "IDCaracteristica1"), "RO")
            AñadirFila(form.Grid, "IDCaracteristica1", "VE", "DescCaracteristica1", "Verde")
            form.UpdateData()
            Assert.AreEqual("Verde", New CaracteristicaArticulo1().SelOnPrimaryKey("VE").Rows(0)("DescCaracteristica1"))
        Finally
            ShellSession.CloseForms()
            Borrar(New CaracteristicaArticulo1(), "VE")
        End Try
    End Sub

    <Test()> Public Sub MntoCaracteristicaMuestraLaCaracteristicaConSusValoresYGuardaUnaNueva()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("MCARACTERISTICA"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"A4COLOR"})
            Assert.AreEqual("Color", form.CurrentRow("DescCaracteristica"))
            CollectionAssert.Contains(Valores(DirectCast(Control(form, "GridValores"), Grid), "Valor"), "ROJO")

            Comando(form, "NewRow")
            form.CurrentRow("IDCaracteristica") = "A4TALLA"
            form.CurrentRow("DescCaracteristica") = "Talla"
            Comando(form, "Ok")
            Assert.AreEqual("Talla", New Caracteristica().SelOnPrimaryKey("A4TALLA").Rows(0)("DescCaracteristica"))
        Finally
            ShellSession.CloseForms()
            Borrar(New Caracteristica(), "A4TALLA")
        End Try
    End Sub

    <Test()> Public Sub UnaCaracteristicaDeEntradaConservaSuFormulaAlMostrarse()
        Poner(New Caracteristica(), New Object() {"A4COLOR"}, "IDFormula", "A4FORM")
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("MCARACTERISTICA"), SimpleMnto)
        Try
            ' From a characteristic of formula type (017's seed) to one of entry type.
            form.NavigateToPrimaryKey(New Object() {"C17ANCHO"})
            form.NavigateToPrimaryKey(New Object() {"A4COLOR"})
            Assert.AreEqual("A4FORM", DirectCast(Control(form, "AdvFormula"), AdvSearch).Text)
            Assert.AreEqual(RecordsState.Saved, form.RecordsState)
        Finally
            ShellSession.CloseForms()
            Poner(New Caracteristica(), New Object() {"A4COLOR"}, "IDFormula", DBNull.Value)
        End Try
    End Sub

    <Test()> Public Sub MntoArticuloCodificacionMuestraElCodigoYGuardaUnoNuevo()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("MNTOCODART"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"A4COD"})
            Assert.AreEqual("Código de muebles", form.CurrentRow("DescCodigo"))

            Comando(form, "NewRow")
            form.CurrentRow("IDCodigo") = "A4C2"
            form.CurrentRow("DescCodigo") = "Código de prueba"
            Comando(form, "Ok")
            Assert.AreEqual("Código de prueba", New CodificacionCabecera().SelOnPrimaryKey("A4C2").Rows(0)("DescCodigo"))
        Finally
            ShellSession.CloseForms()
            Borrar(New CodificacionCabecera(), "A4C2")
        End Try
    End Sub

    <Test()> Public Sub MntoTipoEstructurasMuestraElTipoConSusComponentesYGuardaUnoNuevo()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("MTIPOESTRUCTURA"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"A4STD"})
            Assert.AreEqual("Estructura estándar", form.CurrentRow("DescTipoEstructura"))
            CollectionAssert.Contains(Valores(DirectCast(Control(form, "gridEstructuras"), Grid), "IDComponente"), "A4-PATA")

            Comando(form, "NewRow")
            form.CurrentRow("IDTipoEstructura") = "A4T2"
            form.CurrentRow("DescTipoEstructura") = "Estructura de prueba"
            Comando(form, "Ok")
            Assert.AreEqual("Estructura de prueba", New TipoEstructura().SelOnPrimaryKey("A4T2").Rows(0)("DescTipoEstructura"))
        Finally
            ShellSession.CloseForms()
            Borrar(New TipoEstructura(), "A4T2")
        End Try
    End Sub

#End Region

#Region " Actualizaciones "

    <Test()> Public Sub CIActPrecioEstandarPoneElPrecioTecleadoAlArticuloMarcado()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("CIACTPRECIOSTD"), CIMnto)
        Try
            form.Execute()
            Valor(form, "cbOperacion", CInt(Cyrinex.Expertis.Business.BusinessEnum.enumPrecioEstandar.Nuevo_Precio))
            ' The percentage box of a fresh screen holds 0 (Janus); the stand-in's starts empty.
            Valor(form, "txtPorcentaje", 0)
            Marcar(form, "IDArticulo", "A4-MESA", 120)
            Accion(form, "Actualizar Precios")
            Assert.AreEqual(120, CDbl(New Articulo().SelOnPrimaryKey("A4-MESA").Rows(0)("PrecioEstandarA")))
            CollectionAssert.Contains(Mensajes.Textos, "Proceso finalizado correctamente.")
        Finally
            ShellSession.CloseForms()
            Poner(New Articulo(), New Object() {"A4-MESA"}, "PrecioEstandarA", 100)
        End Try
    End Sub

    <Test()> Public Sub CIActPrecioEstandarClteSubeElPrecioDelClienteUnPorcentaje()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("CIACTPRECIOCLTE"), CIMnto)
        Try
            form.Execute()
            Valor(form, "cbOperacion", CInt(Cyrinex.Expertis.Business.BusinessEnum.enumPrecioClte.Incremento))
            Valor(form, "txtValor", 10)
            Marcar(form, "IDCliente", "A4CLI")
            Accion(form, "Actualizar Precios")
            Assert.AreEqual(220, CDbl(New ArticuloClienteLinea().SelOnPrimaryKey("A4-MESA", "A4CLI", 1).Rows(0)("Precio")), 0.0001)
        Finally
            ShellSession.CloseForms()
            Poner(New ArticuloClienteLinea(), New Object() {"A4-MESA", "A4CLI", 1}, "Precio", 200)
        End Try
    End Sub

    <Test()> Public Sub CIActPrecioEstandarProvLlevaElDescuentoAlPrecio()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("CIACTPRECIOPROV"), CIMnto)
        Try
            form.Execute()
            Valor(form, "cbOperacion", CInt(Cyrinex.Expertis.Business.BusinessEnum.enumPrecioProv.Formula1))
            Marcar(form, "IDProveedor", "A4PROV")
            Accion(form, "Actualizar Precios")
            Dim linea As DataRow = New ArticuloProveedorLinea().SelOnPrimaryKey("A4-TABLERO", "A4PROV", 1).Rows(0)
            Assert.AreEqual(22.5, CDbl(linea("Precio")), 0.0001)
            Assert.AreEqual(0, CDbl(linea("Dto1")))
        Finally
            ShellSession.CloseForms()
            Poner(New ArticuloProveedorLinea(), New Object() {"A4-TABLERO", "A4PROV", 1}, "Precio", 25)
            Poner(New ArticuloProveedorLinea(), New Object() {"A4-TABLERO", "A4PROV", 1}, "Dto1", 10)
        End Try
    End Sub

    <Test()> Public Sub CIActPlazoPoneLosDiasDeCompraDados()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("CIACTPLAZO"), CIMnto)
        Try
            form.Execute()
            Valor(form, "cbOperacion", CInt(Cyrinex.Expertis.Business.BusinessEnum.enumPlazo.DiasCompra))
            Valor(form, "txtPlazo", 9)
            Marcar(form, "IDArticulo", "A4-PATA")
            Accion(form, "Actualizar Plazo Compra")
            Assert.AreEqual(9, CDbl(New Articulo().SelOnPrimaryKey("A4-PATA").Rows(0)("PlazoCompra")))
        Finally
            ShellSession.CloseForms()
            Poner(New Articulo(), New Object() {"A4-PATA"}, "PlazoCompra", 4)
        End Try
    End Sub

    <Test()> Public Sub CIActPuntoPedidoPoneElMismoPuntoATodasLasLineas()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("CIACTPUNTOPEDIDO"), CIMnto)
        Try
            form.Execute()
            Valor(form, "cbOperacion", CInt(Cyrinex.Expertis.Business.BusinessEnum.enumPuntoPedido.Unico))
            Valor(form, "txtPuntoPedido", 7)
            Marcar(form, "IDArticulo", "A4-MESA")
            Accion(form, "Actualizar Punto Pedido")
            Assert.AreEqual(7, CDbl(New ArticuloAlmacen().SelOnPrimaryKey("A4-MESA", "A4ALM").Rows(0)("PuntoPedido")))
        Finally
            ShellSession.CloseForms()
            Poner(New ArticuloAlmacen(), New Object() {"A4-MESA", "A4ALM"}, "PuntoPedido", 5)
        End Try
    End Sub

    <Test()> Public Sub CIActLoteMinimoPoneElLoteTecleadoEnCadaLinea()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("CIACTLOTEMINIMO"), CIMnto)
        Try
            form.Execute()
            Valor(form, "cbOperacion", CInt(Cyrinex.Expertis.Business.BusinessEnum.enumLoteMinimo.PorLinea))
            Marcar(form, "IDArticulo", "A4-PATA", 25)
            Accion(form, "Actualizar Lote Minimo")
            Assert.AreEqual(25, CDbl(New ArticuloAlmacen().SelOnPrimaryKey("A4-PATA", "A4ALM").Rows(0)("LoteMinimo")))
        Finally
            ShellSession.CloseForms()
            Poner(New ArticuloAlmacen(), New Object() {"A4-PATA", "A4ALM"}, "LoteMinimo", 100)
        End Try
    End Sub

    <Test()> Public Sub CIActualizarPrecioStdPoneElCosteDeLaEstructura()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("CIACTCOSTESTD"), CIMnto)
        Try
            form.Execute()
            Valor(form, "cbxFecha", Today)
            Marcar(form, "IDArticulo", "A4-MESA")
            Accion(form, "Actualizar Precio Estándar")
            ' A top at 30 and four legs at 5.
            Assert.AreEqual(50, CDbl(New Articulo().SelOnPrimaryKey("A4-MESA").Rows(0)("PrecioEstandarA")), 0.0001)
        Finally
            ShellSession.CloseForms()
            Poner(New Articulo(), New Object() {"A4-MESA"}, "PrecioEstandarA", 100)
        End Try
    End Sub

    <Test()> Public Sub CIEstadoArticulosCambiaElEstadoDeLosMarcados()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("CIESTADOARTICULOS"), CIMnto)
        Try
            form.Execute()
            Valor(form, "cmbEstado", "BAJ")
            Marcar(form, "IDArticulo", "A4-PATA")
            Accion(form, "Modificar Estado Artículo")
            Assert.AreEqual("BAJ", New Articulo().SelOnPrimaryKey("A4-PATA").Rows(0)("IDEstado"))
        Finally
            ShellSession.CloseForms()
            Poner(New Articulo(), New Object() {"A4-PATA"}, "IDEstado", "ACT")
        End Try
    End Sub

    <Test()> Public Sub CIEtiquetasMuestraLosArticulosConSuCodigoDeBarras()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("CIETIQUETAS"), CIMnto)
        Try
            form.Execute()
            Dim grid As Grid = DirectCast(Control(form, "Grid"), Grid)
            Dim i As Integer = Fila(grid, "IDArticulo", "A4-MESA")
            Assert.AreEqual("8400000000019", grid.GetRow(i).Cells("CodigoBarras").Value)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

#End Region

#Region " Reglas "

    <Test()> Public Sub CopiaArticuloCopiaElArticuloConSusAlmacenesProveedoresYComponentes()
        Dim data As New Articulo.DatosArtCopia
        data.IDArticulo = "A4-MESA"
        data.IDArticuloNew = "A4-MESA2"
        data.DescArticulo = "Mesa copiada"
        data.IDCaracteristicaArticulo1 = "AZ"
        data.InfoCopiar = New Articulo.InfoCopiaArticulo
        data.InfoCopiar.Clientes = False
        Try
            Assert.AreEqual("A4-MESA2", ExpertisApp.ExecuteTask(Of Articulo.DatosArtCopia, String)(AddressOf Articulo.CopiaArticulo, data))
            Dim art As DataRow = New Articulo().SelOnPrimaryKey("A4-MESA2").Rows(0)
            Assert.AreEqual("Mesa copiada", art("DescArticulo"))
            Assert.AreEqual("A4PT", art("IDTipo"))
            Assert.AreEqual("A4-MESA", art("IDArticuloPadre"))
            Assert.AreEqual("AZ", art("IDCaracteristicaArticulo1"))
            Dim alm As DataTable = New ArticuloAlmacen().SelOnPrimaryKey("A4-MESA2", "A4ALM")
            Assert.AreEqual(0, CDbl(alm.Rows(0)("StockFisico")), "el stock no se copia")
            Assert.AreEqual(2, New ArticuloEstructura().Filter(New StringFilterItem("IDArticulo", "A4-MESA2")).Rows.Count)
            Assert.AreEqual(0, New ArticuloClienteLinea().Filter(New StringFilterItem("IDArticulo", "A4-MESA2")).Rows.Count)
        Finally
            BorrarArticulo("A4-MESA2")
        End Try
    End Sub

    <Test()> Public Sub CopiaArticuloNoCreaUnCodigoQueYaExiste()
        Dim data As New Articulo.DatosArtCopia
        data.IDArticulo = "A4-MESA"
        data.IDArticuloNew = "A4-PATA"
        Dim ex As Exception = Assert.Catch(Sub() ExpertisApp.ExecuteTask(Of Articulo.DatosArtCopia, String)(AddressOf Articulo.CopiaArticulo, data))
        StringAssert.Contains("ya existe", ex.Message)
        Assert.AreEqual("Pata", New Articulo().SelOnPrimaryKey("A4-PATA").Rows(0)("DescArticulo"))
    End Sub

    <Test()> Public Sub GenerarArticulosCreaUnaCopiaPorCadaCombinacionDeCaracteristicas()
        Dim nuevos() As String = {"A4-MESA_RO_GR", "A4-MESA_RO_PE", "A4-MESA_AZ_GR", "A4-MESA_AZ_PE"}
        Dim form As New Cyrinex.Expertis.Application.ERP.Articulos.frmGenArticulosCaracts
        Try
            form.IDArticulo = "A4-MESA"
            form.DescArticulo = "Mesa"
            form.IDTipo = "A4PT"
            form.IDFamilia = "A4F1"
            form.Show()
            Application.DoEvents()
            For Each lista As String In New String() {"CtrlCheckList1", "CtrlCheckList2"}
                DirectCast(Control(Control(form, lista), "chkTodos"), System.Windows.Forms.CheckBox).Checked = True
            Next
            DirectCast(Control(form, "BtnRegenerar"), System.Windows.Forms.Button).PerformClick()
            Dim grid As Grid = DirectCast(Control(form, "GrdGenArticulos"), Grid)
            CollectionAssert.AreEquivalent(nuevos, Valores(grid, "IDArticuloFinal"))
            Assert.AreEqual("Mesa_Azul_Pequeño", grid.GetRow(Fila(grid, "IDArticuloFinal", "A4-MESA_AZ_PE")).Cells("DescArticuloFinal").Value)

            Mensajes.Dialogos("FrmCopiaArticulo") = Sub(f As Form) f.AcceptButton.PerformClick()
            DirectCast(Control(form, "BtnAceptar"), System.Windows.Forms.Button).PerformClick()
            Application.DoEvents()
            For Each id As String In nuevos
                Assert.AreEqual(1, New Articulo().SelOnPrimaryKey(id).Rows.Count, id)
            Next
            Dim azulPequeña As DataRow = New Articulo().SelOnPrimaryKey("A4-MESA_AZ_PE").Rows(0)
            Assert.AreEqual("AZ", azulPequeña("IDCaracteristicaArticulo1"))
            Assert.AreEqual("PE", azulPequeña("IDCaracteristicaArticulo2"))
        Finally
            Mensajes.Dialogos.Clear()
            form.Close()
            form.Dispose()
            For Each id As String In nuevos
                BorrarArticulo(id)
            Next
        End Try
    End Sub

    <Test()> Public Sub GenerarArticulosPideUnValorDeCadaCaracteristica()
        Dim form As New Cyrinex.Expertis.Application.ERP.Articulos.frmGenArticulosCaracts
        Try
            form.IDArticulo = "A4-MESA"
            form.DescArticulo = "Mesa"
            form.IDTipo = "A4PT"
            form.IDFamilia = "A4F1"
            form.Show()
            Application.DoEvents()
            DirectCast(Control(Control(form, "CtrlCheckList1"), "chkTodos"), System.Windows.Forms.CheckBox).Checked = True
            DirectCast(Control(form, "BtnRegenerar"), System.Windows.Forms.Button).PerformClick()
            CollectionAssert.Contains(Mensajes.Textos, "Seleccione al menos un valor en cada característica.")
            Assert.AreEqual(0, DirectCast(Control(form, "GrdGenArticulos"), Grid).RowCount)
        Finally
            form.Close()
            form.Dispose()
        End Try
    End Sub

    <Test()> Public Sub ElCriterioDeValoracionDelTipoPasaASusArticulos()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("MTIPOART"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"A4PT"})
            form.CurrentRow("CriterioValoracion") = CInt(Cyrinex.Expertis.Business.BusinessEnum.enumtaValoracion.taPrecioUltCompra)
            Comando(form, "Ok")
            StringAssert.Contains("¿Desea actualizar todos los articulos del mismo Tipo?", String.Join(" ", Mensajes.Textos))
            Assert.AreEqual(CInt(Cyrinex.Expertis.Business.BusinessEnum.enumtaValoracion.taPrecioUltCompra), CInt(New Articulo().SelOnPrimaryKey("A4-MESA").Rows(0)("CriterioValoracion")))
            Assert.AreEqual(CInt(Cyrinex.Expertis.Business.BusinessEnum.enumtaValoracion.taPrecioUltCompra), CInt(New TipoArticulo().SelOnPrimaryKey("A4PT").Rows(0)("CriterioValoracion")))
        Finally
            ShellSession.CloseForms()
            Poner(New TipoArticulo(), New Object() {"A4PT"}, "CriterioValoracion", CInt(Cyrinex.Expertis.Business.BusinessEnum.enumtaValoracion.taPrecioMedio))
            Poner(New Articulo(), New Object() {"A4-MESA"}, "CriterioValoracion", DBNull.Value)
        End Try
    End Sub

    <Test()> Public Sub ElRecalculoDelTipoLlevaASusArticulosElCriterioDelTipo()
        Dim antes As DataTable = New Articulo().Filter(New StringFilterItem("IDTipo", "A4PT"))
        Poner(New TipoArticulo(), New Object() {"A4PT"}, "CriterioValoracion", CInt(Cyrinex.Expertis.Business.BusinessEnum.enumtaValoracion.taPrecioUltCompra))
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("MTIPOART"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"A4PT"})
            form.CurrentRow("RecalcularValoracion") = CInt(Cyrinex.Expertis.Business.BusinessEnum.enumtaValoracionSalidas.taMantenerPrecio)
            Comando(form, "Ok")
            StringAssert.Contains("¿Desea actualizar todos los articulos del mismo Tipo?", String.Join(" ", Mensajes.Textos))
            Dim mesa As DataRow = New Articulo().SelOnPrimaryKey("A4-MESA").Rows(0)
            Assert.AreEqual(CInt(Cyrinex.Expertis.Business.BusinessEnum.enumtaValoracionSalidas.taMantenerPrecio), CInt(mesa("RecalcularValoracion")))
            Assert.AreEqual(CInt(Cyrinex.Expertis.Business.BusinessEnum.enumtaValoracion.taPrecioUltCompra), CInt(mesa("CriterioValoracion")))
        Finally
            ShellSession.CloseForms()
            Poner(New TipoArticulo(), New Object() {"A4PT"}, "CriterioValoracion", CInt(Cyrinex.Expertis.Business.BusinessEnum.enumtaValoracion.taPrecioMedio))
            Poner(New TipoArticulo(), New Object() {"A4PT"}, "RecalcularValoracion", CInt(Cyrinex.Expertis.Business.BusinessEnum.enumtaValoracionSalidas.taRecalcular))
            For Each dr As DataRow In antes.Rows
                Poner(New Articulo(), New Object() {dr("IDArticulo")}, "CriterioValoracion", dr("CriterioValoracion"))
                Poner(New Articulo(), New Object() {dr("IDArticulo")}, "RecalcularValoracion", dr("RecalcularValoracion"))
            Next
        End Try
    End Sub

    <Test()> Public Sub LasSubfamiliasDeUnaFamiliaSeGuardanDesdeElTipo()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("MTIPOART"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"A4PT"})
            Dim familias As Grid = DirectCast(Control(form, "jngFamilia"), Grid)
            familias.Row = Fila(familias, "IDFamilia", "A4F1")
            Dim vistas As New List(Of String)
            Mensajes.Dialogos("frmMntoSubfamilias") = Sub(f As Form)
                                                          Dim g As Grid = DirectCast(Control(f, "jngSubfamilia"), Grid)
                                                          vistas.AddRange(Valores(g, "IDSubFamilia"))
                                                          AñadirFila(g, "IDTipo", "A4PT", "IDFamilia", "A4F1", "IDSubfamilia", "A4S2", "DescSubfamilia", "Sillas")
                                                          DirectCast(Control(f, "CmbAceptar"), System.Windows.Forms.Button).PerformClick()
                                                      End Sub
            form.GetType().GetMethod("AbrirSubfamilia", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, Nothing)
            CollectionAssert.Contains(vistas, "A4S1")
            Assert.AreEqual("Sillas", New Subfamilia().SelOnPrimaryKey("A4PT", "A4F1", "A4S2").Rows(0)("DescSubfamilia"))
        Finally
            Mensajes.Dialogos.Clear()
            ShellSession.CloseForms()
            Borrar(New Subfamilia(), "A4PT", "A4F1", "A4S2")
        End Try
    End Sub

    <Test()> Public Sub UnCodigoDeBarrasDeOtroArticuloNoSeAnadeYUnoNuevoSeGuarda()
        Dim form As New Cyrinex.Expertis.Application.ERP.Articulos.FrmMultCodBarras
        Try
            form.IDArticulo = "A4-PATA"
            form.Show()
            Application.DoEvents()
            Dim texto As Cyrinex.Expertis.Engine.UI.TextBox = DirectCast(Control(form, "TxtCodBarras"), Cyrinex.Expertis.Engine.UI.TextBox)
            Dim anadir As System.Windows.Forms.Button = DirectCast(Control(form, "BtnAddCodBarras"), System.Windows.Forms.Button)
            texto.Text = "8400000000019"
            anadir.PerformClick()
            StringAssert.Contains("ya se añadió al artículo: A4-MESA", String.Join(" ", Mensajes.Textos))
            texto.Text = "8400000000026"
            anadir.PerformClick()
            DirectCast(Control(form, "BtnAceptar"), System.Windows.Forms.Button).PerformClick()
            Assert.AreEqual(1, New ArticuloCodigoBarras().SelOnPrimaryKey("A4-PATA", "8400000000026").Rows.Count)
        Finally
            form.Close()
            form.Dispose()
            Borrar(New ArticuloCodigoBarras(), "A4-PATA", "8400000000026")
        End Try
    End Sub

    <Test()> Public Sub UnCodigoDeBarrasLeidoDosVecesSeAnadeUnaVez()
        Dim form As New Cyrinex.Expertis.Application.ERP.Articulos.FrmMultCodBarras
        Try
            form.IDArticulo = "A4-PATA"
            form.Show()
            Application.DoEvents()
            Dim texto As Cyrinex.Expertis.Engine.UI.TextBox = DirectCast(Control(form, "TxtCodBarras"), Cyrinex.Expertis.Engine.UI.TextBox)
            Dim anadir As System.Windows.Forms.Button = DirectCast(Control(form, "BtnAddCodBarras"), System.Windows.Forms.Button)
            For i As Integer = 1 To 2
                texto.Text = "8400000000033"
                anadir.PerformClick()
            Next
            StringAssert.Contains("ya se añadió al artículo: A4-PATA", String.Join(" ", Mensajes.Textos))
            DirectCast(Control(form, "BtnAceptar"), System.Windows.Forms.Button).PerformClick()
            Assert.AreEqual(1, New ArticuloCodigoBarras().SelOnPrimaryKey("A4-PATA", "8400000000033").Rows.Count)
        Finally
            form.Close()
            form.Dispose()
            Borrar(New ArticuloCodigoBarras(), "A4-PATA", "8400000000033")
        End Try
    End Sub

    <Test()> Public Sub UnEstadoQueTienenArticulosNoSeBorra()
        Dim estado As New ArticuloEstado
        Dim ex As Exception = Assert.Catch(Sub() estado.Delete(estado.SelOnPrimaryKey("ACT")))
        StringAssert.Contains("está asignado a artículos", ex.Message)
        Assert.AreEqual(1, estado.SelOnPrimaryKey("ACT").Rows.Count)
    End Sub

    <Test()> Public Sub ElCambioAUnEstadoQueNoExisteSeRechaza()
        Dim data As New Articulo.DatosArticuloEstado(New List(Of String)(New String() {"A4-PATA"}), "NOEXISTE")
        Dim ex As Exception = Assert.Catch(Sub() ExpertisApp.ExecuteTask(Of Articulo.DatosArticuloEstado, Boolean)(AddressOf Articulo.ModificarArticuloEstado, data))
        StringAssert.Contains("no existe", ex.Message)
        Assert.AreEqual("ACT", New Articulo().SelOnPrimaryKey("A4-PATA").Rows(0)("IDEstado"))
    End Sub

    <Test()> Public Sub LosDiasDeFabricaSalenDelLoteYLaCapacidadDiaria()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("CIACTPLAZO"), CIMnto)
        Try
            form.Execute()
            Valor(form, "cbOperacion", CInt(Cyrinex.Expertis.Business.BusinessEnum.enumPlazo.DiasFabrica))
            Marcar(form, "IDArticulo", "A4-MESA")
            Accion(form, "Actualizar Plazo Fabrica")
            ' 3 days plus a lot of 10 at 5 a day.
            Assert.AreEqual(5, CDbl(New Articulo().SelOnPrimaryKey("A4-MESA").Rows(0)("PlazoFabricacion")))
        Finally
            ShellSession.CloseForms()
            Poner(New Articulo(), New Object() {"A4-MESA"}, "PlazoFabricacion", 3)
        End Try
    End Sub

#End Region

#Region " Ayudas "

    ''' <summary>A control of a screen (its Friend WithEvents property, found up the class chain).</summary>
    Private Shared Function Control(ByVal form As Object, ByVal nombre As String) As Object
        Dim t As Type = form.GetType()
        While t IsNot Nothing
            Dim p As Reflection.PropertyInfo = t.GetProperty(nombre, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.DeclaredOnly)
            If p IsNot Nothing Then Return p.GetValue(form, Nothing)
            t = t.BaseType
        End While
        Throw New ArgumentException(nombre)
    End Function

    ''' <summary>A click on a command of the screen's tool bar (NewRow, Ok, Delete, ...).</summary>
    Private Shared Sub Comando(ByVal form As Form, ByVal nombre As String)
        DirectCast(Control(form, nombre), Janus.Windows.UI.CommandBars.UICommand).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Runs one of the screen's actions (its FormActions, as the actions menu does).</summary>
    Private Shared Sub Accion(ByVal form As FormBase, ByVal nombre As String)
        Dim a As Cyrinex.Expertis.Engine.UI.Action = form.FormActions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = nombre)
        a.ActionSub.Invoke()
        Application.DoEvents()
        Console.WriteLine(nombre & ": " & String.Join(" // ", Mensajes.Textos))
    End Sub

    ''' <summary>Sets the value of an edit control of the screen (combo, number or date box).</summary>
    Private Shared Sub Valor(ByVal form As Form, ByVal nombre As String, ByVal v As Object)
        Dim c As Object = Control(form, nombre)
        CallByName(c, "Value", CallType.Let, v)
        Application.DoEvents()
    End Sub

    Private Shared Function Valores(ByVal grid As Grid, ByVal columna As String) As List(Of String)
        Return (From i As Integer In Enumerable.Range(0, grid.RowCount) Select CStr(grid.GetRow(i).Cells(columna).Value)).ToList()
    End Function

    Private Shared Function Fila(ByVal grid As Grid, ByVal columna As String, ByVal valor As String) As Integer
        Dim i As Integer = Valores(grid, columna).IndexOf(valor)
        Assert.GreaterOrEqual(i, 0, valor & " en " & columna & ": " & String.Join(",", Valores(grid, columna)) & " / " & String.Join(" // ", Mensajes.Textos))
        Return i
    End Function

    ''' <summary>Ticks the line of the query whose column has this value, with the value typed on the line.</summary>
    Private Shared Sub Marcar(ByVal form As CIMnto, ByVal columna As String, ByVal valor As String, Optional ByVal cantidad As Object = Nothing)
        Dim grid As Grid = DirectCast(Control(form, "Grid"), Grid)
        Dim i As Integer = Fila(grid, columna, valor)
        If cantidad IsNot Nothing Then grid.GetRow(i).Cells("CantidadMarca1").Value = cantidad
        form.CheckRecord(i)
        Application.DoEvents()
    End Sub

    Private Shared Sub AñadirFila(ByVal grid As Grid, ByVal ParamArray valores() As Object)
        Dim data As DataTable = DirectCast(grid.DataSource, DataTable)
        Dim dr As DataRow = data.NewRow()
        For i As Integer = 0 To valores.Length - 1 Step 2
            dr(CStr(valores(i))) = valores(i + 1)
        Next
        data.Rows.Add(dr)
    End Sub

    Private Shared Sub Borrar(ByVal bo As BusinessHelper, ByVal ParamArray clave() As Object)
        Dim dt As DataTable = bo.SelOnPrimaryKey(clave)
        If dt.Rows.Count > 0 Then bo.Delete(dt)
    End Sub

    ''' <summary>Removes an item made by a test with what was copied with it.</summary>
    Private Shared Sub BorrarArticulo(ByVal id As String)
        For Each bo As BusinessHelper In New BusinessHelper() {New ArticuloAlmacen(), New ArticuloProveedor(), New ArticuloProveedorLinea(), New ArticuloCliente(), New ArticuloClienteLinea(), New ArticuloUnidadAB(), New ArticuloEstructura()}
            Dim dt As DataTable = bo.Filter(New StringFilterItem("IDArticulo", id))
            If dt.Rows.Count > 0 Then bo.Delete(dt)
        Next
        Borrar(New Articulo(), id)
    End Sub

    Private Shared Sub Poner(ByVal bo As BusinessHelper, ByVal clave() As Object, ByVal campo As String, ByVal valor As Object)
        Dim dt As DataTable = bo.SelOnPrimaryKey(clave)
        dt.Rows(0)(campo) = valor
        bo.Update(dt)
    End Sub

#End Region

End Class

''' <summary>
''' Answers the message boxes the screens show (ExpertisApp.GenerateMessage) with Respuesta, and
''' keeps their texts, so that a job that asks or reports runs on without a user.
''' </summary>
Friend NotInheritable Class Mensajes
    Private Shared WithEvents mTimer As Timer
    Public Shared Respuesta As DialogResult = DialogResult.Yes
    Public Shared ReadOnly Textos As New List(Of String)
    ''' <summary>What to do with a dialog of this class name when it opens (once each time it shows).</summary>
    Public Shared ReadOnly Dialogos As New Dictionary(Of String, Action(Of Form))
    Private Shared ReadOnly Atendidos As New List(Of Form)

    Public Shared Sub Iniciar()
        mTimer = New Timer()
        mTimer.Interval = 100
        mTimer.Start()
    End Sub

    Public Shared Sub Parar()
        If mTimer IsNot Nothing Then mTimer.Stop() : mTimer.Dispose() : mTimer = Nothing
    End Sub

    Private Shared Sub mTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mTimer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Dialogos.ContainsKey(f.GetType().Name) AndAlso f.Visible AndAlso Not Atendidos.Contains(f) Then
                Atendidos.Add(f)
                Dialogos(f.GetType().Name).Invoke(f)
                Continue For
            End If
            If f.GetType().Name <> "MessageBoxForm" Then Continue For
            Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
            Textos.Add(CStr(f.GetType().GetField("msgbox_text", flags).GetValue(f)))
            Dim botones() As System.Windows.Forms.Button = DirectCast(f.GetType().GetField("buttons", flags).GetValue(f), System.Windows.Forms.Button())
            Dim boton As System.Windows.Forms.Button = botones.FirstOrDefault(Function(b) b IsNot Nothing AndAlso b.DialogResult = Respuesta)
            If boton Is Nothing Then boton = botones.First(Function(b) b IsNot Nothing)
            boton.PerformClick()
        Next
    End Sub
End Class
