' 002 AlbaranVenta: the reports printed from the Shell as a user prints them: MALB's print
' command lists the valued note of services and the quality certificate (each refused where its
' handler says), and NOTATRANSP's "Imprimir Nota" binds the notes it groups, or those of every company;
' its valued note (AV) prints the note through the auxiliary table. CIGASTDIST's distributors'
' letter, with its dialog's dates, and commissions list print by the credit notes' invoices it shows.
<TestFixture()> Public Class Informes002Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    Private Shared Function Visores() As Integer
        Return ShellSession.Shell.MdiChildren.Count(Function(f) f.GetType().Name = "ReportViewer")
    End Function

    Private Shared Function Albaran() As SimpleMnto
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("MALB"), SimpleMnto)
        Ayudas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {990021}))
        Return form
    End Function

    ''' <summary>The valued note of services prints a note of the services' type (TALBSERV) only.</summary>
    <Test()> Public Sub ElAlbaranDeServiciosValoradoSoloSeImprimeEnUnAlbaranDeServicios()
        Dim form As SimpleMnto = Albaran()
        Dim antes As Integer = Visores()
        Ayudas.Imprimir(form, "ALBSERVAL")
        Assert.AreEqual(antes, Visores())
        Ayudas.Valor(form, "AdvTipoAlbaran", "V002S")
        Ayudas.Imprimir(form, "ALBSERVAL")
        StringAssert.Contains("990021", CStr(Ayudas.Documento().RecordSelectionFormula))
    End Sub

    ''' <summary>The certificate of a customer without one is refused with its message; with it ticked, it prints the note.</summary>
    <Test()> Public Sub ElCertificadoDeCalidadPideQueElClienteLoTenga()
        Dim form As SimpleMnto = Albaran()
        CollectionAssert.AreEqual({"El cliente no tiene certificado de calidad"}, Ayudas.Imprimir(form, "VRPTCERTIFICADOCALIDAD"))
        CallByName(form.Controls.Find("ChkCertificadoCalidad", True)(0), "Checked", CallType.Let, True)
        Ayudas.Imprimir(form, "VRPTCERTIFICADOCALIDAD")
        StringAssert.Contains("990021", CStr(Ayudas.Documento().RecordSelectionFormula))
    End Sub

    ''' <summary>The valued note prints the note through the auxiliary table: the viewer's process holds it, a row a copy of the note's two.</summary>
    <Test()> Public Sub ElAlbaranValoradoImprimeElAlbaranConSusCopias()
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("MALB"), SimpleMnto)
        Ayudas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {1130001}))
        CollectionAssert.AreEqual({"Opciones del informe"}, Ayudas.Imprimir(form, "AV"))
        Dim proceso As String = CStr(Ayudas.Documento().RecordSelectionFormula).Split("'"c)(1)
        Dim aux As DataTable = New DataEngine().Filter("xPrintingAuxiliarTable", New GuidFilterItem("IdProcess", New Guid(proceso)))
        CollectionAssert.AreEqual({1130001, 1130001}, aux.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("NumericLink"))).ToArray())
    End Sub

    Private Shared Sub Sql(ByVal texto As String)
        Using TestSession.EnterCall()
            AdminData.Execute(texto, ExecuteCommand.ExecuteNonQuery, False)
        End Using
    End Sub

    ''' <summary>"Imprimir Nota" of the two notes of one carrier's note: one line, their boxes summed and their range; of every company, each note ticked with a note.</summary>
    <Test()> Public Sub ImprimirNotaAgrupaLosAlbaranesDeUnaNota()
        Sql("UPDATE tbAlbaranVentaCabecera SET IDDireccion = 990027, IDFormaEnvio = 'PRO', NotaTransportista = 'NT46', NBultos = IDAlbaran - 990018 WHERE IDAlbaran IN (990021, 990022)")
        Try
            Dim form As CIMnto = DirectCast(Ayudas.Abrir("NOTATRANSP"), CIMnto)
            Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "CmbEmpresaNota").Value = Nothing
            Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "CmbEmpresaDAA").Value = Nothing
            ' The notes with a carrier's note as well ("Todos", as the DAA's box shows).
            Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "CmbEntregados").Value = Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "CmbTieneDAA").Value
            Ayudas.SinMensajes(Sub() form.Execute())
            Ayudas.Marcar(form, "IDAlbaran", "990021")
            Ayudas.Marcar(form, "IDAlbaran", "990022")
            Ayudas.Accion(form, "Imprimir Nota", Function(t) DialogResult.OK)
            Dim nota As DataTable = Ayudas.Informe()
            Assert.AreEqual(1, nota.Rows.Count)
            Assert.AreEqual({7.0, 990021.0, 990022.0}, {CDbl(nota.Rows(0)("totcajas")), CDbl(nota.Rows(0)("IDAlbaranDesde")), CDbl(nota.Rows(0)("IDAlbaranHasta"))})

            CallByName(form.Controls.Find("ChkMultiEmpresa", True)(0), "Checked", CallType.Let, True)
            Ayudas.Accion(form, "Imprimir Nota", Function(t) DialogResult.OK)
            CollectionAssert.AreEquivalent({"990021", "990022"}, (From r As DataRow In Ayudas.Informe().Rows Select CStr(r("IDAlbaran"))).ToList())
        Finally
            Sql("UPDATE tbAlbaranVentaCabecera SET IDDireccion = NULL, IDFormaEnvio = NULL, NotaTransportista = NULL, NBultos = NULL WHERE IDAlbaran IN (990021, 990022)")
        End Try
    End Sub

    ''' <summary>"Imprimir Nota" of two notes of one carrier's note delivered without an address: one line, their boxes summed.</summary>
    <Test()> Public Sub ImprimirNotaAgrupaLosAlbaranesSinDireccion()
        Sql("UPDATE tbAlbaranVentaCabecera SET IDFormaEnvio = 'PRO', NotaTransportista = 'NT80', NBultos = IDAlbaran - 990018 WHERE IDAlbaran IN (990021, 990022)")
        Try
            Dim form As CIMnto = DirectCast(Ayudas.Abrir("NOTATRANSP"), CIMnto)
            Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "CmbEmpresaNota").Value = Nothing
            Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "CmbEmpresaDAA").Value = Nothing
            Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "CmbEntregados").Value = Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "CmbTieneDAA").Value
            Ayudas.SinMensajes(Sub() form.Execute())
            Ayudas.Marcar(form, "IDAlbaran", "990021")
            Ayudas.Marcar(form, "IDAlbaran", "990022")
            Assert.IsEmpty(Ayudas.Accion(form, "Imprimir Nota", Function(t) DialogResult.OK))
            Dim nota As DataTable = Ayudas.Informe()
            Assert.AreEqual(1, nota.Rows.Count)
            Assert.AreEqual(7.0, CDbl(nota.Rows(0)("totcajas")))
        Finally
            Sql("UPDATE tbAlbaranVentaCabecera SET IDFormaEnvio = NULL, NotaTransportista = NULL, NBultos = NULL WHERE IDAlbaran IN (990021, 990022)")
        End Try
    End Sub

    ''' <summary>The credited deliveries listed, the commissions and the letter (from its dialog's date) select their two credit notes' invoices.</summary>
    <Test()> Public Sub GastosDistribucionImprimeLaCartaYLasComisionesDeSusFacturas()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CIGASTDIST"), CIMnto)
        Ayudas.Valor(form, "CmbAbonoPdte", 0)
        Ayudas.SinMensajes(Sub() form.Execute())
        Assert.IsEmpty(Ayudas.Imprimir(form, "COMISDIS"))
        Assert.That(Ayudas.Documento().RecordSelectionFormula, [Is].EqualTo("({COMISDIS.IDFacturaAbono} in [ 20695, 20696])").Or.EqualTo("({COMISDIS.IDFacturaAbono} in [ 20696, 20695])"))
        Dim print As Janus.Windows.UI.CommandBars.UICommand = DirectCast(form.GetType().GetProperty("Print", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(form, Nothing), Janus.Windows.UI.CommandBars.UICommand)
        Dim cmd As Janus.Windows.UI.CommandBars.UICommand = print.Commands.Cast(Of Janus.Windows.UI.CommandBars.UICommand)().First(Function(c) TypeOf c.Tag Is ReportInfo AndAlso DirectCast(c.Tag, ReportInfo).Alias = "CARTADIS")
        Assert.IsEmpty(Ayudas.Responder(Sub() cmd.PerformClick(), Function(t) DialogResult.OK,
                                        Sub(f)
                                            Dim desde As DateTimePicker = Ayudas.Control(Of DateTimePicker)(f, "dtpFechaDesde")
                                            desde.Checked = True
                                            desde.Value = #6/1/2026#
                                            Ayudas.Control(Of System.Windows.Forms.Button)(f, "cmdAceptar").PerformClick()
                                        End Sub))
        Dim doc As Object = Ayudas.Documento()
        Assert.That(doc.RecordSelectionFormula, [Is].EqualTo("({CARTADIS.IDFacturaAbono} in [ 20695, 20696])").Or.EqualTo("({CARTADIS.IDFacturaAbono} in [ 20696, 20695])"))
        StringAssert.Contains(CStr(#6/1/2026#), doc.DataDefinition.FormulaFields("FechaDesde").Text)
    End Sub

    ''' <summary>With one credited delivery listed, the commissions select its credit note's invoice alone.</summary>
    <Test()> Public Sub GastosDistribucionConUnaSolaFacturaImprimeLasComisionesDeEsa()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CIGASTDIST"), CIMnto)
        Ayudas.Valor(form, "CmbAbonoPdte", 0)
        Ayudas.Valor(form, "advIdAlbaranDesde", 20691)
        Ayudas.Valor(form, "advIdAlbaranHasta", 20691)
        Ayudas.SinMensajes(Sub() form.Execute())
        Assert.IsEmpty(Ayudas.Imprimir(form, "COMISDIS"))
        Assert.AreEqual("({COMISDIS.IDFacturaAbono} in [ 20695])", Ayudas.Documento().RecordSelectionFormula)
    End Sub

End Class
