Imports Cyrinex.Expertis.Application.ERP.Bodega

' 005 Bodega: the vineyards' diagram (Bodega > Campo > Diagrama de Fincas), opened from its menu item.
Partial Public Class BodegaMaestrosTests

    Private Shared ReadOnly DiagramaB005 As New Guid("00500000-0000-0000-0000-0000000000d9")
    Private Shared ReadOnly DiagramaLecturaF2 As New Guid("00500000-0000-0000-0000-0000000000f2")
    Private Shared ReadOnly DiagramaLecturaCerro As New Guid("00800000-0000-0000-0000-0000000000f1")

    Private Shared Function AbrirDiagramaFincas() As SimpleMnto
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGDGRMFINCA"), SimpleMnto)
        form.NavigateToPrimaryKey(New Object() {DiagramaB005})
        Application.DoEvents()
        Return form
    End Function

    Private Shared Function Figuras(ByVal form As SimpleMnto) As Shape()
        Return Pantallas.Campo(Of Grafo)(form, "grf").Shapes.Cast(Of Shape)().ToArray()
    End Function

    ''' <summary>The seeded diagram draws La Loma, its plot and the Cerro, each named with its vineyard surface; the mouse over the plot shows its characteristics.</summary>
    <Test()> Public Sub DgrmFincaMuestraLasFincasSembradas()
        Dim form As SimpleMnto = AbrirDiagramaFincas()
        Try
            Dim textos = Figuras(form).Select(Function(s) Pantallas.Campo(Of String)(s, "Text").Split(ChrW(13))(0)).ToList()
            CollectionAssert.AreEquivalent(New String() {"Finca La Loma", "La Loma, parcela alta", "Viña del Cerro"}, textos)
            Dim panel As PaintPanel = Pantallas.Control(Of PaintPanel)(form, "PaintPanel")
            GetType(Control).GetMethod("OnMouseMove", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(panel, New Object() {New MouseEventArgs(MouseButtons.None, 0, 60, 60, 0)})
            Dim cualidades As DataTable = DirectCast(Pantallas.Control(Of Janus.Windows.GridEX.GridEX)(form, "GridCualidades").DataSource, DataTable)
            Assert.AreEqual("F005-2 - La Loma, parcela alta", cualidades.Rows(0)("Valor"))
            StringAssert.StartsWith("B005VIU - ", CStr(cualidades.Rows(3)("Valor")))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>A numeric variable colours each vineyard by its last reading up to the day, between the variable's colours; a vineyard not read stays uncoloured.</summary>
    <Test()> Public Sub DgrmFincaColoreaPorElUltimoValorHastaElDia()
        Dim form As SimpleMnto = AbrirDiagramaFincas()
        Try
            Pantallas.Control(Of AdvSearch)(form, "AdvVariable").Text = "B005GRD"
            Pantallas.Control(Of CalendarBox)(form, "cbxFecha").Value = #9/10/2026#
            Application.DoEvents()
            Dim color = Function(clave As String) Pantallas.Campo(Of System.Drawing.Color)(Figuras(form).First(Function(s) s.Key = clave), "BackColor")
            ' La Loma read 12 on 5 September (its 13.5 of the 20th comes later): halfway from green to red.
            Assert.AreEqual(System.Drawing.Color.FromArgb(255, 128, 64, 0).ToArgb(), color("00500000-0000-0000-0000-0000000000f1").ToArgb())
            Assert.AreEqual(System.Drawing.Color.FromArgb(255, 64, 96, 0).ToArgb(), color("00800000-0000-0000-0000-0000000000f1").ToArgb())
            Assert.IsTrue(color("00500000-0000-0000-0000-0000000000f2").IsEmpty)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>A reading above the variable's range takes its top colour (red), one below it its bottom colour (green).</summary>
    <Test()> Public Sub DgrmFincaColoreaFueraDelIntervaloConSusExtremos()
        Dim bv As New BdgFincaVariable
        Dim lecturas As New Filter
        lecturas.Add(New StringFilterItem("IDVariable", "B005GRD"))
        lecturas.Add(New DateFilterItem("Fecha", #9/8/2026#))
        ' La Loma's plot reads 15 and the Cerro 9 on 8 September.
        Dim dt As DataTable = bv.AddNewForm()
        dt.Rows.Add(dt.NewRow())
        For Each r As DataRow In dt.Rows
            Dim alta As Boolean = (r Is dt.Rows(0))
            r("IDFinca") = If(alta, DiagramaLecturaF2, DiagramaLecturaCerro)
            r("IDVariable") = "B005GRD"
            r("Fecha") = #9/8/2026#
            r("Valor") = If(alta, "15", "9")
            r("ValorNumerico") = If(alta, 15, 9)
        Next
        bv.Update(dt)
        Dim form As SimpleMnto = AbrirDiagramaFincas()
        Try
            Pantallas.Control(Of AdvSearch)(form, "AdvVariable").Text = "B005GRD"
            Pantallas.Control(Of CalendarBox)(form, "cbxFecha").Value = #9/10/2026#
            Application.DoEvents()
            Dim color = Function(clave As String) Pantallas.Campo(Of System.Drawing.Color)(Figuras(form).First(Function(s) s.Key = clave), "BackColor")
            Assert.AreEqual(System.Drawing.Color.FromArgb(255, 255, 0, 0).ToArgb(), color("00500000-0000-0000-0000-0000000000f2").ToArgb())
            Assert.AreEqual(System.Drawing.Color.FromArgb(255, 0, 128, 0).ToArgb(), color("00800000-0000-0000-0000-0000000000f1").ToArgb())
        Finally
            Pantallas.Cerrar()
            bv.Delete(bv.Filter(lecturas))
        End Try
    End Sub

End Class
