' 005 Bodega, the grape intake's line grids (BDGENTR): the lookups offer what a line admits (tanks for
' the must, the vineyards on the supplier's growers' cards of the harvest), a saved line keeps what
' its save made of it, and the degree typed in the analysis grid is the intake's degree.
Partial Public Class BodegaMaestrosTests

    ''' <summary>The barrel stack D005B and the vineyard F008-1 (on no card of A4PROV's) are refused; the tank D005E takes the net left (3000, more than it has room for), the card's vineyard F005-1 is taken.</summary>
    <Test()> Public Sub EntradaLasBusquedasOfrecenLoQueLaLineaAdmite()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGENTR"), SimpleMnto)
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {900501}))
            Application.DoEvents()
            Dim depositos As Grid = Pantallas.Control(Of Grid)(form, "jsgDepositos")
            Pantallas.Responder(Sub() Pantallas.Escribir(depositos, -1, "IDDeposito", "D005B"))
            Assert.AreEqual(0, CType(depositos.DataSource, DataTable).Rows.Count)
            Pantallas.SinMensajes(Sub() Pantallas.Escribir(depositos, -1, "IDDeposito", "D005E"))
            Assert.AreEqual(3000, CDbl(CType(depositos.DataSource, DataTable).Rows(0)("Cantidad")))
            ' D005E (1000 l, empty) has no room for it: the line shows in the no-room style (the row as the grid formats it).
            Dim fila As New Janus.Windows.GridEX.RowLoadEventArgs(depositos.GetRow(0))
            form.GetType().GetMethod("jsgDepositos_FormattingRow", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, New Object() {depositos, fila})
            Assert.AreSame(depositos.FormatStyles("fmtSinCapacidad"), fila.Row.RowStyle)
            Dim fincas As Grid = Pantallas.Control(Of Grid)(form, "jsgFincas")
            Dim lineas As DataTable = CType(fincas.DataSource, DataTable)
            Pantallas.Responder(Sub() Pantallas.Escribir(fincas, -1, "CFinca", "F008-1"))
            Assert.AreEqual(0, lineas.Select("CFinca = 'F008-1'").Length)
            Pantallas.SinMensajes(Sub() Pantallas.Escribir(fincas, -1, "CFinca", "F005-1"))
            Assert.AreEqual("Finca La Loma", lineas.Select("CFinca = 'F005-1'")(0)("DescFinca"))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>
    ''' An intake of the harvest before opens with its lines locked; once "Editar Vendimia" opens them, the
    ''' degree typed in the analysis grid (14) becomes the intake's; the analysis line keeps its variable,
    ''' the deposit line whose must stands in D005E its deposit and quantity.
    ''' </summary>
    <Test()> Public Sub EntradaAnteriorGradoDeLaRejillaYLineasQueQuedanFijas()
        Dim bo As New BdgEntradaDeposito
        Dim dt As DataTable = bo.AddNewForm()
        dt.Rows(0)("IDEntrada") = 900520
        dt.Rows(0)("IDDeposito") = "D005E"
        dt.Rows(0)("IDArticulo") = "V001-ART"
        dt.Rows(0)("Cantidad") = 500
        bo.Update(dt)
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGENTR"), SimpleMnto)
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {900520}))
            Application.DoEvents()
            Dim analisis As Grid = Pantallas.Control(Of Grid)(form, "jsgAnalisis")
            Dim fila As Integer = Pantallas.Fila(analisis, "IDVariable", "B005GRA")
            Assert.IsFalse(EditorSeAbre(analisis, fila, "Valor"))
            Assert.AreEqual(0, Pantallas.Accion(form, "Editar Vendimia", Function(f As Form, t As String) DialogResult.OK).Count)
            Pantallas.SinMensajes(Sub() Pantallas.Escribir(analisis, fila, "Valor", "14"))
            Assert.AreEqual(14, CDbl(Pantallas.Control(Of NumericTextBox)(form, "ntxtGradoTeorico").Text))
            Assert.IsFalse(EditorSeAbre(analisis, fila, "IDVariable"))
            Dim depositos As Grid = Pantallas.Control(Of Grid)(form, "jsgDepositos")
            Assert.IsFalse(EditorSeAbre(depositos, 0, "IDDeposito"))
            Assert.IsFalse(EditorSeAbre(depositos, 0, "Cantidad"))
        Finally
            Pantallas.Cerrar()
            bo.Delete(bo.Filter(New NumberFilterItem("IDEntrada", 900520)))
        End Try
    End Sub

    ''' <summary>The weighbridge's intake (BDGENTRB) shows the seeded intake; Shift+F2 adds 2000 kg to the gross read at the scale (5000, the gross): 7000 is saved as its gross at the scale.</summary>
    <Test()> Public Sub EntradaEnBasculaSumaElExtraAlBrutoLeido()
        Dim fichero As String = IO.Path.GetTempFileName()
        Environment.SetEnvironmentVariable("JH_COMMBASE_PORTFILE", fichero)
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGENTRB"), SimpleMnto)
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {900510}))
            Application.DoEvents()
            Assert.AreEqual("E-0002", form.CurrentRow("NEntrada"))
            IO.File.WriteAllText(fichero, "00CD50100111" & Chr(3))
            Dim tipo As Type = form.GetType()
            Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
            tipo.GetMethod("BdgEntradaB_KeyDown", flags).Invoke(form, New Object() {form, New KeyEventArgs(Keys.Shift Or Keys.F2)})
            Pantallas.SinMensajes(Sub() tipo.GetMethod("btnBruto_Click", flags).Invoke(form, New Object() {form, EventArgs.Empty}))
            Assert.AreEqual(7000, CDbl(Pantallas.Control(Of NumericTextBox)(form, "NtbBrutoB").Value))
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Dim ent As DataRow = New BdgEntrada().SelOnPrimaryKey(900510).Rows(0)
            Assert.AreEqual(7000, CDbl(ent("BrutoB")))
            Assert.AreEqual(5000, CDbl(ent("Bruto")))
        Finally
            Pantallas.Cerrar()
            Environment.SetEnvironmentVariable("JH_COMMBASE_PORTFILE", Nothing)
            IO.File.Delete(fichero)
            Dim ent As DataTable = New BdgEntrada().SelOnPrimaryKey(900510)
            ent.Rows(0)("Bruto") = 5000
            ent.Rows(0)("BrutoB") = 0
            ent.Rows(0)("Neto") = 1000
            Call New BdgEntrada().Update(ent)
        End Try
    End Sub

    ''' <summary>Whether a user who goes into the cell gets its editor.</summary>
    Private Shared Function EditorSeAbre(ByVal grid As Grid, ByVal fila As Integer, ByVal clave As String) As Boolean
        grid.Row = fila
        grid.CurrentColumn = grid.RootTable.Columns(clave)
        grid.EditMode = Janus.Windows.GridEX.EditMode.EditOn
        Application.DoEvents()
        Return grid.EditTextBox IsNot Nothing
    End Function

End Class
