' Builds and runs a balance-sheet evaluator at run time. Template rows are turned into Visual
' Basic statements, compiled in memory into a class that inherits EvaluadorBalance or a configured
' custom base class, and that class fills the template's amount, detail and notes columns.
' PrepararBalancePersonalizado drives the flow: it picks the base class and calls Initialize once
' per instance. GetAssemblyCode, GenerateClassCode, GetFunctionBodyEval and ReemplazarFuncion
' produce the source, and Compile turns it into MyAssembly. It then creates the generated class,
' hands it a filtered view and the request, and calls EvaluarBalance.
Option Compare Text

Imports System.Math
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports System.Xml
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE

Public Class ScriptEvaluador

#Region "Variables y campos"

    ''' <summary>
    ''' Side codes as held in the template's DH column. The code generator itself compares against
    ''' the literal "H".
    ''' </summary>
    Protected Const cnDEBE As String = "D"
    Protected Const cnHABER As String = "H"

    ''' <summary>
    ''' Instance of the compiled class for the current call. It is replaced on every call to
    ''' PrepararBalancePersonalizado.
    ''' </summary>
    Protected MiClass As EvaluadorBalance

    ''' <summary>
    ''' Name of the generated class. It is used both when writing the source and in CreateInstance,
    ''' so the two must match; the generated class has no namespace, so the bare name is enough.
    ''' </summary>
    Protected Const cnCLASS_NAME As String = "Evaluador"
    ''' <summary>
    ''' Full name of the base class for the generated code, and the assembly that holds it when a
    ''' custom balance is configured. Both must be set before Initialize runs.
    ''' </summary>
    Protected mstrClassBP, mstrAssemblyBP As String
    ''' <summary>
    ''' Read while the source is generated, so it only affects the assembly compiled on the first
    ''' call for this instance.
    ''' </summary>
    Protected mblnMostrarNotas As Boolean

    ''' <summary>
    ''' Compiled once and then reused, so later calls on the same instance keep the statements
    ''' generated from the first template.
    ''' </summary>
    Protected MyAssembly As System.Reflection.Assembly

#End Region

