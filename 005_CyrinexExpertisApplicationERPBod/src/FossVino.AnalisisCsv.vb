Partial Public Class FossVino

    ''' <summary>
    ''' "Leer Fichero con análisis de Vino (CSV)": the analyser's query exported as a CSV file, a line per
    ''' sample and component (SampNo;SampleId;NoOfReps;ProductName;DateTime;ComponentName;PredictionValue, the
    ''' date at cnPosDate), read as the Access database is (the lines of the top panel's dates, grouped into
    ''' samples by SampleId) and written by the business object as the Access rows are. A line without a
    ''' date (the header) is skipped.
    ''' </summary>
    Private Sub LeerAnalisisVinoCsvFoss()
        Dim fichero As String = GetFicheroExcel()
        If Length(fichero) = 0 Then Exit Sub
        Dim desde As String = Me.clbFechaDesde.Text
        Dim hasta As String = Me.clbFechaHasta.Text
        Dim resultDt As DataTable = InitDTResult()
        Dim strSampIdtemp As String = String.Empty
        Dim strSamp As String = String.Empty
        Dim intIDControl As Integer
        For Each strLine As String In System.IO.File.ReadAllLines(fichero)
            Dim campos() As String = Split(strLine, cnDelimiter)
            If campos.Length < 7 OrElse Not IsDate(campos(cnPosDate)) Then Continue For
            Dim fecha As Date = CDate(campos(cnPosDate))
            If IsDate(desde) AndAlso fecha.Date < CDate(desde).Date Then Continue For
            If IsDate(hasta) AndAlso fecha.Date > CDate(hasta).Date Then Continue For

            Dim strSampId As String = Trim(campos(1))
            If Length(strSampId) > 0 AndAlso strSampIdtemp <> strSampId Then
                strSampIdtemp = strSampId
                strSamp = campos(0)
                intIDControl += 1
            End If
            Dim rowResultDT As DataRow = resultDt.NewRow
            rowResultDT("SampNo") = campos(0)
            rowResultDT("SampleId") = strSampIdtemp
            rowResultDT("Samp") = strSamp
            rowResultDT("NoOfReps") = campos(2)
            rowResultDT("ProductName") = campos(3)
            rowResultDT("ComponentName") = Trim(campos(5))
            If IsNumeric(campos(6)) Then rowResultDT("Value") = CDbl(campos(6))
            rowResultDT("DateTime") = fecha
            rowResultDT("IDControl") = intIDControl
            resultDt.Rows.Add(rowResultDT)
        Next

        If resultDt.Rows.Count = 0 Then
            ExpertisApp.GenerateMessage("No existen datos en el fichero seleccionado, para los criterios utilizados.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim paramProcesar As New Cyrinex.Expertis.Business.Bodega.BdgFossVino.StProcesarAccessUva(resultDt)
        Dim resultProcesar As Cyrinex.Expertis.Business.Bodega.BdgFossVino.StResultProcesarAccessUva = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Bodega.BdgFossVino.StProcesarAccessUva, Cyrinex.Expertis.Business.Bodega.BdgFossVino.StResultProcesarAccessUva)(AddressOf Cyrinex.Expertis.Business.Bodega.BdgFossVino.AccessDataFoss, paramProcesar)
        Dim stMsg As String = String.Empty
        If Length(resultProcesar.strCodigoFossYaImportado) > 0 Then
            stMsg = ControlChars.NewLine & "Análisis de Foss importados anteriormente. " & resultProcesar.strCodigoFossYaImportado
        End If
        If resultProcesar.blnResultOk Then
            ExpertisApp.GenerateMessage("Proceso terminado correctamente." & stMsg, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Execute()
        Else
            ExpertisApp.GenerateMessage("No hay líneas para insertar." & stMsg, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

End Class
