' Turns the rows of a file template into Visual Basic source, compiles it in memory and runs it to
' fill each row's Dato, Importe or Bytes column. The two Preparar methods sort the template by
' page, number and position. On first use they compile a subclass of EvaluadorPlantilla through
' Initialize, GenerateClassCode and GetFunctionBodyEval, then hand the full sorted view to a new
' instance of it. The generated statements address rows by their index in that full view, so both
' sides must share the same table, sort and row state. The Reemplazar helpers rewrite placeholders
' such as [Ejercicio] or {Campo} into literals or code before they are pasted into the source.
Option Compare Text
Option Explicit On
Option Strict Off

Imports Cyrinex.Expertis
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports System
Imports System.CodeDom.Compiler
Imports System.Data
Imports System.Reflection
Imports System.Text
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.Global

Partial Public Class ScriptEvalFicheros
    ''' <summary>
    ''' Name written into the generated class declaration and later passed to CreateInstance; if the
    ''' two ever differ, CreateInstance finds no type and returns Nothing.
    ''' </summary>
    Const cnCLASS_NAME As String = "Evaluador"
    ''' <summary>
    ''' Sort shared by every view built here; generated code refers to rows by position, so changing
    ''' the order in only one place would make the indexes point at other rows.
    ''' </summary>
    Const StrOrder As String = "Pagina, Numero, Posicion"
    Private MiClass As EvaluadorPlantilla
    ''' <summary>
    ''' Base class name written after Inherits in the generated source and compared in Compile; both
    ''' Preparar methods set it before Initialize can read it.
    ''' </summary>
    Private MStrClassBP As String
    ''' <summary>
    ''' Extra reference added in Compile when the base class is not EvaluadorPlantilla; nothing in
    ''' this class assigns it.
    ''' </summary>
    Private MStrAssemblyBP As String
    ''' <summary>
    ''' Shared by both Preparar methods and compiled only while Nothing, so later calls on this
    ''' object reuse code built from the first request's template rows and first method's filter.
    ''' </summary>
    Private MyAssembly As [Assembly]

    Public Function PrepararFicheroModelo(ByVal PlantillaInfoRequest As PlantillaPersonalizadaInfoRequest, _
    ByVal EstDatos As FicherosModeloDetalle.EstFinalDataFile) As PlantillaPersonalizadaInfoResult
        Dim MyPlantillaInfoResult As New PlantillaPersonalizadaInfoResult()
        Dim dvPlantillaFichero As DataView
        Dim dvMyPlantillaFichero As DataView

        Dim strFilter As Filter

        ' The default result cancels printing; it is replaced only when the evaluator reports
        ' success.
        MyPlantillaInfoResult.CancelarImpresion = True

        ' Rows of these declaration types get no generated code here, but they stay in the full
        ' view, so the indexes of the other rows still count them.
        strFilter = New Filter
        strFilter.Add(New NumberFilterItem("Tipo", FilterOperator.NotEqual, enumtbTipoDeclaracion.PeriodosLiquidacion))
        strFilter.Add(New NumberFilterItem("Tipo", FilterOperator.NotEqual, enumtbTipoDeclaracion.CodigoBalances))
        strFilter.Add(New NumberFilterItem("Tipo", FilterOperator.NotEqual, enumtbTipoDeclaracion.CodigoBalancesSituacion))
        strFilter.Add(New NumberFilterItem("Tipo", FilterOperator.NotEqual, enumtbTipoDeclaracion.CodigoPresentacionModelo340))
        strFilter.Add(New NumberFilterItem("Tipo", FilterOperator.NotEqual, enumtbTipoDeclaracion.CodigoMunicipio))
        strFilter.Add(New NumberFilterItem("Tipo", FilterOperator.NotEqual, enumtbTipoDeclaracion.CodigoActividad))
        strFilter.Add(New NumberFilterItem("Tipo", FilterOperator.NotEqual, enumtbTipoDeclaracion.CodigoAuxiliar2))
        strFilter.Add(New NumberFilterItem("Tipo", FilterOperator.NotEqual, enumtbTipoDeclaracion.CodigoAuxiliar3))

        ' Filtered view used only to choose which rows get generated code; it is disposed right
        ' after compilation.
        dvPlantillaFichero = New DataView(PlantillaInfoRequest.PlantillaFichero, strFilter.Compose(New AdoFilterComposer), StrOrder, DataViewRowState.CurrentRows)

        'por ahora usaremos la clase padre definida en 'EvaluadorPlantillas'

        MStrClassBP = GetType(EvaluadorPlantilla).FullName
        If MyAssembly Is Nothing Then
            Initialize(dvPlantillaFichero, EstDatos)
        End If
        If Not IsNothing(dvPlantillaFichero) Then dvPlantillaFichero.Dispose()
        ' Creates the compiled Evaluador through its parameterless constructor and casts it to the
        ' base class so its members can be set directly.
        MiClass = CType(MyAssembly.CreateInstance(cnCLASS_NAME), EvaluadorPlantilla)

        'Recuperamos TODOS los datos de la plantilla para evaluar
        'los totales de páginas
        dvMyPlantillaFichero = New DataView(PlantillaInfoRequest.PlantillaFichero, "", StrOrder, DataViewRowState.CurrentRows)
        ' Unfiltered view with the same table and sort, so the row indexes baked into the
        ' generated statements land on the intended rows.
        MiClass.DataViewEvaluacion = dvMyPlantillaFichero
        MiClass.PlantillaFicheroInfoRequest = PlantillaInfoRequest

        ' The returned object only signals success and carries the error message; on success the
        ' value handed back is the evaluator's BalanceInfoResult instead.
        Dim InfoResult As PlantillaPersonalizadaInfoResult = MiClass.EvaluarPlantilla()
        If Not InfoResult.CancelarImpresion Then
            MyPlantillaInfoResult = MiClass.BalanceInfoResult
            MyPlantillaInfoResult.PlantillaFichero = PlantillaInfoRequest.PlantillaFichero
            MyPlantillaInfoResult.CancelarImpresion = False
        Else
            ' Failures are reported through ApplicationService.GenerateError with the message the
            ' evaluator set.
            ApplicationService.GenerateError(InfoResult.MensajeError)
        End If

        Return MyPlantillaInfoResult
    End Function

    ''' <summary>
    ''' Same flow as PrepararFicheroModelo, but no declaration types are excluded, the presentation
    ''' data are passed to the evaluator and EvaluarPlantillaRM runs instead of EvaluarPlantilla.
    ''' </summary>
    Public Function PrepararFicheroModeloRM(ByVal PlantillaInfoRequest As PlantillaPersonalizadaInfoRequest, _
    ByVal EstDatos As FicherosModeloDetalle.EstFinalDataFile) As PlantillaPersonalizadaInfoResult
        Dim MyPlantillaInfoResult As New PlantillaPersonalizadaInfoResult()
        Dim dvPlantillaFichero As DataView
        Dim dvMyPlantillaFichero As DataView

        MyPlantillaInfoResult.CancelarImpresion = True

        ' A Nothing filter keeps every current row, so every row type can get code, unless the
        ' assembly was already compiled by the other method on this object.
        dvPlantillaFichero = New DataView(PlantillaInfoRequest.PlantillaFichero, Nothing, StrOrder, DataViewRowState.CurrentRows)

        MStrClassBP = GetType(EvaluadorPlantilla).FullName
        If MyAssembly Is Nothing Then
            Initialize(dvPlantillaFichero, EstDatos)
        End If

        MiClass = CType(MyAssembly.CreateInstance(cnCLASS_NAME), EvaluadorPlantilla)

        'Recuperamos TODOS los datos de la plantilla para evaluar
        'los totales de páginas
        dvMyPlantillaFichero = New DataView(PlantillaInfoRequest.PlantillaFichero, "", StrOrder, DataViewRowState.CurrentRows)

        'Necesito tener acceso a estas variables para replicar los datos en la plantilla
        MiClass.DataViewEvaluacion = dvMyPlantillaFichero
        ' Only this method hands the presentation data to the evaluator.
        MiClass.DatosPresentacion = EstDatos
        MiClass.PlantillaFicheroInfoRequest = PlantillaInfoRequest

        Dim InfoResult As PlantillaPersonalizadaInfoResult = MiClass.EvaluarPlantillaRM()

        If Not InfoResult.CancelarImpresion Then
            MyPlantillaInfoResult = MiClass.BalanceInfoResult
            MyPlantillaInfoResult.PlantillaFichero = PlantillaInfoRequest.PlantillaFichero
            MyPlantillaInfoResult.CancelarImpresion = False
        Else
            ApplicationService.GenerateError(InfoResult.MensajeError)
        End If

        Return MyPlantillaInfoResult
    End Function

    ''' <summary>
    ''' The header must come before the class because VB requires Option and Imports statements
    ''' ahead of any declaration in a source file.
    ''' </summary>
    Private Sub Initialize(ByVal dvPlantillaFichero As DataView, _
    ByVal EstDatos As FicherosModeloDetalle.EstFinalDataFile)
        Dim strCode As New StringBuilder

        strCode.Append(GetAssemblyCode())
        strCode.Append(GenerateClassCode(cnCLASS_NAME, dvPlantillaFichero, EstDatos))
        MyAssembly = Compile(strCode.ToString())
    End Sub


    ''' <summary>
    ''' Option Strict Off lets the generated code compare and convert Object row values without
    ''' casts, and the imports let template expressions call Math functions and engine types
    ''' unqualified.
    ''' </summary>
    Private Function GetAssemblyCode() As String
        Dim strCode As New StringBuilder

        strCode.Append("Option Explicit On")
        strCode.Append(ControlChars.CrLf)
        strCode.Append("Option Strict Off")
        strCode.Append(ControlChars.CrLf)
        strCode.Append("Option Compare Text")
        strCode.Append(ControlChars.CrLf)
        strCode.Append("Imports System")
        strCode.Append(ControlChars.CrLf)
        strCode.Append("Imports System.Data")
        strCode.Append(ControlChars.CrLf)
        strCode.Append("Imports System.Math")
        strCode.Append(ControlChars.CrLf)
        strCode.Append("Imports Microsoft.VisualBasic")
        strCode.Append(ControlChars.CrLf)
        strCode.Append("Imports Cyrinex.Expertis.Business.BusinessEnum")
        strCode.Append(ControlChars.CrLf)
        strCode.Append("Imports Cyrinex.Expertis.Engine")
        strCode.Append(ControlChars.CrLf)
        strCode.Append("Imports Cyrinex.Expertis.Engine.DAL")
        strCode.Append(ControlChars.CrLf)
        strCode.Append("Imports Cyrinex.Expertis.Engine.Global")
        strCode.Append(ControlChars.CrLf)
        strCode.Append("Imports Cyrinex.Expertis.Engine.BE")
        strCode.Append(ControlChars.CrLf)
        strCode.Append(ControlChars.CrLf)
        strCode.Append(ControlChars.CrLf)
        strCode.Append(ControlChars.CrLf)
        strCode.Append(ControlChars.CrLf)

        Return strCode.ToString()
    End Function

    ''' <summary>
    ''' Produces "Public Class Evaluador", "Inherits" plus the base class name, and an override of
    ''' EvaluarLineasFichero, so the base class must declare that sub as overridable.
    ''' </summary>
    Private Function GenerateClassCode(ByVal strClassName As String, ByVal dvPlantillaFichero As DataView, _
    ByVal EstDatos As FicherosModeloDetalle.EstFinalDataFile) As String
        Dim str_code As New StringBuilder
        str_code.Append("Public Class " & strClassName)
        str_code.Append(ControlChars.CrLf)
        str_code.Append("Inherits " & MStrClassBP)
        str_code.Append(ControlChars.CrLf)

        'Función que evalúa las expresiones de las filas de 
        'del data view de 'PlantillaFichero'
        str_code.Append("Protected Overrides Sub EvaluarLineasFichero()")
        str_code.Append(ControlChars.CrLf)
        str_code.Append(GetFunctionBodyEval(dvPlantillaFichero, EstDatos))
        str_code.Append(ControlChars.CrLf)
        str_code.Append("End Sub" & ControlChars.CrLf)
        str_code.Append("End Class")
        str_code.Append(ControlChars.CrLf)

        Return str_code.ToString()
    End Function


    Private Function GetFunctionBodyEval(ByVal DvPlantillaFichero As DataView, _
    ByVal EstDatos As FicherosModeloDetalle.EstFinalDataFile) As String
        Dim Str_Code As New StringBuilder
        Dim MyRow As DataRowView
        Dim r As Integer

        ' A missing or empty view yields an empty string, giving an override with no statements.
        If IsNothing(DvPlantillaFichero) OrElse DvPlantillaFichero.Count() = 0 Then
            Return vbNullString
        End If

        Str_Code = New StringBuilder
        ' VB identifiers ignore case, so the DblImporte written in later statements is this same
        ' dblImporte variable.
        Str_Code.Append("    Dim dblImporte As Double" & ControlChars.CrLf)
        Str_Code.Append("    Dim StrDato As String" & ControlChars.CrLf)

        'Los índices generados se refieren a la vista completa de 'DataViewEvaluacion'
        Dim DvEvaluacion As New DataView(DvPlantillaFichero.Table, "", StrOrder, DataViewRowState.CurrentRows)
        ' Rows of the filtered view decide which rows get code, while r counts positions in the
        ' full view. For example, if full-view row 0 is CodigoMunicipio and row 1 is
        ' TextoEstatico, only row 1 gets a statement, written with index 1.
        Dim FilasPlantilla As New HashSet(Of DataRow)(DvPlantillaFichero.Cast(Of DataRowView).Select(Function(v) v.Row))

        For r = 0 To DvEvaluacion.Count() - 1
            MyRow = DvEvaluacion.Item(r)
            If Not FilasPlantilla.Contains(MyRow.Row) Then Continue For

            ' Rows whose Tipo matches no case here, Validacion included, produce nothing in this
            ' first pass.
            Select Case CType(MyRow("Tipo"), enumtbTipoDeclaracion)
                Case enumtbTipoDeclaracion.TextoEstatico
                    If MyRow("TipoDato") = TiposDatosExpertis.Cadena OrElse _
                    MyRow("TipoDato") = TiposDatosExpertis.Fecha OrElse _
                    MyRow("TipoDato") = TiposDatosExpertis.Hora Then
                        ' The expression is pasted as VB code after presentation placeholders
                        ' become literals, so it must form a valid expression once replaced.
                        Str_Code.Append("    StrDato = CStr(" & ReemplazarFuncionPresentacion(MyRow("Expresion") & String.Empty, EstDatos) & " & String.Empty)" & ControlChars.CrLf)
                        Str_Code.Append("    DataViewEvaluacion(" & r & ")(""Dato"") = StrDato" & ControlChars.CrLf)
                    Else
                        ' Here the expression is wrapped in quotes and becomes a string literal
                        ' that CDbl converts at run time, so it must hold number text, e.g. "12.5"
                        ' becomes 12.5.
                        Str_Code.Append("    DblImporte = CDbl(Nz(""" & ReemplazarFuncionPresentacion(MyRow("Expresion"), EstDatos) & """, 0))" & ControlChars.CrLf)
                        Str_Code.Append("    DataViewEvaluacion(" & r & ")(""Importe"") = DblImporte" & ControlChars.CrLf)
                    End If

                Case enumtbTipoDeclaracion.ValorBaseDatos
                    If MyRow("TipoDato") = TiposDatosExpertis.Cadena OrElse _
                    MyRow("TipoDato") = TiposDatosExpertis.Fecha OrElse _
                    MyRow("TipoDato") = TiposDatosExpertis.Hora Then

                        ' Braces become parameter lookups, e.g. {NIF} & "-" turns into
                        ' DataTableParametros.Rows(0)("NIF") & "-".
                        Str_Code.Append("    StrDato = CStr(" & ReemplazarFuncionBaseDatos((MyRow("Expresion") & String.Empty)) & " & String.Empty)" & ControlChars.CrLf)
                        Str_Code.Append("    DataViewEvaluacion(" & r & ")(""Dato"") = StrDato" & ControlChars.CrLf)
                    Else

                        Str_Code.Append("    DblImporte = CDbl(Nz(" & ReemplazarFuncionBaseDatos(MyRow("Expresion")) & ", 0))" & ControlChars.CrLf)
                        Str_Code.Append("    DataViewEvaluacion(" & r & ")(""Importe"") = DblImporte" & ControlChars.CrLf)
                    End If

                Case enumtbTipoDeclaracion.TotalesCampo, enumtbTipoDeclaracion.ValorBaseDatosCodigoSQL
                    ' The generated guard loads DatatableStoredProc only while it is empty, so the
                    ' first row of these types fills it and every later one reads from that same
                    ' table.
                    Str_Code.Append("    If DatatableStoredProc Is Nothing OrElse DatatableStoredProc.Rows.Count = 0 Then" & ControlChars.CrLf)
                    Select Case CType(MyRow("Tipo"), enumtbTipoDeclaracion)
                        Case enumtbTipoDeclaracion.ValorBaseDatosCodigoSQL
                            Str_Code.Append("    Select Case PlantillaFicheroInfoRequest.PeriodoDeclaracion" & ControlChars.CrLf)
                            Str_Code.Append("    Case enumFichPeriodoDeclaracion.PorDeclaracion" & ControlChars.CrLf)
                            ' The procedure name is the text before the first parenthesis: for
                            ' "spResumen(Cuota)" IndexOf gives 9 and Strings.Left keeps
                            ' "spResumen". Other PeriodoDeclaracion values load nothing.
                            Str_Code.Append("        DatatableStoredProc = Admindata.Execute(Strings.Left(""" & MyRow("Expresion") & """, " & MyRow("Expresion").IndexOf("(") & "), False, " & "PlantillaFicheroInfoRequest.AñoDeclaracionIVA, PlantillaFicheroInfoRequest.NDeclaracionIVA, PlantillaFicheroInfoRequest.Periodo)" & ControlChars.CrLf)
                            Str_Code.Append("    Case enumFichPeriodoDeclaracion.PorFecha" & ControlChars.CrLf)
                            Str_Code.Append("        DatatableStoredProc = Admindata.Execute(Strings.Left(""" & MyRow("Expresion") & """, " & MyRow("Expresion").IndexOf("(") & "), False, " & "PlantillaFicheroInfoRequest.FechaDesde, PlantillaFicheroInfoRequest.FechaHasta, PlantillaFicheroInfoRequest.AñoDeclaracionIVA)" & ControlChars.CrLf)
                            Str_Code.Append("    End Select" & ControlChars.CrLf)

                        Case enumtbTipoDeclaracion.TotalesCampo
                            ' For TotalesCampo the same prefix names the entity read through
                            ' DataEngine.Filter, limited to Fecha between FechaDesde and
                            ' FechaHasta inclusive.
                            Str_Code.Append("        Dim FilFechas As New Filter" & ControlChars.CrLf)
                            Str_Code.Append("        FilFechas.Add(""Fecha"", FilterOperator.GreaterThanOrEqual, PlantillaFicheroInfoRequest.FechaDesde)" & ControlChars.CrLf)
                            Str_Code.Append("        FilFechas.Add(""Fecha"", FilterOperator.LessThanOrEqual, PlantillaFicheroInfoRequest.FechaHasta)" & ControlChars.CrLf)
                            Str_Code.Append("        DatatableStoredProc = New BE.DataEngine().Filter(Strings.Left(""" & MyRow("Expresion") & """, " & MyRow("Expresion").IndexOf("(") & "), FilFechas)" & ControlChars.CrLf)
                    End Select
                    Str_Code.Append("    End If" & ControlChars.CrLf)
                    If MyRow("TipoDato") = TiposDatosExpertis.Cadena OrElse _
                    MyRow("TipoDato") = TiposDatosExpertis.Fecha OrElse _
                    MyRow("TipoDato") = TiposDatosExpertis.Hora Then
                        ' Only the first row of the loaded table is read, in the column named
                        ' between the parentheses of the expression.
                        Str_Code.Append("    StrDato = CStr(DatatableStoredProc.Rows(0)(""" & GetTotalesCampo(MyRow("Expresion")) & String.Empty & """) & String.Empty)" & ControlChars.CrLf)
                        Str_Code.Append("    DataViewEvaluacion(" & r & ")(""Dato"") = StrDato" & ControlChars.CrLf)
                    Else
                        Str_Code.Append("    DblImporte = CDbl(Nz(DatatableStoredProc.Rows(0)(""" & GetTotalesCampo(MyRow("Expresion")) & """), 0))" & ControlChars.CrLf)
                        Str_Code.Append("    DataViewEvaluacion(" & r & ")(""Importe"") = DblImporte" & ControlChars.CrLf)
                    End If

                Case enumtbTipoDeclaracion.BalContAnterior, enumtbTipoDeclaracion.ExpresionMatematica
                    If MyRow("TipoDato") = TiposDatosExpertis.Cadena OrElse _
                    MyRow("TipoDato") = TiposDatosExpertis.Fecha OrElse _
                    MyRow("TipoDato") = TiposDatosExpertis.Hora Then
                        ' Both types are pasted as quoted text, so the expression itself is never
                        ' evaluated. In the numeric branch Nz runs at generation time, turning a
                        ' null expression into "0".
                        Str_Code.Append("    StrDato = CStr(""" & MyRow("Expresion") & String.Empty & """) & String.Empty" & ControlChars.CrLf)
                        Str_Code.Append("    DataViewEvaluacion(" & r & ")(""Dato"") = StrDato" & ControlChars.CrLf)
                    Else
                        Str_Code.Append("    DblImporte = CDbl(Nz(""" & Nz(MyRow("Expresion"), 0) & """, 0))" & ControlChars.CrLf)
                        Str_Code.Append("    DataViewEvaluacion(" & r & ")(""Importe"") = DblImporte" & ControlChars.CrLf)
                    End If
            End Select
        Next

        ' Second pass for Validacion rows, so their statements come after every other row's
        ' assignment in the generated sub and run later.
        For r = 0 To DvEvaluacion.Count() - 1
            MyRow = DvEvaluacion.Item(r)
            If Not FilasPlantilla.Contains(MyRow.Row) Then Continue For

            If CType(MyRow("Tipo"), enumtbTipoDeclaracion) = enumtbTipoDeclaracion.Validacion Then
                If MyRow("TipoDato") = TiposDatosExpertis.Cadena OrElse _
                MyRow("TipoDato") = TiposDatosExpertis.Fecha OrElse _
                MyRow("TipoDato") = TiposDatosExpertis.Hora Then
                    ' Validation expressions go through all replacements, including Blancos(),
                    ' which needs the row's Longitud.
                    Str_Code.Append("    StrDato = CStr(" & ReemplazarFuncionesPlantilla(MyRow("Expresion"), MyRow("Longitud"), EstDatos) & String.Empty & ")" & ControlChars.CrLf)
                    Str_Code.Append("    DataViewEvaluacion(" & r & ")(""Dato"") = StrDato" & ControlChars.CrLf)
                ElseIf MyRow("TipoDato") = TiposDatosExpertis.AutoIncremental Then
                    ' AutoIncremental results are assigned without conversion and stored in the
                    ' Bytes column instead of Dato or Importe.
                    Str_Code.Append("    StrDato = " & ReemplazarFuncionesPlantilla(MyRow("Expresion"), MyRow("Longitud"), EstDatos) & ControlChars.CrLf)
                    Str_Code.Append("    DataViewEvaluacion(" & r & ")(""Bytes"") = StrDato" & ControlChars.CrLf)
                Else
                    Str_Code.Append("    DblImporte = CDbl(Nz(" & ReemplazarFuncionesPlantilla(MyRow("Expresion"), MyRow("Longitud"), EstDatos) & ", 0))" & ControlChars.CrLf)
                    Str_Code.Append("    DataViewEvaluacion(" & r & ")(""Importe"") = DblImporte" & ControlChars.CrLf)
                End If
            End If
        Next

        Return Str_Code.ToString()
    End Function

    ''' <summary>
    ''' Applies Blancos(), then presentation placeholders, then database braces. With Longitud 6,
    ''' Blancos() becomes Strings.Space(6), a run of six spaces at run time.
    ''' </summary>
    Private Function ReemplazarFuncionesPlantilla(ByVal StrExpresion As String, ByVal IntLongitud As Integer, _
    ByVal EstDatos As FicherosModeloDetalle.EstFinalDataFile) As String
        StrExpresion = StrExpresion.Replace("Blancos()", "Strings.Space(" & IntLongitud & ")")
        StrExpresion = ReemplazarFuncionPresentacion(StrExpresion, EstDatos)
        StrExpresion = ReemplazarFuncionBaseDatos(StrExpresion)

        Return StrExpresion
    End Function

    Private Function ReemplazarFuncionPresentacion(ByVal StrExpresion As String, _
    ByVal EstDatos As FicherosModeloDetalle.EstFinalDataFile) As String
        ' [Ejercicio] and [CodAdmon] are inserted without quotes, so they become numeric or code
        ' text in the source, while the two period placeholders become quoted string literals.
        StrExpresion = StrExpresion.Replace("[Ejercicio]", EstDatos.Año)
        StrExpresion = StrExpresion.Replace("[Periodo340]", """" & EstablecerPeriodoFichero340(EstDatos) & """")
        StrExpresion = StrExpresion.Replace("[Periodo]", """" & EstablecerPeriodoFichero(EstDatos) & """")
        StrExpresion = StrExpresion.Replace("[CodAdmon]", "" & EstDatos.CodAdmon & String.Empty)
        ' An empty value is replaced by the code Strings.Space(1), so the generated expression
        ' still yields one blank.
        StrExpresion = StrExpresion.Replace("[DeclaComplemen]", CType(IIf(Length(EstDatos.DeclaComplemen) > 0, """" & EstDatos.DeclaComplemen & """", "Strings.Space(1)"), String))
        StrExpresion = StrExpresion.Replace("[DeclaSustit]", CType(IIf(Length(EstDatos.DeclaSustit) > 0, """" & EstDatos.DeclaSustit & """", "Strings.Space(1)"), String))
        ' The previous declaration number is inserted unquoted, with 0 when empty.
        StrExpresion = StrExpresion.Replace("[NumDeclaAnt]", CType(IIf(Length(EstDatos.NumDeclaAnt) > 0, "" & EstDatos.NumDeclaAnt & String.Empty, "0"), String))

        Return StrExpresion
    End Function

    Private Function ReemplazarFuncionBaseDatos(ByVal StrExpresion As String) As String
        ' Each brace pair becomes a lookup in the first parameter row: {Base} turns into
        ' DataTableParametros.Rows(0)("Base").
        StrExpresion = StrExpresion.Replace("{", "DataTableParametros.Rows(0)(""")
        StrExpresion = StrExpresion.Replace("}", """)")

        Return StrExpresion
    End Function

    ''' <summary>
    ''' Returns the text between the first "(" and the first ")": for "spResumen(Cuota)" the
    ''' positions are 9 and 15, so Substring(10, 5) gives "Cuota". The "(" must come before the ")".
    ''' </summary>
    Private Function GetTotalesCampo(ByVal StrExpresion As String) As String
        Return StrExpresion.Substring(StrExpresion.IndexOf("(") + 1, StrExpresion.IndexOf(")") - 1 - (StrExpresion.IndexOf("(") - 1) - 1)
    End Function

    Private Function Compile(ByVal Code As String) As [Assembly]

        ' The referenced DLLs are resolved by file name, relying on the search paths set below
        ' when not running in the local context host.
        Dim vbcProvider As New VBCodeProvider()
        Dim MyICodeCompiler As ICodeCompiler
        Dim MyCompilerParameters As CompilerParameters
        Dim MyCompilerResults As CompilerResults
        Dim MsgError As String
        Dim MyReferencedAssemblies As String() = {"System.dll", "System.Data.dll", "System.Xml.dll", _
                                                  "Expertis.Engine.BE.BusinessEngine.dll", _
                                                  "Expertis.Engine.DAL.dll", "Expertis.Engine.Global.dll", _
                                                  GetType(enumtbTipo).Module.Name, GetType(EvaluadorPlantilla).Module.Name}


        ' Option Compare Text makes this name comparison case-insensitive.
        If Not MStrClassBP = GetType(EvaluadorPlantilla).FullName Then
            If Length(MStrAssemblyBP) > 0 Then
                ' ReDim Preserve takes an upper bound, so passing the current length grows the
                ' array by exactly one slot, which then receives the base-class assembly.
                ReDim Preserve MyReferencedAssemblies(MyReferencedAssemblies.Length)
                MyReferencedAssemblies(MyReferencedAssemblies.Length - 1) = MStrAssemblyBP
            Else
                ApplicationService.GenerateError("Debe indicar Ensamblado correspondiente a la Clase de la Plantilla (Parámetros).")
            End If
        End If

        MyCompilerParameters = New CompilerParameters(MyReferencedAssemblies)

        If Not IsNothing(MyCompilerParameters) Then
            MyICodeCompiler = vbcProvider.CreateCompiler()
            ' The assembly is built only in memory and without debug information, and it is used
            ' solely through MyAssembly.
            MyCompilerParameters.GenerateInMemory = True
            MyCompilerParameters.IncludeDebugInformation = False
            If AdminData.GetAppConfig.HostChannel <> HostChannel.LocalContextHost Then
                ' Adds the application base directory and its Bin subfolder to the compiler's
                ' library path so the engine DLLs listed above are found.
                MyCompilerParameters.CompilerOptions = String.Format("/libpath:{0};{1}", AppDomain.CurrentDomain.BaseDirectory, AppDomain.CurrentDomain.BaseDirectory & "Bin")
            End If

            Try
                MyCompilerResults = MyICodeCompiler.CompileAssemblyFromSource(MyCompilerParameters, Code)
                If MyCompilerResults.Errors.Count > 0 Then
                    'Identificamos el error en la plantilla de parmaetros
                    MsgError = String.Empty
                    ' Only the last two lines of compiler output go into the message shown to the
                    ' user.
                    MsgError = "ERROR DE SINTAXIS EN PLANTILLA: " & ControlChars.CrLf & ControlChars.CrLf & _
                    MyCompilerResults.Output(MyCompilerResults.Output.Count - 2) & ControlChars.CrLf & MyCompilerResults.Output(MyCompilerResults.Output.Count - 1) & ControlChars.CrLf
                    Throw New Exception(MsgError)
                End If
                Compile = MyCompilerResults.CompiledAssembly
            Catch ex As System.IO.FileNotFoundException
                ApplicationService.GenerateError("Ha ocurrido un error en el procesamiento de la plantilla: |", ex.Message)
            End Try
        End If

    End Function

End Class
