' 005 Bodega: the wines' analyses (Bodega > Análisis > Análisis de Vinos, BDGVA) with their copy to another
' wine (frmCopiaAnalisiVino), and the growers (Bodega > Vendimia > Cartillistas) with the supplier and the
' operator their "Crear proveedor"/"Crear explotador" make (frmAltaProveedor, frmAltaExplotador).
Partial Public Class BodegaMaestrosTests

    Private Shared ReadOnly AnalisisT25 As New Guid("c0050000-0000-0000-0000-0000000000a1")

    ''' <summary>T25's analysis VA005-1 shows its wine and values; its notes are saved; copied to 20 January 2026, the copy keeps its values.</summary>
    <Test()> Public Sub VinoAnalisisSeGuardaYSeCopia()
        Dim ba As New Cyrinex.Expertis.Business.Bodega.BdgVinoAnalisis
        Dim copias As New Filter
        copias.Add(New GuidFilterItem("IDVino", VinoT25))
        copias.Add(New DateFilterItem("Fecha", #1/20/2026#))
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGVA"), SimpleMnto)
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {AnalisisT25}))
            Assert.AreEqual("D005A", Pantallas.Control(Of Control)(form, "txtIDDeposito").Text)
            Dim valores As Grid = Pantallas.Control(Of Grid)(form, "grdVariables")
            Assert.AreEqual("Rubí", CStr(DirectCast(valores.DataSource, DataTable).Select("IDVariable = 'B005COL'")(0)("Valor")))

            form.CurrentRow("Observaciones") = "Tras el trasiego"
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Tras el trasiego", ba.SelOnPrimaryKey(AnalisisT25).Rows(0)("Observaciones"))

            Dim textos As List(Of String) = Pantallas.Accion(form, "Duplicar Análisis Vino",
                Function(f As Form, texto As String)
                    Dim copia = TryCast(f, Cyrinex.Expertis.Application.ERP.Bodega.frmCopiaAnalisiVino)
                    If copia IsNot Nothing Then copia.Fecha = #1/20/2026#
                    Return DialogResult.OK
                End Function)
            Assert.AreEqual(2, textos.Count, String.Join(" | ", textos))
            Dim dt As DataTable = ba.Filter(copias)
            Assert.AreEqual(1, dt.Rows.Count)
            Assert.AreEqual("Tras el trasiego", dt.Rows(0)("Observaciones"))
            Dim v As DataTable = New BdgVinoVariable().Filter(New GuidFilterItem("IDVinoAnalisis", dt.Rows(0)("IDVinoAnalisis")))
            Assert.AreEqual("Rubí", v.Rows(0)("Valor"))
        Finally
            Pantallas.Cerrar()
            Dim bv As New BdgVinoVariable
            For Each r As DataRow In ba.Filter(copias).Rows
                bv.Delete(bv.Filter(New GuidFilterItem("IDVinoAnalisis", r("IDVinoAnalisis"))))
            Next
            ba.Delete(ba.Filter(copias))
            Dim dt As DataTable = ba.SelOnPrimaryKey(AnalisisT25)
            dt.Rows(0)("Observaciones") = DBNull.Value
            ba.Update(dt)
        End Try
    End Sub

    ''' <summary>T25's colour (a list variable) is picked from its values' drop-down, which the screen sets up as the edit begins, and saved.</summary>
    <Test()> Public Sub VinoAnalisisValorDeVariableListaSeEligeDeSuLista()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGVA"), SimpleMnto)
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {AnalisisT25}))
            Dim valores As Grid = Pantallas.Control(Of Grid)(form, "grdVariables")
            valores.Row = Pantallas.Fila(valores, "IDVariable", "B005COL")
            valores.CurrentColumn = valores.RootTable.Columns("Valor")
            Dim dgv As DataGridView = valores.Controls.OfType(Of DataGridView)().First()
            dgv.BeginEdit(True)
            Application.DoEvents()
            Dim lista As System.Windows.Forms.ComboBox = TryCast(dgv.EditingControl, System.Windows.Forms.ComboBox)
            Assert.IsNotNull(lista, "the value's drop-down did not open")
            lista.SelectedIndex = lista.FindStringExact("Granate")
            dgv.NotifyCurrentCellDirty(True)
            valores.UpdateData()
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Granate", New BdgVinoVariable().Filter(New GuidFilterItem("IDVinoAnalisis", AnalisisT25)).Rows(0)("Valor"))
        Finally
            Pantallas.Cerrar()
            Dim bv As New BdgVinoVariable
            Dim dt As DataTable = bv.Filter(New GuidFilterItem("IDVinoAnalisis", AnalisisT25))
            dt.Rows(0)("Valor") = "Rubí"
            bv.Update(dt)
        End Try
    End Sub

