' Maintains supplier quality valuations stored in tbProveedorValoracion and computes new ratings
' from delivery demerits. Rows saved through the helper pass ValidarDatosObligatorios and then
' ValidarClavePrimaria, which reject missing keys and duplicate supplier/date pairs.
' NuevaCalificacion gets the rating bands, the transition table and two parameters through the
' Obtener tasks, scores each supplier over a date range and returns a new table of proposed
' ratings without saving anything. ActualizarCalificacion takes a table of chosen ratings,
' replaces each supplier's stored valuation rows with one dated today and copies the ratings onto
' the supplier record. Option Compare Text makes the file's string comparisons ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum

''' <summary>
''' Entity helper bound to tbProveedorValoracion; the shared tasks also create throwaway instances
''' of it just to query or save that table.
''' </summary>
Public Class ProveedorValoracion
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbProveedorValoracion"

#Region "Constructor"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region "Tareas de validación"
    ''' <summary>
    ''' Base tasks run first. The mandatory-field check is registered before the duplicate check, so
    ''' missing keys are reported before the lookup that uses them.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    ''' <summary>
    ''' Only the two key columns are mandatory. The four result columns are filled with 0 instead of
    ''' failing, so a first valuation with no earlier results still passes.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDProveedor")) = 0 Then ApplicationService.GenerateError("El Proveedor es un dato obligatorio.")
        If Length(data("FechaCalificacion")) = 0 Then ApplicationService.GenerateError("Fecha Calificación es un dato obligatorio.")
        If Length(data("Resultado")) = 0 Then data("Resultado") = 0
        If Length(data("ResultadoAnterior")) = 0 Then data("ResultadoAnterior") = 0
        If Length(data("ResultadoCC")) = 0 Then data("ResultadoCC") = 0
        If Length(data("ResultadoAnteriorCC")) = 0 Then data("ResultadoAnteriorCC") = 0
    End Sub

    ''' <summary>
    ''' Only added rows are checked, because edited rows already own their key. The lookup by
    ''' IDProveedor and FechaCalificacion allows one valuation per supplier per date, so a second
    ''' insert for the same supplier on the same day fails.
    ''' </summary>
    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            Dim result As DataTable = New ProveedorValoracion().SelOnPrimaryKey(data("IDProveedor"), data("FechaCalificacion"))
            If Not result Is Nothing AndAlso result.Rows.Count > 0 Then
                ApplicationService.GenerateError("Ya existe una valoración para esa fecha.")
            End If
        End If
    End Sub

#End Region

#Region "Nueva Calificación"

    ''' <summary>
    ''' Input for NuevaCalificacion. DtData lists the suppliers to score, one row each, and also
    ''' fixes the columns of the result. The two dates bound the delivery notes that are counted.
    ''' </summary>
    <Serializable()> _
    Public Class infoCalificacionDatos
        Public DtData As DataTable
        Public DteFechaDesde As Date
        Public DteFechaHasta As Date
    End Class
    ''' <summary>
    ''' Builds one result row per input supplier. Receptions and weighted demerits inside the date
    ''' range give a general score and a CC score, each equal to 100 plus the CALDEM offset minus
    ''' demerit per reception. Each score is mapped to a rating band, and the transition table then
    ''' turns band plus previous rating into a final rating. Nothing is written to the database.
    ''' </summary>
    <Task()> Public Shared Function NuevaCalificacion(ByVal CalificacionDato As infoCalificacionDatos, ByVal services As ServiceProvider) As DataTable
        ' The result starts with the input's columns and no rows. It is returned with no rows when
        ' the input is empty or none of the suppliers exists.
        Dim dtPivotada As DataTable = CalificacionDato.DtData.Clone
        Dim BizProv As New Business.Negocio.Proveedor

        ' Both dates must be set. A default date in either one skips all work and raises the "not
        ' parametrised" error at the end.
        If CalificacionDato.DteFechaDesde > Date.MinValue And CalificacionDato.DteFechaHasta > Date.MinValue Then
            If Not CalificacionDato.DtData Is Nothing AndAlso CalificacionDato.DtData.Rows.Count > 0 Then
                '-------------------------------------------------------------
                ' Filtro de proveedores para el InListFilterItem
                '-------------------------------------------------------------

                Dim lstProveedores(CalificacionDato.DtData.Rows.Count - 1) As String
                ' The array is sized exactly to the input row count, so each slot holds one
                ' supplier ID in input order.
                Dim intCont As Integer = 0
                Dim FilaData As DataRow
                For Each FilaData In CalificacionDato.DtData.Select
                    lstProveedores(intCont) = FilaData("IDProveedor")
                    intCont += 1
                Next
                If lstProveedores.Length > 0 Then
                    ' Rating bands, each with an upper limit IndiceHasta. With no bands, no score
                    ' can be mapped, so an error is raised instead of returning rows.
                    Dim dtValorac As DataTable = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf ObtenerValoracion, Nothing, services)

                    If Not dtValorac Is Nothing AndAlso dtValorac.Rows.Count > 0 Then
                        ' The transition table is optional. When it is empty, bEsCalif stays False
                        ' and no final rating is set.
                        Dim dtCalif As DataTable = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf ObtenerCalificacion, Nothing, services)

                        Dim bEsCalif As Boolean
                        Dim bHastaProveedor As Boolean
                        If Not dtCalif Is Nothing Then bEsCalif = (dtCalif.Rows.Count > 0)
                        ' The CALDEM parameter is an offset added to every score, general and CC.
                        Dim intIndiceDemerito As Integer = ProcessServer.ExecuteTask(Of Object, Integer)(AddressOf ObtenerDemeritoMinito, Nothing, services)
                        ' The CALDEFCAL default rating stands in as the previous rating for
                        ' suppliers that have none stored.
                        Dim strCalifPorDef As String = ProcessServer.ExecuteTask(Of Object, String)(AddressOf ObtenerCalificacionPorDefecto, Nothing, services)

                        ' Work continues only if at least one listed supplier exists in the
                        ' supplier master. After that, every input row is processed, including
                        ' suppliers that were not found.
                        Dim dtProveedoresNuevaVal As DataTable = BizProv.Filter(New InListFilterItem("IDProveedor", lstProveedores, FilterType.String))
                        If Not dtProveedoresNuevaVal Is Nothing Then bHastaProveedor = (dtProveedoresNuevaVal.Rows.Count > 0)
                        If bHastaProveedor Then
                            '-----------------------------------------------------------------
                            ' Rellenado de numero de recepciones y de sumas de demeritos
                            ' De una sola vez.
                            '-----------------------------------------------------------------

                            Dim dtNumRec As DataTable = New DataEngine().Filter("vNegProveedorNumeroRecepciones", New InListFilterItem("IDProveedor", lstProveedores, FilterType.String))
                            Dim RecEntrada As Integer = dtNumRec.Rows.Count
                            ' Both views are read once for all listed suppliers. Each supplier's
                            ' rows are then picked in memory, instead of querying once per
                            ' supplier.
                            Dim dtSumDem As DataTable = New DataEngine().Filter("vNegProveedorSumaDemerito", New InListFilterItem("IDProveedor", lstProveedores, FilterType.String))

                            '-------------------------------------------------------
                            ' Asigna los datos a cada proveedor
                            '-------------------------------------------------------

                            Dim PonderDemerito As Double
                            Dim PonderDemeritoCC As Double
                            Dim IDCriterio As String
                            Dim codCriterio As Integer
                            Dim PonderDemAux As Double
                            Dim PonderDemeritoCCAux As Double
                            Dim strIDCalifCalc As String = strCalifPorDef
                            Dim strIDCalifCalcCC As String = strCalifPorDef
                            Dim FilaOrig As DataRow

                            For Each FilaOrig In CalificacionDato.DtData.Select

                                ' Accumulators are reset for each supplier so values do not carry
                                ' over. Suppliers with no deliveries in range keep zero scores.
                                RecEntrada = 0
                                codCriterio = 0
                                PonderDemerito = 0
                                PonderDemeritoCC = 0
                                IDCriterio = Nothing
                                PonderDemAux = 0
                                PonderDemeritoCCAux = 0
                                Dim strIDCalificacion As String = strCalifPorDef
                                Dim strIDCalificacionCC As String = strCalifPorDef

                                ' The new row is built from the input row's identity and current
                                ' ratings. The calculation period and today's date are stamped on
                                ' it.
                                Dim FilaData2 As DataRow = dtPivotada.NewRow
                                ' cod proveedor
                                FilaData2("IDProveedor") = FilaOrig("IDProveedor")
                                FilaData2("IDCalificacion") = FilaOrig("IDCalificacion")
                                FilaData2("IDCalificacionCC") = FilaOrig("IDCalificacionCC")
                                'Desc proveedor
                                FilaData2("DescProveedor") = FilaOrig("DescProveedor")
                                ' Homologable
                                FilaData2("Homologable") = FilaOrig("Homologable")
                                ' Fecha de valoracion
                                FilaData2("FechaUltimaCalificacion") = Today.Date
                                FilaData2("FechaDesdeCalificada") = CalificacionDato.DteFechaDesde.Date
                                FilaData2("FechaHastaCalificada") = CalificacionDato.DteFechaHasta.Date

                                ' The same filter, supplier plus delivery-note date inside the
                                ' range, is composed into a DataTable.Select expression and
                                ' applied to both views.
                                If Not dtSumDem Is Nothing And Not dtNumRec Is Nothing Then
                                    Dim fltCalDemeritoCriterio As New Filter
                                    fltCalDemeritoCriterio.Add("IDProveedor", FilterOperator.Equal, FilaOrig("IDProveedor"))
                                    fltCalDemeritoCriterio.Add("fechaalbaran", FilterOperator.GreaterThanOrEqual, CalificacionDato.DteFechaDesde)
                                    fltCalDemeritoCriterio.Add("fechaalbaran", FilterOperator.LessThanOrEqual, CalificacionDato.DteFechaHasta)
                                    Dim strFiltro As String = fltCalDemeritoCriterio.Compose(New AdoFilterComposer)

                                    Dim aFiltroDemeritosFiltrado() As DataRow = dtSumDem.Select(fltCalDemeritoCriterio.Compose(New AdoFilterComposer))
                                    Dim aFiltroNumRecepFiltrado() As DataRow = dtNumRec.Select(fltCalDemeritoCriterio.Compose(New AdoFilterComposer))

                                    ' Both views need rows in range. Otherwise the row is added
                                    ' with only the copied fields and dates, and its score and
                                    ' rating columns are left empty.
                                    If aFiltroDemeritosFiltrado.Length > 0 And aFiltroNumRecepFiltrado.Length > 0 Then
                                        ' The number of receptions is the count of matching
                                        ' reception rows, not a sum.
                                        RecEntrada = aFiltroNumRecepFiltrado.Length
                                        For Each rwFiltrado As DataRow In aFiltroDemeritosFiltrado
                                            ' codCriterio counts each change of IDCriterio between
                                            ' consecutive rows. It therefore equals the number of
                                            ' distinct criteria only when the view returns rows
                                            ' grouped by criterion. The comparison ignores case.
                                            If IDCriterio <> rwFiltrado("IDCriterio") Then
                                                IDCriterio = rwFiltrado("IDCriterio")
                                                codCriterio += 1
                                            End If
                                            If rwFiltrado("FechaAlbaran") >= CalificacionDato.DteFechaDesde AndAlso rwFiltrado("FechaAlbaran") <= CalificacionDato.DteFechaHasta Then
                                                ' Each demerit row adds its demerit sum weighted by
                                                ' its factor as a percentage. For example,
                                                ' SumaDemerito 20 with FactoraPonderar 50 adds 10. A
                                                ' null sum counts as 0.
                                                PonderDemerito += ((Nz(rwFiltrado("SumaDemerito"), 0) * rwFiltrado("FactoraPonderar")) / 100)
                                                ' Only the two authorisation criterion types also
                                                ' feed the CC total, so the CC score reflects just
                                                ' those criteria.
                                                If rwFiltrado("TipoCriterio") = enumCriteriosCalidad.enuAutorizacionPDB OrElse rwFiltrado("TipoCriterio") = enumCriteriosCalidad.enuAutorizacionMP Then
                                                    PonderDemeritoCC += ((Nz(rwFiltrado("SumaDemerito"), 0) * rwFiltrado("FactoraPonderar")) / 100)
                                                End If
                                            End If
                                        Next

                                        ' Both scores are computed only when there was at least
                                        ' one criterion and one reception, which keeps RecEntrada
                                        ' out of a zero division. Otherwise both stay 0.
                                        If codCriterio > 0 And RecEntrada > 0 Then

                                            '-------------------------------------------------------
                                            ' Aplica la homologacion
                                            '-------------------------------------------------------

                                            Dim fltTipoCriterio As New Filter(FilterUnionOperator.Or)
                                            fltTipoCriterio.Add("TipoCriterio", FilterOperator.Equal, CInt(enumCriteriosCalidad.enuAutorizacionPDB))
                                            fltTipoCriterio.Add("TipoCriterio", FilterOperator.Equal, CInt(enumCriteriosCalidad.enuAutorizacionMP))
                                            ' Loads every criterion definition of the two
                                            ' authorisation types. Their summed weights scale the
                                            ' CC divisor.
                                            Dim dtCriterios As DataTable = New Business.Calidad.CriterioValoracion().Filter(fltTipoCriterio)

                                            If Not dtCriterios Is Nothing AndAlso dtCriterios.Rows.Count > 0 Then
                                                Dim SumaFactor As Double = 0
                                                Dim rwCriterio As DataRow
                                                For Each rwCriterio In dtCriterios.Select
                                                    SumaFactor += rwCriterio("FactorAPonderar")
                                                Next
                                                ' The CC demerit is divided by receptions times the
                                                ' summed weight as a fraction. For example, CALDEM
                                                ' 0, PonderDemeritoCC 12, SumaFactor 60 and 4
                                                ' receptions give 12 / (0.6 × 4) = 5, so the CC
                                                ' score is 95.
                                                PonderDemeritoCCAux = 100 + intIndiceDemerito - ((PonderDemeritoCC) / ((SumaFactor / 100) * RecEntrada))
                                            Else
                                                ' With no such criteria defined, the CC demerit is
                                                ' divided by receptions alone.
                                                PonderDemeritoCCAux = 100 + intIndiceDemerito - ((PonderDemeritoCC) / RecEntrada)
                                            End If
                                            ' For example, CALDEM 0, PonderDemerito 40 and 4
                                            ' receptions give 100 − 40/4 = 90. More demerit per
                                            ' reception means a lower score.
                                            PonderDemAux = 100 + intIndiceDemerito - ((PonderDemerito) / RecEntrada)
                                        End If
                                        FilaData2("ResultadoDemerito") = PonderDemerito
                                        FilaData2("NRecepcion") = RecEntrada
                                        FilaData2("NCriterio") = codCriterio

                                        ' The stored results are rounded to two decimals, but the
                                        ' band lookup below uses the unrounded values.
                                        FilaData2("ResultadoActual") = System.Math.Round(PonderDemAux, 2)
                                        FilaData2("ResultadoActualCC") = System.Math.Round(PonderDemeritoCCAux, 2)
                                        Dim filaValoracion As DataRow()
                                        ' Bands are sorted by ascending upper limit, so the first
                                        ' band whose IndiceHasta is at least the score is the
                                        ' tightest fit. With limits 50, 80 and 100, a score of 90
                                        ' takes the 100 band and a score of 80 takes the 80 band.
                                        filaValoracion = dtValorac.Select("", "IndiceHasta ASC")
                                        Dim CalifNueva As String = String.Empty
                                        Dim CalifNuevaCC As String = String.Empty
                                        For Each FilValoracion As DataRow In filaValoracion
                                            If PonderDemAux <= FilValoracion("IndiceHasta") And Length(CalifNueva) = 0 Then
                                                FilaData2("IDCalificacionNueva") = FilValoracion("IDValoracion")
                                                CalifNueva = FilValoracion("IDValoracion")
                                            End If
                                            If PonderDemeritoCCAux <= FilValoracion("IndiceHasta") And Length(CalifNuevaCC) = 0 Then
                                                FilaData2("IDCalificacionNuevaCC") = FilValoracion("IDValoracion")
                                                CalifNuevaCC = FilValoracion("IDValoracion")
                                            End If
                                            ' The loop stops once both the general and the CC
                                            ' rating have been found.
                                            If Length(CalifNueva) > 0 And Length(CalifNuevaCC) > 0 Then
                                                Exit For
                                            End If
                                        Next
                                        ' When no band reaches the score, the column is set to the
                                        ' empty string.
                                        If Length(FilaData2("IDCalificacionNueva")) = 0 Then FilaData2("IDCalificacionNueva") = CalifNueva
                                        If Length(FilaData2("IDCalificacionNuevaCC")) = 0 Then FilaData2("IDCalificacionNuevaCC") = CalifNuevaCC

                                        ' The supplier's stored current ratings replace the
                                        ' CALDEFCAL default only when they are not empty. A
                                        ' supplier missing from the master keeps the default.
                                        Dim filaCalificacion() As DataRow = dtProveedoresNuevaVal.Select("IDProveedor = '" & FilaOrig("IDProveedor") & "'")
                                        If filaCalificacion.Length > 0 Then
                                            If Length(filaCalificacion(0)("IDCalificacion")) > 0 Then strIDCalificacion = filaCalificacion(0)("IDCalificacion")
                                            If Length(filaCalificacion(0)("IDCalificacionCC")) > 0 Then strIDCalificacionCC = filaCalificacion(0)("IDCalificacionCC")
                                        End If

                                        ' The transition row matching (new band, previous rating)
                                        ' supplies IDCalificacionFinal. With no match, or an empty
                                        ' target, the final rating stays empty.
                                        If bEsCalif Then
                                            Dim filaFinal() As DataRow = dtCalif.Select("IDValoracion='" & FilaData2("IDCalificacionNueva") & "' AND IDCalificacionAnterior='" & strIDCalificacion & "'")
                                            If filaFinal.Length > 0 Then
                                                If Length(filaFinal(0)("IDCalificacionNueva")) > 0 Then
                                                    FilaData2("IDCalificacionFinal") = filaFinal(0)("IDCalificacionNueva")
                                                    FilaData2("IDCalificacionNueva") = FilaData2("IDCalificacionNueva")
                                                End If
                                            End If

                                            ' The same transition lookup is done for the CC rating
                                            ' against the previous CC rating.
                                            Dim filaFinalCC() As DataRow = dtCalif.Select("IDValoracion='" & FilaData2("IDCalificacionNuevaCC") & "' AND IDCalificacionAnterior='" & strIDCalificacionCC & "'")
                                            If filaFinalCC.Length > 0 Then
                                                If Length(filaFinalCC(0)("IDCalificacionNueva")) > 0 Then
                                                    FilaData2("IDCalificacionFinalCC") = filaFinalCC(0)("IDCalificacionNueva")
                                                    FilaData2("IDCalificacionNuevaCC") = FilaData2("IDCalificacionNuevaCC")
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                                ' Every input supplier gets a result row, whether or not it could
                                ' be scored.
                                dtPivotada.Rows.Add(FilaData2)
                            Next
                        End If
                    Else
                        ' Raised when no rating bands exist.
                        ApplicationService.GenerateError("La valoración de proveedores no está parametrizada")
                    End If
                End If
            End If
        Else
            ApplicationService.GenerateError("La valoración de proveedores no está parametrizada")
        End If
        Return dtPivotada
    End Function

#End Region


    ''' <summary>
    ''' Reads the CALDEM parameter as an integer offset. A missing parameter raises an error. An
    ''' empty value returns 0. A non-numeric value fails in the implicit conversion.
    ''' </summary>
    <Task()> Public Shared Function ObtenerDemeritoMinito(ByVal obj As Object, ByVal services As ServiceProvider) As Integer
        Dim bizPar As New Business.General.Parametro
        Dim dtVar As DataTable = bizPar.Filter(New FilterItem("IDParametro", FilterOperator.Equal, "CALDEM", FilterType.String))
        Dim intDemerito As Integer
        If Not dtVar Is Nothing AndAlso dtVar.Rows.Count > 0 Then
            If Length(dtVar.Rows(0)("Valor")) > 0 Then
                If Length(dtVar.Rows(0)("Valor")) <> 0 Then
                    intDemerito = dtVar.Rows(0)("Valor")
                End If
            End If
        Else
            ApplicationService.GenerateError("El parámetro <|> no existe.", "CALDEM")
        End If

        Return intDemerito
    End Function


    ''' <summary>
    ''' Reads the CALDEFCAL parameter. A missing parameter raises an error. An empty value returns
    ''' Nothing, so the callers' default rating is then empty.
    ''' </summary>
    <Task()> Public Shared Function ObtenerCalificacionPorDefecto(ByVal obj As Object, ByVal services As ServiceProvider) As String
        Dim bizPar As New Business.General.Parametro
        Dim dtVar As DataTable = bizPar.Filter(New FilterItem("IDParametro", FilterOperator.Equal, "CALDEFCAL", FilterType.String))
        Dim strLetra As String
        If Not dtVar Is Nothing AndAlso dtVar.Rows.Count > 0 Then
            If Length(dtVar.Rows(0)("Valor")) > 0 Then
                strLetra = dtVar.Rows(0)("Valor")
            End If
        Else
            ApplicationService.GenerateError("El parámetro <|> no existe.", "CALDEFCAL")
        End If

        Return strLetra
    End Function

    ''' <summary>
    ''' Returns every rating band without filtering. NuevaCalificacion does the sorting itself.
    ''' </summary>
    <Task()> Public Shared Function ObtenerValoracion(ByVal obj As Object, ByVal services As ServiceProvider) As DataTable
        Return New Valoracion().Filter()
    End Function

    ''' <summary>
    ''' Returns every rating transition row. These are matched later on IDValoracion and
    ''' IDCalificacionAnterior.
    ''' </summary>
    <Task()> Public Shared Function ObtenerCalificacion(ByVal obj As Object, ByVal services As ServiceProvider) As DataTable
        Return New ValoracionCalificacion().Filter()
    End Function

    ''' <summary>
    ''' Saves the chosen ratings for each supplier row that carries an IDCalificacion. The
    ''' supplier's history is replaced by a single row dated today, and the supplier record is
    ''' updated. The input table is returned unchanged.
    ''' </summary>
    <Task()> Public Shared Function ActualizarCalificacion(ByVal DtData As DataTable, ByVal services As ServiceProvider) As DataTable
        Dim strArrayProveedor() As String
        Dim DtProvCalif As DataTable = New DataTable
        Dim DtProvValor As DataTable = New DataTable
        Dim BizProveedor As New Business.Negocio.Proveedor

        Dim intCount As Integer = 0

        If Not DtData Is Nothing AndAlso DtData.Rows.Count > 0 Then
            Dim FilaData As DataRow
            For Each FilaData In DtData.Select
                ' The array grows by one slot per input row, keeping earlier IDs in place.
                ReDim Preserve strArrayProveedor(0 To intCount)
                strArrayProveedor(intCount) = FilaData("IDProveedor")
                intCount += 1
            Next
            If strArrayProveedor.Length > 0 Then
                DtProvCalif = BizProveedor.Filter(New InListFilterItem("IDProveedor", strArrayProveedor, FilterType.String))
                If Not DtProvCalif Is Nothing AndAlso DtProvCalif.Rows.Count > 0 Then
                    For Each FilaData In DtData.Select
                        ' Rows without a chosen rating are skipped entirely, so neither the
                        ' history nor the supplier changes for them.
                        If Length(FilaData("IDCalificacion")) > 0 Then
                            Dim FilaProvCalif() As DataRow = DtProvCalif.Select("IDProveedor='" & FilaData("IDProveedor") & "'")
                            If FilaProvCalif.Length > 0 Then
                                ' All existing valuation rows of the supplier are marked deleted.
                                ' After the save below, only the new row remains for that
                                ' supplier.
                                DtProvValor = New ProveedorValoracion().Filter(New FilterItem("IDProveedor", FilterOperator.Equal, FilaData("IDProveedor"), FilterType.String))
                                If Not DtProvValor Is Nothing AndAlso DtProvValor.Rows.Count > 0 Then
                                    Dim FilaActualizar As DataRow
                                    For Each FilaActualizar In DtProvValor.Select
                                        FilaActualizar.Delete()
                                    Next
                                End If

                                With DtProvValor
                                    ' The new history row takes today's date as its key date,
                                    ' along with the chosen ratings, the results and the period
                                    ' from FechaDesde and FechaHasta.
                                    Dim FilaValor As DataRow = DtProvValor.NewRow
                                    FilaValor("IDProveedor") = FilaData("IDProveedor")
                                    FilaValor("FechaCalificacion") = Today
                                    FilaValor("IDCalificacion") = FilaData("IDCalificacion")
                                    FilaValor("Resultado") = FilaData("ResultadoActual")
                                    FilaValor("IDCalificacionCC") = FilaData("IDCalificacionCC")
                                    FilaValor("ResultadoCC") = FilaData("ResultadoActualCC")
                                    FilaValor("FechaDesdeCalificada") = FilaData("FechaDesde")
                                    FilaValor("FechaHastaCalificada") = FilaData("FechaHasta")

                                    ' Previous values are copied only when the supplier already
                                    ' had a rating. On a first rating, the Anterior fields stay
                                    ' empty.
                                    If Length(FilaProvCalif(0)("IDCalificacion")) > 0 Then
                                        FilaValor("IDCalificacionAnterior") = FilaProvCalif(0)("IDCalificacion")
                                        FilaValor("IDCalificacionAnteriorCC") = FilaProvCalif(0)("IDCalificacionCC")
                                        FilaValor("FechaAnteriorCalificacion") = FilaProvCalif(0)("FechaUltimaCalificacion")
                                        FilaValor("ResultadoAnterior") = FilaProvCalif(0)("Resultado")
                                        FilaValor("ResultadoAnteriorCC") = FilaProvCalif(0)("ResultadoCC")
                                    End If
                                    DtProvValor.Rows.Add(FilaValor)
                                End With
                                ' Each supplier's deletions and new row are saved together before
                                ' moving to the next supplier.
                                UpdateTable(DtProvValor)
                                ' The supplier row is changed only in memory here. Null results
                                ' become 0.
                                FilaProvCalif(0)("IDCalificacion") = FilaData("IDCalificacion")
                                FilaProvCalif(0)("Resultado") = Nz(FilaData("ResultadoActual"), 0)
                                FilaProvCalif(0)("IDCalificacionCC") = FilaData("IDCalificacionCC")
                                FilaProvCalif(0)("ResultadoCC") = Nz(FilaData("ResultadoActualCC"), 0)
                                FilaProvCalif(0)("FechaUltimaCalificacion") = Today.Date
                                FilaProvCalif(0)("FechaDesdeCalificada") = FilaData("FechaDesde")
                                FilaProvCalif(0)("FechaHastaCalificada") = FilaData("FechaHasta")
                            End If
                        End If
                    Next
                    ' All supplier changes are saved in one call after the loop.
                    UpdateTable(DtProvCalif)
                End If
            End If
        End If

        Return DtData
    End Function

    ''' <summary>
    ''' Runs the caller's filter against the supplier valuation detail view and returns the matching
    ''' rows.
    ''' </summary>
    <Task()> Public Shared Function ObtenerProvDetalleValoracion(ByVal FilVal As Filter, ByVal services As ServiceProvider) As DataTable
        Dim DataEng As New DataEngine
        Dim dtResultado As DataTable = DataEng.Filter("vFrmProveedorDetalleValoracion", FilVal)

        Return dtResultado
    End Function

End Class
