' 011 Calidad: the suppliers' quality certificates and the mass update of the delivery notes'
' demerits, opened from their menu items in the fixture's Shell session.
Partial Public Class CalidadPantallasTests

    ''' <summary>The approved supplier shows its ISO 9001 certificate; a new certificate number typed in the grid is kept on the supplier.</summary>
    <Test()> Public Sub CICCProveedorMuestraElCertificadoYGuardaUnCambio()
        Dim bo As New Proveedor
        Dim form As CIMnto = DirectCast(Abrir("CICCPROVEEDOR"), CIMnto)
        Try
            ' The approved suppliers, as the user picks them.
            Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "CmbHomologable").Value = enumBoolean.Si
            form.Execute()
            Application.DoEvents()
            Dim dt As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Assert.AreEqual(1, dt.Select("IDProveedor = 'CALPROV'").Length, String.Join(" / ", Dialogos))
            Dim fila As DataRow = dt.Select("IDProveedor = 'CALPROV'")(0)
            Assert.AreEqual("ES-9001-112", fila("NCertificado"), String.Join(" / ", Dialogos))
            Assert.AreEqual("ISO 9001", fila("DescReferencial"))
            fila("NCertificado") = "ES-9001-113"
            form.UpdateData()
            Assert.AreEqual("ES-9001-113", bo.SelOnPrimaryKey("CALPROV").Rows(0)("NCertificado"), String.Join(" / ", Dialogos))
        Finally
            ShellSession.CloseForms()
            Dim dt As DataTable = bo.SelOnPrimaryKey("CALPROV")
            dt.Rows(0)("NCertificado") = "ES-9001-112"
            bo.Update(dt)
        End Try
    End Sub

    ''' <summary>The late delivery rated with a slight demerit (5) takes the grave one (10) given to all the lines listed.</summary>
    <Test()> Public Sub CIActMasivaDaElNuevoDemeritoALasLineasListadas()
        Dim bo As New AlbaranCompraValoracion
        Dim form As CIMnto = DirectCast(Abrir("CIACTMASIVADEM"), CIMnto)
        Try
            Control(Of AdvSearch)(form, "AdvProveedor").Value = "CALPROV"
            Control(Of NumericTextBox)(form, "NtbDiferenciaDesde").Value = 0
            Control(Of NumericTextBox)(form, "NtbDiferenciaHasta").Value = 99
            form.Execute()
            Application.DoEvents()
            CollectionAssert.AreEqual(New String() {"110001"}, Campo(form.Grid, "IDValoracion"), String.Join(" / ", Dialogos))
            Control(Of AdvSearch)(form, "AdvNuevoDemerito").Text = "10"
            Control(Of AdvSearch)(form, "AdvNuevoDemerito").Value = 10
            form.GetType().GetMethod("ActualizarDemerito", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, Nothing)
            Application.DoEvents()
            Assert.AreEqual(10, CInt(bo.SelOnPrimaryKey(110001).Rows(0)("IDDemerito")), String.Join(" / ", Dialogos))
            CollectionAssert.Contains(Dialogos, "Proceso finalizado correctamente.")
        Finally
            ShellSession.CloseForms()
            Dim dt As DataTable = bo.SelOnPrimaryKey(110001)
            dt.Rows(0)("IDDemerito") = 5
            bo.Update(dt)
        End Try
    End Sub

End Class