End Class

Partial Public Class BodegaMaestrosTests

    Private Shared Function Cartillista(ByVal id As String) As SimpleMnto
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BdgCartillista"), SimpleMnto)
        Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {id}))
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Grower C005-01 is saved with its town; "Crear proveedor" makes the supplier P005CAR through 077's Proveedor and links it.</summary>
    <Test()> Public Sub CartillistaSeGuardaYCreaSuProveedor()
        Dim bo As New Cyrinex.Expertis.Business.Bodega.BdgCartillista
        Dim prov As New Cyrinex.Expertis.Business.Negocio.Proveedor
        Dim form As SimpleMnto = Cartillista("C005-01")
        Try
            Assert.AreEqual("Cosechero Viñas del Alto", Pantallas.Control(Of Control)(form, "fwiDescCartillista").Text)
            form.CurrentRow("Poblacion") = "Haro"
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Haro", bo.SelOnPrimaryKey("C005-01").Rows(0)("Poblacion"))

            Dim textos As List(Of String) = Pantallas.Accion(form, "Crear proveedor",
                Function(f As Form, texto As String)
                    If f.Name = "frmAltaProveedor" Then Pantallas.Control(Of Control)(f, "txtIDProveedor").Text = "P005CAR" : Return DialogResult.OK
                    Return DialogResult.No
                End Function)
            Assert.AreEqual("Se ha generado el proveedor P005CAR. ¿Desea abrir su mantenimiento?", textos.Last())
            Dim p As DataTable = prov.SelOnPrimaryKey("P005CAR")
            Assert.AreEqual("Cosechero Viñas del Alto", p.Rows(0)("DescProveedor"))
            Assert.AreEqual("P005CAR", Pantallas.Control(Of Control)(form, "FwiIDProveedor").Text)
        Finally
            Pantallas.Cerrar()
            Borrar(prov, "P005CAR")
            Dim dt As DataTable = bo.SelOnPrimaryKey("C005-01")
            dt.Rows(0)("Poblacion") = DBNull.Value
            bo.Update(dt)
        End Try
    End Sub

    ''' <summary>"Crear explotador" with the code of an operator that exists says so and makes none; a new code is written.</summary>
    <Test()> Public Sub CartillistaNoCreaUnExplotadorQueYaExiste()
        Dim ex As New BdgExplotadorFincas
        Dim form As SimpleMnto = Cartillista("C005-01")
        Try
            For Each codigo As String In New String() {"b005xp1", "B005XP9"}
                Dim textos As List(Of String) = Pantallas.Accion(form, "Crear explotador",
                    Function(f As Form, texto As String)
                        If f.Name = "frmAltaExplotador" Then Pantallas.Control(Of Control)(f, "txtIDExplotador").Text = codigo : Return DialogResult.OK
                        Return DialogResult.No
                    End Function)
                Assert.AreEqual(If(codigo = "b005xp1", "Ya existe un Explotador con ese codigo.", "Se ha generado el explotador B005XP9. ¿Desea abrir su mantenimiento?"), textos.Last())
            Next
            Assert.AreEqual(0, ex.SelOnPrimaryKey("b005xp1").Rows.Count)
            Assert.AreEqual("Cosechero Viñas del Alto", ex.SelOnPrimaryKey("B005XP9").Rows(0)("DescExplotadorFincas"))
        Finally
            Pantallas.Cerrar()
            Borrar(ex, "B005XP9")
        End Try
    End Sub

End Class
