' Base for evaluators that turn a template DataView of file lines into a presentation file, with
' derived classes walking the lines through the EvaluarLineasFichero hook. A caller sets the
' request and the template view, and optionally the parameters and presentation data, then calls
' EvaluarPlantilla or EvaluarPlantillaRM. Both load the fiscal year's dates and default the
' parameters. They copy special amounts into matching template rows, set the view's row filter and
' run the hook, reporting failure through the result object. The other public functions return
' text built from the presentation data, company data and parameters. Several of them share the
' template view's RowFilter, so the filter in force depends on which of them ran last.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public MustInherit Class EvaluadorPlantilla

#Region "Variables"

    'Campo donde se mete el importe
    Protected CampoImporte As String

    Protected MIntNumeroColumnas As Integer = 1

    ''' <summary>
    ''' Special amounts, one row per target template line, keyed by IDInforme, Secuencia and DH,
    ''' with the value in Expresion; it is assigned only through the PlantillaFicheroInfoRequest
    ''' setter.
    ''' </summary>
    Protected MDvImportesEspeciales As DataView

    'Ejercicio actual
    Protected MStrEjercicioActual As String

    ''' <summary>
    ''' Start and end of the current fiscal year, read from its EjercicioContable row during
    ''' evaluation; when that row is missing they keep their earlier values, which are Date's
    ''' default on a first run.
    ''' </summary>
    Protected MDFechaDesdeEjActual As Date

    Protected MDFechaHastaEjActual As Date

    ''' <summary>
    ''' Must be set before either evaluation runs, since both read EjercicioActual from it without a
    ''' null check.
    ''' </summary>
    Protected PlantillaInfoRequest As PlantillaPersonalizadaInfoRequest

    ''' <summary>
    ''' Created on the first evaluation and reused afterwards, so a later run updates the same
    ''' object that earlier callers already hold.
    ''' </summary>
    Private MObjPlantillaInfoResult As PlantillaPersonalizadaInfoResult

    ''' <summary>
    ''' Template lines; the evaluations and ClavesBalance overwrite its RowFilter, and writes
    ''' through it change the underlying rows.
    ''' </summary>
    Private MDvPlantillaFichero As DataView

    ''' <summary>
    ''' Parameter table; when it is Nothing or empty at evaluation time it is replaced by a fresh
    ''' FicheroParametros query, so a supplied non-empty table is kept.
    ''' </summary>
    Private MDtParametros As DataTable

    Private MDtStoredProc As DataTable

    ''' <summary>
    ''' Read by the date, questionnaire, coding and balance-key functions, so it has to be assigned
    ''' before any of them is called.
    ''' </summary>
    Private mDatosPresentacion As FicherosModeloDetalle.EstFinalDataFile

    ''' <summary>
    ''' Company data, loaded only by EvaluarPlantillaRM; Tomo, Folio and Hoja read its first row, so
    ''' that method has to run before them.
    ''' </summary>
    Private mdtDatosEmpresa As DataTable

    ''' <summary>
    ''' Day 5 of month 3 formats as "05.03." followed by the four-digit year.
    ''' </summary>
    Private Const cnFORMATO_FECHAS As String = "dd.MM.yyyy"
#End Region

#Region "Metodos Virtuales"
    ''' <summary>
    ''' Called by both evaluations after the special amounts are written and the final row filter is
    ''' set; the base does nothing, and any exception it raises becomes a cancelled result carrying
    ''' the message and stack trace.
    ''' </summary>
    Protected Overridable Sub EvaluarLineasFichero()
    End Sub

#End Region

