Partial Public Class FicherosModeloDetalle

    ''' <summary>
    ''' Formats a text field of a file to its length (Relleno): the text is cut to that length and
    ''' filled with blanks on the right. Official files (SimbEsp) take the text without the symbols
    ''' and accents they do not admit (TratarSimbolosEspeciales) and in capitals; EDI text
    ''' (SimbEsp False) is kept as given. With no length the text is returned whole.
    ''' </summary>
    <Task()> Public Shared Function FormatearCadenas(ByVal data As DataFormatearCadenas, ByVal services As ServiceProvider) As String
        Dim strCadena As String = data.Cadena & String.Empty
        If data.SimbEsp Then
            strCadena = ProcessServer.ExecuteTask(Of DataTratarSimEsp, String)(AddressOf TratarSimbolosEspeciales, New DataTratarSimEsp(strCadena), services)
            strCadena = UCase(strCadena)
        End If
        If data.Relleno.HasValue Then
            If strCadena.Length > data.Relleno.Value Then
                strCadena = strCadena.Substring(0, data.Relleno.Value)
            End If
            strCadena = strCadena.PadRight(data.Relleno.Value)
        End If
        Return strCadena
    End Function

End Class

Partial Public Class FicherosModeloDetalle

    ''' <summary>The kinds of detail rows a screen asks for by themselves.</summary>
    Public Enum enumTipoModeloDetalle
        ''' <summary>
        ''' Rows whose value is a column of the file parameters (tbFicherosParametros), named in
        ''' their expression as "{Column}", e.g. "{NIFDeclarante}".
        ''' </summary>
        PARAMETROS_ESTRUCTURA = enumtbTipoDeclaracion.ValorBaseDatos
    End Enum

    ''' <summary>
    ''' Generates the Mercantile Registry's accounts file (frmRegistroMercantil): the model's detail
    ''' rows are evaluated for the exercise that ends on data.FechaHasta (the questionnaire, the
    ''' balances' keys and the parameters, ScriptEvalFicheros.PrepararFicheroModeloRM), and the
    ''' evaluated rows are written as the XML document (PrepararModeloXML). The result carries the
    ''' evaluated rows (DtDatos) and the document's bytes (XmlDoc).
    ''' </summary>
    <Task()> Public Shared Function GenerarFicheroModeloRM(ByVal data As EstFinalDataFile, ByVal services As ServiceProvider) As EstDatosFichero
        Dim dtPlantilla As DataTable = New FicherosModeloDetalle().Filter(New StringFilterItem("IDTipoFichero", data.IDTipoFichero), "Pagina, Numero, Posicion")
        If dtPlantilla.Rows.Count = 0 Then
            ApplicationService.GenerateError("No se ha especificado el detalle del Modelo del Fichero {0}.", Quoted(data.IDTipoFichero))
        End If

        Dim rq As New PlantillaPersonalizadaInfoRequest
        rq.IDTipoFichero = data.IDTipoFichero
        rq.PlantillaFichero = dtPlantilla
        rq.TipoSalidaFichero = data.TipoSalida
        rq.AñoDeclaracionIVA = data.AñoDeclaracionIVA
        rq.NDeclaracionIVA = data.NDeclaracionIVA
        If data.PeriodoDeclaracion.HasValue Then rq.PeriodoDeclaracion = data.PeriodoDeclaracion.Value
        If data.FechaDesde.HasValue Then rq.FechaDesde = data.FechaDesde.Value
        If data.FechaHasta.HasValue Then
            rq.FechaHasta = data.FechaHasta.Value
            ' The exercise evaluated is the one that holds the last day declared.
            Dim f As New Filter
            f.Add(New DateFilterItem("FechaDesde", FilterOperator.LessThanOrEqual, data.FechaHasta.Value))
            f.Add(New DateFilterItem("FechaHasta", FilterOperator.GreaterThanOrEqual, data.FechaHasta.Value))
            Dim dtEjercicio As DataTable = BusinessHelper.CreateBusinessObject("EjercicioContable").Filter(f, "FechaDesde DESC")
            If dtEjercicio.Rows.Count > 0 Then rq.EjercicioActual = CStr(dtEjercicio.Rows(0)("IDEjercicio"))
        End If
        rq.Periodo = EstablecerPeriodoFichero(data, services)

        Dim resultado As PlantillaPersonalizadaInfoResult = New ScriptEvalFicheros().PrepararFicheroModeloRM(rq, data)

        Dim datos As New EstDatosFichero
        datos.IDFichero = data.IDTipoFichero
        datos.DtDatos = resultado.PlantillaFichero
        datos.XmlDoc = ProcessServer.ExecuteTask(Of DataPrepararModeloXML, Byte())(AddressOf PrepararModeloXML, New DataPrepararModeloXML(resultado.PlantillaFichero, rq, data.IDTipoFichero), services)
        Return datos
    End Function

End Class
