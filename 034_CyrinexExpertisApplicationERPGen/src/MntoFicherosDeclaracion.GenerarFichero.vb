Imports Cyrinex.Expertis.Business.Ficheros

Partial Class MntoFicherosDeclaracion

    ''' <summary>
    ''' Generates a new declaration of the model shown: its period, year and folder are chosen in
    ''' FrmLanzarFichero, the file is generated (General.ProcessGenFichero) and written in that
    ''' folder, and the declaration is kept in the model's history (General.GenerarHistorial).
    ''' </summary>
    Private Sub GenerarFichero()
        Dim frm As New FrmLanzarFichero
        frm.ModeloDeclaracion = CStr(CurrentRow("IDModelo"))
        frm.DescModeloDeclaracion = CStr(Nz(CurrentRow("DescModelo"), String.Empty))
        frm.PeriodoDeclaracion = CType(CInt(Nz(CurrentRow("PeriodoDeclaracion"), 0)), enumFichPeriodoDeclaracion)
        If frm.ShowDialog() <> DialogResult.OK Then Exit Sub

        Dim StDatos As New FicherosModeloDetalle.EstFinalDataFile
        StDatos.IDTipoFichero = CStr(CurrentRow("IDModelo"))
        StDatos.Año = frm.Año
        StDatos.AñoDeclaracionIVA = frm.Año
        StDatos.NDeclaracionIVA = frm.NDeclaracionIVA
        If frm.MesDeclaracion <> 0 Then
            StDatos.Mes = frm.MesDeclaracion
            StDatos.DescMes = frm.DescMesDeclaracion
        End If
        If Length(frm.TextoTrimestreDeclaracion) > 0 Then
            StDatos.Trimestre = frm.TrimestreDeclaracion
            StDatos.TextoTrimestre = frm.TextoTrimestreDeclaracion
        End If
        StDatos.EscribirEnLinea = CBool(Nz(CurrentRow("EscribirEnLinea"), False))
        StDatos.PeriodoDeclaracion = CType(CInt(Nz(CurrentRow("PeriodoDeclaracion"), 0)), enumFichPeriodoDeclaracion)
        If StDatos.PeriodoDeclaracion = enumFichPeriodoDeclaracion.IntervaloFechas OrElse StDatos.PeriodoDeclaracion = enumFichPeriodoDeclaracion.Tasas Then
            StDatos.FechaDesde = frm.FechaDesde
            StDatos.FechaHasta = frm.FechaHasta
        End If
        StDatos.TipoSalida = CType(CInt(Nz(CurrentRow("TipoSalida"), 0)), enumTipoSalidaFicheroDeclaracion)
        StDatos.EsFicheroModeloDeclaDatos = New DataFichDeclaDatos().CheckModelo(StDatos.IDTipoFichero)

        If ComprobarDeclaCompSust(StDatos) Then
            Dim StrInfoFichero As FicherosModeloDetalle.EstDatosFichero = General.ProcessGenFichero(StDatos)
            StrInfoFichero.StrRutaFichero = frm.RutaFichero
            If General.ComprobarExistenciaFichero(StrInfoFichero, StDatos) AndAlso General.CrearFicheroFich(StrInfoFichero, StDatos) Then
                General.GenerarHistorial(StrInfoFichero, StDatos, False)
                Me.Requery.InvokeOnClick()
                MostrarDatosFicherosModeloDeclaracionDatos(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' For a model whose declarations keep their data (DataFichDeclaDatos.CheckModelo), opens the
    ''' data screen on the declaration selected, to be looked at or changed; other models have
    ''' nothing to show. True when the generation may go on.
    ''' </summary>
    Private Function MostrarDatosFicherosModeloDeclaracionDatos(ByVal ModoVisualizar As Boolean) As Boolean
        Dim datos As New DataFichDeclaDatos
        If Not datos.CheckModelo(CStr(CurrentRow("IDModelo"))) OrElse Me.GrdDeclaraciones.CurrentRow Is Nothing Then Return True
        Dim dr As DataRow = CType(Me.GrdDeclaraciones.CurrentRow.DataRow(), DataRowView).Row
        datos = New DataFichDeclaDatos(CInt(dr("IDDeclaracion")), CStr(CurrentRow("IDModelo")), CInt(Nz(dr("AñoDeclaracionIVA"), 0)), CInt(Nz(dr("NDeclaracionIVA"), -1)), CDate(Nz(dr("FechaDesde"), Date.MinValue)), CDate(Nz(dr("FechaHasta"), Date.MinValue)), CType(CInt(Nz(CurrentRow("PeriodoDeclaracion"), 0)), enumFichPeriodoDeclaracion), ModoVisualizar)
        ExpertisApp.ExecuteTask(Of DataFichDeclaDatos)(AddressOf FicherosModeloDeclaracionDatos.CheckExistsData, datos)
        If ExpertisApp.IsFormOpen("MNTOFICHDECLADAT") Then ExpertisApp.CloseForm("MNTOFICHDECLADAT")
        ExpertisApp.OpenForm("MNTOFICHDECLADAT", New FilterItem("ID", FilterOperator.Equal, datos.IDDeclaracion), New DataFrmDeclaDatos("Datos Fichero: " & datos.IDModelo, datos, ModoVisualizar))
        Return True
    End Function

End Class
