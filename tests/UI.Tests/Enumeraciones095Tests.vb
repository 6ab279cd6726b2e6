' The engine's lists of db/system/seed/50_programs_095_Enumeraciones.sql, as 095 reads them through
' EnumData.EnumView from the session's enumerations: the advanced search's operators and the report
' viewer's send-by-mail formats.
<TestFixture()> Public Class Enumeraciones095Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub LaBusquedaAvanzadaOfreceParaUnTextoSusOperadoresYConUnoHallaLosRegistros()
        ' As a maintenance screen (209 SimpleMnto.InitAdvancedSearch) sets up its "B.Avanzada".
        Dim ctr As New AdvancedSearchCtr With {.Dock = DockStyle.Fill}
        Using f As New Form With {.Size = New System.Drawing.Size(600, 500)}
            f.Controls.Add(ctr)
            f.Show()
            ctr.BehaviourMode = AdvSearchBehaviourMode.AdvancedSearch
            ctr.EntityName = "FormaPago"
            ctr.InitFilterControls()
            Application.DoEvents()
            Dim panel As Control = Pantallas.Campo(Of Control)(ctr, "pnlFilter")
            ' The criterion of the key IDFormaPago, a text.
            Dim op As Cyrinex.Expertis.Engine.UI.ComboBox = panel.Controls.OfType(Of Cyrinex.Expertis.Engine.UI.ComboBox)().Single()
            ' MatchCase's for a text, in the order of their values: no calendar ones.
            Assert.AreEqual(New String() {"Igual a", "Menor que", "Menor o igual que", "Mayor que", "Mayor o igual que", "Distinto de",
                                          "Contiene", "No contiene", "Entre", "Empieza por", "No empieza por", "Termina en", "No termina en",
                                          "Empieza por ... y termina en ...", "No empieza por ... y termina en ... a la vez",
                                          "Empieza por ... y no termina en ...", "No empieza por ... y termina en ...", "Vacío", "No vacío"},
                            (From r As DataRow In DirectCast(op.DataSource, DataTable).Rows Select CStr(r("LargeDesc"))).ToArray())
            ' "Empieza por" TJ, and "Entre" TJ and TJ1 (its second value in a box of its own).
            For Each o As ASearchFilterOperator In {ASearchFilterOperator.EndUserString, ASearchFilterOperator.Range}
                op.Value = o
                Dim valores As Cyrinex.Expertis.Engine.UI.TextBox() = panel.Controls.OfType(Of Cyrinex.Expertis.Engine.UI.TextBox)().ToArray()
                Assert.AreEqual(If(o = ASearchFilterOperator.Range, 2, 1), valores.Length)
                valores(0).Text = "TJ"
                If valores.Length = 2 Then valores(1).Text = "TJ1"
                Ayudas.SinMensajes(Sub() ctr.ApplyFilter(False))
                Assert.AreEqual(New String() {"TJ019", "TJ086"}, Ayudas.Columna(Pantallas.Campo(Of GridEX)(ctr, "GridAdvSearch"), "IDFormaPago").OrderBy(Function(x) x).ToArray())
            Next
        End Using
    End Sub

    <Test()> Public Sub ElEnvioPorCorreoDelVisorOfreceLosFormatos()
        ' The rates' listing (LTA) of MTAR in the viewer, whose "send by mail" opens ExportToMailDialog.
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("MTAR"), SimpleMnto)
        Try
            Ayudas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {"TGEN"}))
            Ayudas.Imprimir(form, "LTA")
            Dim visor As Form = ShellSession.Shell.MdiChildren.Last(Function(f) f.GetType().Name = "ReportViewer")
            Dim formatos As String() = Nothing
            Ayudas.Responder(Sub() Pantallas.Campo(Of Janus.Windows.UI.CommandBars.UICommand)(visor, "ExportToMail").PerformClick(),
                             Function(texto As String) DialogResult.OK,
                             Sub(d As Form)
                                 formatos = (From r As DataRowView In DirectCast(Pantallas.Campo(Of Janus.Windows.GridEX.EditControls.MultiColumnCombo)(d, "FormatCombo").DataSource, DataView) Select CStr(r("Text"))).ToArray()
                                 d.DialogResult = DialogResult.Cancel
                                 d.Close()
                             End Sub)
            Assert.AreEqual(9, formatos.Length)
            CollectionAssert.Contains(formatos, "PDF (*.pdf)")
        Finally
            Ayudas.Cerrar()
        End Try
    End Sub

End Class
