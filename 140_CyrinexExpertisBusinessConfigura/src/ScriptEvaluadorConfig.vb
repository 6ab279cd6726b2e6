' Compiles Visual Basic source at runtime into an in-memory assembly, creates its Evaluador class
' as an EvaluadorPre and runs it. Evaluar sets the request, calls Evaluacion and returns the
' evaluator's result. ValidarFormula compiles with three extra references and calls Validacion. A
' compile failure throws an exception that names the formula, and the source is appended to a
' Codigo.txt file.
Option Compare Text

Imports System.CodeDom.Compiler
Imports Cyrinex.Expertis.Engine

<Serializable()> _
Public Class ScriptEvaluadorConfig

    ''' <summary>
    ''' Type name handed unchanged to CreateInstance, so the generated code must declare Evaluador
    ''' with no namespace, or the lookup returns Nothing.
    ''' </summary>
    Private Const cnCLASS_NAME As String = "Evaluador"

#Region " Métodos privados "

    Private Function Compile(ByVal Code As String, ByVal PathFileError As String, Optional ByVal ValidandoFormula As Boolean = False, Optional ByVal IDFormula As String = "") As System.Reflection.Assembly
        Dim objProvider As New VBCodeProvider
        Dim objModule As ICodeCompiler
        Dim objCompilerParams As CompilerParameters
        Dim cr As CompilerResults

        ' An upper bound of 3 gives four references.
        Dim strDll(3) As String

        strDll(0) = "System.dll"
        strDll(1) = "System.Data.dll"
        strDll(2) = System.Reflection.Assembly.GetAssembly(GetType(Filter)).Location
        strDll(3) = System.Reflection.Assembly.GetAssembly(GetType(EvaluadorPre)).Location

        If ValidandoFormula Then
            ' UBound 3 + 3 gives upper bound 6, so indices 4, 5 and 6 take the three extra
            ' references.
            ReDim Preserve strDll(UBound(strDll) + 2 + 1)
            strDll(strDll.Length - 3) = System.Reflection.Assembly.GetAssembly(GetType(System.Xml.XmlDocument)).Location
            strDll(strDll.Length - 2) = System.Reflection.Assembly.GetAssembly(GetType(Cyrinex.Expertis.Engine.DAL.AdminData)).Location
            strDll(strDll.Length - 1) = System.Reflection.Assembly.GetAssembly(GetType(Cyrinex.Expertis.Engine.BE.BusinessHelper)).Location
        End If

        objCompilerParams = New CompilerParameters(strDll)
        If Not IsNothing(objCompilerParams) Then
            objModule = objProvider.CreateCompiler
            objCompilerParams.TreatWarningsAsErrors = False
            objCompilerParams.GenerateInMemory = True
            objCompilerParams.IncludeDebugInformation = False
            ' Adds the application base directory and its Bin subfolder to the search path for
            ' referenced assemblies.
            objCompilerParams.CompilerOptions = String.Format("/libpath:""{0};{1}""", AppDomain.CurrentDomain.BaseDirectory, AppDomain.CurrentDomain.BaseDirectory & "Bin") & " /nowarn "
            cr = objModule.CompileAssemblyFromSource(objCompilerParams, Code)

            If cr.Errors.Count > 0 Then
                Dim strFunctionError As String
                If ValidandoFormula Then
                    strFunctionError = IDFormula
                End If
                Dim strLines As String = String.Empty
                ' Compiler line numbers are 1-based, so intLine - 1 indexes Lines. The scan walks
                ' back up to 51 lines to the nearest "PRIVATE FUNCTION" declaration. For "Private
                ' Function F1() As Object", the text between the keyword and "() AS OBJECT" gives
                ' F1.
                Dim intLine As Integer = cr.Errors(cr.Errors.Count - 1).Line
                Dim Lines() As String = Split(Code, vbLf)
                For i As Integer = intLine - 1 To intLine - 51 Step -1
                    If i >= 0 AndAlso i < Lines.Length Then
                        Dim strEval As String = "PRIVATE FUNCTION "
                        strLines = Lines(i) & vbNewLine & strLines
                        Dim intPos As Integer = UCase(Lines(i) & String.Empty).IndexOf(strEval)
                        If intPos >= 0 Then
                            Dim intPosParentesis As Integer = UCase(Lines(i) & String.Empty).IndexOf("() AS OBJECT")
                            strFunctionError = Lines(i).Substring(intPos + Length(strEval), intPosParentesis - (intPos + Length(strEval)))
                            Exit For
                        End If
                    End If

                Next

                ' Only the first three compiler errors are included in the message.
                Dim strMsg As String = String.Empty
                strMsg = "ERROR DE SINTAXIS EN FORMULA " & Quoted(strFunctionError) & ": "
                strMsg &= "(L-" & intLine & ")" & vbNewLine & vbNewLine
                strMsg &= cr.Errors(0).ErrorText & vbNewLine
                If cr.Errors.Count > 1 Then strMsg &= cr.Errors(1).ErrorText & vbNewLine
                If cr.Errors.Count > 2 Then strMsg &= cr.Errors(2).ErrorText & vbNewLine

                ' The source is appended to Codigo.txt in PathFileError, or in C:\ when that is
                ' empty. Write failures are ignored so the syntax exception is still thrown.
                Try
                    Dim strPath As String = "C:\"
                    Dim strPathGuardar As String = PathFileError
                    If Length(strPathGuardar) > 0 Then
                        strPath = strPathGuardar
                    End If
                    Using sw As New System.IO.StreamWriter(System.IO.Path.Combine(strPath, "Codigo.txt"), True)
                        sw.Write(Code)
                    End Using
                Catch ex As Exception
                End Try

                Throw New Exception(strMsg)

            End If

            Return cr.CompiledAssembly

        End If
    End Function

    ''' <summary>
    ''' Compile errors propagate as exceptions; failures during evaluation are reported through
    ''' Correcto and MensajeError in the returned result.
    ''' </summary>
    Public Function Evaluar(ByVal Code As String, ByVal PathFileError As String, ByVal InfoRequest As EvaluacionInfoRequest) As EvaluacionInfoResult
        Dim InfoResult As New EvaluacionInfoResult
        Dim Asm As Reflection.Assembly = Compile(Code, PathFileError)
        Dim objEvaluador As EvaluadorPre = CType(Asm.CreateInstance(cnCLASS_NAME), EvaluadorPre)

        objEvaluador.EvaluacionRequest = InfoRequest
        objEvaluador.Evaluacion()
        InfoResult = objEvaluador.EvaluacionResult

        objEvaluador = Nothing

        Return InfoResult

    End Function


    ''' <summary>
    ''' Validacion's Boolean is not used, so True means only that compilation and the call
    ''' completed; syntax errors arrive as the exception from Compile.
    ''' </summary>
    Public Function ValidarFormula(ByVal Code As String, ByVal PathFileError As String, ByVal IDFormula As String) As Boolean
        Dim Asm As Reflection.Assembly
        Dim bolOk As Boolean = False

        Asm = Compile(Code, PathFileError, True, IDFormula)
        Dim objEvaluacion As EvaluadorPre = CType(Asm.CreateInstance(cnCLASS_NAME), EvaluadorPre)
        objEvaluacion.Validacion()

        Asm = Nothing

        bolOk = True

        Return bolOk

    End Function

#End Region


End Class
