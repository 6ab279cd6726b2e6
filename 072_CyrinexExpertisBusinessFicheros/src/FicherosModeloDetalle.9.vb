' Builds the inputs for printing the reports that go with tax declaration files.
' ImprimirInformesFicheros picks a report builder from the file type code. The 347, 347 Gipuzkoa
' and 349 builders each fill a DataSet with a company-data table plus tables from two stored
' procedures, fetched through ObtenerDatosInforme. ObtenerDatosInforme writes the computed period
' back into the shared EstFinalDataFile before choosing procedure arguments. Text comparison makes
' the equality test on "347G" case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine


Partial Public Class FicherosModeloDetalle
    Inherits BusinessHelper

#Region "Enviar Formularios AEAT"

#Region "Imprimir Informes Ficheros"

    ''' <summary>
    ''' Branch order matters: any code containing "347" is handled first, so a code holding both
    ''' "347" and "349" goes to a 347 builder. Only an exact "347G" (for example "347g") uses the
    ''' Gipuzkoa builder, while "347" or "347X" use the general one. Codes containing 393, 322, 303
    ''' or 320G get only report parameters and no DataSource. Any other code returns an empty
    ''' result.
    ''' </summary>
    <Task()> Public Shared Function ImprimirInformesFicheros(ByVal data As EstFinalDataFile, ByVal services As ServiceProvider) As DataImprimirInformesFicherosResult
        Dim results As New DataImprimirInformesFicherosResult
        If InStr(data.IDTipoFichero, "347", CompareMethod.Text) > 0 Then

            If data.IDTipoFichero = "347G" Then
                results = ProcessServer.ExecuteTask(Of EstFinalDataFile, DataImprimirInformesFicherosResult)(AddressOf ImprimirInforme347Gipuzkoa, data, services)
            Else
                results = ProcessServer.ExecuteTask(Of EstFinalDataFile, DataImprimirInformesFicherosResult)(AddressOf ImprimirInforme347, data, services)
            End If
        ElseIf InStr(data.IDTipoFichero, "349", CompareMethod.Text) > 0 Then
            results = ProcessServer.ExecuteTask(Of EstFinalDataFile, DataImprimirInformesFicherosResult)(AddressOf ImprimirInforme349, data, services)
        Else
            If InStr(data.IDTipoFichero, "393", CompareMethod.Text) > 0 OrElse InStr(data.IDTipoFichero, "322", CompareMethod.Text) > 0 OrElse InStr(data.IDTipoFichero, "303", CompareMethod.Text) > 0 OrElse InStr(data.IDTipoFichero, "320G", CompareMethod.Text) > 0 Then
                ' Rellenar parámetros para el informe
                If results.Parameters Is Nothing Then results.Parameters = New Dictionary(Of String, Object)
                ' The result was just created, so Add cannot hit a duplicate key here.
                results.Parameters.Add("@AñoDeclaracionIVA", data.AñoDeclaracionIVA)
                results.Parameters.Add("@NDeclaracionIVA", data.NDeclaracionIVA)
                ' A null period becomes an empty string, so the parameter always holds a value.
                results.Parameters.Add("@Periodo", Nz(ProcessServer.ExecuteTask(Of EstFinalDataFile, String)(AddressOf EstablecerPeriodoFichero, data, services), String.Empty))
            End If
        End If
        Return results
    End Function

    ''' <summary>
    ''' Stores the period on data.Datos first, so callers sharing that object also see it
    ''' afterwards. Argument order depends on the declaration kind. IVAAnual passes year, number and
    ''' period. IVADesdeHasta passes from-date, to-date and year. Any other kind returns Nothing
    ''' without calling a procedure.
    ''' </summary>
    <Task()> Public Shared Function ObtenerDatosInforme(ByVal data As DatosInforme, ByVal services As ServiceProvider) As DataTable
        data.Datos.Periodo = ProcessServer.ExecuteTask(Of EstFinalDataFile, String)(AddressOf EstablecerPeriodoFichero, data.Datos, services)
        If data.Datos.PeriodoDeclaracion = enumFichPeriodoDeclaracion.IVAAnual Then
            ' CIF is appended as a last argument only when it is non-empty, so each procedure is
            ' called with either arity.
            If Length(data.CIF) > 0 Then
                Return AdminData.Execute(data.Procedure, False, data.Datos.AñoDeclaracionIVA, data.Datos.NDeclaracionIVA, data.Datos.Periodo, data.CIF)
            Else
                Return AdminData.Execute(data.Procedure, False, data.Datos.AñoDeclaracionIVA, data.Datos.NDeclaracionIVA, data.Datos.Periodo)
            End If
        ElseIf data.Datos.PeriodoDeclaracion = enumFichPeriodoDeclaracion.IVADesdeHasta Then
            If Length(data.CIF) > 0 Then
                Return AdminData.Execute(data.Procedure, False, data.Datos.FechaDesde, data.Datos.FechaHasta, data.Datos.AñoDeclaracionIVA, data.CIF)
            Else
                Return AdminData.Execute(data.Procedure, False, data.Datos.FechaDesde, data.Datos.FechaHasta, data.Datos.AñoDeclaracionIVA)
            End If
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' The company table is added first. "Declarado" and "Inmuebles" follow, each named so it can
    ''' be found in the DataSet. The same DatosInforme is reused for both calls.
    ''' </summary>
    <Task()> Public Shared Function ImprimirInforme347(ByVal data As EstFinalDataFile, ByVal services As ServiceProvider) As DataImprimirInformesFicherosResult
        Dim Results As New DataImprimirInformesFicherosResult
        Dim dsResults As DataSet = New DataSet
        dsResults.Tables.Add(ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf General.GetDatosEmpresa, Nothing, services))

        Dim DatosInforme As New DatosInforme
        DatosInforme.Datos = data
        'Obtengo los datos para los informes Datos y Detalle
        Dim TbDeclarados, TbInmuebles As DataTable
        DatosInforme.Procedure = "sp_347Datos"
        DatosInforme.CIF = data.CIF
        TbDeclarados = ProcessServer.ExecuteTask(Of DatosInforme, DataTable)(AddressOf ObtenerDatosInforme, DatosInforme, services)
        TbDeclarados.TableName = "Declarado"
        dsResults.Tables.Add(TbDeclarados)

        DatosInforme.Datos = data
        ' Only the procedure changes, so the CIF set for the first call is also passed to this
        ' one.
        DatosInforme.Procedure = "sp_347DatosInmuebles"
        TbInmuebles = ProcessServer.ExecuteTask(Of DatosInforme, DataTable)(AddressOf ObtenerDatosInforme, DatosInforme, services)
        TbInmuebles.TableName = "Inmuebles"
        dsResults.Tables.Add(TbInmuebles)
        Results.DataSource = dsResults
        Return Results
    End Function


    ''' <summary>
    ''' Same flow as ImprimirInforme347, using the Gipuzkoa procedures and the same table names. The
    ''' CIF set for the first call is reused by the second.
    ''' </summary>
    <Task()> Public Shared Function ImprimirInforme347Gipuzkoa(ByVal data As EstFinalDataFile, ByVal services As ServiceProvider) As DataImprimirInformesFicherosResult
        Dim Results As New DataImprimirInformesFicherosResult
        Dim dsResults As DataSet = New DataSet
        dsResults.Tables.Add(ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf General.GetDatosEmpresa, Nothing, services))

        Dim DatosInforme As New DatosInforme
        DatosInforme.Datos = data
        'Obtengo los datos para los informes Datos y Detalle
        Dim TbDeclarados, TbInmuebles As DataTable
        DatosInforme.Procedure = "sp_347DatosGipuzkoa"
        DatosInforme.CIF = data.CIF
        TbDeclarados = ProcessServer.ExecuteTask(Of DatosInforme, DataTable)(AddressOf ObtenerDatosInforme, DatosInforme, services)
        TbDeclarados.TableName = "Declarado"
        dsResults.Tables.Add(TbDeclarados)

        DatosInforme.Datos = data
        DatosInforme.Procedure = "sp_347DatosInmueblesGipuzkoa"
        TbInmuebles = ProcessServer.ExecuteTask(Of DatosInforme, DataTable)(AddressOf ObtenerDatosInforme, DatosInforme, services)
        TbInmuebles.TableName = "Inmuebles"
        dsResults.Tables.Add(TbInmuebles)
        Results.DataSource = dsResults
        Return Results
    End Function

    ''' <summary>
    ''' Builds two tables of intra-community operators, the second holding rectifications. CIF is
    ''' never assigned on this DatosInforme, so ObtenerDatosInforme passes whatever default CIF the
    ''' object holds.
    ''' </summary>
    <Task()> Public Shared Function ImprimirInforme349(ByVal data As EstFinalDataFile, ByVal services As ServiceProvider) As DataImprimirInformesFicherosResult
        Dim Results As New DataImprimirInformesFicherosResult
        Dim dsResults As DataSet = New DataSet
        dsResults.Tables.Add(ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf General.GetDatosEmpresa, Nothing, services))
        Dim DatosInforme As New DatosInforme
        DatosInforme.Datos = data
        Dim tbResult As DataTable
        DatosInforme.Procedure = "sp_349OperadoresIntra"
        tbResult = ProcessServer.ExecuteTask(Of DatosInforme, DataTable)(AddressOf ObtenerDatosInforme, DatosInforme, services)
        ' Each table is named and added before tbResult is reused, so both tables stay in the
        ' DataSet.
        tbResult.TableName = "349OperadoresIntra"
        dsResults.Tables.Add(tbResult)

        DatosInforme.Datos = data
        DatosInforme.Procedure = "sp_349OperadoresIntraRectificaciones"
        tbResult = ProcessServer.ExecuteTask(Of DatosInforme, DataTable)(AddressOf ObtenerDatosInforme, DatosInforme, services)
        tbResult.TableName = "349OperadoresIntraRectificaciones"
        dsResults.Tables.Add(tbResult)

        ' Añadir parámetros para el informe
        If Results.Formulas Is Nothing Then Results.Formulas = New Dictionary(Of String, Object)
        ' These values go in Formulas rather than Parameters, keyed without the "@" prefix used
        ' for the VAT-model parameters.
        Results.Formulas.Add("AñoDeclaracionIVA", data.AñoDeclaracionIVA)
        Results.Formulas.Add("FechaDesde", data.FechaDesde)
        Results.Formulas.Add("FechaHasta", data.FechaHasta)

        Results.DataSource = dsResults
        Return Results
    End Function
#End Region


#End Region


End Class