#Region "Métodos Públicos"

    ''' <summary>Función que realiza la evaluación del balance y devuelve la estructura del balance</summary>
    ''' <param name="objBalanceInfoRequest">Información necesaria para la evaluación del balance</param>
    ''' <returns>BalancePersonalizadoInfoResult</returns>
    Public Overridable Function PrepararBalancePersonalizado(ByVal objBalanceInfoRequest As BalancePersonalizadoInfoRequest) _
    As BalancePersonalizadoInfoResult

        Dim mDvEvaluacion As DataView

        Dim objBalanceResult As New BalancePersonalizadoInfoResult
        ' Starts as cancelled. Both branches of the EvaluarBalance test replace this object with
        ' the evaluator's own result.
        objBalanceResult.CancelarImpresion = True

        Dim mvarWhere As New Filter
        ' Both conditions are added to one filter; the composed string is used as the RowFilter of
        ' the view the code is generated from.
        mvarWhere.Add(New NumberFilterItem("Tipo", FilterOperator.NotEqual, 2))
        mvarWhere.Add(New NumberFilterItem("Tipo", FilterOperator.NotEqual, 4))

        Dim strWhere As String = mvarWhere.Compose(New AdoFilterComposer)

        ' Notes are only wanted for normal reports whose request asks for the notes column.
        Me.mblnMostrarNotas = (objBalanceInfoRequest.TipoInforme = enumbpTipoInforme.bpInfNormal AndAlso objBalanceInfoRequest.ColumnaNotas)

        If Not objBalanceInfoRequest.PlantillaBalance.Columns.Contains("Notas") Then
            objBalanceInfoRequest.PlantillaBalance.Columns.Add("Notas", GetType(String))
        End If

        ' Sorting by Secuencia then DH fixes row positions. The generated statements address rows
        ' by these positions (DataViewEvaluacion(i)).
        mDvEvaluacion = New DataView(objBalanceInfoRequest.PlantillaBalance, strWhere, "Secuencia,DH", DataViewRowState.CurrentRows)

#Region "Recuperación de la clase a utilizar para la generación del balance"
        ' Posibilidad de definir Balances Personalizados
        Dim objP As New Cyrinex.Expertis.Business.General.Parametro
        ' When custom balances are enabled, the base class and its assembly come from parameters.
        ' Otherwise the generated class inherits EvaluadorBalance directly.
        If objP.PersonalizarBalances Then
            mstrClassBP = objP.ClaseBalancePersonalizado
            mstrAssemblyBP = objP.EnsambladoBalancePersonalizado
        Else
            mstrClassBP = GetType(EvaluadorBalance).FullName
        End If

        ' Liberación de recursos
        objP = Nothing
#End Region


        ' Code generation and compilation happen only once per instance; the view is only needed
        ' for that step, which is why it can be disposed right after.
        If MyAssembly Is Nothing Then Initialize(mDvEvaluacion)

        ' Liberación del DataView
        If Not IsNothing(mDvEvaluacion) Then mDvEvaluacion.Dispose()

        ' Garantizo las columnas necesarias en el Data Table origen de la evaluación del balance para no tener problemas con proveedor OLE DB
        Select Case objBalanceInfoRequest.TipoInforme
            ' Normal reports need three detail columns and detailed reports fourteen. The test on
            ' Detalle0 alone means a template that already has Detalle0 gets no further detail
            ' columns.
            Case enumbpTipoInforme.bpInfNormal
                With objBalanceInfoRequest.PlantillaBalance
                    If Not .Columns.Contains("Detalle0") Then
                        .Columns.Add("Detalle0", GetType(String))
                        .Columns.Add("Detalle1", GetType(String))
                        .Columns.Add("Detalle2", GetType(String))
                    End If
                End With
            Case enumbpTipoInforme.bpInfDetallado
                With objBalanceInfoRequest.PlantillaBalance
                    If Not .Columns.Contains("Detalle0") Then
                        .Columns.Add("Detalle0", GetType(String))
                        .Columns.Add("Detalle1", GetType(String))
                        .Columns.Add("Detalle2", GetType(String))
                        .Columns.Add("Detalle3", GetType(String))
                        .Columns.Add("Detalle4", GetType(String))
                        .Columns.Add("Detalle5", GetType(String))
                        .Columns.Add("Detalle6", GetType(String))
                        .Columns.Add("Detalle7", GetType(String))
                        .Columns.Add("Detalle8", GetType(String))
                        .Columns.Add("Detalle9", GetType(String))
                        .Columns.Add("Detalle10", GetType(String))
                        .Columns.Add("Detalle11", GetType(String))
                        .Columns.Add("Detalle12", GetType(String))
                        .Columns.Add("Detalle13", GetType(String))
                    End If
                End With
        End Select


        ' The compiled class is created by name and cast to EvaluadorBalance, which holds whether
        ' the base is EvaluadorBalance or a custom class derived from it.
        MiClass = CType(MyAssembly.CreateInstance(cnCLASS_NAME), EvaluadorBalance)

        If IsNothing(mvarWhere) Then mvarWhere = New Filter
        ' The filter is rebuilt for the evaluation view: only Tipo 2 is always excluded, and Tipo
        ' 7 rows are dropped unless detail is requested.
        mvarWhere.Clear()
        mvarWhere.Add(New NumberFilterItem("Tipo", FilterOperator.NotEqual, 2))
        If objBalanceInfoRequest.MostrarDetalle = False Then
            mvarWhere.Add(New NumberFilterItem("Tipo", FilterOperator.NotEqual, 7))
        End If
        strWhere = mvarWhere.Compose(New AdoFilterComposer)

        Dim dv As New DataView(objBalanceInfoRequest.PlantillaBalance, strWhere, "Secuencia,DH", DataViewRowState.CurrentRows)
        ' The generated EvaluarLineasBalance writes amounts, details and notes through this view
        ' into the template table.
        MiClass.DataViewEvaluacion = dv


        MiClass.BalanceInfoRequest = objBalanceInfoRequest

        ' On success the result carries the filled template and allows printing; on failure the
        ' evaluator's result is returned as it is.
        If MiClass.EvaluarBalance Then
            objBalanceResult = MiClass.BalanceInfoResult
            objBalanceResult.PlantillaBalance = objBalanceInfoRequest.PlantillaBalance
            objBalanceResult.CancelarImpresion = False
        Else
            objBalanceResult = MiClass.BalanceInfoResult
        End If

        Return objBalanceResult

    End Function

#End Region

#Region "Métodos Protegidos"

    ''' <summary>
    ''' Source is the header from GetAssemblyCode followed by the class from GenerateClassCode,
    ''' compiled into MyAssembly.
    ''' </summary>
    Protected Overridable Sub Initialize(ByVal dvPlantillaBalance As DataView)

        Dim stbResult As New System.Text.StringBuilder

        stbResult.Append(GetAssemblyCode())

        stbResult.Append(GenerateClassCode(cnCLASS_NAME, dvPlantillaBalance))

        MyAssembly = Me.Compile(stbResult.ToString)

    End Sub

    ''' <summary>
    ''' Header of the generated source: Option Strict Off allows the late-bound, implicitly
    ''' converted expressions produced by ReemplazarFuncion, and Option Compare Text makes string
    ''' comparisons in them case-insensitive.
    ''' </summary>
    Protected Overridable Function GetAssemblyCode() As String

        Dim stbResult As New System.Text.StringBuilder

        stbResult.Append("Option Explicit On")
        stbResult.Append(ControlChars.CrLf)

        stbResult.Append("Option Strict Off")
        stbResult.Append(ControlChars.CrLf)

        stbResult.Append("Option Compare Text")
        stbResult.Append(ControlChars.CrLf)

        stbResult.Append("Imports System")
        stbResult.Append(ControlChars.CrLf)

        stbResult.Append("Imports System.Data")
        stbResult.Append(ControlChars.CrLf)

        stbResult.Append("Imports System.Math")
        stbResult.Append(ControlChars.CrLf)

        stbResult.Append("Imports Microsoft.VisualBasic")
        stbResult.Append(ControlChars.CrLf)

        stbResult.Append("Imports Cyrinex.Expertis.Business.BusinessEnum")
        stbResult.Append(ControlChars.CrLf)

        stbResult.Append("Imports System.Xml")
        stbResult.Append(ControlChars.CrLf)

        stbResult.Append("Imports System.Collections")
        stbResult.Append(ControlChars.CrLf)

        stbResult.Append(ControlChars.CrLf)

        stbResult.Append(ControlChars.CrLf)
        stbResult.Append(ControlChars.CrLf)

        Return stbResult.ToString

    End Function

    ''' <summary>
    ''' The generated class overrides EvaluarLineasBalance, so the base class decides when the
    ''' template lines are evaluated.
    ''' </summary>
    Protected Overridable Function GenerateClassCode(ByVal strClassName As String, ByVal dvPlantillaBalance As DataView) As String

        Dim stbResult As New System.Text.StringBuilder

        stbResult.Append("Public Class " + strClassName)
        stbResult.Append(ControlChars.CrLf)

        stbResult.Append("Inherits " + Me.mstrClassBP)
        stbResult.Append(ControlChars.CrLf)

        stbResult.Append("Protected Overrides Sub EvaluarLineasBalance()")
        stbResult.Append(ControlChars.CrLf)

        stbResult.Append(GetFunctionBodyEval(dvPlantillaBalance))
        stbResult.Append(ControlChars.CrLf)

        stbResult.Append("End Sub" & ControlChars.CrLf)
        stbResult.Append("End Class")
        stbResult.Append(ControlChars.CrLf)

        Return stbResult.ToString

    End Function

    ''' <summary>
    ''' Returns one statement per line that has an expression. For a null or empty view nothing is
    ''' built and the function returns Nothing, which Append adds as no text.
    ''' </summary>
    Protected Overridable Function GetFunctionBodyEval(ByVal dvPlantillaBalance As DataView) As String

        Dim stbResult As System.Text.StringBuilder
        If IsNothing(dvPlantillaBalance) OrElse dvPlantillaBalance.Count = 0 Then

        Else

            stbResult = New System.Text.StringBuilder

            stbResult.Append("    Dim dblImporte As Double" + ControlChars.CrLf)

            ' First pass: lines that read accounts or detail values. They are evaluated before the
            ' totalizer lines of the second pass, which can refer to them.
            For i As Integer = 0 To dvPlantillaBalance.Count - 1

                Dim drv As DataRowView = dvPlantillaBalance(i)
                Select Case drv("Tipo")
                    Case enumtbTipo.tpCuStrSaldos
                        ' Structured-balance lines write text to CampoDetalle instead of an amount
                        ' to CampoImporte.
                        If Length(drv("Expresion")) > 0 Then
                            stbResult.Append("    DataViewEvaluacion(" & i & ")(CampoDetalle) = " + Me.ReemplazarFuncion(drv("Expresion"), drv("Tipo"), drv("DH")) + ControlChars.CrLf)
                        Else
                            ApplicationService.GenerateError("Revise la plantilla del informe. Falta por informar el campo Expresión en alguna de las partidas.")
                        End If
                    Case enumtbTipo.tpCuenta, enumtbTipo.tpSubCuenta, enumtbTipo.tpSubGrupo
                        If Length(drv("Expresion")) > 0 Then
                            ' The notes list is cleared before each account line, so each line
                            ' collects only the notes gathered while its own expression is
                            ' evaluated.
                            If mblnMostrarNotas Then stbResult.Append("    lstNotas.Clear" + ControlChars.CrLf)
                            ' Credit (H) lines are negated. For example, an expression evaluating
                            ' to 500 on an H line stores -500. Under Option Compare Text "h" also
                            ' matches.
                            If drv("DH") = "H" Then
                                stbResult.Append("    dblImporte = (-1) * (" + Me.ReemplazarFuncion(drv("Expresion"), drv("Tipo"), drv("DH")) + ")" + ControlChars.CrLf)
                            Else
                                stbResult.Append("    dblImporte = " + Me.ReemplazarFuncion(drv("Expresion"), drv("Tipo"), drv("DH")) + ControlChars.CrLf)
                            End If
                            stbResult.Append("    DataViewEvaluacion(" & i & ")(CampoImporte) = dblImporte" + ControlChars.CrLf)
                            If mblnMostrarNotas Then
                                stbResult.Append(" If lstNotas.Count>0 Then" + ControlChars.CrLf)
                                stbResult.Append("    lstNotas.Sort" + ControlChars.CrLf)
                                ' Collected notes are sorted and joined with commas into the notes
                                ' column of the same row.
                                stbResult.Append("    DataViewEvaluacion(" & i & ")(CampoNotas) = Strings.Join(lstNotas.ToArray, "","")" + ControlChars.CrLf)
                                stbResult.Append(" End If" + ControlChars.CrLf)
                            End If
                        Else
                            ApplicationService.GenerateError("Revise la plantilla del informe. Falta por informar el campo Expresión en alguna de las partidas.")
                        End If
                    Case enumtbTipo.tpTextoDetalleTotalizado, enumtbTipo.tpSaldoTotalizado, enumtbTipo.tpSaldoReglas

                        If Length(drv("Expresion")) > 0 Then
                            stbResult.Append("    dblImporte = " + Me.ReemplazarFuncion(drv("Expresion"), drv("Tipo"), drv("DH")) + ControlChars.CrLf)
                            stbResult.Append("    DataViewEvaluacion(" & i & ")(CampoImporte) = dblImporte" + ControlChars.CrLf)
                        Else
                            ApplicationService.GenerateError("Revise la plantilla del informe. Falta por informar el campo Expresión en alguna de las partidas.")
                        End If

                End Select
            Next

            ' Second pass: totalizer lines. tpSaldoReglas appears in both passes, so its statement
            ' is emitted twice and is evaluated again after the totalizers that come before it.
            For i As Integer = 0 To dvPlantillaBalance.Count - 1
                Dim drv As DataRowView = dvPlantillaBalance(i)

                Select Case drv("Tipo")
                    Case enumtbTipo.tpTextoTotalizador, enumtbTipo.tpSumatoriaTotalizador, enumtbTipo.tpSaldoReglas
                        ' Unlike the first pass, an empty expression is not checked here and is
                        ' emitted as it is.
                        stbResult.Append("    dblImporte = " + Me.ReemplazarFuncion(drv("Expresion"), drv("Tipo"), drv("DH")) + ControlChars.CrLf)
                        Select Case drv("Tipo")
                            ' Summation totalizers never store a negative amount; for example -120
                            ' becomes 0.
                            Case enumtbTipo.tpSumatoriaTotalizador : stbResult.Append("    If dblImporte < 0 Then dblImporte=0" + ControlChars.CrLf)
                        End Select
                        stbResult.Append("    DataViewEvaluacion(" & i & ")(CampoImporte) = dblImporte" + ControlChars.CrLf)
                End Select
            Next

            Return stbResult.ToString
        End If

    End Function

    ''' <summary>Función que transforma una expresión a funciones en Visual Basic</summary>
    ''' <returns>String</returns>
    Protected Overridable Function ReemplazarFuncion(ByVal strExpresion As String, ByVal intTipoLinea As enumtbTipo, ByVal strDH As String) As String

        'Parámetros especiales son:
        ' I         Llamada a línea del balance
        ' %         Porc      Calcula el tanto porciento
        ' TIG       Total Intan importe bruto / Inmov Importe Bruto
        ' CP        Cuenta del Plan contable

        Select Case intTipoLinea
            ' For structured-balance lines, spaces are removed, a leading minus is dropped, and
            ' every remaining minus and plus becomes string concatenation. S[ and P[ both become
            ' SD[. For example, "S[43]-P[44]" becomes SD("43",t) & SD("44",t) after the later
            ' steps, where t is the numeric line type.
            Case enumtbTipo.tpCuStrSaldos
                If Length(strExpresion) > 0 Then

                    strExpresion = strExpresion.Replace(" ", System.String.Empty)

                    If strExpresion.Substring(0, 1) = "-" Then
                        strExpresion = strExpresion.Substring(1, Length(strExpresion) - 1)
                    End If

                    strExpresion = strExpresion.Replace("-", "+")
                    strExpresion = strExpresion.Replace("+", " & ")
                    strExpresion = strExpresion.Replace("S[", "SD[")
                    strExpresion = strExpresion.Replace("P[", "SD[")
                End If

        End Select

        ' Runs before the bracket rewrites, so "P[-430]" ends as PPas("430",t) on account lines
        ' instead of a P call with a minus inside the quotes.
        strExpresion = strExpresion.Replace("P[-", "PPas(""")
        Select Case intTipoLinea

            ' Totalized lines take bracketed arguments with a year. For example, "CP[129,AÑO-1]"
            ' becomes CP("129",mEjercicio_Menos_1). SCP[ is rewritten before CP[ so the CP rule
            ' does not touch SCP.
            Case enumtbTipo.tpTextoDetalleTotalizado, enumtbTipo.tpSaldoTotalizado, enumtbTipo.tpSaldoReglas

                strExpresion = strExpresion.Replace("TIG[", "TIG(")
                strExpresion = strExpresion.Replace("SCP[", "SCP(")
                strExpresion = strExpresion.Replace("CP[", "CP(""")
                strExpresion = strExpresion.Replace(",AÑO", """,AÑO")

                ' AÑO-2 and AÑO-1 must be replaced before plain AÑO, which would otherwise leave
                ' mEjercicio-1.
                strExpresion = strExpresion.Replace("AÑO-2", "mEjercicio_Menos_2")
                strExpresion = strExpresion.Replace("AÑO-1", "mEjercicio_Menos_1")

                strExpresion = strExpresion.Replace("AÑO", "mEjercicio")
                strExpresion = strExpresion.Replace("]", ")")

                ' SCP gets the numeric line type as its first argument.
                strExpresion = strExpresion.Replace("SCP(", "SCP(" + CStr(intTipoLinea) + ",")

            Case Else

                ' Other lines quote every bracketed argument and add the line type as the last
                ' argument. For example, "S[430]+S[431]" becomes S("430",t)+S("431",t); the P rule
                ' then inserts the DH code, so P[430] on an H line becomes P("H","430",t).
                strExpresion = strExpresion.Replace("[", "(""")
                strExpresion = strExpresion.Replace(",", """,""")
                strExpresion = strExpresion.Replace("]", """," + CStr(intTipoLinea) + ")")
                strExpresion = strExpresion.Replace("P(", "P(""" + strDH + """,")

        End Select


        ' Braces mark a reference to another balance line: {5} becomes I("5").
        strExpresion = strExpresion.Replace("{", "I(""")
        strExpresion = strExpresion.Replace("}", """)")

        strExpresion = strExpresion.Replace("%", "Porc")

        Return strExpresion

    End Function

    Protected Overridable Function Compile(ByVal Code As String) As System.Reflection.Assembly

        Dim iCodeProvider As New Microsoft.VisualBasic.VBCodeProvider
        Dim iCodeCompiler As System.CodeDom.Compiler.ICodeCompiler
        Dim iCompilerParam As System.CodeDom.Compiler.CompilerParameters
        ' The generated code references System, System.Data, System.Xml, and the modules that
        ' define Hashtable, enumtbTipo and EvaluadorBalance.
        Dim strAssemblyDependences() As String = New String() {"System.dll", "System.Data.dll", "System.Xml.dll", GetType(Hashtable).Module.Name, GetType([enumtbTipo]).Module.Name, GetType(EvaluadorBalance).Module.Name}
        Dim iCompilerResults As System.CodeDom.Compiler.CompilerResults
        Dim strErr As String

        ' Añadido ensamblado que define el Balance Personalizado
        If mstrClassBP <> GetType(EvaluadorBalance).FullName Then
            If Length(mstrAssemblyBP) > 0 Then
                ' Grows the array by one element so the configured custom-balance assembly can be
                ' appended as the last reference.
                ReDim Preserve strAssemblyDependences(strAssemblyDependences.Length)
                strAssemblyDependences(strAssemblyDependences.Length - 1) = mstrAssemblyBP
            Else
                ApplicationService.GenerateError("Debe indicar Ensamblado correspondiente a la Clase del Balance Personalizado (Parámetros).")
            End If
        End If

        iCompilerParam = New System.CodeDom.Compiler.CompilerParameters(strAssemblyDependences)

        If Not IsNothing(iCompilerParam) Then


            iCodeCompiler = iCodeProvider.CreateCompiler

            ' The assembly is built in memory only; no file is written.
            iCompilerParam.GenerateInMemory = True
            iCompilerParam.IncludeDebugInformation = False ' no imprime el nombre del archivo fuente pq no tiene.

            Try
                iCompilerResults = iCodeCompiler.CompileAssemblyFromSource(iCompilerParam, Code)
                ' ¿Existe algún error de sintaxis en la expresión?
                If iCompilerResults.Errors.Count > 0 Then
                    strErr = String.Empty
                    strErr = "ERROR DE SINTAXIS EN BALANCE: " + vbCrLf + vbCrLf
                    strErr += iCompilerResults.Output.Item(iCompilerResults.Output.Count - 2) + vbCrLf
                    strErr += iCompilerResults.Output.Item(iCompilerResults.Output.Count - 1) + vbCrLf
                    Throw New Exception(strErr)
                Else
                    Return iCompilerResults.CompiledAssembly
                End If

            Catch ex As System.IO.FileNotFoundException
                ' A missing referenced file is reported as the custom-balance assembly when one is
                ' configured, and otherwise with the exception text and stack trace.
                If Length(mstrAssemblyBP) > 0 Then
                    ApplicationService.GenerateError("No se ha encontrado el ensamblado |.|Está utilizando Balances Personalizados específicos.", Quoted(mstrAssemblyBP), vbNewLine)
                Else

                    ApplicationService.GenerateError(ex.Message & vbCrLf & ex.StackTrace)
                End If

            End Try


            ' Reached only after the FileNotFoundException handler, because the success path
            ' returns from inside the Try.
            iCodeProvider = Nothing

            iCodeCompiler = Nothing

            iCompilerParam = Nothing
        End If

    End Function

#End Region

End Class