#Region "Metodos Propios"

    ''' <summary>
    ''' Assigning a request also copies its ImportesEspeciales view into MDvImportesEspeciales, and
    ''' this setter is the only place that field gets its value.
    ''' </summary>
    Public Property PlantillaFicheroInfoRequest() As PlantillaPersonalizadaInfoRequest
        Get
            Return PlantillaInfoRequest
        End Get
        Set(ByVal value As PlantillaPersonalizadaInfoRequest)
            PlantillaInfoRequest = value
            MDvImportesEspeciales = PlantillaInfoRequest.ImportesEspeciales
        End Set
    End Property

    ''' <summary>
    ''' Nothing until the first evaluation call creates the result.
    ''' </summary>
    Public ReadOnly Property BalanceInfoResult() As PlantillaPersonalizadaInfoResult
        Get
            Return MObjPlantillaInfoResult
        End Get
    End Property

    ''' <summary>
    ''' A Nothing or empty view makes both evaluations return a cancelled "template not found"
    ''' result.
    ''' </summary>
    Public Property DataViewEvaluacion() As DataView
        Get
            Return MDvPlantillaFichero
        End Get
        Set(ByVal Value As DataView)
            MDvPlantillaFichero = Value
        End Set
    End Property

    Public Property DataTableParametros() As DataTable
        Get
            Return MDtParametros
        End Get
        Set(ByVal Value As DataTable)
            MDtParametros = Value
        End Set
    End Property

    Public Property DatatableStoredProc() As DataTable
        Get
            Return MDtStoredProc
        End Get
        Set(ByVal Value As DataTable)
            MDtStoredProc = Value
        End Set
    End Property


    Public Property DatosPresentacion() As FicherosModeloDetalle.EstFinalDataFile
        Get
            Return mDatosPresentacion
        End Get
        Set(ByVal Value As FicherosModeloDetalle.EstFinalDataFile)
            mDatosPresentacion = Value
        End Set
    End Property

    'Procedimiento al que se le pasa una lista de parametros y los computa en un string
    Protected Function Concatenar(ByVal ParamArray Params() As Object) As String
        ' Appends each argument's CStr form in order, so ("A", 1, 2) gives "A12" and no arguments
        ' give an empty string; a DBNull argument makes CStr throw.
        Dim Cadena As String = String.Empty
        Dim ValorParametro As Object
        For Each ValorParametro In Params
            Cadena &= CStr(ValorParametro)
        Next
        Return Cadena
    End Function

    ''' <summary>
    ''' Returns the shared result object, with CancelarImpresion False and an empty MensajeError
    ''' when the hook completes.
    ''' </summary>
    Public Function EvaluarPlantilla() As PlantillaPersonalizadaInfoResult
        ' An unset or empty template ends here with a cancelled result, without touching the
        ' fiscal year or the parameters.
        If Not IsNothing(MDvPlantillaFichero) AndAlso MDvPlantillaFichero.Count > 0 Then
            If IsNothing(MObjPlantillaInfoResult) Then
                MObjPlantillaInfoResult = New PlantillaPersonalizadaInfoResult
            End If

            MStrEjercicioActual = PlantillaInfoRequest.EjercicioActual
            MObjPlantillaInfoResult.CancelarImpresion = False
            ' The fiscal year is looked up by its key; its dates reach derived classes through the
            ' protected date fields.
            Dim objBusinessObject As Cyrinex.Expertis.Engine.BE.BusinessHelper = Engine.BE.BusinessHelper.CreateBusinessObject("EjercicioContable")
            Dim dtEjercicio As DataTable = objBusinessObject.SelOnPrimaryKey(PlantillaInfoRequest.EjercicioActual)
            If dtEjercicio.Rows.Count > 0 Then
                MDFechaDesdeEjActual = dtEjercicio.Rows(0).Item("FechaDesde")
                MDFechaHastaEjActual = dtEjercicio.Rows(0).Item("FechaHasta")
            End If

            ' Parameters are defaulted only when none are supplied; DescripcionCNAE later reads
            ' the first row of this table.
            If DataTableParametros Is Nothing OrElse DataTableParametros.Rows.Count = 0 Then
                Dim fParameters As New FicheroParametros
                DataTableParametros = fParameters.Filter()
            End If

            If Not IsNothing(MDvImportesEspeciales) AndAlso MDvImportesEspeciales.Count > 0 Then
                'Aplicamos el Filtro con los acumulados-> Tipo = 4
                Dim flt0 As New Filter
                ' The per-amount filter set inside the loop replaces this Tipo 4 filter, so each
                ' lookup matches only on IDInforme, Secuencia and DH.
                flt0.Add(New NumberFilterItem("Tipo", FilterOperator.Equal, 4))
                MDvPlantillaFichero.RowFilter = flt0.Compose(New AdoFilterComposer)

                'Cruzamos los registros del DataView con el DataView de Importes
                Dim i As Integer
                For i = 0 To MDvImportesEspeciales.Count - 1
                    'Aplicamos el Filtro para localizar el registro individual.
                    Dim flt1 As New Filter
                    ' Keyed lookup of the template line for this special amount; for example
                    ' IDInforme "X", Secuencia 3 and DH "D" select the rows carrying all three
                    ' values.
                    flt1.Add(New StringFilterItem("IDInforme", FilterOperator.Equal, MDvImportesEspeciales(i).Row("IDInforme")))
                    flt1.Add(New NumberFilterItem("Secuencia", FilterOperator.Equal, MDvImportesEspeciales(i).Row("Secuencia")))
                    flt1.Add(New StringFilterItem("DH", FilterOperator.Equal, MDvImportesEspeciales(i).Row("DH")))
                    MDvPlantillaFichero.RowFilter = flt1.Compose(New AdoFilterComposer)

                    ' DVBalance refers to the same view, so writing through it changes the
                    ' template row itself.
                    Dim DVBalance As DataView = MDvPlantillaFichero
                    If Not IsNothing(DVBalance) AndAlso DVBalance.Count > 0 Then
                        If Not IsDBNull(MDvImportesEspeciales(i).Row("Expresion")) Then
                            ' Only the first matching row gets the amount, and a DBNull Expresion
                            ' writes 0; a value CType cannot convert raises an exception here,
                            ' before the Try below.
                            DVBalance(0)(CampoImporte) = CType(MDvImportesEspeciales(i).Row("Expresion"), Double)
                        Else
                            DVBalance(0)(CampoImporte) = 0
                        End If
                    End If
                Next i
            End If

            'Eliminamos los acumulados
            Dim fltMain As New Filter

            ' Rows of Tipo 4, 11, 12, 15, 16, 17, 18 and 19 are hidden before the hook runs;
            ' amounts written above stay in the table even when their rows are hidden.
            fltMain.Add(New NumberFilterItem("Tipo", FilterOperator.NotEqual, 4))

            fltMain.Add(New NumberFilterItem("Tipo", FilterOperator.NotEqual, 11))
            fltMain.Add(New NumberFilterItem("Tipo", FilterOperator.NotEqual, 15))
            fltMain.Add(New NumberFilterItem("Tipo", FilterOperator.NotEqual, 18))
            fltMain.Add(New NumberFilterItem("Tipo", FilterOperator.NotEqual, 19))
            fltMain.Add(New NumberFilterItem("Tipo", FilterOperator.NotEqual, 16))
            fltMain.Add(New NumberFilterItem("Tipo", FilterOperator.NotEqual, 17))
            fltMain.Add(New NumberFilterItem("Tipo", FilterOperator.NotEqual, 12))

            MDvPlantillaFichero.RowFilter = fltMain.Compose(New AdoFilterComposer)
            Try
                ' Exceptions from the hook are caught and returned as a cancelled result whose
                ' message carries the exception text and stack trace.
                EvaluarLineasFichero()
                MObjPlantillaInfoResult.MensajeError = String.Empty
                Return MObjPlantillaInfoResult
            Catch ex As Exception
                MObjPlantillaInfoResult.CancelarImpresion = True
                MObjPlantillaInfoResult.MensajeError = "Error evaluando la Plantilla." & vbCrLf & ex.Message & ex.StackTrace
                Return MObjPlantillaInfoResult
            End Try
        Else
            If IsNothing(MObjPlantillaInfoResult) Then
                MObjPlantillaInfoResult = New PlantillaPersonalizadaInfoResult
            End If
            MObjPlantillaInfoResult.MensajeError = "No se ha encontrado la Plantilla a evaluar."
            MObjPlantillaInfoResult.CancelarImpresion = True
            Return MObjPlantillaInfoResult
        End If


    End Function

    ''' <summary>
    ''' RM variant: also loads the company data used by Tomo, Folio and Hoja, and it clears the row
    ''' filter before the hook instead of hiding types, so the line walk sees every row.
    ''' </summary>
    Public Function EvaluarPlantillaRM() As PlantillaPersonalizadaInfoResult
        If Not IsNothing(MDvPlantillaFichero) AndAlso MDvPlantillaFichero.Count > 0 Then

            ' Runs General.GetDatosEmpresa through the process server with no input; this happens
            ' before any Try, so an exception here reaches the caller.
            mdtDatosEmpresa = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf General.GetDatosEmpresa, Nothing, New ServiceProvider)

            If IsNothing(MObjPlantillaInfoResult) Then
                MObjPlantillaInfoResult = New PlantillaPersonalizadaInfoResult
            End If

            MStrEjercicioActual = PlantillaInfoRequest.EjercicioActual
            MObjPlantillaInfoResult.CancelarImpresion = False
            Dim objBusinessObject As Cyrinex.Expertis.Engine.BE.BusinessHelper = Engine.BE.BusinessHelper.CreateBusinessObject("EjercicioContable")
            Dim dtEjercicio As DataTable = objBusinessObject.SelOnPrimaryKey(PlantillaInfoRequest.EjercicioActual)
            If dtEjercicio.Rows.Count > 0 Then
                MDFechaDesdeEjActual = dtEjercicio.Rows(0).Item("FechaDesde")
                MDFechaHastaEjActual = dtEjercicio.Rows(0).Item("FechaHasta")
            End If

            If DataTableParametros Is Nothing OrElse DataTableParametros.Rows.Count = 0 Then
                Dim fParameters As New FicheroParametros
                DataTableParametros = fParameters.Filter()
            End If

            If Not IsNothing(MDvImportesEspeciales) AndAlso MDvImportesEspeciales.Count > 0 Then
                'Aplicamos el Filtro con los acumulados-> Tipo = 4
                Dim flt0 As New Filter
                flt0.Add(New NumberFilterItem("Tipo", FilterOperator.Equal, 4))
                MDvPlantillaFichero.RowFilter = flt0.Compose(New AdoFilterComposer)

                'Cruzamos los registros del DataView con el DataView de Importes
                Dim i As Integer
                For i = 0 To MDvImportesEspeciales.Count - 1
                    'Aplicamos el Filtro para localizar el registro individual.
                    Dim flt1 As New Filter
                    flt1.Add(New StringFilterItem("IDInforme", FilterOperator.Equal, MDvImportesEspeciales(i).Row("IDInforme")))
                    flt1.Add(New NumberFilterItem("Secuencia", FilterOperator.Equal, MDvImportesEspeciales(i).Row("Secuencia")))
                    flt1.Add(New StringFilterItem("DH", FilterOperator.Equal, MDvImportesEspeciales(i).Row("DH")))
                    MDvPlantillaFichero.RowFilter = flt1.Compose(New AdoFilterComposer)

                    Dim DVBalance As DataView = MDvPlantillaFichero
                    If Not IsNothing(DVBalance) AndAlso DVBalance.Count > 0 Then
                        If Not IsDBNull(MDvImportesEspeciales(i).Row("Expresion")) Then
                            DVBalance(0)(CampoImporte) = CType(MDvImportesEspeciales(i).Row("Expresion"), Double)
                        Else
                            DVBalance(0)(CampoImporte) = 0
                        End If
                    End If
                Next i
            End If

            ' An empty filter shows all rows, including the Tipo values that EvaluarPlantilla
            ' hides.
            MDvPlantillaFichero.RowFilter = String.Empty
            Try
                EvaluarLineasFichero()
                MObjPlantillaInfoResult.MensajeError = String.Empty
                Return MObjPlantillaInfoResult
            Catch ex As Exception
                MObjPlantillaInfoResult.CancelarImpresion = True
                MObjPlantillaInfoResult.MensajeError = "Error evaluando la Plantilla." & vbCrLf & ex.Message & ex.StackTrace
                Return MObjPlantillaInfoResult
            End Try
        Else
            If IsNothing(MObjPlantillaInfoResult) Then
                MObjPlantillaInfoResult = New PlantillaPersonalizadaInfoResult
            End If
            MObjPlantillaInfoResult.MensajeError = "No se ha encontrado la Plantilla a evaluar."
            MObjPlantillaInfoResult.CancelarImpresion = True
            Return MObjPlantillaInfoResult
        End If


    End Function

    ''' <summary>
    ''' Returns the description text of the questionnaire type, not the enumerated value that
    ''' CodificacionDocumento switches on.
    ''' </summary>
    Public Function TipoCuestionarioRM() As String
        Return DatosPresentacion.TipoCuestionarioRMDesc
    End Function

    ''' <summary>
    ''' With no value the function falls through and returns Nothing, while the day, month and year
    ''' functions for the previous year return an empty string.
    ''' </summary>
    Public Function FechaDesdeEjercicio() As String
        If DatosPresentacion.FechaDesde.HasValue Then
            Return Format(DatosPresentacion.FechaDesde, cnFORMATO_FECHAS)
        End If
    End Function

    Public Function FechaHastaEjercicio() As String
        If DatosPresentacion.FechaHasta.HasValue Then
            Return Format(DatosPresentacion.FechaHasta, cnFORMATO_FECHAS)
        End If
    End Function

    ''' <summary>
    ''' Same formatting, applied to the previous year's start and, below, its end.
    ''' </summary>
    Public Function FechaDesdeEjercicioAnterior() As String
        If DatosPresentacion.FechaDesdeAnterior.HasValue Then
            Return Format(DatosPresentacion.FechaDesdeAnterior, cnFORMATO_FECHAS)
        End If
    End Function

    Public Function FechaHastaEjercicioAnterior() As String
        If DatosPresentacion.FechaHastaAnterior.HasValue Then
            Return Format(DatosPresentacion.FechaHastaAnterior, cnFORMATO_FECHAS)
        End If
    End Function

    ''' <summary>
    ''' Day number with no padding, so day 5 gives "5"; the month and year functions that follow
    ''' work the same way on FechaHasta.
    ''' </summary>
    Public Function DiaCierreEjercicio() As String
        Return CStr(Day(DatosPresentacion.FechaHasta)) & String.Empty
    End Function

    Public Function MesCierreEjercicio() As String
        Return CStr(Month(DatosPresentacion.FechaHasta)) & String.Empty
    End Function

    Public Function AnioCierreEjercicio() As String
        Return CStr(Year(DatosPresentacion.FechaHasta)) & String.Empty
    End Function

    ''' <summary>
    ''' Same parts, taken from the opening date FechaDesde.
    ''' </summary>
    Public Function DiaAperturaEjercicio() As String
        Return CStr(Day(DatosPresentacion.FechaDesde)) & String.Empty
    End Function

    Public Function MesAperturaEjercicio() As String
        Return CStr(Month(DatosPresentacion.FechaDesde)) & String.Empty
    End Function

    Public Function AnioAperturaEjercicio() As String
        Return CStr(Year(DatosPresentacion.FechaDesde)) & String.Empty
    End Function

    ''' <summary>
    ''' The previous-year parts check Length first and return an empty string when the date is
    ''' absent, instead of converting it.
    ''' </summary>
    Public Function DiaCierreEjercicioAnterior() As String
        If Length(DatosPresentacion.FechaHastaAnterior) > 0 Then
            Return CStr(Day(DatosPresentacion.FechaHastaAnterior)) & String.Empty
        Else
            Return String.Empty
        End If
    End Function

    Public Function MesCierreEjercicioAnterior() As String
        If Length(DatosPresentacion.FechaHastaAnterior) > 0 Then
            Return CStr(Month(DatosPresentacion.FechaHastaAnterior)) & String.Empty
        Else
            Return String.Empty
        End If
    End Function

    Public Function AnioCierreEjercicioAnterior() As String
        If Length(DatosPresentacion.FechaHastaAnterior) > 0 Then
            Return CStr(Year(DatosPresentacion.FechaHastaAnterior)) & String.Empty
        Else
            Return String.Empty
        End If
    End Function

    Public Function DiaAperturaEjercicioAnterior() As String
        If Length(DatosPresentacion.FechaDesdeAnterior) > 0 Then
            Return CStr(Day(DatosPresentacion.FechaDesdeAnterior)) & String.Empty
        Else
            Return String.Empty
        End If
    End Function

    Public Function MesAperturaEjercicioAnterior() As String
        If Length(DatosPresentacion.FechaDesdeAnterior) > 0 Then
            Return CStr(Month(DatosPresentacion.FechaDesdeAnterior)) & String.Empty
        Else
            Return String.Empty
        End If
    End Function

    Public Function AnioAperturaEjercicioAnterior() As String
        If Length(DatosPresentacion.FechaDesdeAnterior) > 0 Then
            Return CStr(Year(DatosPresentacion.FechaDesdeAnterior)) & String.Empty
        Else
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' Builds the balance-keys XML, stores it in the marker row's Bytes column and also returns it.
    ''' </summary>
    Public Function ClavesBalance() As String
        Dim Id As Integer

        Dim xDoc As New Xml.XmlDocument
        Dim flt As New Filter
        flt.Add(New StringFilterItem("Expresion", "ClavesBalance"))
        ' The marker row is the template line whose Expresion is "ClavesBalance"; its ID picks the
        ' group of lines that describe the XML layout.
        MDvPlantillaFichero.RowFilter = flt.Compose(New AdoFilterComposer)
        ' When the marker's ID is empty nothing is built and the function returns Nothing.
        If Length(MDvPlantillaFichero.Item(0)("ID")) > 0 Then
            Id = CInt(MDvPlantillaFichero.Item(0)("ID"))
            MDvPlantillaFichero.RowFilter = Nothing
            Dim fltMain As New Filter
            ' Layout lines share the marker's ID; the Or sub-filter keeps those whose Expresion is
            ' null or differs from the marker text, which leaves the marker itself out.
            fltMain.Add(New NumberFilterItem("ID", Id))

            'Condicion auxiliar
            Dim fltAux As New Filter(FilterUnionOperator.Or)
            fltAux.Add(New IsNullFilterItem("Expresion"))
            fltAux.Add(New StringFilterItem("Expresion", FilterOperator.NotEqual, "ClavesBalance"))

            fltMain.Add(fltAux)
            MDvPlantillaFichero.RowFilter = fltMain.Compose(New AdoFilterComposer)

            Dim RootNode, ParentNode, ChildNode As Xml.XmlNode
            Dim dr As DataRow
            RootNode = xDoc.CreateElement("RAIZ")
            ParentNode = RootNode
            If Not IsNothing(DatosPresentacion.ClavesBalances) Then
                ' Data rows are taken in EjercicioAnterior order, and each one produces one
                ' repetition of the layout under the RAIZ root.
                Dim drArray() As DataRow = DatosPresentacion.ClavesBalances.Select(Nothing, "EjercicioAnterior")
                Dim drfila As Integer
                For drfila = 0 To drArray.Length - 1
                    dr = drArray(drfila)
                    Dim i As Integer
                    Dim xmlnode As Xml.XmlElement
                    ' A NodoXML line opens an element that becomes the parent of every later line
                    ' for this data row, so successive NodoXML lines nest. For example, lines
                    ' [NodoXML "A", field "X" with Expresion "Col"] and two data rows give
                    ' <RAIZ><A><X>v1</X></A><A><X>v2</X></A></RAIZ>.
                    For i = 0 To MDvPlantillaFichero.Count - 1
                        Select Case CType(MDvPlantillaFichero.Item(i).Item("Tipo"), enumtbTipoDeclaracion)
                            Case enumtbTipoDeclaracion.NodoXML
                                xmlnode = xDoc.CreateNode(Xml.XmlNodeType.Element, "", CStr(MDvPlantillaFichero.Item(i).Item("NombreCampo")), "")
                                ParentNode.AppendChild(xmlnode)
                                ParentNode = xmlnode
                            Case Else
                                ChildNode = xDoc.CreateNode(Xml.XmlNodeType.Element, Nothing, CStr(MDvPlantillaFichero.Item(i).Item("NombreCampo")), Nothing)
                                If Length(MDvPlantillaFichero.Item(i).Item("Expresion")) > 0 Then
                                    ' Expresion names a column of the ClavesBalances row; a line
                                    ' without Expresion yields an empty element.
                                    ChildNode.InnerText = CStr(dr(MDvPlantillaFichero.Item(i).Item("Expresion")) & String.Empty)
                                End If
                                ParentNode.AppendChild(ChildNode)
                        End Select
                    Next i
                    ' Nesting is reset so the next data row starts again at the root.
                    ParentNode = RootNode
                Next
            End If
            xDoc.AppendChild(RootNode)
            MDvPlantillaFichero.RowFilter = Nothing

            ' The marker row is selected again so the XML text can be stored in its Bytes column.
            MDvPlantillaFichero.RowFilter = flt.Compose(New AdoFilterComposer)
            MDvPlantillaFichero.Item(0)("Bytes") = xDoc.InnerXml
            ClavesBalance = xDoc.InnerXml
        End If
        ' Runs on both paths and leaves the view unfiltered, which discards any filter set by an
        ' earlier evaluation.
        MDvPlantillaFichero.RowFilter = Nothing

    End Function

    ''' <summary>
    ''' Looks up the CNAE code from the first parameter row and returns its DescCNAE; missing
    ''' parameters, an empty code or an unknown code all give an empty string.
    ''' </summary>
    Public Function DescripcionCNAE() As String
        Dim strRes As String = String.Empty

        If Not DataTableParametros Is Nothing AndAlso DataTableParametros.Rows.Count > 0 Then
            If Length(DataTableParametros.Rows(0).Item("CNAE")) > 0 Then
                Dim boCnae As Cyrinex.Expertis.Engine.BE.BusinessHelper = Cyrinex.Expertis.Engine.BE.BusinessHelper.CreateBusinessObject("CNAE")
                Dim dtCnae As DataTable = boCnae.SelOnPrimaryKey(DataTableParametros.Rows(0).Item("CNAE"))
                If dtCnae.Rows.Count > 0 Then
                    strRes = CStr(dtCnae.Rows(0).Item("DescCNAE") & String.Empty)
                End If
            End If
        End If

        Return strRes
    End Function

    ''' <summary>
    ''' Builds a fixed-position code, one character per block. Example: Balance, PYG and
    ''' Patrimonio on, FlujosEfectivo off, RMAbreviado, currency "E" gives
    ''' "330300000000E0000000", which is 20 characters.
    ''' </summary>
    Public Function CodificacionDocumento() As String
        Dim strRes As String = String.Empty

        ' Balance, PYG and Patrimonio each add 0 when off, and otherwise a digit from the
        ' questionnaire type: 2, 4, 1 or 3; a type outside these four adds no character and
        ' shortens the code.
        If Not DatosPresentacion.Balance Then
            strRes += "0"
        Else
            Select Case DatosPresentacion.TipoCuestionarioRM
                Case enumTipoCuestionario.RMSinCabeceraYPeque
                    strRes += "2"

                Case enumTipoCuestionario.RMNormal
                    strRes += "4"

                Case enumTipoCuestionario.RMSinCabeceraYAbrev
                    strRes += "1"

                Case enumTipoCuestionario.RMAbreviado
                    strRes += "3"
            End Select
        End If

        If Not DatosPresentacion.PYG Then
            strRes += "0"
        Else
            Select Case DatosPresentacion.TipoCuestionarioRM
                Case enumTipoCuestionario.RMSinCabeceraYPeque
                    strRes += "2"

                Case enumTipoCuestionario.RMNormal
                    strRes += "4"

                Case enumTipoCuestionario.RMSinCabeceraYAbrev
                    strRes += "1"

                Case enumTipoCuestionario.RMAbreviado
                    strRes += "3"
            End Select
        End If

        strRes += "0" 'Resultado global

        If Not DatosPresentacion.Patrimonio Then
            strRes += "0"
        Else
            Select Case DatosPresentacion.TipoCuestionarioRM
                Case enumTipoCuestionario.RMSinCabeceraYPeque
                    strRes += "2"

                Case enumTipoCuestionario.RMNormal
                    strRes += "4"

                Case enumTipoCuestionario.RMSinCabeceraYAbrev
                    strRes += "1"

                Case enumTipoCuestionario.RMAbreviado
                    strRes += "3"
            End Select
        End If

        ' Cash flows add 1 only for RMSinCabeceraYAbrev; in every other case, on or off, they add
        ' 0.
        If Not DatosPresentacion.FlujosEfectivo Then
            strRes += "0"
        Else
            Select Case DatosPresentacion.TipoCuestionarioRM
                Case enumTipoCuestionario.RMSinCabeceraYAbrev
                    strRes += "1"

                Case Else
                    strRes += "0"
            End Select
        End If

        strRes += "0" 'Variacion Neto Pat Patrimonio Neto
        strRes += "0" 'Cuenta Resultados Inversiones
        strRes += "0" 'Cuenta Resultados Analiticas
        strRes += "0" 'Cuenta Resultados Pyme
        strRes += "0" 'Convertir Resultados
        strRes += "0" 'Memoria CECA
        strRes += "0" 'Memoria Balance Social

        ' The currency comes from a fresh FicheroParametros query rather than from
        ' DataTableParametros; "E" is used when there is no row and is passed to Nz as the
        ' fallback for TipoMoneda.
        Dim dtParams As DataTable = (New FicheroParametros()).Filter()
        If dtParams.Rows.Count > 0 Then
            strRes &= CStr(Nz(dtParams.Rows(0).Item("TipoMoneda"), "E"))
        Else
            strRes &= "E"
        End If

        strRes &= "00"

        strRes += "0" 'Modalidad Presentacion
        strRes += "0" 'Danyo
        strRes += "0" 'Depuracion de Balance
        strRes += "0" 'Depuracion de ganancia y perdida
        strRes += "0" 'Indice de Confianza

        ' With all three questionnaire Selects matched and a one-character currency, the code has
        ' 19 characters: 11 flag digits, the currency, two zeros and 5 more flags, so the
        ' summary's choices give "33030000000E0000000".
        Return strRes
    End Function

    ''' <summary>
    ''' Tomo, Folio and Hoja return register fields of the first company row as text and return
    ''' Nothing when there are no rows; the table stays Nothing until EvaluarPlantillaRM runs.
    ''' </summary>
    Public Function Tomo() As String
        If mdtDatosEmpresa.Rows.Count > 0 Then
            Return CStr(mdtDatosEmpresa.Rows(0).Item("Tomo") & String.Empty)
        End If
    End Function

    Public Function Folio() As String
        If mdtDatosEmpresa.Rows.Count > 0 Then
            Return CStr(mdtDatosEmpresa.Rows(0).Item("Folio") & String.Empty)
        End If
    End Function

    Public Function Hoja() As String
        If mdtDatosEmpresa.Rows.Count > 0 Then
            Return CStr(mdtDatosEmpresa.Rows(0).Item("Hoja") & String.Empty)
        End If
    End Function

#End Region

End Class
