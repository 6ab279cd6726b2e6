' 005 Bodega: the import of the vineyards' work reports (Bodega > Campo, BDGIMPPARTESFINCA). The sheet is read
' through OleDb's Jet/ACE providers, which Mono lacks: the tests give the screen the table it would have read and
' run its check and save, which make each row a control line of its vineyard's project (064 ObraParteAgrupado).
Partial Public Class BodegaMaestrosTests

    Private Shared ReadOnly DiaImportacion As New Date(2026, 4, 14)

    Private Shared Sub BorrarControles(ByVal bo As BusinessHelper)
        Dim dt As DataTable = bo.Filter(New DateFilterItem("Fecha", DiaImportacion))
        If dt.Rows.Count > 0 Then bo.Delete(dt)
    End Sub

    Private Shared Sub Invocar(ByVal form As Form, ByVal metodo As String, ByVal ParamArray args() As Object)
        form.GetType().GetMethod(metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, args)
    End Sub

    ''' <summary>
    ''' A Partes sheet of two rows, the second of a work F005-2's project lacks: checked, that row is flagged with
    ''' its message and nothing saves; without it, the save makes the labour line in the project's work PODA.
    ''' </summary>
    <Test()> Public Sub ImportacionPartesFincaChequeaYGeneraElParte()
        Dim hoja As New DataTable
        For Each c As String In New String() {"CFinca", "IDOperario", "CodTrabajo", "Observaciones", "IDHora"}
            hoja.Columns.Add(c, GetType(String))
        Next
        hoja.Columns.Add("Fecha", GetType(Date))
        hoja.Columns.Add("HorasRealMOD", GetType(Double))
        hoja.Rows.Add("F005-2", "OP007A", "PODA", "Poda importada", "HN", DiaImportacion, 4.0)
        hoja.Rows.Add("F005-2", "OP007A", "XX005", Nothing, "HN", DiaImportacion, 2.0)
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGIMPPARTESFINCA"), CIMnto)
        Try
            Dim tipo As Cyrinex.Expertis.Engine.UI.ComboBox = Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "CmbTipoPlantilla")
            Assert.AreEqual(2, DirectCast(tipo.DataSource, DataView).Count)
            tipo.Value = ObraParteAgrupado.enumBdgOrigenParteAgrupado.Trabajo
            ' What the import does with the table read from the sheet.
            form.Grid.DataSource = form.GetType().GetMethod("TratarExcel", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, New Object() {hoja})

            ' The check's progress window may still be up when the answers are read: the last one is the check's.
            Dim chequeo As List(Of String) = Pantallas.Responder(Sub() Invocar(form, "ChequearDatos"))
            Assert.AreEqual("Hay datos incorrectos.", chequeo(chequeo.Count - 1))
            Assert.IsFalse(CBool(hoja.Rows(0)("Error")))
            Assert.IsTrue(CBool(hoja.Rows(1)("Error")))
            Assert.AreEqual("El Trabajo 'XX005' no existe en la Obra de la Finca 'F005-2'.", hoja.Rows(1)("Mensaje"))
            Assert.IsTrue(form.Grid.RootTable.Columns("Mensaje").Visible)
            CollectionAssert.AreEqual(New String() {"No se han podido guardar los datos. Hay datos incorrectos."}, Pantallas.Responder(Sub() Invocar(form, "InsertDatosExcel")))
            Assert.AreEqual(0, New Cyrinex.Expertis.Business.Obra.ObraMODControl().Filter(New DateFilterItem("Fecha", DiaImportacion)).Rows.Count)

            hoja.Rows.RemoveAt(1)
            ' The progress window may still be up when the answers are read: the last one is the save's.
            Dim textos As List(Of String) = Pantallas.Responder(Sub() Invocar(form, "InsertDatosExcel"))
            Assert.AreEqual("Datos guardados correctamente.", textos(textos.Count - 1))
            Dim lineas As DataTable = New Cyrinex.Expertis.Business.Obra.ObraMODControl().Filter(New DateFilterItem("Fecha", DiaImportacion))
            Assert.AreEqual(1, lineas.Rows.Count)
            Assert.AreEqual(90050001, CInt(lineas.Rows(0)("IDObra")))
            Assert.AreEqual(90050021, CInt(lineas.Rows(0)("IDTrabajo")))
            Assert.AreEqual("OP007A", lineas.Rows(0)("IDOperario"))
            Assert.AreEqual(4, CDbl(lineas.Rows(0)("HorasRealMod")))
            Assert.AreEqual("Poda importada", lineas.Rows(0)("Texto"))
        Finally
            Pantallas.Cerrar()
            BorrarControles(New Cyrinex.Expertis.Business.Obra.ObraMODControl)
        End Try
    End Sub

    ''' <summary>
    ''' A Tratamientos row of an unknown product is flagged and stops the save; the right row makes the material
    ''' line of F005-2's work PODA with its quantity.
    ''' </summary>
    <Test()> Public Sub ImportacionTratamientosChequeaYGeneraElMaterial()
        Dim hoja As New DataTable
        For Each c As String In New String() {"CFinca", "CodTrabajo", "IDProducto"}
            hoja.Columns.Add(c, GetType(String))
        Next
        hoja.Columns.Add("Fecha", GetType(Date))
        hoja.Columns.Add("Cantidad", GetType(Double))
        hoja.Columns.Add("Error", GetType(Boolean))
        hoja.Columns.Add("Mensaje", GetType(String))
        hoja.Rows.Add("F005-2", "PODA", "B005-SO2", DiaImportacion, 2.5)
        hoja.Rows.Add("F005-2", "PODA", "NOEXISTE005", DiaImportacion, 1.0)
        Try
            hoja = ExpertisApp.ExecuteTask(Of DataTable, DataTable)(AddressOf ObraParteAgrupado.ChequearPartesMaterial, hoja)
            Assert.IsFalse(CBool(hoja.Rows(0)("Error")))
            Assert.AreEqual("El Producto 'NOEXISTE005' no existe.", hoja.Rows(1)("Mensaje"))
            Assert.Catch(Sub() ExpertisApp.ExecuteTask(Of ObraParteAgrupado.dataDatosImportacionMat, Boolean)(AddressOf ObraParteAgrupado.GenerarPartesMaterialExcel, New ObraParteAgrupado.dataDatosImportacionMat(hoja)))

            hoja.Rows.RemoveAt(1)
            Assert.IsTrue(ExpertisApp.ExecuteTask(Of ObraParteAgrupado.dataDatosImportacionMat, Boolean)(AddressOf ObraParteAgrupado.GenerarPartesMaterialExcel, New ObraParteAgrupado.dataDatosImportacionMat(hoja)))
            Dim lineas As DataTable = New Cyrinex.Expertis.Business.Obra.ObraMaterialControl().Filter(New DateFilterItem("Fecha", DiaImportacion))
            Assert.AreEqual(1, lineas.Rows.Count)
            Assert.AreEqual(90050021, CInt(lineas.Rows(0)("IDTrabajo")))
            Assert.AreEqual("B005-SO2", lineas.Rows(0)("IDMaterial"))
            Assert.AreEqual(2.5, CDbl(lineas.Rows(0)("QReal")))
        Finally
            BorrarControles(New Cyrinex.Expertis.Business.Obra.ObraMaterialControl)
        End Try
    End Sub

End Class
