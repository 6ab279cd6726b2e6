' 011 Calidad (Calidad y mantenimiento > Calidad, Maestros calidad, Consultas calidad): each screen
' opened from its menu item in one Shell session; the supplier incident's and the internal
' non-conformity's costs and percentage of defective pieces; the reception inspection plans.
<TestFixture()> Partial Public Class CalidadPantallasTests

    Private Dialogos As New List(Of String)
    Private WithEvents Contestador As System.Windows.Forms.Timer

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
        Contestador = New System.Windows.Forms.Timer With {.Interval = 200}
        Contestador.Start()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Contestador.Stop()
        Contestador.Dispose()
        ShellSession.Close()
    End Sub

    <SetUp()> Public Sub Limpiar()
        Dialogos.Clear()
    End Sub

    Private Sub Contestador_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Contestador.Tick
        Dim f As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Modal AndAlso x.Visible)
        If f IsNot Nothing Then
            Dim fi = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dialogos.Add(If(fi IsNot Nothing, CStr(fi.GetValue(f)), f.Text))
            f.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Shared Function Control(Of T As System.Windows.Forms.Control)(ByVal form As Form, ByVal nombre As String) As T
        Return DirectCast(form.Controls.Find(nombre, True)(0), T)
    End Function

    Private Shared Function Campo(ByVal grid As Grid, ByVal columna As String) As List(Of String)
        Return (From i As Integer In Enumerable.Range(0, grid.RowCount) Select CStr(grid.GetRow(i).Cells(columna).Value)).ToList()
    End Function

    Private Shared Function Valor(ByVal form As Form, ByVal nombre As String) As Double
        Return CDbl(Nz(Control(Of NumericTextBox)(form, nombre).Value, 0))
    End Function

    Private Function Abrir(ByVal [alias] As String) As Form
        Dim form As Form = ShellSession.OpenProgram([alias])
        Application.DoEvents()
        Assert.IsNotNull(form, [alias] & ": " & String.Join(" / ", Dialogos))
        Return form
    End Function

    ''' <summary>
    ''' The seeded incident: 4 pieces at 12.5 (50), 2 hours of sorting at 30 (60), 1 of recovery at
    ''' 40 (40), 10 of other costs and 15 of transport: 175 in all; 5 pieces rejected of 50 verified.
    ''' </summary>
    <Test()> Public Sub MntoIncidenciaProveedorMuestraSusCostesYAccionesYGuardaLaIncidencia()
        Dim bo As New IncidenciaProveedor
        Dim form As SimpleMnto = DirectCast(Abrir("MCINCEXT"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"INC000900"})
            Application.DoEvents()
            Assert.AreEqual("CALPROV", form.CurrentRow("IDProveedor"))
            Assert.AreEqual(50.0, Valor(form, "NtbTotalPieza"))
            Assert.AreEqual(60.0, Valor(form, "NtbTotalSeleccion"))
            Assert.AreEqual(40.0, Valor(form, "NtbTotalRecuperacion"))
            Assert.AreEqual(175.0, Valor(form, "NtbTotalGasto"))
            Assert.AreEqual(10.0, Valor(form, "NtbPorcentajeDef"))
            CollectionAssert.Contains(Campo(Control(Of Grid)(form, "GridAccion"), "IDAccionCorrectora"), "AC000900")

            ' A new price of the pieces changes their cost and the total at once.
            Control(Of NumericTextBox)(form, "NtbPrecioPieza").Value = 15
            Assert.AreEqual(60.0, Valor(form, "NtbTotalPieza"))
            Assert.AreEqual(185.0, Valor(form, "NtbTotalGasto"))
            ' ... and more pieces rejected, their percentage.
            Control(Of NumericTextBox)(form, "NtbQRechazada").Value = 10
            Assert.AreEqual(20.0, Valor(form, "NtbPorcentajeDef"))

            form.CurrentRow("DescIncidencia") = "Válvulas con fuga en la junta"
            form.UpdateData()
            Assert.AreEqual("Válvulas con fuga en la junta", bo.SelOnPrimaryKey("INC000900").Rows(0)("DescIncidencia"))
        Finally
            Dim dt As DataTable = bo.SelOnPrimaryKey("INC000900")
            dt.Rows(0)("DescIncidencia") = "Válvulas con fuga"
            dt.Rows(0)("PrecioPieza") = 12.5
            dt.Rows(0)("QRechazada") = 5
            bo.Update(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>
    ''' The seeded non-conformity: 40 pieces received, 4 rejected; with 2 of them recovered, 2 stay
    ''' defective: 5%. Its 3 pieces at 12.5 cost 37.5.
    ''' </summary>
    <Test()> Public Sub MntoIncidenciaInternaCalculaLasDefectuosasYSusCostesYGuardaLaNoConformidad()
        Dim bo As New IncidenciaInterna
        Dim form As SimpleMnto = DirectCast(Abrir("MCINCINT"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"NCI000901"})
            Application.DoEvents()
            Assert.AreEqual("CAL-VALV", form.CurrentRow("IDArticulo"))

            Control(Of NumericTextBox)(form, "NtbQRecuperada").Value = 2
            Assert.AreEqual(5.0, Valor(form, "NtbPorcentajeDef"))
            Control(Of NumericTextBox)(form, "NtbPrecioPieza").Value = 12.5
            Assert.AreEqual(37.5, Valor(form, "NtbTotalPieza"))
            Assert.AreEqual(37.5, Valor(form, "NtbTotalGasto"))

            form.CurrentRow("DescIncidencia") = "Válvulas rayadas en el montaje"
            form.UpdateData()
            Assert.AreEqual("Válvulas rayadas en el montaje", bo.SelOnPrimaryKey("NCI000901").Rows(0)("DescIncidencia"))
        Finally
            Dim dt As DataTable = bo.SelOnPrimaryKey("NCI000901")
            dt.Rows(0)("DescIncidencia") = "Válvulas rayadas en montaje"
            dt.Rows(0)("QRecuperada") = 1
            bo.Update(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

    ' The masters: each shows its seeded row and keeps one typed in its grid.
    <TestCase("MAUDITOR", "Auditor", "IDAuditor", "AUD1", "DescAuditor")>
    <TestCase("MCALIFICACION", "Calificacion", "IDCalificacion", "A", "DescCalificacion")>
    <TestCase("MESTHOMOLOG", "EstadoHomologacion", "IDEstadoHomologacion", "HOM", "DescEstadoHomologacion")>
    Public Sub UnMaestroMuestraSuFilaYGuardaUnaNueva(ByVal [alias] As String, ByVal entidad As String, ByVal clave As String, ByVal sembrada As String, ByVal descripcion As String)
        Dim bo As BusinessHelper = DirectCast(Activator.CreateInstance(GetType(IncidenciaProveedor).Assembly.GetType("Cyrinex.Expertis.Business.Calidad." & entidad, True)), BusinessHelper)
        Dim form As GridMnto = DirectCast(Abrir([alias]), GridMnto)
        Try
            CollectionAssert.Contains(Campo(form.Grid, clave), sembrada)
            Dim dt As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim fila As DataRow = dt.NewRow()
            fila(clave) = "TST"
            fila(descripcion) = "Prueba " & [alias]
            dt.Rows.Add(fila)
            form.UpdateData()
            Assert.AreEqual("Prueba " & [alias], bo.SelOnPrimaryKey("TST").Rows(0)(descripcion), String.Join(" / ", Dialogos))
        Finally
            bo.Delete(bo.SelOnPrimaryKey("TST"))
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub MntoCriteriosValoracionMuestraLosCriteriosYGuardaUnoNuevo()
        Dim bo As New CriterioValoracion
        Dim form As GridMnto = DirectCast(Abrir("MCRITVALORACION"), GridMnto)
        Try
            CollectionAssert.Contains(Campo(form.Grid, "DescCriterio"), "Plazo de entrega")
            ' A new criterion is a manual one of the user's, with no weighting.
            Assert.AreEqual(CInt(enumCriteriosCalidad.CriterioManual), CInt(form.Grid.Columns("TipoCriterio").DefaultValue))
            Assert.AreEqual(False, form.Grid.Columns("Sistema").DefaultValue)
            Dim dt As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim fila As DataRow = dt.NewRow()
            fila("IDCriterio") = 902
            fila("DescCriterio") = "Calidad del embalaje"
            fila("TipoCriterio") = enumCriteriosCalidad.CriterioManual
            fila("Sistema") = False
            dt.Rows.Add(fila)
            form.UpdateData()
            Assert.AreEqual("Calidad del embalaje", bo.SelOnPrimaryKey(902).Rows(0)("DescCriterio"), String.Join(" / ", Dialogos))
        Finally
            bo.Delete(bo.SelOnPrimaryKey(902))
            ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>
    ''' The valve's reception plan: its seeded line (a leak test, checked visually) is listed for the
    ''' article, and a new specification typed in the grid is kept.
    ''' </summary>
    <Test()> Public Sub PautasDeRecepcionMuestranLasDelArticuloYGuardanUnCambio()
        Dim bo As New PautaCalidad
        Dim form As CIMntoBase = DirectCast(Abrir("CCPAUTAREC"), CIMntoBase)
        Try
            Control(Of AdvSearch)(form, "AdvArticulo").Text = "CAL-VALV"
            form.Execute()
            Application.DoEvents()
            Dim grid As Grid = Control(Of Grid)(form, "GridPauta")
            CollectionAssert.Contains(Campo(grid, "Especificacion"), "Sin fugas a 10 bar", String.Join(" / ", Dialogos))
            Assert.AreEqual("VIS", CStr(grid.GetRow(Campo(grid, "Especificacion").IndexOf("Sin fugas a 10 bar")).Cells("IDMedioControl").Value))

            DirectCast(grid.DataSource, DataTable).Select("IDPauta = 901")(0)("Especificacion") = "Sin fugas a 12 bar"
            form.UpdateData()
            Assert.AreEqual("Sin fugas a 12 bar", bo.SelOnPrimaryKey(901).Rows(0)("Especificacion"), String.Join(" / ", Dialogos))
        Finally
            Dim dt As DataTable = bo.SelOnPrimaryKey(901)
            dt.Rows(0)("Especificacion") = "Sin fugas a 10 bar"
            bo.Update(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>
    ''' The valve's plan line checking the diameter (the characteristic CALDIAM given to it on the grid and saved):
    ''' "Variables" opens the line's variables, which it takes from the characteristic's on first opening
    ''' (vCTLCalidadPautaVariable): the measured diameter, with its description.
    ''' </summary>
    <Test()> Public Sub PautaDeRecepcionAbreLasVariablesDeSuCaracteristica()
        Dim bo As New PautaCalidad
        Dim form As CIMntoBase = DirectCast(Abrir("CCPAUTAREC"), CIMntoBase)
        Try
            Control(Of AdvSearch)(form, "AdvArticulo").Text = "CAL-VALV"
            form.Execute()
            Application.DoEvents()
            Dim grid As Grid = Control(Of Grid)(form, "GridPauta")
            DirectCast(grid.DataSource, DataTable).Select("IDPauta = 901")(0)("IDCaracteristica") = "CALDIAM"
            form.UpdateData()
            grid.Row = Campo(grid, "IDPauta").IndexOf("901")
            Dim variables As DataTable = Nothing
            Contestador.Stop()
            Dim textos As List(Of String) = Pantallas.Responder(Sub() Pantallas.AccionDeRejilla(grid, "Variables").Invoke(),
                Function(f As Form, texto As String)
                    If TypeOf f Is Cyrinex.Expertis.Application.ERP.Calidad.frmPautaVariable Then variables = Pantallas.Datos(Pantallas.Control(Of Grid)(f, "GridEnsayo")).Copy()
                    Return DialogResult.Cancel
                End Function)
            Assert.IsNotNull(variables, String.Join(" | ", textos))
            CollectionAssert.AreEqual(New String() {"DIAM1"}, variables.AsEnumerable().Select(Function(r) CStr(r("IDVariable"))).ToArray())
            Assert.AreEqual("Diámetro medido", CStr(variables.Rows(0)("DescVariable")))
        Finally
            Contestador.Start()
            ShellSession.CloseForms()
            Dim dt As DataTable = bo.SelOnPrimaryKey(901)
            dt.Rows(0)("IDCaracteristica") = DBNull.Value
            bo.Update(dt)
            Using TestSession.EnterCall()
                AdminData.Execute("DELETE FROM tbPautaCalidadVariable WHERE IDPauta = 901", ExecuteCommand.ExecuteNonQuery)
            End Using
        End Try
    End Sub

    ' The queries: each lists its seeded rows.
    <TestCase("CIINCPROV", "IDIncidencia", "INC000900")>
    <TestCase("CIRECHPROV", "IDIncidencia", "INC000900")>
    <TestCase("CIINCINT", "IDIncidencia", "NCI000901")>
    <TestCase("CIINCVB", "IDIncidencia", "NCI000901")>
    <TestCase("CIACCPROV", "IDAccionCorrectora", "AC000900")>
    <TestCase("CIACCCLI", Nothing, Nothing)>
    <TestCase("CICCARTPROV", "IDArticulo", "CAL-VALV")>
    <TestCase("CALSUM", "NAlbaran", "AV011-1")>
    <TestCase("CINUMINCCLI", "IDCliente", "CALCLI")>
    Public Sub UnaConsultaListaSusFilas(ByVal [alias] As String, ByVal columna As String, ByVal valor As String)
        Dim form As CIMnto = DirectCast(Abrir([alias]), CIMnto)
        Try
            form.Execute()
            Application.DoEvents()
            Assert.IsEmpty(Dialogos.Where(Function(d) d.Contains("42") OrElse d.Contains("Object reference")))
            If columna IsNot Nothing Then CollectionAssert.Contains(Campo(form.Grid, columna), valor)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ' The supplier rejections of the incident, supplier and item asked for (text keys); "Abrir Incidencias
    ' Proveedor" opens the incident (MCINCEXT).
    <Test()> Public Sub RechazosProveedorFiltraYAbreLaIncidencia()
        Dim form As CIMnto = DirectCast(Abrir("CIRECHPROV"), CIMnto)
        Try
            Control(Of AdvSearch)(form, "AdvProblema").Value = "INC000900"
            Control(Of AdvSearch)(form, "AdvProveedor").Value = "CALPROV"
            Control(Of AdvSearch)(form, "AdvArticulo").Value = "CAL-VALV"
            form.Execute()
            Application.DoEvents()
            CollectionAssert.AreEqual(New String() {"INC000900"}, Campo(form.Grid, "IDIncidencia"), String.Join(" / ", Dialogos))
            form.Grid.Row = 0
            Pantallas.AccionDeRejilla(form.Grid, "Abrir Incidencias Proveedor").Invoke()
            Application.DoEvents()
            Dim incidencia As SimpleMnto = Pantallas.Abierto(Of SimpleMnto)("MCINCEXT")
            Assert.AreEqual("INC000900", CStr(incidencia.CurrentRow("IDIncidencia")), String.Join(" / ", Dialogos))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>With a family chosen and no type, the subfamily box takes no subfamily of another family.</summary>
    <Test()> Public Sub IncidenciasInternasNoTomanUnaSubfamiliaDeOtraFamilia()
        Dim form As CIMnto = DirectCast(Abrir("CIINCINT"), CIMnto)
        Try
            Control(Of AdvSearch)(form, "AdvFamilia").Value = "A4F2"
            Control(Of AdvSearch)(form, "AdvSubFamilia").Value = "A4S1"
            Application.DoEvents()
            Assert.AreEqual(String.Empty, Control(Of AdvSearch)(form, "AdvSubFamilia").Value & String.Empty, String.Join(" / ", Dialogos))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>The seeded rejection, whose report is not received yet (no receipt date), is listed as not received and not as received.</summary>
    <Test()> Public Sub RechazosProveedorFiltraPorRecepcionado()
        Dim form As CIMnto = DirectCast(Abrir("CIRECHPROV"), CIMnto)
        Try
            Control(Of AdvSearch)(form, "AdvProblema").Value = "INC000900"
            Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "CmbRecepcionado").Value = enumBoolean.No
            form.Execute()
            Application.DoEvents()
            CollectionAssert.AreEqual(New String() {"INC000900"}, Campo(form.Grid, "IDIncidencia"), String.Join(" / ", Dialogos))
            Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "CmbRecepcionado").Value = enumBoolean.Si
            form.Execute()
            Application.DoEvents()
            CollectionAssert.IsEmpty(Campo(form.Grid, "IDIncidencia"), String.Join(" / ", Dialogos))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub MntoProveedorAuditoriaMuestraElProveedor()
        Dim form As SimpleMnto = DirectCast(Abrir("MPROVAUDIT"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"CALPROV"})
            Application.DoEvents()
            Assert.AreEqual("Válvulas del Norte", form.CurrentRow("DescProveedor"))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

End Class
