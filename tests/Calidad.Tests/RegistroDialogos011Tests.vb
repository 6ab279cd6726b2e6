' 011 Calidad: the dialogs a line's button cell opens: a FMEA cause's actions (MAMFE), an audit line's
' quality checks (MAUDITPROC) and a plan element's actions (MPAC), each listing its seeded rows.
<TestFixture()> Public Class RegistroDialogos011Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Pantallas.Cerrar()
    End Sub

    ''' <summary>The program at its record, on the tab of its lines (when given) the test clicks in.</summary>
    Private Shared Function Abrir(ByVal [alias] As String, ByVal clave As String, Optional ByVal tab As String = Nothing, Optional ByVal pagina As String = Nothing) As SimpleMnto
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir([alias]), SimpleMnto)
        Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {clave}))
        If tab IsNot Nothing Then Pantallas.Campo(Of Janus.Windows.UI.Tab.UITab)(form, tab).SelectedTab = Pantallas.Campo(Of Janus.Windows.UI.Tab.UITabPage)(form, pagina)
        Return form
    End Function

    ''' <summary>The user's click on the button cell of the grid's first row; the column of each grid of the dialog it opens, by grid.</summary>
    Private Shared Function Clic(ByVal grid As Grid, ByVal boton As String, ByVal columna As String, ByVal ParamArray grids() As String) As List(Of String)
        Dim dgv As DataGridView = grid.Controls.OfType(Of DataGridView)().First()
        Dim col As DataGridViewColumn = dgv.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.Tag Is grid.RootTable.Columns(boton))
        grid.Row = 0
        dgv.CurrentCell = dgv(col.Index, 0)
        dgv.FirstDisplayedScrollingColumnIndex = col.Index
        Application.DoEvents()
        Dim r As Drawing.Rectangle = dgv.GetCellDisplayRectangle(col.Index, 0, False)
        Cursor.Position = dgv.PointToScreen(New Drawing.Point(r.X + r.Width \ 2, r.Y + r.Height \ 2))
        Dim filas As New List(Of String)
        Pantallas.Responder(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, New Object() {EventArgs.Empty}),
                            Function(f As Form, texto As String)
                                For Each nombre As String In grids
                                    filas.AddRange(From x As DataRow In DirectCast(Pantallas.Control(Of GridEX)(f, nombre).DataSource, DataTable).Rows Select nombre & ": " & CStr(x(columna)))
                                Next
                                Return DialogResult.Cancel
                            End Function)
        Return filas
    End Function

    ''' <summary>The valve's cause (occurrence 3) with its recommended action and the one adopted.</summary>
    <Test()> Public Sub AccionesDeUnaCausaDelAMFE()
        Dim form As SimpleMnto = Abrir("MAMFE", "CAL-VALV", "TabAcciones", "TabPageCausas")
        Dim ruta As Grid = Pantallas.Control(Of Grid)(form, "GridRuta")
        ruta.Row = Pantallas.Fila(ruta, "IDRutaOp", "110001")
        form.GetType().GetMethod("GridRuta_SelectionChanged", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, New Object() {ruta, EventArgs.Empty})
        Dim modos As Grid = Pantallas.Control(Of Grid)(form, "GridTipoFallo")
        modos.Row = 0
        form.GetType().GetMethod("GridTipoFallo_SelectionChanged", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, New Object() {modos, EventArgs.Empty})
        CollectionAssert.AreEqual({"GridRecomendada: 110001", "GridAdoptada: 110001"},
                                  Clic(Pantallas.Control(Of Grid)(form, "GridCausa"), "AbrirAccion", "IDCausa", "GridRecomendada", "GridAdoptada"))
    End Sub

    ''' <summary>The audit line's quality check of 8 points; the line takes the checks' sum.</summary>
    <Test()> Public Sub ChequeosDeCalidadDeUnaLineaDeAuditoria()
        Dim form As SimpleMnto = Abrir("MAUDITPROC", "AUP-2026")
        Dim grid As Grid = Pantallas.Control(Of Grid)(form, "GridAudi")
        CollectionAssert.AreEqual({"GridChequeo: CHQ-DOC"}, Clic(grid, "IconoPuntosCalidad", "IDChequeo", "GridChequeo"))
        Assert.AreEqual(8, CInt(grid.GetValue("PuntosCalidad")))
    End Sub

    <Test()> Public Sub AccionesDeUnElementoDelPlan()
        Dim form As SimpleMnto = Abrir("MPAC", "PAC-0001", "TbcLineas", "TbpPacElementoLinea")
        CollectionAssert.AreEqual({"GridAcciones: Revisar las muestras con el cliente"},
                                  Clic(Pantallas.Control(Of Grid)(form, "GridPacElementoLinea"), "BotonAcciones", "Texto", "GridAcciones"))
    End Sub

End Class
