' Stand-in for BradeTo.D2.Depuracion.Formularios: the rules of a questionnaire (rule sets of
' validations and of generating rules), their evaluation against the form's field values, the
' test results and the forms shown. Questionnaires, forms and rule sets are registered in memory
' (RegistrarCuestionario, AgregarConjunto, GestorVisualizacion.RegistrarFormul); an expression
' names fields as Cnnnn and is evaluated with DataTable.Compute.

Namespace BradeTo.D2.Depuracion.Formularios

    Public NotInheritable Class CompiladorExpresiones

        Public Enum eRESULTADO_EVALUACION
            correcta
            incorrecta
            sinCompilar
            noEvaluada
        End Enum

        Private Shared ReadOnly patronClave As New System.Text.RegularExpressions.Regex("\bC[0-9]+\b")

        ''' <summary>Field keys an expression uses, in order, once each.</summary>
        Public Shared Function Claves(ByVal expresion As String) As List(Of String)
            Dim lista As New List(Of String)
            For Each m As System.Text.RegularExpressions.Match In patronClave.Matches(If(expresion, String.Empty))
                If Not lista.Contains(m.Value) Then lista.Add(m.Value)
            Next
            Return lista
        End Function

        ''' <summary>
        ''' Evaluates a boolean expression on the field values: a key without a field leaves it not
        ''' evaluated (motivo names it), a wrong expression not compiled.
        ''' </summary>
        Public Shared Function Evaluar(ByVal expresion As String, ByVal fv As FormulValor, ByRef motivo As String) As eRESULTADO_EVALUACION
            motivo = String.Empty
            If fv Is Nothing Then
                motivo = "no hay valores del formulario"
                Return eRESULTADO_EVALUACION.noEvaluada
            End If
            Dim texto As String = expresion
            For Each clave As String In Claves(expresion)
                Dim vc As IValorCampExpr = fv.GetCamp(clave)
                If vc Is Nothing Then
                    motivo = "falta la clave " & clave
                    Return eRESULTADO_EVALUACION.noEvaluada
                End If
                Dim valor As String
                If vc.VCTipus = EVCTipus.Numero Then
                    valor = vc.Valor.ToString(Globalization.CultureInfo.InvariantCulture)
                Else
                    valor = "'" & vc.ValStr.Replace("'", "''") & "'"
                End If
                texto = System.Text.RegularExpressions.Regex.Replace(texto, "\b" & clave & "\b", valor)
            Next
            Try
                Using dt As New DataTable
                    Dim r As Object = dt.Compute(texto, String.Empty)
                    If TypeOf r Is Boolean Then
                        Return If(CBool(r), eRESULTADO_EVALUACION.correcta, eRESULTADO_EVALUACION.incorrecta)
                    End If
                    motivo = "la expresión no da un resultado lógico"
                    Return eRESULTADO_EVALUACION.sinCompilar
                End Using
            Catch ex As Exception When TypeOf ex Is SyntaxErrorException OrElse TypeOf ex Is EvaluateException
                motivo = ex.Message
                Return eRESULTADO_EVALUACION.sinCompilar
            End Try
        End Function

    End Class

End Namespace

Namespace BradeTo.D2.Depuracion.Formularios.ReglasFormulas

    Public Class DatosRegla
        Public Property sCodigoReglaRel As String
        Public Property sDescripcion As String
        Public Property sExpresion As String
        Public Property sAyudaDepuracion As String
    End Class

    Public Class DatosConjunto
        Public Property sCodigoConjunto As String
        Public Property idConjunto As Decimal
        Public Property bEsDeReglas As Boolean
        Public Property bObligatorio As Boolean
        Public Property bAyudasDefecto As Boolean = True
        Public Property nOrden As Integer
        ''' <summary>Expression that must hold for the set to apply; empty: always.</summary>
        Public Property sCondicion As String
    End Class

    ''' <summary>An expression evaluated on a form's values.</summary>
    Public MustInherit Class ExpresionEvaluable

        Private claves As List(Of String)

        Public Property FormulValor As FormulValor
        Public Property ResultadoEvaluacion As CompiladorExpresiones.eRESULTADO_EVALUACION = CompiladorExpresiones.eRESULTADO_EVALUACION.noEvaluada
        Public Property MotivoNoEvaluacion As String = String.Empty

        Protected MustOverride ReadOnly Property Expresion As String

        Public ReadOnly Property ClavesUtilizadas As List(Of String)
            Get
                If claves Is Nothing Then CompletarDependenciasVarsExpresion()
                Return claves
            End Get
        End Property

        ''' <summary>Reads again the field keys the expression depends on.</summary>
        Public Sub CompletarDependenciasVarsExpresion()
            claves = CompiladorExpresiones.Claves(Expresion)
        End Sub

        Public Function Evaluar() As CompiladorExpresiones.eRESULTADO_EVALUACION
            Dim motivo As String = Nothing
            ResultadoEvaluacion = CompiladorExpresiones.Evaluar(Expresion, FormulValor, motivo)
            MotivoNoEvaluacion = motivo
            Return ResultadoEvaluacion
        End Function

    End Class

    Public Class ReglaRelacion
        Inherits ExpresionEvaluable

        Public ReadOnly Property datos As New DatosRegla

        Protected Overrides ReadOnly Property Expresion As String
            Get
                Return datos.sExpresion
            End Get
        End Property
    End Class

    Public Class ConjuntoReglas
        Public ReadOnly Property datos As New DatosConjunto
        Public ReadOnly Property Reglas As New List(Of ReglaRelacion)
    End Class

