' Generates Visual Basic source for a class named Evaluador that inherits the type named in
' mstrClassEval, and hands that source to a ScriptEvaluadorConfig instance created in a separate
' AppDomain, either to evaluate formulas or to validate one formula. GetCodeToCompile joins the
' header from GetAssemblyCode with the class from GenerateClassCode. GenerateClassCode adds one
' function per characteristic and formula from GetFormsBody, then overrides EvaluacionFormulas or
' ValidacionFormula. The generated functions cache each result in MyBase.DataEvaluacion, so a
' value is computed once per run. Evaluar and ValidarFormula must set mstrClassEval before any
' code is generated.
Option Compare Text

Imports System.Xml
Imports System.IO
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class Evaluacion
#Region "Variables"
    Private MyAssembly As System.Reflection.Assembly
    Private mOrden As Integer
    Private ValidandoFormula As Boolean
    Private MiClass As EvaluadorPre
    Private Const cnCLASS_NAME As String = "Evaluador"
    ''' <summary>
    ''' Base type name written after "Inherits" in the generated class. It is Shared and only set by
    ''' Evaluar and ValidarFormula, so a direct call to GenerateClassCode before either has run
    ''' emits an Inherits line with no type name.
    ''' </summary>
    Protected Shared mstrClassEval As String
    ''' <summary>
    ''' Built on the first Evaluar call and kept for the process, because it is Shared and only
    ''' assigned while it is still Nothing.
    ''' </summary>
    Private Shared mdtEvaluacion As DataTable

#End Region

#Region " Metodos Para Crear La Clase "

    ''' <summary>
    ''' Header first, then class: the Option and Imports lines must come before the class
    ''' declaration, or the generated source does not compile.
    ''' </summary>
    <Task()> Public Shared Function GetCodeToCompile(ByVal InfoRequest As EvaluacionInfoRequest, ByVal services As ServiceProvider) As String
        Dim str As New System.Text.StringBuilder
        str.Append(ProcessServer.ExecuteTask(Of EvaluacionInfoRequest, String)(AddressOf GetAssemblyCode, InfoRequest, services))
        str.Append(ProcessServer.ExecuteTask(Of EvaluacionInfoRequest, String)(AddressOf GenerateClassCode, InfoRequest, services))
        Return str.ToString
    End Function

    ''' <summary>
    ''' Option Strict Off lets the generated functions, which all return Object, be combined
    ''' late-bound inside formula bodies, and Option Compare Text makes string comparisons in
    ''' formulas case-insensitive, as in this file.
    ''' </summary>
    <Task()> Public Shared Function GetAssemblyCode(ByVal InfoRequest As EvaluacionInfoRequest, ByVal services As ServiceProvider) As String
        Dim str As New System.Text.StringBuilder
        str.Append("Option Explicit On")
        str.Append(Chr(13) & Chr(10))
        str.Append("Option Strict Off")
        str.Append(Chr(13) & Chr(10))
        str.Append("Option Compare Text")
        str.Append(Chr(13) & Chr(10))
        str.Append("Imports System")
        str.Append(Chr(13) & Chr(10))
        str.Append("Imports System.Collections")
        str.Append(Chr(13) & Chr(10))
        str.Append("Imports Cyrinex.Expertis.Engine")
        str.Append(Chr(13) & Chr(10))
        str.Append("Imports System.Data")
        str.Append(Chr(13) & Chr(10))
        str.Append("Imports System.Math")
        str.Append(Chr(13) & Chr(10))
        str.Append("Imports Microsoft.VisualBasic")
        str.Append(Chr(13) & Chr(10))
        str.Append(Chr(13) & Chr(10))

        ' Validation output from GetFunctionBodyVal uses DataTable, CfgMaestroFormula and
        ' AdminData, so those namespaces are imported only for that action.
        If InfoRequest.Accion = enumAccion.Validar Then
            str.Append("Imports System.Xml")
            str.Append(Chr(13) & Chr(10))
            str.Append("Imports Cyrinex.Expertis.Business.Configurador")
            str.Append(Chr(13) & Chr(10))
            str.Append("Imports Cyrinex.Expertis.Engine.DAL")
            str.Append(Chr(13) & Chr(10))
            str.Append("Imports Cyrinex.Expertis.Engine.BE")
        End If

        ' The blank lines keep the last Imports line, which has no line break of its own, apart
        ' from the class that follows.
        str.Append(Chr(13) & Chr(10))
        str.Append(Chr(13) & Chr(10))
        str.Append(Chr(13) & Chr(10))
        str.Append(Chr(13) & Chr(10))
        str.Append(Chr(13) & Chr(10))
        str.Append(Chr(13) & Chr(10))

        Return str.ToString
    End Function

    ''' <summary>
    ''' Only Evaluar and Validar produce an override. Any other action gives a class holding only
    ''' the characteristic and formula functions.
    ''' </summary>
    <Task()> Public Shared Function GenerateClassCode(ByVal InfoRequest As EvaluacionInfoRequest, ByVal services As ServiceProvider) As String
        Dim str As New System.Text.StringBuilder
        str.Append("Public Class Evaluador")
        str.Append(Chr(13) & Chr(10))
        str.Append("Inherits " & mstrClassEval)
        str.Append(Chr(13) & Chr(10))
        str.Append(ProcessServer.ExecuteTask(Of EvaluacionInfoRequest, String)(AddressOf GetFormsBody, InfoRequest, services))
        str.Append(Chr(13) & Chr(10))

        If InfoRequest.Accion = enumAccion.Evaluar Then
            str.Append("Protected Overrides Sub EvaluacionFormulas()")
            str.Append(Chr(13) & Chr(10))
            str.Append(ProcessServer.ExecuteTask(Of EvaluacionInfoRequest, String)(AddressOf GetFunctionBodyEval, InfoRequest, services))
            str.Append(Chr(13) & Chr(10))
            str.Append(Chr(13) & Chr(10))
            str.Append("End Sub" & Chr(13) & Chr(10))
        ElseIf InfoRequest.Accion = enumAccion.Validar Then
            str.Append("Protected Overrides Sub ValidacionFormula()")
            str.Append(Chr(13) & Chr(10))
            str.Append(ProcessServer.ExecuteTask(Of EvaluacionInfoRequest, String)(AddressOf GetFunctionBodyVal, InfoRequest, services))
            str.Append(Chr(13) & Chr(10))
            str.Append(Chr(13) & Chr(10))
            str.Append("End Sub" & Chr(13) & Chr(10))
        End If

        str.Append("End Class")
        str.Append(Chr(13) & Chr(10))

        Return str.ToString
    End Function