' The suppliers' rating.
Partial Public Class CalidadPantallasTests

    ''' <summary>The supplier rated A over last year is listed with its grade, result and the period rated.</summary>
    <Test()> Public Sub ProveedorValoracionMuestraLaCalificacionActual()
        Dim form As CIMntoBase = DirectCast(Abrir("PROVVALORACION"), CIMntoBase)
        Try
            Control(Of AdvSearch)(form, "AdvProveedor").Value = "CALPROV"
            form.Execute()
            Application.DoEvents()
            Dim grid As Grid = Control(Of Grid)(form, "Grid")
            Dim dt As DataTable = DirectCast(grid.DataSource, DataTable)
            Assert.AreEqual(1, dt.Rows.Count, String.Join(" / ", Dialogos))
            Assert.AreEqual("A", dt.Rows(0)("IDCalificacion"))
            Assert.AreEqual(96.0, CDbl(dt.Rows(0)("ResultadoActual")))
            Assert.AreEqual(New Date(2025, 12, 31), CDate(dt.Rows(0)("FechaHastaCalificada")))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>
    ''' The detail of the rating, over this year's notes: the late note, its line's article and the
    ''' criterion it was rated by with its demerit (5), which is not the parameter's (1), so the note is
    ''' red.
    ''' </summary>
    <Test()> Public Sub ProveedorValoracionDetallaLosDemeritosDeLosAlbaranes()
        Dim form As CIMntoBase = DirectCast(Abrir("PROVVALORACION"), CIMntoBase)
        Try
            Control(Of AdvSearch)(form, "AdvProveedor").Value = "CALPROV"
            form.Execute()
            Dim tab As Cyrinex.Expertis.Engine.UI.Tab = Control(Of Cyrinex.Expertis.Engine.UI.Tab)(form, "TbcConsulta")
            tab.SelectedTab = tab.TabPages("Detalle")
            Control(Of CalendarBox)(form, "ClbFechaDesde").Value = New Date(2026, 1, 1)
            Control(Of CalendarBox)(form, "ClbFechaHasta").Value = New Date(2026, 12, 31)
            form.Execute()
            Application.DoEvents()
            Dim arbol As TreeView = Control(Of TreeView)(form, "TvDetalles")
            Assert.AreEqual(1, arbol.Nodes.Count, String.Join(" / ", Dialogos))
            StringAssert.StartsWith("Albarán: AC011-1", arbol.Nodes(0).Text)
            Assert.AreEqual(System.Drawing.Color.Red, arbol.Nodes(0).ForeColor)
            Assert.AreEqual("Artículo: CAL-VALV , Válvula de bola", arbol.Nodes(0).Nodes(0).Text)
            StringAssert.StartsWith("Puntuación: 5", arbol.Nodes(0).Nodes(0).Nodes(0).Text)
            StringAssert.EndsWith("Plazo de entrega", arbol.Nodes(0).Nodes(0).Nodes(0).Text)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

End Class

' The supplier incident's lists.
Partial Public Class CalidadPantallasTests

    <Test()> Public Sub MntoIncidenciaProveedorOfreceLosDemeritos()
        Dim form As SimpleMnto = DirectCast(Abrir("MCINCEXT"), SimpleMnto)
        Try
            Dim demeritos As DataTable = DirectCast(Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "CmbDemerito").DataSource, DataTable)
            CollectionAssert.IsSubsetOf(New Integer() {1, 5, 10}, demeritos.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("IDDemerito"))).ToList())
            Assert.IsNotNull(Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "CmbTipoIncidencia").DataSource)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

End Class

' The procedures' audits.
Partial Public Class CalidadPantallasTests

    ''' <summary>The 2026 internal audit shows its purchasing procedure's line with its auditor; its description changed is saved.</summary>
    <Test()> Public Sub MntoAuditoriaProcedimientoMuestraSusLineasYLaGuarda()
        Dim bo As New AuditoriaProcedimiento
        Dim form As SimpleMnto = DirectCast(Abrir("MAUDITPROC"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"AUP-2026"})
            Application.DoEvents()
            Assert.AreEqual("Auditoría interna 2026", form.CurrentRow("DescAuditoria"), String.Join(" / ", Dialogos))
            Dim grid As Grid = Control(Of Grid)(form, "GridAudi")
            CollectionAssert.AreEqual(New String() {"PC-01"}, Campo(grid, "IDProcedimiento"))
            Assert.AreEqual("Auditor interno", CStr(grid.GetRow(0).Cells("DescAuditor").Value))
            form.CurrentRow("DescAuditoria") = "Auditoría interna anual 2026"
            form.UpdateData()
            Assert.AreEqual("Auditoría interna anual 2026", bo.SelOnPrimaryKey("AUP-2026").Rows(0)("DescAuditoria"), String.Join(" / ", Dialogos))
        Finally
            ShellSession.CloseForms()
            Dim dt As DataTable = bo.SelOnPrimaryKey("AUP-2026")
            dt.Rows(0)("DescAuditoria") = "Auditoría interna 2026"
            bo.Update(dt)
        End Try
    End Sub

