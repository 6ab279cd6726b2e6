' 074 ImportacionDatos: saving the imported lines of a header table (181's IMPORDATOS, "Guardar
' Datos": MigracionDatos.InsertMigracion) finds each line's header through the relation the database
' keeps between the two tables (vTablasRelacionadas): the payment conditions' instalments, related to
' their condition by IDCondicionPago (db/app/seed/70_074_ImportacionDatos.sql). The save's last step,
' dropping the staging table with T-SQL the stand-in does not take, is left out.
Partial Public Class ImportacionDatosTests

    ''' <summary>Lines of C074A and C074B, as the sheet gives them, each take its own condition as header, as the save asks for each line.</summary>
    <Test()> Public Sub CadaLineaImportadaTomaLaCabeceraQueNombra()
        Dim hoja As New DataTable("tbCondicionPagoLinea")
        hoja.Columns.Add("IDCondicionPago", GetType(String))
        hoja.Columns.Add("Periodo", GetType(Integer))
        hoja.Columns.Add("TipoPeriodo", GetType(String))
        hoja.Columns.Add("Porcentaje", GetType(Double))
        hoja.Rows.Add("C074A", 30, "d", 50)
        hoja.Rows.Add("C074B", 0, "d", 100)
        hoja.Rows.Add("C074A", 60, "d", 50)
        Dim entidad As MigracionDatos.DataEntidadHija = ExpertisApp.ExecuteTask(Of String, MigracionDatos.DataEntidadHija)(AddressOf MigracionDatos.ComprobarEntidadHija, "tbCondicionPagoLinea")
        Assert.IsTrue(entidad.EsHija)
        Assert.AreEqual("CondicionPago", entidad.EntidadPadre)
        For Each linea As DataRow In hoja.Rows
            Dim cabecera As DataRow = ExpertisApp.ExecuteTask(Of MigracionDatos.DataGetRegistroPadreRelacion, DataRow)(AddressOf MigracionDatos.GetRegistroPadreRelacion, New MigracionDatos.DataGetRegistroPadreRelacion(entidad, linea, "tbCondicionPagoLinea"))
            Assert.IsNotNull(cabecera, CStr(linea("IDCondicionPago")))
            Assert.AreEqual(linea("IDCondicionPago"), cabecera("IDCondicionPago"))
        Next
    End Sub

End Class