End Namespace

Namespace BradeTo.D2.Depuracion.Formularios

    ''' <summary>Rules of the questionnaires and their test results.</summary>
    Public Class GestorDepuracion

        Public NotInheritable Class singletonGestorDepuracion
            Private Shared ReadOnly _instancia As New GestorDepuracion
            Public Shared ReadOnly Property Instancia As GestorDepuracion
                Get
                    Return _instancia
                End Get
            End Property
        End Class

        Private Class Cuestionario
            Public Valores As FormulValor
            Public ReadOnly Conjuntos As New List(Of ReglasFormulas.ConjuntoReglas)
            Public Resultados As New DSTResultadoTest
        End Class

        Private ReadOnly cuestionarios As New Dictionary(Of Decimal, Cuestionario)

        Private Function Dame(ByVal idCuest As InfoCuest) As Cuestionario
            Dim c As Cuestionario = Nothing
            If Not cuestionarios.TryGetValue(idCuest.ID_INST_CUEST, c) Then
                c = New Cuestionario
                cuestionarios(idCuest.ID_INST_CUEST) = c
            End If
            Return c
        End Function

        ''' <summary>The field values the questionnaire's rules are evaluated on.</summary>
        Public Sub RegistrarCuestionario(ByVal idCuest As InfoCuest, ByVal valores As FormulValor)
            Dim c As Cuestionario = Dame(idCuest)
            c.Valores = valores
            For Each cj As ReglasFormulas.ConjuntoReglas In c.Conjuntos
                For Each r As ReglasFormulas.ReglaRelacion In cj.Reglas
                    r.FormulValor = valores
                Next
            Next
        End Sub

        Public Sub AgregarConjunto(ByVal idCuest As InfoCuest, ByVal conjunto As ReglasFormulas.ConjuntoReglas)
            Dim c As Cuestionario = Dame(idCuest)
            For Each r As ReglasFormulas.ReglaRelacion In conjunto.Reglas
                r.FormulValor = c.Valores
            Next
            c.Conjuntos.Add(conjunto)
        End Sub

        Public Function ObtenerConjuntoCuestionario(ByVal idCuest As InfoCuest, ByVal codConjunto As String, ByVal esDeReglas As Boolean) As ReglasFormulas.ConjuntoReglas
            For Each cj As ReglasFormulas.ConjuntoReglas In Dame(idCuest).Conjuntos
                If cj.datos.sCodigoConjunto = codConjunto AndAlso cj.datos.bEsDeReglas = esDeReglas Then Return cj
            Next
            Return Nothing
        End Function

        Public Function ObtenerReglaCuestionario(ByVal idCuest As InfoCuest, ByVal codConjunto As String, ByVal esDeReglas As Boolean, ByVal codRegla As String) As ReglasFormulas.ReglaRelacion
            Dim cj As ReglasFormulas.ConjuntoReglas = ObtenerConjuntoCuestionario(idCuest, codConjunto, esDeReglas)
            If cj Is Nothing Then Return Nothing
            For Each r As ReglasFormulas.ReglaRelacion In cj.Reglas
                If r.datos.sCodigoReglaRel = codRegla Then Return r
            Next
            Return Nothing
        End Function

        Public Function ConjuntoCumpleCondicion(ByVal idCuest As InfoCuest, ByVal codConjunto As String, ByVal esDeReglas As Boolean) As Boolean
            Dim cj As ReglasFormulas.ConjuntoReglas = ObtenerConjuntoCuestionario(idCuest, codConjunto, esDeReglas)
            If cj Is Nothing Then Return False
            If String.IsNullOrEmpty(cj.datos.sCondicion) Then Return True
            Dim motivo As String = Nothing
            Return CompiladorExpresiones.Evaluar(cj.datos.sCondicion, Dame(idCuest).Valores, motivo) = CompiladorExpresiones.eRESULTADO_EVALUACION.correcta
        End Function

        ''' <summary>Year macros of a field description: {EJERCICIO} and {EJERCICIO_ANTERIOR}.</summary>
        Public Function SubstituirMacrosDescripcion(ByVal descripcion As String, ByVal ejercicio As Integer) As String
            Return If(descripcion, String.Empty).Replace("{EJERCICIO}", ejercicio.ToString()).Replace("{EJERCICIO_ANTERIOR}", (ejercicio - 1).ToString())
        End Function

        ''' <summary>
        ''' Evaluates the rules of the sets named (all when none is named) whose condition holds;
        ''' with completarResultadosTest the results are kept for DameResultadosTest.
        ''' </summary>
        Public Sub PasarReglasCuestionario(ByVal idCuest As InfoCuest, ByVal completarResultadosTest As Boolean, ByVal conjuntos As List(Of String), ByVal provisional As Boolean)
            Dim c As Cuestionario = Dame(idCuest)
            Dim ds As New DSTResultadoTest
            For Each cj As ReglasFormulas.ConjuntoReglas In c.Conjuntos
                If conjuntos IsNot Nothing AndAlso conjuntos.Count > 0 AndAlso Not conjuntos.Contains(cj.datos.sCodigoConjunto) Then Continue For
                If Not ConjuntoCumpleCondicion(idCuest, cj.datos.sCodigoConjunto, cj.datos.bEsDeReglas) Then Continue For
                Dim filaCj As DSTResultadoTest.GTC_TP_RESULTADO_CONJUNTOSRow = ds.GTC_TP_RESULTADO_CONJUNTOS.NewGTC_TP_RESULTADO_CONJUNTOSRow()
                filaCj.ID_CONJUNTO = cj.datos.idConjunto
                filaCj.COD_CONJUNTO = cj.datos.sCodigoConjunto
                filaCj.ES_DE_REGLAS = cj.datos.bEsDeReglas
                filaCj.ES_OBLIGATORIO = cj.datos.bObligatorio
                filaCj.ORDEN = cj.datos.nOrden
                filaCj.REGLAS_INCUMPLIDAS = 0
                ds.GTC_TP_RESULTADO_CONJUNTOS.AddGTC_TP_RESULTADO_CONJUNTOSRow(filaCj)
                Dim orden As Integer = 0
                For Each r As ReglasFormulas.ReglaRelacion In cj.Reglas
                    orden += 1
                    Dim res As CompiladorExpresiones.eRESULTADO_EVALUACION = r.Evaluar()
                    If res = CompiladorExpresiones.eRESULTADO_EVALUACION.correcta Then Continue For
                    ' A generating rule that evaluates false has still run.
                    If cj.datos.bEsDeReglas AndAlso res = CompiladorExpresiones.eRESULTADO_EVALUACION.incorrecta Then Continue For
                    Dim fila As DSTResultadoTest.GTC_TP_RESULTADO_REGRELSRow = ds.GTC_TP_RESULTADO_REGRELS.NewGTC_TP_RESULTADO_REGRELSRow()
                    fila.ID_CONJUNTO = cj.datos.idConjunto
                    fila.ID_INST_CUEST = idCuest.ID_INST_CUEST
                    fila.ID_REGREL = orden
                    fila.COD_REGLARELACION = r.datos.sCodigoReglaRel
                    fila.DESC_REGLARELACION = If(r.datos.sDescripcion, String.Empty)
                    fila.COD_RESULTADO_TEST = If(res = CompiladorExpresiones.eRESULTADO_EVALUACION.incorrecta, 1, 0)
                    fila.EXPLICADA = False
                    fila.SITU = If(provisional, "P", "D")
                    fila.ORDEN = orden
                    ds.GTC_TP_RESULTADO_REGRELS.AddGTC_TP_RESULTADO_REGRELSRow(fila)
                    If fila.COD_RESULTADO_TEST = 1 Then filaCj.REGLAS_INCUMPLIDAS += 1
                Next
            Next
            If completarResultadosTest Then c.Resultados = ds
        End Sub

        ''' <summary>The results of the last completed test (only the sets named, when any).</summary>
        Public Function DameResultadosTest(ByVal idCuest As InfoCuest, ByVal modificable As Boolean, ByVal conjuntos As List(Of String)) As DSTResultadoTest
            Dim origen As DSTResultadoTest = Dame(idCuest).Resultados
            Dim ds As New DSTResultadoTest
            For Each fila As DSTResultadoTest.GTC_TP_RESULTADO_CONJUNTOSRow In origen.GTC_TP_RESULTADO_CONJUNTOS
                If conjuntos IsNot Nothing AndAlso conjuntos.Count > 0 AndAlso Not conjuntos.Contains(fila.COD_CONJUNTO) Then Continue For
                ds.GTC_TP_RESULTADO_CONJUNTOS.ImportRow(fila)
                For Each hija As DSTResultadoTest.GTC_TP_RESULTADO_REGRELSRow In fila.GetGTC_TP_RESULTADO_REGRELSRows()
                    ds.GTC_TP_RESULTADO_REGRELS.ImportRow(hija)
                Next
            Next
            ds.AcceptChanges()
            Return ds
        End Function

    End Class

    ''' <summary>The forms shown for the questionnaires.</summary>
    Public Class GestorVisualizacion

        Public NotInheritable Class singletonGestorVisualizacion
            Private Shared ReadOnly _instancia As New GestorVisualizacion
            Public Shared ReadOnly Property Instancia As GestorVisualizacion
                Get
                    Return _instancia
                End Get
            End Property
        End Class

        Private ReadOnly formularios As New Dictionary(Of Decimal, Formul)

        Public Sub RegistrarFormul(ByVal idCuest As InfoCuest, ByVal formulario As Formul)
            formularios(idCuest.ID_INST_CUEST) = formulario
        End Sub

        ''' <summary>The questionnaire's form (a new empty one the first time none was registered).</summary>
        Public Function DameFormul(ByVal idCuest As InfoCuest, ByVal modificable As Boolean) As Formul
            Dim f As Formul = Nothing
            If Not formularios.TryGetValue(idCuest.ID_INST_CUEST, f) Then
                f = New Formul
                formularios(idCuest.ID_INST_CUEST) = f
            End If
            Return f
        End Function

    End Class

End Namespace