End Class

' The quality system's procedures.
Partial Public Class CalidadPantallasTests

    ''' <summary>
    ''' The purchasing procedure shows its quality check and no implementation one; copying the check
    ''' types links every check to it; its text typed is saved.
    ''' </summary>
    <Test()> Public Sub MntoProcedimientoMuestraSusChequeosCopiaLosTiposYLoGuarda()
        Dim bo As New Procedimiento
        Dim pc As New ProcedimientoChequeo
        Dim form As SimpleMnto = DirectCast(Abrir("MPROCEDIMIENTO"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"PC-01"})
            Application.DoEvents()
            Assert.AreEqual("Control de compras", form.CurrentRow("DescProcedimiento"), String.Join(" / ", Dialogos))
            Dim calidad As DataTable = DirectCast(Control(Of Grid)(form, "GridChequeoCalidad").DataSource, DataTable)
            CollectionAssert.AreEqual(New String() {"CHQ-DOC"}, calidad.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("IDChequeo"))).ToList())
            Assert.AreEqual(0, DirectCast(Control(Of Grid)(form, "GridChequeoImplantacion").DataSource, DataTable).Rows.Count)

            form.GetType().GetMethod("AccionCopiarTiposChequeo", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, Nothing)
            Dim enlazados As List(Of String) = pc.Filter(New StringFilterItem("IDProcedimiento", "PC-01")).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("IDChequeo"))).ToList()
            CollectionAssert.IsSubsetOf(New String() {"CHQ-DOC", "CHQ-IMP"}, enlazados)

            form.CurrentRow("Texto") = "Compras a proveedores homologados"
            form.UpdateData()
            Assert.AreEqual("Compras a proveedores homologados", bo.SelOnPrimaryKey("PC-01").Rows(0)("Texto"), String.Join(" / ", Dialogos))
        Finally
            ShellSession.CloseForms()
            Dim dt As DataTable = pc.Filter(New StringFilterItem("IDProcedimiento", "PC-01"))
            For Each r As DataRow In dt.Select("IDProcChequeo <> 110001")
                pc.Delete(pc.SelOnPrimaryKey(r("IDProcChequeo")))
            Next
            Dim p As DataTable = bo.SelOnPrimaryKey("PC-01")
            p.Rows(0)("Texto") = DBNull.Value
            bo.Update(p)
        End Try
    End Sub

    ''' <summary>The procedure's document browsed for and the file dialog cancelled: the document typed stays.</summary>
    <Test()> Public Sub MntoProcedimientoConservaElDocumentoAlCancelarElExamen()
        Dim form As SimpleMnto = DirectCast(Abrir("MPROCEDIMIENTO"), SimpleMnto)
        Contestador.Stop()
        Try
            form.NavigateToPrimaryKey(New Object() {"PC-01"})
            Application.DoEvents()
            Control(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "TxtArchivo").Text = "compras.pdf"
            Pantallas.Responder(Sub() Control(Of System.Windows.Forms.Button)(form, "CmdPath").PerformClick(), DialogResult.Cancel)
            Assert.AreEqual("compras.pdf", Control(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "TxtArchivo").Text)
        Finally
            Contestador.Start()
            ShellSession.CloseForms()
        End Try
    End Sub

End Class

' The articles' FMEA.
Partial Public Class CalidadPantallasTests

    ''' <summary>The valve's assembly operation leads to its leak failure mode (severity 7, detection 4), and the mode to its cause with its risk number.</summary>
    <Test()> Public Sub AMFEMuestraLosModosDeFalloDeLaOperacionYSusCausas()
        Dim form As SimpleMnto = DirectCast(Abrir("MAMFE"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"CAL-VALV"})
            Application.DoEvents()
            Dim ruta As Grid = Control(Of Grid)(form, "GridRuta")
            CollectionAssert.Contains(Campo(ruta, "IDRutaOp"), "110001", String.Join(" / ", Dialogos))
            ruta.Row = Campo(ruta, "IDRutaOp").IndexOf("110001")
            form.GetType().GetMethod("GridRuta_SelectionChanged", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, New Object() {ruta, EventArgs.Empty})
            Dim modos As Grid = Control(Of Grid)(form, "GridTipoFallo")
            CollectionAssert.AreEqual(New String() {"110001"}, Campo(modos, "IDModoFallo"))
            Assert.AreEqual(7, CInt(modos.GetRow(0).Cells("MaximaGravedad").Value))
            Assert.AreEqual(4, CInt(modos.GetRow(0).Cells("MaximaDeteccion").Value))
            modos.Row = 0
            form.GetType().GetMethod("GridTipoFallo_SelectionChanged", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, New Object() {modos, EventArgs.Empty})
            Dim causas As Grid = Control(Of Grid)(form, "GridCausa")
            CollectionAssert.AreEqual(New String() {"110001"}, Campo(causas, "IDCausa"))
            Assert.AreEqual(84.0, CDbl(causas.GetRow(0).Cells("NPR").Value))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

