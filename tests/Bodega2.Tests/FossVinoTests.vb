' 005 Bodega: the FOSS wine analyser's import (Bodega > Análisis > Análisis Foss Vino, BDGFOSSVINO): a CSV of the
' analyser's results (a line per sample and component) is read, its sample's wine found (the wine held in the
' deposit D088F) and imported into the wine's analysis B088FOS (Ethanol: B088ALC, pH: B088PH).
Partial Public Class BodegaMaestrosTests

    Private Shared ReadOnly VinoFoss As New Guid("00000088-0000-0000-0000-000000000001")

    Private Shared Sub BorrarFoss(ByVal codigo As String)
        Dim fv As New BdgFossVino
        Dim dt As DataTable = fv.Filter(New StringFilterItem("CodigoFoss", codigo))
        For Each r As DataRow In dt.Rows
            If Not IsDBNull(r("IDVinoAnalisis")) Then
                Dim bv As New BdgVinoVariable
                bv.Delete(bv.Filter(New GuidFilterItem("IDVinoAnalisis", r("IDVinoAnalisis"))))
                Dim ba As New BdgVinoAnalisis
                ba.Delete(ba.SelOnPrimaryKey(r("IDVinoAnalisis")))
            End If
        Next
        fv.Delete(dt)
    End Sub

    ''' <summary>The CSV read shows its sample; validated, it takes the deposit's wine, and saved, the wine has an
    ''' analysis B088FOS with the sample's code and its alcohol.</summary>
    <Test()> Public Sub FossVinoLeeElCsvEImportaElAnalisisDelVino()
        Dim fichero As String = IO.Path.Combine(IO.Path.GetTempPath(), "foss088.csv")
        Dim hoy As String = Today.ToString("yyyy-MM-dd") & " 10:00"
        IO.File.WriteAllLines(fichero, New String() {"SampNo;SampleId;NoOfReps;ProductName;DateTime;ComponentName;PredictionValue",
            "7;D088F;2;Vino;" & hoy & ";Ethanol;" & (13.5).ToString(), "7;;2;Vino;" & hoy & ";pH;" & (3.6).ToString()})
        Dim form As FormBase = DirectCast(Pantallas.Abrir("BDGFOSSVINO"), FormBase)
        Try
            ' The file dialog is answered as a user does: the file's name typed and "Open" pressed.
            Dim dialogo As OpenFileDialog = Pantallas.Campo(Of OpenFileDialog)(form, "OpenDialog")
            Dim textos As List(Of String) = Pantallas.Accion(form, "Leer Fichero con análisis de Vino (CSV)",
                Function(f, t)
                    If t = "Open" Then
                        Pantallas.Campo(Of System.Windows.Forms.ComboBox)(dialogo, "fileNameComboBox").Text = fichero
                        Pantallas.Campo(Of System.Windows.Forms.Button)(dialogo, "openSaveButton").PerformClick()
                    End If
                    Return DialogResult.OK
                End Function)
            Assert.AreEqual("Proceso terminado correctamente.", textos.Last())
            Dim grid As Cyrinex.Expertis.Engine.UI.Grid = Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Grid)(form, "grdVino")
            grid.CheckRecord(Pantallas.Fila(grid, "CodigoFoss", "D088F"))
            Pantallas.SinMensajes(Sub() Pantallas.Accion(form, "Validar Datos", Function(f, t) DialogResult.OK))
            Assert.AreEqual("T25F", grid.GetRow(Pantallas.Fila(grid, "CodigoFoss", "D088F")).Cells("Lote").Value)
            textos = Pantallas.Accion(form, "Guardar datos de análisis", Function(f, t) DialogResult.OK)
            Assert.AreEqual("Proceso terminado correctamente.", textos.Last())

            Dim analisis As DataTable = New BdgVinoAnalisis().Filter(New StringFilterItem("CodigoFoss", "D088F"))
            Assert.AreEqual(VinoFoss, analisis.Rows(0)("IDVino"))
            Assert.AreEqual("B088FOS", analisis.Rows(0)("IDAnalisis"))
            Dim valores As DataTable = New BdgVinoVariable().Filter(New GuidFilterItem("IDVinoAnalisis", analisis.Rows(0)("IDVinoAnalisis")))
            Assert.AreEqual(13.5, CDbl(valores.Select("IDVariable = 'B088ALC'")(0)("ValorNumerico")), 0.0001)
            Assert.AreEqual(3.6, CDbl(valores.Select("IDVariable = 'B088PH'")(0)("ValorNumerico")), 0.0001)
        Finally
            Pantallas.Cerrar()
            BorrarFoss("D088F")
            IO.File.Delete(fichero)
        End Try
    End Sub

    ''' <summary>A sample of a deposit without a wine is reported in error on validation and not imported.</summary>
    <Test()> Public Sub FossVinoMuestraSinVinoNoSeImporta()
        Dim dt As DataTable = New DataTable
        For Each c As String In New String() {"SampleId", "ComponentName"}
            dt.Columns.Add(c, GetType(String))
        Next
        dt.Columns.Add("Value", GetType(Double))
        dt.Columns.Add("DateTime", GetType(Date))
        dt.Columns.Add("IDControl", GetType(Integer))
        dt.Rows.Add("X088", "Ethanol", 12.0, New Date(2025, 11, 2), 1)
        Try
            Dim res As BdgFossVino.StResultProcesarAccessUva = ExpertisApp.ExecuteTask(Of BdgFossVino.StProcesarAccessUva, BdgFossVino.StResultProcesarAccessUva)(AddressOf BdgFossVino.AccessDataFoss, New BdgFossVino.StProcesarAccessUva(dt))
            Assert.IsTrue(res.blnResultOk)
            Dim muestras As DataTable = New BdgFossVino().Filter(New StringFilterItem("CodigoFoss", "X088"))
            Assert.IsFalse(ExpertisApp.ExecuteTask(Of DataTable, Boolean)(AddressOf BdgFossVino.ValidatedImportDataFoss, muestras))
            Assert.IsFalse(ExpertisApp.ExecuteTask(Of BdgFossVino.StImportDataFoss, Boolean)(AddressOf BdgFossVino.ImportDataFoss, New BdgFossVino.StImportDataFoss(muestras, True)))
            Dim r As DataRow = New BdgFossVino().Filter(New StringFilterItem("CodigoFoss", "X088")).Rows(0)
            Assert.AreEqual(1, CInt(r("Error")))
            Assert.AreEqual(0, CInt(r("Recuperado")))
            Assert.AreEqual(0, New BdgVinoAnalisis().Filter(New StringFilterItem("CodigoFoss", "X088")).Rows.Count)
            ' Read again, the sample already there is reported, not written twice.
            res = ExpertisApp.ExecuteTask(Of BdgFossVino.StProcesarAccessUva, BdgFossVino.StResultProcesarAccessUva)(AddressOf BdgFossVino.AccessDataFoss, New BdgFossVino.StProcesarAccessUva(dt))
            Assert.IsFalse(res.blnResultOk)
            Assert.AreEqual("X088", res.strCodigoFossYaImportado)
        Finally
            BorrarFoss("X088")
        End Try
    End Sub

End Class
