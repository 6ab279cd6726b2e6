' 054 RH, the events of the employee file's contract (its lookups narrowed to the contract's company
' or to the Social Security contract types in force, and showing their descriptions, the causes of
' leave of the type chosen) and the organisation charts dragged with the mouse. Each test makes its
' own employee and contract (Datos).
<TestFixture()> Public Class FichaTrabajadorEventosEvdTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub CerrarSesion()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarPantallas()
        Pantallas.Cerrar()
    End Sub

    ''' <summary>The employee file opened from its menu row on the employee.</summary>
    Private Function Ficha(ByVal id As String) As SimpleMnto
        Dim form As SimpleMnto = Nothing
        Dim textos As List(Of String) = Pantallas.Responder(Sub() form = DirectCast(ExpertisApp.OpenForm("RHOPER", New StringFilterItem("IDOperario", id)), SimpleMnto))
        Assert.IsEmpty(textos, String.Join(" | ", textos))
        Return form
    End Function

    Private Function Busqueda(ByVal form As Form, ByVal nombre As String) As AdvSearch
        Return Pantallas.Campo(Of AdvSearch)(form, nombre)
    End Function

    Private Function Etiqueta(ByVal form As Form, ByVal nombre As String) As String
        Return Pantallas.Campo(Of System.Windows.Forms.Control)(form, nombre).Text
    End Function

    <Test()> Public Sub ElContratoBuscaEnSuEmpresaMuestraLasDescripcionesYGuardaLaCategoria()
        Dim id As String = Trabajador()
        Dim c As Integer = Contrato(id, #1/2/2024#)
        Dim otra As String = NuevoCodigo("C", 6)
        Insertar(New Categoria(), "IDCategoria", otra, "DescCategoria", "De otra empresa", "IDEmpresa", EmpresaBajas)
        Dim form As SimpleMnto = Ficha(id)

        Pantallas.SinMensajes(Sub() Busqueda(form, "advIDSeccionContrato").Text = "ADM")
        Assert.AreEqual("Administración", Etiqueta(form, "ulDescSeccionContrato"))
        Pantallas.Responder(Sub() Busqueda(form, "advIDSeccionContrato").Text = SeccionBajas, DialogResult.OK)
        Assert.AreNotEqual("Bajas", Etiqueta(form, "ulDescSeccionContrato"), "a section of another company is not found")
        Pantallas.Responder(Sub() Busqueda(form, "advIDCategoria").Text = otra, DialogResult.OK)
        Assert.AreNotEqual("De otra empresa", Etiqueta(form, "ulDescCategoria"), "a category of another company is not found")

        Pantallas.SinMensajes(Sub()
                                  Busqueda(form, "advIDSeccionContrato").Text = "ADM"
                                  Busqueda(form, "advIDCategoria").Text = "AUX"
                              End Sub)
        Assert.AreEqual("Auxiliar", Etiqueta(form, "ulDescCategoria"))
        Pantallas.SinMensajes(Sub() form.UpdateData())
        Assert.AreEqual("Auxiliar", FilaContrato(c)("DescCategoria"))
    End Sub

    <Test()> Public Sub ElContratoSSOfreceSoloLosTiposVigentes()
        Dim id As String = Trabajador()
        Contrato(id, #1/2/2024#)
        Dim derogado As String = NuevoCodigo("S", 6)
        Insertar(New RHContratoSS(), "IDContratoSS", derogado, "DescContratoSS", "Derogado", "Vigente", False)
        Dim form As SimpleMnto = Ficha(id)

        Dim textos As List(Of String) = Pantallas.Responder(Sub() Busqueda(form, "advIDContratoSS").Text = derogado, DialogResult.OK)
        StringAssert.StartsWith("No se ha encontrado el valor", String.Join(" | ", textos), "a type not in force is not found")
        Pantallas.SinMensajes(Sub() Busqueda(form, "advIDContratoSS").Text = "401")
        Assert.AreEqual("Obra o servicio", Busqueda(form, "advIDContratoSS").SelectedRow()("DescContratoSS"))
    End Sub

    <Test()> Public Sub LaBajaOfreceLasCausasDeSuTipo()
        Dim id As String = Trabajador()
        Contrato(id, #1/2/2024#)
        Dim form As SimpleMnto = Ficha(id)

        Dim tipo As Cyrinex.Expertis.Engine.UI.ComboBox = Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxIDTipoBaja")
        Pantallas.SinMensajes(Sub() tipo.Value = "VOL")
        GetType(System.Windows.Forms.Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(tipo, New Object() {EventArgs.Empty})
        Dim causas As DataTable = DirectCast(Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxCausaBaja").DataSource, DataTable)
        CollectionAssert.AreEqual({"DIM"}, causas.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("IDCausaBaja"))).ToArray())
    End Sub

    ''' <summary>Presses the left button on the chart's panel and drags it up and left.</summary>
    Private Sub Arrastrar(ByVal panel As System.Windows.Forms.Panel)
        Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        GetType(System.Windows.Forms.Control).GetMethod("OnMouseDown", flags).Invoke(panel, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 100, 100, 0)})
        GetType(System.Windows.Forms.Control).GetMethod("OnMouseMove", flags).Invoke(panel, New Object() {New MouseEventArgs(MouseButtons.Left, 0, 60, 70, 0)})
        Application.DoEvents()
    End Sub

    <Test()> Public Sub LosOrganigramasSeArrastranConElRaton()
        Dim graf As Form = Nothing
        Pantallas.Responder(Sub() graf = ExpertisApp.OpenForm("RHGRAFORGANI", New StringFilterItem("IDEmpresa", Empresa)))
        Dim panel As System.Windows.Forms.Panel = Pantallas.Campo(Of System.Windows.Forms.Panel)(graf, "PaintPnl")
        panel.AutoScrollMinSize = New System.Drawing.Size(panel.ClientSize.Width * 3, panel.ClientSize.Height * 3)
        Arrastrar(panel)
        Assert.AreEqual(New System.Drawing.Point(-40, -30), panel.AutoScrollPosition)

        Dim org As New Cyrinex.Expertis.Application.ERP.RH.OrgEmpresa With {.IDEmpresa = Empresa}
        Try
            org.Show()
            Application.DoEvents()
            panel = Pantallas.Campo(Of System.Windows.Forms.Panel)(org, "PaintPnl")
            Dim aviso As System.Windows.Forms.Control = Pantallas.Campo(Of System.Windows.Forms.Control)(org, "lblToolTip")
            aviso.Visible = True
            panel.AutoScrollMinSize = New System.Drawing.Size(panel.ClientSize.Width * 3, panel.ClientSize.Height * 3)
            Arrastrar(panel)
            Assert.AreEqual(New System.Drawing.Point(-40, -30), panel.AutoScrollPosition)
            Assert.IsFalse(aviso.Visible, "off the boxes the box's tooltip hides")
        Finally
            org.Close()
        End Try
    End Sub

End Class