End Class

' The parts per million claimed by customer and article.
Partial Public Class CalidadPantallasTests

    ''' <summary>The customer's 2 valves claimed of 1000 invoiced are 2000 parts per million.</summary>
    <Test()> Public Sub CIPPMClienteArticuloCalculaLasPiezasPorMillonReclamadas()
        Dim form As CIMnto = DirectCast(Abrir("CIPPMCLIART"), CIMnto)
        Try
            Control(Of AdvSearch)(form, "AdvCliente").Value = "CALCLI"
            form.Execute()
            Application.DoEvents()
            Dim dt As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim filas() As DataRow = dt.Select("IDArticulo = 'CAL-VALV'")
            Assert.AreEqual(1, filas.Length, String.Join(" / ", Dialogos))
            Assert.AreEqual(1000.0, CDbl(filas(0)("CantidadFacturada")))
            Assert.AreEqual(2.0, CDbl(filas(0)("CantidadReclamada")))
            Assert.AreEqual(2000L, CLng(filas(0)("PPM")))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

End Class

' The quality assurance plans.
Partial Public Class CalidadPantallasTests

    ''' <summary>The valve's plan shows its customer, its accepted initial samples and its planning element with its responsible; its description changed is saved.</summary>
    <Test()> Public Sub MntoPacMuestraElPlanConSuAceptacionYLoGuarda()
        Dim bo As New Pac
        Dim form As SimpleMnto = DirectCast(Abrir("MPAC"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"PAC-0001"})
            Application.DoEvents()
            Assert.AreEqual("CALCLI", form.CurrentRow("IDCliente"), String.Join(" / ", Dialogos))
            Dim aceptacion As Grid = Control(Of Grid)(form, "GridPacAceptacion")
            CollectionAssert.AreEqual(New String() {"Muestras iniciales"}, Campo(aceptacion, "Texto"))
            Assert.AreEqual(1, CInt(aceptacion.GetRow(0).Cells("Aceptado").Value))
            Dim elementos As Grid = Control(Of Grid)(form, "GridPacElementoLinea")
            CollectionAssert.AreEqual(New String() {"Responsable de calidad"}, Campo(elementos, "DescResponsable"))
            form.CurrentRow("DescPac") = "Plan de aseguramiento de la válvula de bola"
            form.UpdateData()
            Assert.AreEqual("Plan de aseguramiento de la válvula de bola", bo.SelOnPrimaryKey("PAC-0001").Rows(0)("DescPac"), String.Join(" / ", Dialogos))
        Finally
            ShellSession.CloseForms()
            Dim dt As DataTable = bo.SelOnPrimaryKey("PAC-0001")
            dt.Rows(0)("DescPac") = "Plan de la válvula de bola"
            bo.Update(dt)
        End Try
    End Sub

End Class
