' Builds the datasets behind the HR charts: a head count per age of employees on active contracts,
' the weighted mean age of that curve, and factor-evaluation tables. These tables put an
' employee's marked values next to the company's maximums and the occupation's minimums.
' Serializable parameter classes carry the filters into shared Task functions. EjecutarCurvaEdad
' returns the Edad and Personas columns that ObtenerEdadMedia reads. ObtenerEvalOperario calls
' ObtenerFactoresMaximos through ProcessServer to decide which factors it outputs.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL

Namespace Expertis.Business.RH
Public Class Graphics

    ''' <summary>
    ''' Filter for the age-curve queries. An empty IDEmpresa or IDSeccion skips that filter, and a
    ''' Sexo of -1 skips the sex filter.
    ''' </summary>
    <Serializable()> _
    Public Class DataFilterCurvaEdad

        Public IDEmpresa As String, _
                IDSeccion As String, _
                Fecha As Date, _
                Discapacidad As Integer, _
                Sexo As Integer, _
                Edad As Integer

        Public Sub New()

        End Sub

        Public Sub New(ByVal IDEmpresa As String, ByVal IDSeccion As String, ByVal Fecha As Date, ByVal Discapacidad As Integer, ByVal Sexo As Integer, ByVal Edad As Integer)

            Me.IDEmpresa = IDEmpresa
            Me.IDSeccion = IDSeccion
            Me.Fecha = Fecha
            Me.Discapacidad = Discapacidad
            Me.Sexo = Sexo
            Me.Edad = Edad

        End Sub

    End Class

    ''' <summary>
    ''' Edad is taken from the birth year alone. For a Fecha in 2024 and a birth in 1990, Edad is 34
    ''' whether or not the birthday has passed. Rows are grouped by that value and returned in
    ''' ascending age order.
    ''' </summary>
    <Task()> Public Shared Function EjecutarCurvaEdad(ByVal Data As DataFilterCurvaEdad, ByVal services As ServiceProvider) As DataTable

        Dim ConsultaSQL As String = String.Empty

        ConsultaSQL = "SELECT (" & Data.Fecha.Year & " - YEAR(tbMaestroOperario.FechaNacimiento)) AS Edad, COUNT(tbMaestroOperario.IDOperario) AS Personas "
        ConsultaSQL += "FROM tbMaestroOperario INNER JOIN "
        ' The inner joins leave out any employee who has no contract, no contract state or no
        ' disability-type row.
        ConsultaSQL += "tbRHOperarioContrato ON tbMaestroOperario.IDoperario = tbRHOperarioContrato.IdOperario INNER JOIN "
        ConsultaSQL += "tbRHEstadoContrato ON tbRHOperarioContrato.IDEstado = tbRHEstadoContrato.IdEstado INNER JOIN "
        ConsultaSQL += "tbRHTipoDiscapacidad ON tbMaestroOperario.IDDiscapacidad = tbRHTipoDiscapacidad.IDDiscapacidad "
        ' Only contracts flagged Activo whose state ID is '1' are counted.
        ConsultaSQL += "WHERE (tbRHOperarioContrato.Activo = 1) AND (tbRHEstadoContrato.IdEstado = '1') "
        ' Doubling single quotes keeps the value inside its SQL string literal.
        If Length(Data.IDEmpresa) > 0 Then ConsultaSQL += "AND (tbMaestroOperario.IDEmpresa = '" & Replace(Data.IDEmpresa, "'", "''") & "') "
        If Length(Data.IDSeccion) > 0 Then ConsultaSQL += "AND (tbMaestroOperario.IDSeccion = '" & Replace(Data.IDSeccion, "'", "''") & "') "
        ' This condition is always added: rows whose disability type has Estadistica equal to
        ' Discapacidad are dropped, including when Discapacidad is 0.
        ConsultaSQL += "AND (NOT tbRHTipoDiscapacidad.Estadistica = " & Data.Discapacidad & ") "
        If Not Data.Sexo = -1 Then ConsultaSQL += "AND (tbMaestroOperario.Sexo = " & Data.Sexo & ") "
        ConsultaSQL += "GROUP BY (" & Data.Fecha.Year & " - YEAR(tbMaestroOperario.FechaNacimiento)) "
        ConsultaSQL += "ORDER BY Edad"

        Return AdminData.Execute(ConsultaSQL, ExecuteCommand.DataSet, False)

    End Function

    <Task()> Public Shared Function ObtenerOperariosRangoEdad(ByVal StDatos As DataFilterCurvaEdad, ByVal services As ServiceProvider) As DataTable

        Dim fil As New Filter
        If Length(StDatos.IDEmpresa) > 0 Then fil.Add("IDEmpresa", FilterOperator.Equal, StDatos.IDEmpresa)
        If Length(StDatos.IDSeccion) > 0 Then fil.Add("IDSeccion", FilterOperator.Equal, StDatos.IDSeccion)
        ' Here Discapacidad is reduced to a Boolean passed to IsNullFilterItem on Estadistica, so
        ' every nonzero value selects the same rows.
        fil.Add(New IsNullFilterItem("Estadistica", (StDatos.Discapacidad <> 0)))
        If Not StDatos.Sexo = -1 Then fil.Add("Sexo", FilterOperator.Equal, StDatos.Sexo)
        If Length(StDatos.Edad) > 0 Then fil.Add("Edad", FilterOperator.Equal, StDatos.Edad)
        Return AdminData.GetData("vCICurvaEdad", fil, Nothing, Nothing, False, False, Nothing)

    End Function

    ''' <summary>
    ''' Weighted mean of Edad by Personas. For rows (30, 2) and (40, 3) the result is (60 + 120) / 5
    ''' = 36.
    ''' </summary>
    <Task()> Public Shared Function ObtenerEdadMedia(ByVal DtDatos As DataTable, ByVal services As ServiceProvider) As Double

        Dim dr As DataRow, TotalPersonas As Integer, Media As Double

        ' On an empty table SUM yields DBNull, and the mean is returned as 0.
        Dim SumaPersonas As Object = DtDatos.Compute("SUM(Personas)", String.Empty)
        If IsDBNull(SumaPersonas) Then Return 0
        TotalPersonas = CType(SumaPersonas, Integer)
        ' Counts that sum to zero would otherwise divide by zero, so 0 is returned instead.
        If TotalPersonas = 0 Then Return 0
        Media = 0
        For Each dr In DtDatos.Select()
            Media += (dr("Personas") * dr("Edad"))
        Next
        Media = (Media / TotalPersonas)
        Return xRound(Media, 2)

    End Function

    ''' <summary>
    ''' Returns the company's factors that are flagged EnGrafico, each with the company's Maximo
    ''' added, in a table named FactorMax. If the company has no factor rows, the function returns
    ''' Nothing. If none of its factors is chartable, it raises an error instead.
    ''' </summary>
    <Task()> Public Shared Function ObtenerFactoresMaximos(ByVal IDEmpresa As String, ByVal services As ServiceProvider) As DataTable

        Dim DtEvalFacEmp As DataTable, DtRDo As DataTable, Fil As Filter
        Dim DrFac, DrSel As DataRow

        DtEvalFacEmp = New RHEvalFactorEmpresa().Filter(New FilterItem("IDEmpresa", FilterOperator.Equal, IDEmpresa), Nothing, Nothing)

        If Not DtEvalFacEmp Is Nothing AndAlso DtEvalFacEmp.Rows.Count > 0 Then

            ' Rows are later copied in by ItemArray, so Daux must have the same column order as
            ' the RHEvalFactor Filter result.
            Dim Daux As DataTable = New RHEvalFactor().AddNew()

            ' One entry per company row, so a factor repeated for the company appears more than
            ' once in the IN list.
            Dim ListFac(DtEvalFacEmp.Rows.Count - 1) As String
            For i As Integer = 0 To DtEvalFacEmp.Rows.Count - 1
                ListFac(i) = DtEvalFacEmp.Rows(i)("IDFactor")
            Next

            Fil = New Filter
            Fil.Add(New InListFilterItem("IDFactor", ListFac, FilterType.String))
            Fil.Add("EnGrafico", FilterOperator.Equal, True)
            DtRDo = New RHEvalFactor().Filter(Fil, Nothing, Nothing)

            If Not DtRDo Is Nothing AndAlso DtRDo.Rows.Count > 0 Then

                Dim DrAux As DataRow()

                For Each DrFac In DtRDo.Select()
                    Daux.Rows.Add(DrFac.ItemArray)
                Next

                ' Marks the copied rows as unchanged before the schema is extended.
                Daux.AcceptChanges()

                ' Maximo is added only after the copy, so each ItemArray still matches the
                ' original column count.
                Daux.Columns.Add("Maximo", GetType(Integer))
                For Each DrSel In DtEvalFacEmp.Select()
                    ' If the company has several rows for one factor, each row overwrites the
                    ' previous one, so the last Maximo wins.
                    DrAux = Daux.Select("IDFactor = '" & DrSel("IDFactor") & "'")
                    If DrAux.Length > 0 Then DrAux(0)("Maximo") = DrSel("Maximo")
                Next
                Daux.AcceptChanges()
                Daux.TableName = "FactorMax"
                Return Daux
            Else
                ApplicationService.GenerateError("No se han podido cargar los factores máximos, debido a que no hay marcado ninguno con permiso de ver en Gráfico.")
            End If
        End If


    End Function

    <Serializable()> _
    Public Class DataFactMinOficio
        Public IDOficio As String, _
               IDEmpresa As String, _
               DtFactores As DataTable

        Public Sub New()

        End Sub

        Public Sub New(ByVal IDOficio As String, ByVal IDEmpresa As String, ByVal DtFactores As DataTable)

            Me.IDOficio = IDOficio
            Me.IDEmpresa = IDEmpresa
            Me.DtFactores = DtFactores

        End Sub
    End Class

    ''' <summary>
    ''' Builds a single OR filter with one (IDOficio, IDEmpresa, IDFactor) branch per factor in
    ''' DtFactores, so one query fetches every minimum. The output is ordered by IDFactor. A factor
    ''' that has no occupation row gets no output row.
    ''' </summary>
    <Task()> Public Shared Function ObtenerFactoresMinimosOficio(ByVal data As DataFactMinOficio, ByVal services As ServiceProvider) As DataTable

        Dim NewTabla As New DataTable, RowFac As DataRow
        With NewTabla
            .Columns.Add("IDFactor", GetType(String))
            .Columns.Add("DescFactor", GetType(String))
            .Columns.Add("Minimo", GetType(Double))
            .TableName = "FactorMin"
        End With

        'Obtener Minimo de Evaluación del Oficio por Factor
        Dim newFil As Filter
        Dim DtEvalOfiEmp As DataTable, RowOfiEmp, RowRDo As DataRow
        newFil = New Filter(FilterUnionOperator.Or)
        ' DtFactores must have an IDFactor column. When it is empty, the OR filter has no
        ' branches.
        For Each RowFac In data.DtFactores.Select("", "IDFactor")
            Dim fil As New Filter
            fil.Add("IDOficio", FilterOperator.Equal, data.IDOficio)
            fil.Add("IDEmpresa", FilterOperator.Equal, data.IDEmpresa)
            fil.Add("IDFactor", FilterOperator.Equal, RowFac("IDFactor"))
            newFil.Add(fil)
        Next
        DtEvalOfiEmp = New RHEvalOficioEmpresa().Filter(newFil, Nothing, Nothing)
        For Each RowOfiEmp In DtEvalOfiEmp.Select("", "IDFactor")
            RowRDo = NewTabla.NewRow()
            RowRDo("IDFactor") = RowOfiEmp("IDFactor")
            ' The description is fetched with its own query for each row. An IDFactor missing from
            ' RHEvalFactor makes Rows(0) throw.
            RowRDo("DescFactor") = New RHEvalFactor().Filter(New FilterItem("IDFactor", RowOfiEmp("IDFactor")), Nothing, Nothing).Rows(0)("DescFactor")
            RowRDo("Minimo") = RowOfiEmp("Minimo")
            NewTabla.Rows.Add(RowRDo)
        Next

        NewTabla.AcceptChanges()
        Return NewTabla

    End Function

    'Opcional
    <Task()> Public Shared Function ObtenerEvaluaciones(ByVal IDOperario As String, ByVal services As ServiceProvider) As DataTable

        Return New DataEngine().Filter("vCIRHEvaluacion", New FilterItem("IDOperario", FilterOperator.Equal, IDOperario), Nothing, Nothing, False, False)

    End Function

    <Serializable()> _
    Public Class DataObtenerEvalOper
        Public IDEvaluacion As Integer, _
                IDEmpresa As String

        Public Sub New()

        End Sub

        Public Sub New(ByVal IDEvaluacion As Integer, ByVal IDEmpresa As String)

            Me.IDEvaluacion = IDEvaluacion
            Me.IDEmpresa = IDEmpresa

        End Sub
    End Class

    ''' <summary>
    ''' Produces one row per chartable company factor. Each row holds the Factor of the employee's
    ''' marked value for that factor, or 0 when no marked value belongs to it. The table stays empty
    ''' when the evaluation has no marked lines or their values are not found.
    ''' </summary>
    <Task()> Public Shared Function ObtenerEvalOperario(ByVal data As DataObtenerEvalOper, ByVal services As ServiceProvider) As DataTable

        Dim ResultEval As New DataTable("EvalOper"), RowEval As DataRow
        With ResultEval
            .Columns.Add("IDEval", GetType(String))
            .Columns.Add("ValueEval", GetType(Integer))
        End With

        'Renglones de la Evaluación
        Dim FilLin As New Filter
        FilLin.Add("IDEvaluacion", FilterOperator.Equal, data.IDEvaluacion)
        FilLin.Add("Marca", FilterOperator.Equal, True)
        ' Only lines with Marca set are read, sorted by IDValor.
        Dim DtEvalLin As DataTable = New DataEngine().Filter("tbRHEvalOperarioLinea", FilLin, Nothing, "IDValor", False, False)

        If Not DtEvalLin Is Nothing AndAlso DtEvalLin.Rows.Count > 0 Then

            'Traemos la valoración de cada factor marcado, Continuar si tiene alguno marcado
            Dim ListaValores(DtEvalLin.Rows.Count - 1) As String
            For i As Integer = 0 To DtEvalLin.Rows.Count - 1
                ListaValores(i) = DtEvalLin.Rows(i)("IDValor")
            Next

            'Valoración de los factores Marcados
            Dim DtEvalValor As DataTable = New DataEngine().Filter("tbRHEvalValor", New InListFilterItem("IDValor", ListaValores, FilterType.String), Nothing, Nothing, False, False)
            If Not DtEvalValor Is Nothing AndAlso DtEvalValor.Rows.Count > 0 Then

                'Obtiene los Factores usados
                Dim DtEvalFact As DataTable, DrFac As DataRow, DrValor As DataRow(), RowResult As DataRow
                Dim Fil As New Filter
                Fil.Add("IDEmpresa", FilterOperator.Equal, 0)
                Fil.Add("IDOficio", FilterOperator.Equal, 0)

                ' The company's chartable factors decide which rows appear, so factors that were
                ' never evaluated still show up with 0.
                DtEvalFact = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf ObtenerFactoresMaximos, data.IDEmpresa, services)
                ' Nothing here means the company has no factor rows, so the still-empty result is
                ' returned.
                If DtEvalFact Is Nothing Then Return ResultEval

                For Each DrFac In DtEvalFact.Select("", "IDFactor")
                    ' When several marked values share a factor, only the first match is used.
                    DrValor = DtEvalValor.Select("IDFactor = '" & DrFac("IDFactor") & "'")
                    If DrValor.Length > 0 Then
                        RowEval = ResultEval.NewRow
                        RowEval("IDEval") = DrFac("IDFactor")
                        RowEval("ValueEval") = DrValor(0)("Factor")
                        ResultEval.Rows.Add(RowEval)
                    Else
                        RowResult = ResultEval.NewRow()
                        RowResult("IDEval") = DrFac("IDFactor")
                        RowResult("ValueEval") = 0
                        ResultEval.Rows.Add(RowResult)
                    End If
                Next

                ResultEval.AcceptChanges()

            End If
        End If

        Return ResultEval

    End Function

    <Task()> Public Shared Function ObtenerEvalOficio(ByVal FilOficio As Filter, ByVal services As ServiceProvider) As DataTable

        ' The caller's filter is applied unchanged to tbRHEvalOficioEmpresa.
        Dim DtEvalOfi As DataTable = New DataEngine().Filter("tbRHEvalOficioEmpresa", FilOficio, Nothing, Nothing, False, False)
        ' DescFactor is added empty, and the table is renamed EvalOficio for the chart binding.
        DtEvalOfi.Columns.Add("DescFactor", GetType(String))
        DtEvalOfi.TableName = "EvalOficio"
        Return DtEvalOfi

    End Function

End Class
End Namespace
