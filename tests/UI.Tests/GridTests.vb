' 095's own grid (Grid on GridBase) on one of 095's forms (FormBase), shown under Xvfb and bound to a
' DataTable: it shows the rows, takes a user's edit (current cell, edited text, leaving the row) with the
' edit events in their order, and keeps GridBase's rules the screens rely on.
<TestFixture()> Public Class GridTests

    Private form As FormBase
    Private grid As GridPantalla
    Private data As DataTable
    Private events As List(Of String)

    <SetUp()> Public Sub Abrir()
        data = New DataTable("Lineas")
        data.Columns.Add("IDLinea", GetType(Integer))
        data.Columns.Add("Descripcion", GetType(String))
        data.Columns.Add("Importe", GetType(Decimal))
        data.Columns.Add("Fecha", GetType(Date))
        data.Rows.Add(1, "Uno", 10.5D, New Date(2024, 1, 1))
        data.Rows.Add(2, "Dos", 20D, New Date(2024, 2, 1))
        data.Rows.Add(3, "Tres", 30D, New Date(2024, 3, 1))
        data.AcceptChanges()

        form = New FormBase()
        form.Size = New System.Drawing.Size(600, 400)
        grid = New GridPantalla()
        grid.Name = "gridLineas"
        grid.Dock = DockStyle.Fill
        form.Controls.Add(grid)

        events = New List(Of String)
        AddHandler grid.EditingCell, Sub(s, e) events.Add("EditingCell " & e.Column.Key)
        AddHandler grid.UpdatingCell, Sub(s, e) events.Add("UpdatingCell " & e.Column.Key & "=" & CStr(e.Value))
        AddHandler grid.CellUpdated, Sub(s, e) events.Add("CellUpdated " & e.Column.Key)
        AddHandler grid.UpdatingRecord, Sub(s, e) events.Add("UpdatingRecord")
        AddHandler grid.RecordUpdated, Sub(s, e) events.Add("RecordUpdated")
        AddHandler grid.AddingRecord, Sub(s, e) events.Add("AddingRecord")
        AddHandler grid.RecordAdded, Sub(s, e) events.Add("RecordAdded")
    End Sub

    <TearDown()> Public Sub Cerrar()
        If form IsNot Nothing Then
            form.Close()
            form.Dispose()
            Application.DoEvents()
        End If
    End Sub

    Private Sub Mostrar()
        grid.DataSource = data
        form.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>Types a value into a cell of the current row as a user would: the cell is made current,
    ''' its editor opened and its text replaced.</summary>
    Private Sub Escribir(ByVal key As String, ByVal text As String)
        grid.CurrentColumn = grid.Columns(key)
        grid.EditMode = EditMode.EditOn
        Application.DoEvents()
        Assert.IsNotNull(grid.EditTextBox, "the editor of " & key & " did not open")
        grid.EditTextBox.Text = text
    End Sub

    <Test()> Public Sub LaRejillaMuestraLasFilasYUnaEdicionLanzaSusEventosEnOrden()
        Mostrar()
        Assert.AreEqual(3, grid.RowCount)
        Assert.AreEqual(New String() {"IDLinea", "Descripcion", "Importe", "Fecha"}, (From c As GridEXColumn In grid.Columns Select c.Key).ToArray())
        Assert.AreEqual("Dos", grid.GetRow(1).Cells("Descripcion").Value)

        grid.Row = 1
        Escribir("Descripcion", "Dos cambiada")
        grid.Row = 2
        Application.DoEvents()

        Assert.AreEqual(New String() {"EditingCell Descripcion", "UpdatingCell Descripcion=Dos cambiada", "CellUpdated Descripcion",
                                      "UpdatingRecord", "RecordUpdated"}, events.ToArray())
        Assert.AreEqual("Dos cambiada", data.Rows(1)("Descripcion"))
        Assert.AreEqual(DataRowState.Modified, data.Rows(1).RowState)
        Assert.AreEqual(2, grid.Row)
    End Sub

    <Test()> Public Sub UnRegistroNuevoSeEscribeEnLaFilaNuevaYSeAñadeAlBajar()
        Mostrar()
        grid.GotoFirstEditableCol()
        Assert.AreEqual(-1, grid.Row)
        Assert.AreEqual(RowType.NewRecord, grid.GetRow().RowType)
        Assert.AreEqual("IDLinea", grid.CurrentColumn.Key)

        Escribir("IDLinea", "4")
        Assert.AreEqual(-1, grid.Row, "the record being added stays on the new-record row")
        grid.Tecla(Keys.Down)
        Application.DoEvents()

        Assert.AreEqual(New String() {"EditingCell IDLinea", "UpdatingCell IDLinea=4", "CellUpdated IDLinea", "AddingRecord", "RecordAdded"}, events.ToArray())
        Assert.AreEqual(4, data.Rows.Count)
        Assert.AreEqual(4, data.Rows(3)("IDLinea"))
        Assert.AreEqual(DataRowState.Added, data.Rows(3).RowState)
    End Sub

    <Test()> Public Sub IntroEnLaUltimaColumnaDeUnRegistroNuevoLoAñadeYDejaOtroNuevo()
        Mostrar()
        grid.Focus()
        Application.DoEvents()
        grid.Row = -1
        Escribir("IDLinea", "4")
        grid.CurrentColumn = grid.Columns("Fecha")
        Application.DoEvents()
        Assert.AreEqual(-1, grid.Row)

        grid.Tecla(Keys.Return)
        Application.DoEvents()

        Assert.AreEqual(4, data.Rows.Count)
        Assert.AreEqual(4, data.Rows(3)("IDLinea"))
        CollectionAssert.IsSubsetOf(New String() {"AddingRecord", "RecordAdded"}, events)
        Assert.AreEqual(-1, grid.Row, "entry goes on in a new record")
        Assert.AreEqual("IDLinea", grid.CurrentColumn.Key)
    End Sub

    <Test()> Public Sub UnCampoDeSoloLecturaNoSeEditaYUnoInvisibleNoSePuedeMostrar()
        grid.RestringirCampo("Descripcion", FieldRestriction.ReadOnly)
        grid.RestringirCampo("Fecha", FieldRestriction.Invisible)
        Mostrar()

        grid.Row = 0
        grid.CurrentColumn = grid.Columns("Descripcion")
        grid.EditMode = EditMode.EditOn
        Application.DoEvents()
        Assert.AreEqual(EditType.NoEdit, grid.Columns("Descripcion").EditType)
        Assert.IsNull(grid.EditTextBox)
        Assert.IsEmpty(events)

        grid.Columns("Fecha").Visible = False
        grid.Columns("Fecha").Visible = True
        Assert.IsFalse(grid.Columns("Fecha").Visible, "a field the security hides can't be shown")
        grid.Columns("Importe").Visible = False
        grid.Columns("Importe").Visible = True
        Assert.IsTrue(grid.Columns("Importe").Visible)
    End Sub

    <Test()> Public Sub LaRestriccionDeEdicionNoDejaVolverAPermitirEdicionAltaNiBorrado()
        Mostrar()
        grid.AllowEdit = InheritableBoolean.False
        grid.AllowAddNew = InheritableBoolean.False
        grid.AllowDelete = InheritableBoolean.False
        grid.Restringir(EntityRestriction.DenyEdit)

        grid.AllowEdit = InheritableBoolean.True
        grid.AllowAddNew = InheritableBoolean.True
        grid.AllowDelete = InheritableBoolean.True
        Assert.AreEqual(InheritableBoolean.False, grid.AllowEdit)
        Assert.AreEqual(InheritableBoolean.False, grid.AllowAddNew)
        Assert.AreEqual(InheritableBoolean.False, grid.AllowDelete)

        grid.Row = 0
        grid.CurrentColumn = grid.Columns("Descripcion")
        grid.EditMode = EditMode.EditOn
        Application.DoEvents()
        Assert.IsNull(grid.EditTextBox, "the user can't edit a row")

        grid.Restringir(EntityRestriction.DenyNew)
        grid.AllowEdit = InheritableBoolean.True
        grid.AllowAddNew = InheritableBoolean.True
        Assert.AreEqual(InheritableBoolean.True, grid.AllowEdit)
        Assert.AreEqual(InheritableBoolean.False, grid.AllowAddNew)
    End Sub

    <Test()> Public Sub LasColumnasTomanElFormatoDeSusDatos()
        Dim fecha As GridEXColumn = grid.RootTable.Columns.Add("Fecha")
        fecha.FormatString = "dd/MM/yyyy"
        Dim importe As GridEXColumn = grid.RootTable.Columns.Add("Importe")
        importe.FormatString = "0.0"
        Dim id As GridEXColumn = grid.RootTable.Columns.Add("IDLinea")
        Mostrar()

        Assert.AreEqual(Settings.ShortDate, fecha.FormatString, "a fixed day-first date takes the configured short date")
        Assert.AreEqual("0.0", importe.FormatString, "a number's own format is kept")
        Assert.AreEqual("0.0", importe.TotalFormatString)
        Assert.AreEqual(TextAlignment.Far, importe.TextAlignment)
        Assert.AreEqual("", id.FormatString & "")
    End Sub

    ''' <summary>Columns added with no key, only their DataMember (as 007's frmSelGenAnalisis adds them), are
    ''' bound and show their field's values.</summary>
    <Test()> Public Sub LasColumnasSinClaveMuestranElCampoDeSuDataMember()
        Dim descripcion As New GridEXColumn With {.DataMember = "Descripcion"}
        grid.RootTable.Columns.Add(descripcion)
        grid.RootTable.Columns.Add(New GridEXColumn With {.DataMember = "Importe"})
        Mostrar()

        Assert.AreEqual("Dos", grid.GetRow(1).Cells(descripcion).Value)
    End Sub

    <Test()> Public Sub UnDisenoGuardadoSeRecuperaConSusColumnasTotalesYOrden()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "UI.Tests-" & Guid.NewGuid().ToString("N") & ".xml")
        Try
            grid.LayoutsFile = file
            Mostrar()
            grid.Columns("Importe").AggregateFunction = AggregateFunction.Sum
            grid.Columns("Descripcion").Visible = False
            grid.RootTable.SortKeys.Add(New GridEXSortKey(grid.Columns("IDLinea"), Janus.Windows.GridEX.SortOrder.Descending))
            grid.SaveCurrentLayout("Totales")
            Assert.IsTrue(IO.File.Exists(file))

            grid.SetCurrentLayout(GridBase.INITIAL_LAYOUT)
            Assert.AreEqual(AggregateFunction.None, grid.Columns("Importe").AggregateFunction)
            Assert.IsTrue(grid.Columns("Descripcion").Visible)
            Assert.AreEqual(0, grid.RootTable.SortKeys.Count)
            Assert.AreEqual(1, grid.GetRow(0).Cells("IDLinea").Value)

            ' another grid of the same screen, with only the designer's columns, reads the saved layout
            Cerrar()
            Abrir()
            grid.RootTable.Columns.Add("IDLinea")
            grid.RootTable.Columns.Add("Fecha")
            grid.LayoutsFile = file
            Mostrar()
            Assert.IsFalse(grid.Columns.Contains("Importe"))
            grid.SetCurrentLayout("Totales")

            Assert.IsTrue(grid.Columns.Contains("Importe"), "a field of the data that the layout shows becomes a column")
            Assert.AreEqual(AggregateFunction.Sum, grid.Columns("Importe").AggregateFunction)
            Assert.AreEqual(TextAlignment.Far, grid.Columns("Importe").CellStyle.TextAlignment)
            Assert.AreEqual(grid.Columns("Importe").FormatString, grid.Columns("Importe").TotalFormatString)
            Assert.IsFalse(grid.Columns("Descripcion").Visible)
            Assert.AreEqual("IDLinea", grid.RootTable.SortKeys(0).Column.Key)
            Assert.AreEqual(3, grid.GetRow(0).Cells("IDLinea").Value, "rows sorted by the layout's sort")
            Assert.AreEqual(60.5D, grid.GetTotal(grid.Columns("Importe"), AggregateFunction.Sum))
        Finally
            If IO.File.Exists(file) Then IO.File.Delete(file)
        End Try
    End Sub

    <Test()> Public Sub UnDisenoConUnaListaDesplegableYUnFiltroDeTextoSeCargaConSusTiposDeEdicion()
        grid.DesignTimeLayout = New GridEXLayout With {.LayoutString = "<GridEXLayoutData><DropDowns Collection=""true""><DropDown0 ID=""Lineas""><RootTable><Columns Collection=""true""><Column0 ID=""IDLinea""><DataMember>IDLinea</DataMember><Key>IDLinea</Key></Column0></Columns></RootTable><DisplayMember>IDLinea</DisplayMember><ValueMember>IDLinea</ValueMember></DropDown0></DropDowns>" &
            "<RootTable><Columns Collection=""true""><Column0 ID=""IDLinea""><DataMember>IDLinea</DataMember><Key>IDLinea</Key><EditType>DropDown</EditType><DropDown>Lineas</DropDown><Position>0</Position></Column0>" &
            "<Column1 ID=""Descripcion""><DataMember>Descripcion</DataMember><Key>Descripcion</Key><EditType>TextBox</EditType><FilterEditType>TextBox</FilterEditType><Position>1</Position></Column1></Columns></RootTable></GridEXLayoutData>"}
        Mostrar()
        Assert.AreEqual("DropDown", grid.Columns("IDLinea").EditType.ToString())
        Assert.AreSame(grid.DropDowns("Lineas"), grid.Columns("IDLinea").DropDown)
        Assert.AreEqual("TextBox", grid.Columns("Descripcion").EditType.ToString())
        Assert.AreEqual("TextBox", grid.Columns("Descripcion").FilterEditType.ToString())
    End Sub

    <Test()> Public Sub LasMarcasSeGuardanYSeRecuperanAlVolverACargarLosDatos()
        grid.UseCheck = True
        grid.KeyField = "IDLinea"
        grid.AddCheckColumnToDataSource(data, Nothing)
        Mostrar()
        AddHandler grid.CheckingRecord, Sub(s, e) e.Cancel = (CInt(GetDataRowOf(e.Row)("IDLinea")) = 2)

        grid.CheckRecord(0)
        grid.CheckRecord(1)
        grid.CheckRecord(2)
        Assert.AreEqual(2, grid.CheckedRecordsCount, "a check a handler cancels isn't kept")
        Assert.AreEqual(New Integer() {1, 3}, Marcadas(data))
        grid.UnCheckRecord(0)
        Assert.AreEqual(New Object() {3}, (From r As DataRow In grid.CheckedRecords.Rows Select r("IDLinea")).ToArray())

        ' the same rows read again (a requery) come back with their checks
        Dim otra As DataTable = data.Clone()
        otra.Columns.Remove("Expertis.CheckValue")
        For Each r As DataRow In data.Rows
            otra.Rows.Add(r("IDLinea"), r("Descripcion"), r("Importe"), r("Fecha"))
        Next
        otra.AcceptChanges()
        grid.AddCheckColumnToDataSource(otra, Nothing)
        grid.DataSource = otra
        Application.DoEvents()
        Assert.AreEqual(New Integer() {3}, Marcadas(otra))
        Assert.AreEqual(3, otra.Rows.Count)
    End Sub

    <Test()> Public Sub AlDesmarcarTodasSigueMarcadaLaQueUnManejadorNoDejaDesmarcar()
        grid.UseCheck = True
        grid.KeyField = "IDLinea"
        grid.AddCheckColumnToDataSource(data, Nothing)
        Mostrar()
        ' the grid shows its own rows, not only the checked ones (its menu option unticked)
        DirectCast(GetType(GridBase).GetProperty("ShowAllCheckedItems", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(grid, Nothing), Janus.Windows.UI.CommandBars.UICommand).Checked = Janus.Windows.UI.InheritableBoolean.False
        grid.CheckAllRecords()
        AddHandler grid.CheckingRecord, Sub(s, e) e.Cancel = (CInt(GetDataRowOf(e.Row)("IDLinea")) = 2)

        grid.UnCheckAllRecords()
        Assert.AreEqual(New Integer() {2}, Marcadas(data))
        Assert.IsTrue(grid.GetRow(1).IsChecked)
        Assert.AreEqual(New Object() {2}, (From r As DataRow In grid.CheckedRecords.Rows Select r("IDLinea")).ToArray(), "the row still ticked is still among the checked records")
    End Sub

    ''' <summary>IDs of the rows whose check value is set (an empty value is unchecked).</summary>
    Private Shared Function Marcadas(ByVal table As DataTable) As Integer()
        Return (From r As DataRow In table.Rows Where Not r.IsNull("Expertis.CheckValue") AndAlso CBool(r("Expertis.CheckValue")) Select CInt(r("IDLinea"))).ToArray()
    End Function

    Private Shared Function GetDataRowOf(ByVal row As GridEXRow) As DataRow
        Return CType(row.DataRow, DataRowView).Row
    End Function

End Class

''' <summary>A screen's grid: 095's Grid with the restrictions the session gives its entity and fields, and the
''' keys a user presses in it.</summary>
Public Class GridPantalla
    Inherits Grid

    Public Sub Restringir(ByVal restriction As EntityRestriction)
        m_Restriction = restriction
    End Sub

    Public Sub RestringirCampo(ByVal field As String, ByVal restriction As FieldRestriction)
        If m_FieldSecurity Is Nothing Then m_FieldSecurity = New Hashtable
        m_FieldSecurity(field) = restriction
    End Sub

    Public Function Tecla(ByVal key As Keys) As Boolean
        Return ProcessDialogKey(key)
    End Function
End Class
