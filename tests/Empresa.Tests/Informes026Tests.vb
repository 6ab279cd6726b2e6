' 026 Empresa: CIEMPRESAS' "Generar Etiquetas" prints the ticked accounts' address labels from the
' sheet's position picked in its dialog; CIEMPAVANZADAS' mass mail lists the mails not sent.
<TestFixture()> Public Class Informes026Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    <Test()> Public Sub GenerarEtiquetasImprimeLasCuentasMarcadasDesdeLaPosicionElegida()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CIEMPRESAS"), CIMnto)
        Ayudas.SinMensajes(Sub() form.Execute())
        Dim empresa As String = CStr(DirectCast(form.Grid.GetRow(0).DataRow, DataRowView)("IDEmpresa"))
        form.CheckRecord(0)
        Ayudas.Accion(form, "Generar Etiquetas", Function(t) DialogResult.OK,
                      Sub(f) Ayudas.Control(Of System.Windows.Forms.Button)(f, "Posicion1").PerformClick())
        Dim etiquetas As DataTable = Ayudas.Informe()
        ' Position 1 leaves the sheet's first label blank.
        Assert.IsTrue(CBool(etiquetas.Rows(0)("Vacio")))
        Assert.AreEqual(empresa, etiquetas.Rows(1)("IDEmpresa"))
    End Sub

    ''' <summary>The activities' seeded account points at a port nothing listens on: the send fails.</summary>
    <Test()> Public Sub EnvioMasivoFallidoImprimeLosCorreosNoEnviados()
        Dim form As CIMntoBase = DirectCast(Ayudas.Abrir("CIEMPAVANZADAS"), CIMntoBase)
        Dim tab As Janus.Windows.UI.Tab.UITab = Ayudas.Control(Of Janus.Windows.UI.Tab.UITab)(form, "TabDatos")
        tab.SelectedTab = tab.TabPages("Actividades")
        Ayudas.Control(Of AdvSearch)(form, "AdvIDEmpresa").Value = "EMP260001"
        Ayudas.SinMensajes(Sub() form.Execute())
        ' The seeded visit only: other tests add activities to this company.
        Dim g As Grid = Ayudas.Control(Of Grid)(form, "GridActividades")
        For i As Integer = 0 To g.RowCount - 1
            If CInt(DirectCast(g.GetRow(i).DataRow, DataRowView)("IDActividad")) = 260201 Then g.CheckRecord(i)
        Next
        ' The messages are answered Yes, the mail, password, errors and print dialogs accepted, and the
        ' progress window left to close itself.
        Ayudas.Accion(form, "Envío masivo de mails", Function(t) DialogResult.Yes,
                         Sub(f)
                             If f.GetType().Name = "frmSendMail" OrElse f.GetType().Name = "FrmPassword" OrElse f.GetType().Name = "frmMostrarErrores" OrElse f.GetType().Name = "PromptUserDialog" Then
                                 f.DialogResult = DialogResult.OK
                                 f.Close()
                             End If
                         End Sub)
        Dim errores As DataTable = Ayudas.Informe()
        Assert.AreEqual("elena.martin@talleresnorte.example", errores.Rows(0)("Mail"))
    End Sub

End Class