#End Region

#Region " Constructores "

#Region " Métodos Para Crear Las Clases "

    ''' <summary>
    ''' Emits one parameterless Private Function per distinct name in three passes: implicit
    ''' characteristics, then explicit characteristics with their formulas, then the remaining
    ''' validated formulas. afCaracteristicas records every emitted name in upper case, and each
    ''' pass checks it first, so a name is declared once even when a characteristic and a formula
    ''' share it. Names in mPalabrasReservadas raise an error wherever a function would be emitted
    ''' for them. Values and formula bodies are pasted into the output as VB code, not as literals.
    ''' </summary>
    <Task()> Public Shared Function GetFormsBody(ByVal InfoRequest As EvaluacionInfoRequest, ByVal services As ServiceProvider) As String
        Dim afCaracteristicas As New System.Collections.Hashtable
        Dim fltCaract As Filter
        Dim str As New System.Text.StringBuilder

        Dim ImpliFunction, ExplicitFunction As Boolean
        Dim vCaracteristica As DataTable
        Dim vCaractTipoDato As System.Data.DataView
        Dim vCaracteristicaFormula As System.Data.DataView
        Dim mdrCaracteristica As DataRowView
        Dim mdvCaracteristica As DataView
        Dim mstrIDCaracteristica, mstrFiltro As String
        Dim ImpliFunctionReservada, ExplicitFunctionReservada As Boolean
        Dim mdrCaract As DataRowView
        Dim mdvCarct1 As DataView
        Dim mstrIDCaract As String
        Dim mstrIDFormula As String
        Dim EsFormulaUsuario As Boolean
        Dim mstrFiltroCarac1 As String
        Dim mFormulas As DataTable
        Dim mstrFiltro1 As String
        Dim drFormula As DataRow
        Dim mstrIDFormulaFor As String
        Dim mdvCaracteristicaFormula As System.Data.DataView

        'Obtenemos las Caracteristicas Implicitas(tipo 0) EL Evaluador(XmlValor) 
        fltCaract = New Filter(FilterUnionOperator.And)
        ' The characteristic source is a view name passed to DataEngine.Filter with an empty
        ' filter, so every row is read; validation reads from its own view.
        Dim strSql As String
        strSql = "vNegMaestroCaracteristicas"
        If InfoRequest.Accion = enumAccion.Validar Then
            strSql = "vNegMaestroCaracteristicasValidar"
        End If

        vCaracteristica = New BE.DataEngine().Filter(strSql, fltCaract, Nothing, Nothing, False, False)

        ' The first pass covers implicit characteristics. A value supplied in
        ' InfoRequest.Caracteristicas becomes a constant, and with no supplied value the function
        ' returns Nothing.
        vCaractTipoDato = New System.Data.DataView(vCaracteristica, "TipoCaracteristica = " & enumTipoCaracteristica.Implicita, Nothing, DataViewRowState.CurrentRows)
        For Each mdrCaracteristica In vCaractTipoDato
            ExplicitFunction = False

            ' Array.IndexOf ignores Option Compare Text, so the ID is upper-cased before it is
            ' looked up.
            ImpliFunctionReservada = Array.IndexOf(mPalabrasReservadas, UCase(mdrCaracteristica.Row("IDCaracteristica"))) >= 0
            ' An ID containing a space cannot be a VB function name, so it is skipped entirely.
            ImpliFunction = InStr(mdrCaracteristica.Row("IDCaracteristica") & String.Empty, Space(1)) > 0
            If ImpliFunction Then Continue For

            mstrFiltro = "IDCaracteristica = " & Quoted(mdrCaracteristica.Row("IDCaracteristica")) & " AND TipoCaracteristica = " & enumTipoCaracteristica.Implicita
            ' InfoRequest.Caracteristicas does not change within the loop, so when it is Nothing
            ' the view stays Nothing and ExplicitFunction is False for every row.
            If InfoRequest.Caracteristicas IsNot Nothing Then mdvCaracteristica = New DataView(InfoRequest.Caracteristicas, mstrFiltro, Nothing, DataViewRowState.CurrentRows)

            ' True when the request carries a row for this implicit characteristic, which makes
            ' the function return that row's value.
            ExplicitFunction = (Not mdvCaracteristica Is Nothing AndAlso mdvCaracteristica.Count > 0)

            ' A reserved name only raises an error when a value-returning function would be
            ' written. Without a supplied value, the reserved name is skipped silently further
            ' down.
            If Not afCaracteristicas.ContainsKey(UCase(mdrCaracteristica.Row("IDCaracteristica"))) Then
                If ExplicitFunction Then
                    If ImpliFunctionReservada Then
                        ApplicationService.GenerateError("Modifique el nombre de la Característica {0}, es una palabra reservada.", Quoted(mdrCaracteristica.Row("IDCaracteristica")))
                    End If
                    str.Append("     Private Function " & mdvCaracteristica.Item(0).Row("IDCaracteristica") & "() AS Object " & Chr(13) & Chr(10))
                    ' Chooses how the value is written. A boolean-typed "True" gives Return
                    ' CBool("True"), and any other boolean-typed text is returned as a quoted
                    ' string. A numeric value containing a comma is wrapped in CDbl of a quoted
                    ' string, so it is converted when the generated code runs. Anything else, such
                    ' as 10, is emitted bare as Return 10, so text values must already be valid VB
                    ' expressions.
                    If Length(mdvCaracteristica.Item(0).Row("Valor")) > 0 Then
                        If mdvCaracteristica.Item(0).Row("TipoDato") = enumTipoDato.TipoBoolean Then
                            If ProcessServer.ExecuteTask(Of Object, Boolean)(AddressOf IsBoolean, mdvCaracteristica.Item(0).Row("Valor"), services) Then
                                str.Append("       Return CBool(" & Chr(34) & mdvCaracteristica.Item(0).Row("Valor") & Chr(34) & ")" & Chr(13) & Chr(10))
                            Else
                                str.Append("       Return CStr(" & Chr(34) & mdvCaracteristica.Item(0).Row("Valor") & Chr(34) & ")" & Chr(13) & Chr(10))
                            End If
                        ElseIf IsNumeric(mdvCaracteristica.Item(0).Row("Valor")) AndAlso InStr(mdvCaracteristica.Item(0).Row("Valor"), ",") > 0 Then
                            str.Append("       Return CDbl(" & Chr(34) & mdvCaracteristica.Item(0).Row("Valor") & Chr(34) & ")" & Chr(13) & Chr(10))
                        Else
                            str.Append("       Return " & mdvCaracteristica.Item(0).Row("Valor") & Chr(13) & Chr(10))
                        End If
                    Else
                        'Inicializamos el campo a nothing
                        If CBool(mdvCaracteristica.Item(0).Row("Visible")) Then
                            If Not InfoRequest.EludirError Then ApplicationService.GenerateError("Debe indicar el valor de la Característica {0}.", Quoted(mdrCaracteristica.Row("IDCaracteristica")))
                        Else
                            str.Append("       Return  Nothing " & Chr(13) & Chr(10))
                        End If
                    End If
                    str.Append("     End Function " & Chr(13) & Chr(10))
                Else
                    ' With no supplied value, a function returning Nothing is still emitted so
                    ' that formulas naming this characteristic compile.
                    If Not ImpliFunctionReservada Then
                        str.Append("     Private Function " & mdrCaracteristica.Row("IDCaracteristica") & "() AS Object " & Chr(13) & Chr(10))
                        str.Append("            Return  Nothing " & Chr(13) & Chr(10))
                        str.Append("     End Function " & Chr(13) & Chr(10))
                    End If
                End If
                'Las caracteristicas implicitas se dan de alta como si fueran formulas
                'con el valor por defecto de la tabla Caracteristicas
                afCaracteristicas.Item(UCase(mdrCaracteristica.Row("IDCaracteristica"))) = UCase(mdrCaracteristica.Row("IDCaracteristica"))
            End If
        Next

        ' The second pass covers explicit characteristics, which get their value from a linked
        ' formula identified by IDFormula.
        mstrFiltro1 = "TipoCaracteristica = " & enumTipoCaracteristica.Explicita
        'Obtenemos las Caracteristicas Explicitas(tipo 1)            
        mdvCarct1 = New System.Data.DataView(vCaracteristica, mstrFiltro1, vbNullString, DataViewRowState.CurrentRows)
        For Each mdrCaract In mdvCarct1
            mstrIDCaract = Trim((mdrCaract.Row("IDCaracteristica") & String.Empty))
            mstrIDFormula = Trim((mdrCaract.Row("IDFormula") & String.Empty))
            ' Validation drops the link to a formula, so characteristics without a request row get
            ' a function that stores and returns Nothing, instead of calling formulas that may not
            ' compile yet.
            If InfoRequest.Accion = enumAccion.Validar Then mstrIDFormula = String.Empty

            ExplicitFunctionReservada = (Array.IndexOf(mPalabrasReservadas, UCase(mstrIDCaract)) >= 0)
            ImpliFunction = False

            mstrFiltroCarac1 = "IDCaracteristica = " & Quoted(mstrIDCaract) & " AND TipoCaracteristica = " & enumTipoCaracteristica.Explicita

            ' The view is reused from the previous iteration when Caracteristicas is Nothing, but
            ' it then stays Nothing for the whole loop, so ImpliFunction is False throughout.
            If InfoRequest.Caracteristicas IsNot Nothing Then mdvCaracteristicaFormula = New System.Data.DataView(InfoRequest.Caracteristicas, mstrFiltroCarac1, Nothing, DataViewRowState.CurrentRows)

            ImpliFunction = (Not mdvCaracteristicaFormula Is Nothing AndAlso mdvCaracteristicaFormula.Count > 0)

            'comprobamos si ya se ha dado de alta y si ha tenido formula
            If Not afCaracteristicas.ContainsKey(UCase(mstrIDCaract)) OrElse _
                Not afCaracteristicas.ContainsKey(UCase(mstrIDFormula)) Then
                ' The row is processed when either the characteristic or its formula has not been
                ' emitted yet. Without a request row, only a characteristic function is written;
                ' with one, the formula function is written and then the characteristic function.
                If Not ImpliFunction Then

                    If Not ExplicitFunctionReservada Then
                        If Not afCaracteristicas.ContainsKey(UCase(mstrIDCaract)) Then
                            str.Append("     Private Function " & mstrIDCaract & "() AS Object " & Chr(13) & Chr(10))
                            If Length(mstrIDFormula) > 0 Then
                                ' Example: characteristic C linked to formula F gives a body that
                                ' runs DataEvaluacion("C") = F() and then returns
                                ' DataEvaluacion("C"). With no formula, DataEvaluacion("C") is set
                                ' to Nothing.
                                str.Append("            Mybase.DataEvaluacion(" & Chr(34) & mstrIDCaract & Chr(34) & ") = " & mstrIDFormula & "()" & Chr(13) & Chr(10))
                            Else
                                str.Append("            Mybase.DataEvaluacion(" & Chr(34) & mstrIDCaract & Chr(34) & ") = Nothing " & Chr(13) & Chr(10))
                            End If
                            str.Append("            RETURN Mybase.DataEvaluacion(" & Chr(34) & mstrIDCaract & Chr(34) & ")" & Chr(13) & Chr(10))
                            str.Append("     End Function " & Chr(13) & Chr(10))
                            afCaracteristicas.Item(UCase(mstrIDCaract)) = UCase(mstrIDCaract)
                            str.Append(Chr(13) & Chr(10))
                        End If
                    End If
                Else

                    'Admitimos el mismo nombre para formula y caracteristica, pero sólo creamos una
                    'función con la formula
                    EsFormulaUsuario = (Array.IndexOf(mPalabrasReservadas, UCase(mstrIDFormula)) >= 0)
                    ' The formula function is written once even when several characteristics share
                    ' the formula. Later characteristics only get their own wrapper, which calls
                    ' it.
                    If Not afCaracteristicas.ContainsKey(UCase(mstrIDFormula)) Then
                        If EsFormulaUsuario Then ApplicationService.GenerateError("Modifique el nombre de la Fórmula {0}, es una palabra reservada.", Quoted(mstrIDFormula))
                        str.Append("     Private Function " & mstrIDFormula & "() AS Object " & Chr(13) & Chr(10))
                        str.Append("        IF Mybase.DataEvaluacion.ContainsKey(" & Chr(34) & mstrIDFormula & Chr(34) & ") THEN " & Chr(13) & Chr(10))
                        str.Append("            RETURN Mybase.DataEvaluacion(" & Chr(34) & mstrIDFormula & Chr(34) & ") " & Chr(13) & Chr(10))
                        str.Append("        ELSE " & Chr(13) & Chr(10))
                        ' When the request row allows changes and has a value, that value replaces
                        ' the formula. It is pasted in as an expression, cached and returned.
                        If CBool(Nz(mdvCaracteristicaFormula.Item(0)("Modificar"), False)) AndAlso CBool((Length(mdvCaracteristicaFormula.Item(0)("Valor")) > 0)) Then
                            str.Append("            Mybase.DataEvaluacion(" & Chr(34) & mstrIDFormula & Chr(34) & ") = " & mdvCaracteristicaFormula.Item(0)("Valor") & Chr(13) & Chr(10))
                            str.Append("            Return  " & mdvCaracteristicaFormula.Item(0)("Valor") & Chr(13) & Chr(10))
                        Else
                            'Inicialmente dejamos la formula para ejecutarla despues
                            If Length(mdrCaract.Row("Formula")) > 0 Then
                                str.Append("            " & ProcessServer.ExecuteTask(Of String, String)(AddressOf ReemplazarTabla, mdrCaract.Row("Formula") & String.Empty, services) & Chr(13) & Chr(10))
                                str.Append("            Mybase.DataEvaluacion(" & Chr(34) & mstrIDFormula & Chr(34) & ") = " & mstrIDFormula & Chr(13) & Chr(10))
                            Else
                                ' A formula with no text caches and returns Nothing, so callers
                                ' still get a defined entry.
                                str.Append("            Mybase.DataEvaluacion(" & Chr(34) & mstrIDFormula & Chr(34) & ") = Nothing " & Chr(13) & Chr(10))
                                str.Append("            Return  Nothing " & Chr(13) & Chr(10))
                            End If
                        End If
                        str.Append("        END IF " & Chr(13) & Chr(10))
                        str.Append("     End Function " & Chr(13) & Chr(10))
                        afCaracteristicas.Item(UCase(mstrIDFormula)) = UCase(mstrIDFormula)
                        str.Append(Chr(13) & Chr(10))
                    End If

                    'Si alguna caracteristica tiene funcion, la anadimos
                    If Not afCaracteristicas.ContainsKey(UCase(mstrIDCaract)) Then
                        If ExplicitFunctionReservada Then
                            ApplicationService.GenerateError("Modifique el nombre de la Característica {0}, es una palabra reservada.", Quoted(mstrIDCaract))
                        End If
                        str.Append("     Private Function " & mstrIDCaract & "() AS Object " & Chr(13) & Chr(10))
                        str.Append("        IF Mybase.DataEvaluacion.ContainsKey(" & Chr(34) & mstrIDCaract & Chr(34) & ") THEN " & Chr(13) & Chr(10))
                        str.Append("            RETURN Mybase.DataEvaluacion(" & Chr(34) & mstrIDCaract & Chr(34) & ") " & Chr(13) & Chr(10))
                        str.Append("        ELSE " & Chr(13) & Chr(10))
                        If CBool(Nz(mdvCaracteristicaFormula.Item(0)("Modificar"), False)) AndAlso CBool((Length(mdvCaracteristicaFormula.Item(0)("Valor")) > 0)) Then
                            str.Append("            Mybase.DataEvaluacion(" & Chr(34) & mstrIDCaract & Chr(34) & ") = " & mdvCaracteristicaFormula.Item(0)("Valor") & Chr(13) & Chr(10))
                            str.Append("            Return  " & mdvCaracteristicaFormula.Item(0)("Valor") & Chr(13) & Chr(10))
                        Else
                            str.Append("            Mybase.DataEvaluacion(" & Chr(34) & mstrIDCaract & Chr(34) & ") = " & mstrIDFormula & "()" & Chr(13) & Chr(10))
                            str.Append("            RETURN  Mybase.DataEvaluacion(" & Chr(34) & mstrIDCaract & Chr(34) & ")" & Chr(13) & Chr(10))
                        End If
                        str.Append("        END IF " & Chr(13) & Chr(10))
                        str.Append("     End Function " & Chr(13) & Chr(10))
                        afCaracteristicas.Item(UCase(mstrIDCaract)) = UCase(mstrIDCaract)
                    End If
                End If
            End If
        Next

        'Vamos a crear el resto de funciones de las formulas y nos quedaremos con las cabeceras de las mismas

        Dim fltFormula As Filter
        ' Only formulas with Validada set are loaded, narrowed to the one under validation when an
        ' ID is given.
        fltFormula = New Filter(FilterUnionOperator.And)
        fltFormula.Add(New BooleanFilterItem("Validada", True))
        If Length(InfoRequest.IDFormulaValidar) > 0 Then
            fltFormula.Add(New StringFilterItem("IDFormula", InfoRequest.IDFormulaValidar))
        End If

        mFormulas = New CfgMaestroFormula().Filter(fltFormula, Nothing, Nothing)

        ' A formula being validated is usually not yet marked Validada, so the filter above leaves
        ' it out. An in-memory row with the candidate text is added so a function is still
        ' generated for it.
        If InfoRequest.Accion = enumAccion.Validar AndAlso Length(InfoRequest.IDFormulaValidar) > 0 Then
            Dim Filter As String = "IDFormula=" & Quoted(InfoRequest.IDFormulaValidar)
            Dim dvFormula As New DataView(mFormulas, Filter, vbNullString, DataViewRowState.CurrentRows)

            If dvFormula Is Nothing OrElse dvFormula.Count = 0 Then
                drFormula = mFormulas.NewRow
                drFormula.Item("IDFormula") = InfoRequest.IDFormulaValidar
                drFormula.Item("Formula") = InfoRequest.FormulaValidar
                mFormulas.Rows.Add(drFormula)
            End If
        End If

        ' An empty body marks the row as not validated and saves the table through
        ' BusinessHelper.UpdateTable before raising the error, so the flag change is written
        ' before the error is raised.
        For Each drFormula In mFormulas.Rows
            mstrIDFormulaFor = Trim((drFormula.Item("IDFormula") & String.Empty))
            If Length(drFormula.Item("Formula")) = 0 Then
                drFormula.Item("Validada") = False
                BusinessHelper.UpdateTable(mFormulas)
                ApplicationService.GenerateError("Debe indicar el cuerpo de la fórmula {0}.", Quoted(mstrIDFormulaFor))
            End If

            EsFormulaUsuario = (Array.IndexOf(mPalabrasReservadas, UCase(mstrIDFormulaFor)) >= 0)

            If EsFormulaUsuario Then
                ApplicationService.GenerateError("Modifique el nombre de la Fórmula {0}, es una palabra reservada.", Quoted(mstrIDFormulaFor))
            End If

            ' Formulas already emitted in the earlier passes are skipped, so the same name is
            ' never declared twice.
            If Not afCaracteristicas.ContainsKey(UCase(mstrIDFormulaFor)) Then
                ' For the formula under validation, the body comes from InfoRequest.FormulaValidar
                ' rather than the stored text. Otherwise both branches generate identical code.
                If InfoRequest.Accion = enumAccion.Validar AndAlso UCase(mstrIDFormulaFor) = UCase(InfoRequest.IDFormulaValidar) Then
                    str.Append("     Private Function " & mstrIDFormulaFor & "() AS Object " & Chr(13) & Chr(10))
                    str.Append("        IF Mybase.DataEvaluacion.ContainsKey(" & Chr(34) & mstrIDFormulaFor & Chr(34) & ") THEN " & Chr(13) & Chr(10))
                    str.Append("            RETURN Mybase.DataEvaluacion(" & Chr(34) & mstrIDFormulaFor & Chr(34) & ") " & Chr(13) & Chr(10))
                    str.Append("        ELSE " & Chr(13) & Chr(10))
                    str.Append("     " & ProcessServer.ExecuteTask(Of String, String)(AddressOf ReemplazarTabla, InfoRequest.FormulaValidar & String.Empty, services) & Chr(13) & Chr(10))
                    str.Append("        END IF " & Chr(13) & Chr(10))
                    ' Reached only when the cache missed, because the other branch returns. It
                    ' caches the return variable that the inlined body set.
                    str.Append("            Mybase.DataEvaluacion(" & Chr(34) & mstrIDFormulaFor & Chr(34) & ") = " & mstrIDFormulaFor & Chr(13) & Chr(10))
                    str.Append("     End Function " & Chr(13) & Chr(10))
                Else
                    str.Append("     Private Function " & mstrIDFormulaFor & "() AS Object " & Chr(13) & Chr(10))
                    str.Append("        IF Mybase.DataEvaluacion.ContainsKey(" & Chr(34) & mstrIDFormulaFor & Chr(34) & ") THEN " & Chr(13) & Chr(10))
                    str.Append("            RETURN Mybase.DataEvaluacion(" & Chr(34) & mstrIDFormulaFor & Chr(34) & ") " & Chr(13) & Chr(10))
                    str.Append("        ELSE " & Chr(13) & Chr(10))
                    str.Append("     " & ProcessServer.ExecuteTask(Of String, String)(AddressOf ReemplazarTabla, drFormula.Item("Formula") & String.Empty, services) & Chr(13) & Chr(10))
                    str.Append("        END IF " & Chr(13) & Chr(10))
                    str.Append("            Mybase.DataEvaluacion(" & Chr(34) & mstrIDFormulaFor & Chr(34) & ") = " & mstrIDFormulaFor & Chr(13) & Chr(10))
                    str.Append("     End Function " & Chr(13) & Chr(10))
                End If
                afCaracteristicas.Item(UCase(mstrIDFormulaFor)) = UCase(mstrIDFormulaFor)
            End If
        Next

        Return str.ToString

    End Function

    ''' <summary>
    ''' Builds the body of the EvaluacionFormulas override. In order, it forces the formula under
    ''' validation, the explicit characteristics, the conditions and the actions, and copies each
    ''' result into the matching base collection.
    ''' </summary>
    <Task()> Public Shared Function GetFunctionBodyEval(ByVal InfoRequest As EvaluacionInfoRequest, ByVal services As ServiceProvider) As String
        'Creamos el cuerpo de la funcion que determina las fórmulas a evaluar
        If InfoRequest.Accion <> enumAccion.Evaluar Then Return Nothing
        Dim sBody As New System.Text.StringBuilder
        Dim mdv As DataView
        Dim mdvCond As DataView
        Dim mdvAcciones As DataView
        Dim drCarac As DataRowView
        Dim drCond As DataRowView
        Dim drAcciones As DataRowView
        Dim mValor As String

        If Length(InfoRequest.IDFormulaValidar) > 0 Then
            sBody.Append("            MyBase.DataEvaluacion(" & Chr(34) & InfoRequest.IDFormulaValidar & Chr(34) & ") = " & InfoRequest.IDFormulaValidar & "()" & Chr(13) & Chr(10))
        End If

        ' Only explicit characteristics that are visible and may not be changed are recomputed
        ' here. Example: characteristic C with formula F gives DataEvaluacion("C") = F(), then
        ' DataEvaluacion("F") = DataEvaluacion("C"), then Caracteristicas("F") =
        ' DataEvaluacion("F").
        mdv = New DataView(InfoRequest.Caracteristicas, "TipoCaracteristica=" & enumTipoCaracteristica.Explicita & " AND Modificar=0 AND Visible=1", Nothing, DataViewRowState.CurrentRows)
        For Each drCarac In mdv
            sBody.Append("            MyBase.DataEvaluacion(" & Chr(34) & drCarac.Row("IDCaracteristica") & Chr(34) & ") = " & drCarac.Row("IDFormula") & "()" & Chr(13) & Chr(10))
            sBody.Append("            MyBase.DataEvaluacion(" & Chr(34) & drCarac.Row("IDFormula") & Chr(34) & ") = MyBase.DataEvaluacion(" & Chr(34) & drCarac.Row("IDCaracteristica") & Chr(34) & ")" & Chr(13) & Chr(10))
            sBody.Append("            MyBase.Caracteristicas(" & Chr(34) & drCarac.Row("IDFormula") & Chr(34) & ") = MyBase.DataEvaluacion(" & Chr(34) & drCarac.Row("IDFormula") & Chr(34) & ")" & Chr(13) & Chr(10))
        Next

        If Not InfoRequest.Condiciones Is Nothing Then
            mdvCond = New DataView(InfoRequest.Condiciones, vbNullString, vbNullString, DataViewRowState.CurrentRows)
        End If

        If Not mdvCond Is Nothing Then
            For Each drCond In mdvCond
                ' Each condition calls the function named after its characteristic, which must
                ' exist in the generated class, and stores the result in MyBase.Condiciones.
                sBody.Append("            MyBase.DataEvaluacion(" & Chr(34) & drCond.Row("IDCaracteristica") & Chr(34) & ") = " & drCond.Row("IDCaracteristica") & "()" & Chr(13) & Chr(10))
                sBody.Append("            MyBase.Condiciones(" & Chr(34) & drCond.Row("IDCaracteristica") & Chr(34) & ") = MyBase.DataEvaluacion(" & Chr(34) & drCond.Row("IDCaracteristica") & Chr(34) & ")" & Chr(13) & Chr(10))
            Next
        End If

        If Not InfoRequest.Acciones Is Nothing Then
            ' Actions are sorted by Valor so equal formula names sit next to each other, which
            ' lets mValor skip repeats.
            mdvAcciones = New DataView(InfoRequest.Acciones, vbNullString, "Valor", DataViewRowState.CurrentRows)
        End If

        If Not mdvAcciones Is Nothing Then
            For Each drAcciones In mdvAcciones
                If drAcciones.Row("TipoValor") = enumTipoValorAccion.Formula AndAlso Length(drAcciones.Row("Valor")) > 0 Then
                    ' mValor starts as Nothing, which VB compares as an empty string, and the
                    ' length check above keeps empty values out. Under Option Compare Text, case
                    ' differences count as equal. Example: values F1, f1, F2 emit calls for F1 and
                    ' F2 only.
                    If drAcciones.Row("Valor") <> mValor Then
                        sBody.Append("            MyBase.DataEvaluacion(" & Chr(34) & drAcciones.Row("Valor") & Chr(34) & ") = " & drAcciones.Row("Valor") & "()" & Chr(13) & Chr(10))
                        sBody.Append("            MyBase.Acciones(" & Chr(34) & drAcciones.Row("Valor") & Chr(34) & ") = MyBase.DataEvaluacion(" & Chr(34) & drAcciones.Row("Valor") & Chr(34) & ")" & Chr(13) & Chr(10))
                        mValor = drAcciones.Row("Valor")
                    End If
                End If
            Next
        End If
        Return sBody.ToString
    End Function

    ''' <summary>
    ''' The emitted statements load the formula row by IDFormulaValidar and set Validada to True
    ''' through AdminData.SetData. They only take effect when the generated class is compiled and
    ''' ValidacionFormula is run.
    ''' </summary>
    <Task()> Public Shared Function GetFunctionBodyVal(ByVal InfoRequest As EvaluacionInfoRequest, ByVal services As ServiceProvider) As String
        'Creamos el cuerpo de la funcion de validación de las fórmulas
        If InfoRequest.Accion <> enumAccion.Validar Then Return Nothing
        Dim sBody As New System.Text.StringBuilder

        sBody.Append("    Dim dtFormula As DataTable = New CfgMaestroFormula().SelOnPrimaryKey(" & Chr(34) & InfoRequest.IDFormulaValidar & Chr(34) & ")" & Chr(13) & Chr(10))
        sBody.Append("    If dtFormula.Rows.Count > 0 Then" & Chr(13) & Chr(10))
        sBody.Append("        dtFormula.Rows(0)(" & Chr(34) & "Validada" & Chr(34) & ") = True" & Chr(13) & Chr(10))
        sBody.Append("        AdminData.SetData(dtFormula)" & Chr(13) & Chr(10))
        sBody.Append("    End If" & Chr(13) & Chr(10))

        Return sBody.ToString

    End Function

    ''' <summary>
    ''' Tells whether the value is a boolean literal, not whether it is true. "False" returns True,
    ''' and "1" or an empty value returns False. UCase together with Option Compare Text makes the
    ''' match case-insensitive.
    ''' </summary>
    <Task()> Public Shared Function IsBoolean(ByVal Valor As Object, ByVal services As ServiceProvider) As Boolean
        If UCase(Valor) = "TRUE" Then
            Return True
        End If

        If UCase(Valor) = "FALSE" Then
            Return True
        End If

        Return False

    End Function

    ''' <summary>
    ''' Rewrites each TABLA(...) call in a formula. The call text is taken up to the first closing
    ''' parenthesis and split on parentheses and commas, and double quotes are stripped from
    ''' elements 3 and 4, which are the third and fourth arguments. Example: TABLA("T", 1, "V", "C")
    ''' becomes TABLA("T", 1, V, C). A call with exactly three arguments splits into five elements,
    ''' with element 4 empty, so only its third argument changes. Nested parentheses end the match
    ''' early.
    ''' </summary>
    <Task()> Public Shared Function ReemplazarTabla(ByVal Formula As String, ByVal services As ServiceProvider) As String

        Dim mPosIniTabla As Integer
        Dim mPosInicioParentesis As Integer
        Dim mPosFinParentesis As Integer
        Dim strTabla, strCodeLineas() As String
        Dim strValor, strCampo, strFormula As String

        If Length(Formula) > 0 Then
            'Recorremos el cuerpo de la fórmula para cambiar el nombre de las tablas
            mPosIniTabla = Formula.IndexOf("TABLA", 0)
            mPosInicioParentesis = -1
            mPosFinParentesis = -1

            While mPosIniTabla >= 0
                ' The call is taken to end at the first ")" after its "(", and the loop stops when
                ' either parenthesis is missing.
                mPosInicioParentesis = Formula.IndexOf("(", mPosIniTabla + 1)
                mPosFinParentesis = Formula.IndexOf(")", mPosInicioParentesis + 1)
                If mPosInicioParentesis < 0 OrElse mPosFinParentesis < 0 Then Exit While

                'Obtener el numero de linea(s) en Formula para realizar los cambios
                strTabla = Formula.Substring(mPosIniTabla, mPosFinParentesis - mPosIniTabla + 1)
                ' The trailing ")" leaves an empty last element, so at least three arguments are
                ' needed to pass the length check below.
                strCodeLineas = strTabla.Split(New Char() {"("c, ","c, ")"c})
                'La linea completa estará en el indice 0 y los parametros, si existen a partir del indice 1 del array(strCodeLineas)
                strFormula = strTabla

                If Not Information.IsNothing(strCodeLineas) AndAlso strCodeLineas.Length > 4 Then
                    If Length(strCodeLineas(3)) > 0 Then
                        strValor = strCodeLineas(3).Replace(Chr(34), String.Empty)
                    End If

                    If Length(strCodeLineas(4)) > 0 Then
                        strCampo = strCodeLineas(4).Replace(Chr(34), String.Empty)
                    End If

                    If Length(strValor) > 0 Then
                        strFormula = strFormula.Replace(strCodeLineas(3), strValor)
                    End If

                    If Length(strCampo) > 0 Then
                        strFormula = strFormula.Replace(strCodeLineas(4), strCampo)
                    End If

                End If

                'Cambiamos el codigo de la formula(string)
                Formula = Formula.Replace(strTabla, strFormula)

                'Avanzamos al siguiente la tabla con el siguiente codigo de la formula
                mPosIniTabla = Formula.IndexOf("TABLA", mPosIniTabla + 1, StringComparison.CurrentCultureIgnoreCase)
                mPosInicioParentesis = -1
                mPosFinParentesis = -1
                strTabla = String.Empty
                strFormula = String.Empty
                strValor = String.Empty
                strCampo = String.Empty
            End While
        End If

        Return Formula
    End Function

    ''' <summary>
    ''' Reads the path from FormulaValidator.exe.config, resolved against the current working
    ''' directory. Once a node whose first attribute value is "PathFileTemp" has been read, the next
    ''' text node is returned. A missing file or a missing entry gives an empty string, and any read
    ''' failure becomes a SystemException with a fixed message.
    ''' </summary>
    <Task()> Public Shared Function GetPathFileError(ByVal data As Object, ByVal services As ServiceProvider) As String
        Dim strPathFile As String = "FormulaValidator.exe.config"
        Dim blnIsData As Boolean

        Dim mstrPathFileError As String

        If File.Exists(strPathFile) Then
            Dim fs As New FileStream(strPathFile, FileMode.Open, FileAccess.Read)
            Dim r As New XmlTextReader(fs)
            ' Without a resolver, external DTDs or entities referenced in the file are not
            ' fetched.
            r.XmlResolver = Nothing

            Try
                Do While (r.Read())
                    'Si es un atributo
                    If r.HasAttributes Then
                        'Si es el atributo que buscamos, indicamos que lo hemos encontrado
                        If r.Item(0) = "PathFileTemp" Then
                            blnIsData = True
                        End If
                    ElseIf blnIsData Then
                        'En el caso de un elemento. Que sea el valor de los datos solicitados, lo devolvemos
                        If r.NodeType = XmlNodeType.Text Then
                            mstrPathFileError = r.Value & String.Empty
                            Exit Do
                        End If
                    End If
                Loop
            Catch ex As System.Exception
                Throw New System.SystemException("El Fichero de configuracion de datos (FormulaValidator.exe.config) no está correctamente configurado.")
            Finally
                'Cerramos ambos objetos con el fin de liberar recursos
                fs.Close()
                r.Close()
            End Try
        End If

        If mstrPathFileError Is Nothing Then
            mstrPathFileError = String.Empty
        End If

        Return mstrPathFileError

    End Function
    ''' <summary>
    ''' Runs Evaluar through ProcessServer, so the call goes through the same task pipeline as the
    ''' other steps.
    ''' </summary>
    <Task()> Public Shared Function EvaluarFormula(ByVal InfoRequest As EvaluacionInfoRequest, ByVal services As ServiceProvider) As EvaluacionInfoResult

        Return ProcessServer.ExecuteTask(Of EvaluacionInfoRequest, EvaluacionInfoResult)(AddressOf Evaluar, InfoRequest, services)

    End Function

    ''' <summary>
    ''' Generates the evaluation source and runs it through a ScriptEvaluadorConfig created in a new
    ''' AppDomain sharing this base directory. Anything loaded there is released when the domain is
    ''' unloaded. The request crosses the domain boundary, so it must be serializable or
    ''' marshal-by-reference. The result object is returned empty if the call fails before
    ''' assignment and the exception is not caught further up.
    ''' </summary>
    <Task()> Public Shared Function Evaluar(ByVal InfoRequest As EvaluacionInfoRequest, ByVal services As ServiceProvider) As EvaluacionInfoResult
        If mdtEvaluacion Is Nothing Then
            mdtEvaluacion = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf cfgEvaluadorCabecera.CrearDataTableEvaluacion, Nothing, services)
        End If

        Dim InfoResult As New EvaluacionInfoResult
        Dim myCode As String
        Dim ObjEval As ScriptEvaluadorConfig
        Dim InfoRequestTypeName As String
        Dim InfoRequestBaseDirectory As String
        Dim mobjAppDomain As AppDomain

        ' Must be set before GetCodeToCompile runs, because GenerateClassCode writes it into the
        ' Inherits line.
        mstrClassEval = GetType(EvaluadorPre).FullName
        myCode = ProcessServer.ExecuteTask(Of EvaluacionInfoRequest, String)(AddressOf GetCodeToCompile, InfoRequest, services)

        InfoRequestTypeName = GetType(ScriptEvaluadorConfig).FullName
        InfoRequestBaseDirectory = System.AppDomain.CurrentDomain.BaseDirectory
        mobjAppDomain = System.AppDomain.CreateDomain("EvalDomain", Nothing, Nothing, InfoRequestBaseDirectory, False)
        Try
            ' The assembly name passed is the file name, without extension, of the assembly that
            ' defines ScriptEvaluadorConfig, so it loads from the same base directory.
            ObjEval = mobjAppDomain.CreateInstanceAndUnwrap(System.IO.Path.GetFileNameWithoutExtension(System.Reflection.Assembly.GetAssembly(GetType(ScriptEvaluadorConfig)).Location), InfoRequestTypeName)
            InfoResult = ObjEval.Evaluar(myCode, ProcessServer.ExecuteTask(Of Object, String)(AddressOf GetPathFileError, Nothing, services), InfoRequest)
        Finally
            Try
                If Not mobjAppDomain Is Nothing Then System.AppDomain.Unload(mobjAppDomain)
            Catch ex As Exception
            End Try 'Puede fallar si se está utilizando para algúna tarea (Esperando la recepción de Mensajes).
        End Try

        Return InfoResult
    End Function

    ''' <summary>
    ''' Same domain handling as Evaluar, but the code is generated by a direct call rather than
    ''' through ProcessServer, and only the formula ID is passed across. The caller must set Accion
    ''' to Validar for the validation override and imports to be generated.
    ''' </summary>
    <Task()> Public Shared Function ValidarFormula(ByVal InfoRequest As EvaluacionInfoRequest, ByVal services As ServiceProvider) As Boolean
        Dim ObjEval As ScriptEvaluadorConfig
        Dim InfoRequestTypeName As String
        Dim InfoRequestBaseDirectory As String
        Dim mobjAppDomain As AppDomain
        Dim blnResult As Boolean = False
        Dim myCode As String

        mstrClassEval = GetType(EvaluadorPre).FullName
        myCode = GetCodeToCompile(InfoRequest, services)

        InfoRequestTypeName = GetType(ScriptEvaluadorConfig).FullName
        InfoRequestBaseDirectory = System.AppDomain.CurrentDomain.BaseDirectory
        mobjAppDomain = System.AppDomain.CreateDomain("ValidarDomain", Nothing, Nothing, InfoRequestBaseDirectory, False)
        Try
            ObjEval = mobjAppDomain.CreateInstanceAndUnwrap(System.IO.Path.GetFileNameWithoutExtension(System.Reflection.Assembly.GetAssembly(GetType(ScriptEvaluadorConfig)).Location), InfoRequestTypeName)
            blnResult = ObjEval.ValidarFormula(myCode, ProcessServer.ExecuteTask(Of Object, String)(AddressOf GetPathFileError, Nothing, services), InfoRequest.IDFormulaValidar)
        Finally
            Try
                If Not mobjAppDomain Is Nothing Then System.AppDomain.Unload(mobjAppDomain)
            Catch ex As Exception
            End Try
        End Try

        Return blnResult

    End Function

#End Region

#End Region

End Class
