Imports System.Diagnostics

Partial Public Class FicherosModeloDetalle

    Partial Public Class EstFinalDataFile
        ''' <summary>The model's data are kept in the declaration data screen (DataFichDeclaDatos.CheckModelo).</summary>
        Public EsFicheroModeloDeclaDatos As Boolean
    End Class

    <Serializable()> _
    Public Class DataImprimirFichDecla
        Public RutaFichero As String
        Public NombreFichero As String
        Public ConfImpresion As EstConfFichero
        Public Sub New(ByVal RutaFichero As String, ByVal NombreFichero As String, ByVal ConfImpresion As EstConfFichero)
            Me.RutaFichero = RutaFichero
            Me.NombreFichero = NombreFichero
            Me.ConfImpresion = ConfImpresion
        End Sub
    End Class

    ''' <summary>
    ''' Generates a model's file (034's declarations screen): the model's detail rows are evaluated
    ''' for the period declared (ScriptEvalFicheros.PrepararFicheroModelo) and written as the file's
    ''' lines (PrepararModelo: fixed-width or delimited text) or as its XML document
    ''' (PrepararModeloXML). The file is named after the model and its period, in the folder of the
    ''' model's detail.
    ''' </summary>
    <Task()> Public Shared Function GenerarFicheroModelo(ByVal data As EstFinalDataFile, ByVal services As ServiceProvider) As EstDatosFichero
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
        If data.FechaHasta.HasValue Then rq.FechaHasta = data.FechaHasta.Value
        rq.Periodo = EstablecerPeriodoFichero(data, services)
        rq.DataDelim = ProcessServer.ExecuteTask(Of String, EstDatosDelim)(AddressOf GetInfoDelimFich, data.IDTipoFichero, services)

        Dim resultado As PlantillaPersonalizadaInfoResult = New ScriptEvalFicheros().PrepararFicheroModelo(rq, data)

        Dim datos As New EstDatosFichero
        datos.IDFichero = data.IDTipoFichero
        datos.BlnEscribirEnLinea = data.EscribirEnLinea
        datos.AñoDeclaracionIVA = data.AñoDeclaracionIVA
        datos.NDeclaracionIVA = data.NDeclaracionIVA
        datos.StrRutaFichero = CStr(Nz(dtPlantilla.Rows(0)("RutaFichero"), String.Empty))
        datos.StrFichero = ProcessServer.ExecuteTask(Of EstFinalDataFile, String)(AddressOf ComponerNombreFichero, data, services)
        If data.TipoSalida = enumTipoSalidaFicheroDeclaracion.FicheroXML Then
            datos.DtDatos = resultado.PlantillaFichero
            datos.XmlDoc = ProcessServer.ExecuteTask(Of DataPrepararModeloXML, Byte())(AddressOf PrepararModeloXML, New DataPrepararModeloXML(resultado.PlantillaFichero, rq, data.IDTipoFichero), services)
        Else
            Dim res As DataResultPrepararModelo = ProcessServer.ExecuteTask(Of DataPrepararModelo, DataResultPrepararModelo)(AddressOf PrepararModelo, New DataPrepararModelo(resultado.PlantillaFichero, rq), services)
            datos.DtDatos = res.dt
            datos.Log = res.Log
        End If
        Return datos
    End Function

    ''' <summary>
    ''' Prints a declaration's file with the agency's print program the model names
    ''' (ConfImpresion.StrRutaProgram): the program is given the file and the printer. It prints
    ''' when the program ends well and leaves no errors file (Errores.txt) beside the file.
    ''' </summary>
    <Task()> Public Shared Function ImprimirFicheroDeclaracion(ByVal data As DataImprimirFichDecla, ByVal services As ServiceProvider) As Boolean
        Dim fichero As String = IO.Path.Combine(data.RutaFichero, data.NombreFichero)
        Dim errores As String = IO.Path.Combine(data.RutaFichero, "Errores.txt")
        If IO.File.Exists(errores) Then IO.File.Delete(errores)
        Dim psi As New ProcessStartInfo(data.ConfImpresion.StrRutaProgram, """" & fichero & """ """ & data.ConfImpresion.NomImpresora & """")
        psi.UseShellExecute = False
        psi.WorkingDirectory = data.RutaFichero
        Using p As Process = Process.Start(psi)
            p.WaitForExit()
            Return p.ExitCode = 0 AndAlso Not IO.File.Exists(errores)
        End Using
    End Function

End Class

Partial Public Class DataFichDeclaDatos

    ''' <summary>
    ''' The model's declarations keep their data in the declaration data screen: one of its
    ''' programs (tbFicherosModeloInfo) is that screen (MNTOFICHDECLADAT).
    ''' </summary>
    Public Function CheckModelo(ByVal IDModelo As String) As Boolean
        Dim f As New Filter
        f.Add(New StringFilterItem("IDModelo", IDModelo))
        f.Add(New StringFilterItem("Formulario", "MNTOFICHDECLADAT"))
        Return New FicherosModeloInfo().Filter(f).Rows.Count > 0
    End Function

End Class

Partial Public Class FicherosModeloDeclaracionDatos

    ''' <summary>
    ''' The declaration's data row (its ID the declaration's) exists before its data screen opens
    ''' on it: a new one is added for a declaration that has none.
    ''' </summary>
    <Task()> Public Shared Sub CheckExistsData(ByVal data As DataFichDeclaDatos, ByVal services As ServiceProvider)
        Dim bo As New FicherosModeloDeclaracionDatos
        Dim dt As DataTable = bo.Filter(New NumberFilterItem("ID", data.IDDeclaracion))
        If dt.Rows.Count = 0 Then
            Dim dr As DataRow = dt.NewRow
            dr("ID") = data.IDDeclaracion
            dt.Rows.Add(dr)
            bo.Update(dt)
        End If
    End Sub

End Class
