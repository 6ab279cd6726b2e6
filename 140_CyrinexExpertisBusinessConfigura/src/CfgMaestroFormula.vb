' Maintains the formula master table and analyses formula text: validation and delete tasks guard
' each formula record, and the analysis methods build an in-memory table of the characteristics
' and sub-formulas a formula depends on. GetComponentesFormula splits the text into tokens, adds a
' row per characteristic found and calls TratarSubFormula for sub-formulas, which calls
' GetComponentesFormula again, so the expansion is recursive. The shared
' PosiblesFormulasRecursivas map carries parent links across those nested calls to detect formulas
' that include each other. EliminarCaracteristicasHijas and the ComprobarValorCaracteristicas
' family then work on that filled table, using its Valor column to hide dependent rows or require
' values. Option Compare Text makes every plain = and <> string comparison in this file
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports System.Xml.Serialization
Imports System.Math

''' <summary>
''' Business object for the formula master; every task is Shared and receives its row or request
''' plus the ServiceProvider, so state between tasks travels through parameters, services or the
''' shared hashtable.
''' </summary>
Public Class CfgMaestroFormula
    Inherits BusinessHelper

    ''' <summary>
    ''' Entity name handed to the base helper; SelOnPrimaryKey, Filter, AddNewForm and Update on
    ''' instances of this class act on it.
    ''' </summary>
    Private Const cnEntidad As String = "tbCfgMaestroFormula"
    ''' <summary>
    ''' Shared across all calls for the life of the process and never cleared here: maps an
    ''' upper-cased sub-formula ID to the upper-cased ID it was last expanded under. Keys are
    ''' upper-cased because Hashtable lookups are case-sensitive and Option Compare Text does not
    ''' apply to them.
    ''' </summary>
    Private Shared PosiblesFormulasRecursivas As New Hashtable

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "Registrar procesos"

    ''' <summary>
    ''' Tasks run in the order added, so the empty-key check comes before the duplicate lookup that
    ''' uses that key, and the formula body is evaluated last, after the identifier is known to be
    ''' usable.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClaveDuplicada)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarIdentificadorCorrecto)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarNombreClave)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarFormulaCorrecta)
    End Sub

    ''' <summary>
    ''' On save, a parent reference that no longer exists is cleared rather than rejected.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarFormulaPadre)
    End Sub

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf ComprobarFormulaPadre)
    End Sub

#End Region

#Region " Validaciones "

    ''' <summary>
    ''' Only new rows are checked; an existing row's key is not re-examined on modification.
    ''' </summary>
    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)

        'Si la fórmula es nueva no podemos permitir que vaya con una serie de datos obligatorios vacios
        If data.RowState = DataRowState.Added Then
            If Length(data("IDFormula")) = 0 Then ApplicationService.GenerateError("La Fórmula es un dato obligatorio.")
        End If

    End Sub

    ''' <summary>
    ''' The text comparison folds DBNull to an empty string and, under Option Compare Text, ignores
    ''' case, so changing only letter case of the body (e.g. "a+b" to "A+B") does not trigger the
    ''' check.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Si quieren insertar la fórmula tiene que poner un mínimo de datos como en un ini.
        If data.RowState = DataRowState.Added OrElse _
        (data.RowState = DataRowState.Modified AndAlso data("Formula") & String.Empty <> data("Formula", DataRowVersion.Original) & String.Empty) Then
            ' A body of only spaces trims to length 0 and is rejected.
            If Length(Trim(data("Formula") & String.Empty)) = 0 Then
                ApplicationService.GenerateError("El cuerpo de la Fórmula es un dato obligatorio.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks the new key up in the stored table; rows added in the same batch but not yet saved are
    ''' not in that lookup.
    ''' </summary>
    <Task()> Public Shared Sub ValidarClaveDuplicada(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            Dim dt As DataTable = New CfgMaestroFormula().SelOnPrimaryKey(data("IDFormula"))
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then _
            ApplicationService.GenerateError("La fórmula está duplicada.")
        End If
    End Sub

    ''' <summary>
    ''' A formula name may not match an existing characteristic key, because GetComponentesFormula
    ''' classifies a token by name as either one or the other.
    ''' </summary>
    <Task()> Public Shared Sub ValidarNombreClave(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            Dim dt As DataTable = New Caracteristica().SelOnPrimaryKey(data("IDFormula"))
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then _
            ApplicationService.GenerateError("No se puede insertar una Fórmula con el mismo nombre de una Característica.")
        End If
    End Sub

    ''' <summary>
    ''' Skipped when the ID is empty, since ValidarClavePrimaria already reports that case.
    ''' </summary>
    <Task()> Public Shared Sub ValidarIdentificadorCorrecto(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDFormula")) > 0 Then

            Dim car As Char
            ' InStr with CompareMethod.Text makes the character test case-insensitive; the first
            ' offending character is the one reported.
            For Each car In General.CaracteresEspeciales
                If InStr(CType(data("IDFormula"), String), car, CompareMethod.Text) > 0 Then
                    ApplicationService.GenerateError("El identificador de la fórmula no puede contener el caracter {0}.", Quoted(car))
                End If
            Next car

            Dim strPR As String
            For Each strPR In General.mPalabrasReservadas
                ' Both sides are upper-cased, so a reserved word matches whatever case the user
                ' typed.
                If UCase(data("IDFormula")) = UCase(strPR) Then
                    ApplicationService.GenerateError("El identificador de la fórmula no puede ser la palabra reservada {0}.", Quoted(strPR))
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same change test as ValidarDatosObligatorios; an unchanged body keeps its previous Validada
    ''' flag.
    ''' </summary>
    <Task()> Public Shared Sub ValidarFormulaCorrecta(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added OrElse _
        (data.RowState = DataRowState.Modified AndAlso data("Formula") & String.Empty <> data("Formula", DataRowVersion.Original) & String.Empty) Then

            Dim objFormula As New EvaluacionInfoRequest(data("IDFormula"), data("Formula") & String.Empty)
            ' The evaluation result is stored in Validada instead of blocking the save, so a
            ' formula that fails evaluation can still be saved, marked as not validated.
            data("Validada") = ProcessServer.ExecuteTask(Of EvaluacionInfoRequest, Boolean)(AddressOf ValidarFormula, objFormula, services)

        End If
    End Sub

    ''' <summary>
    ''' An empty parent is left as is; a parent ID with no matching stored row is replaced with
    ''' DBNull so the row saves without a dangling link.
    ''' </summary>
    <Task()> Public Shared Sub AsignarFormulaPadre(ByVal data As DataRow, ByVal services As ServiceProvider)

        'Si la fórmula padre es nueva tb prodria ir con valor 0.
        If Length(data("IDFormulaPadre")) > 0 Then
            Dim dt As DataTable = New CfgMaestroFormula().SelOnPrimaryKey(data("IDFormulaPadre"))

            If IsNothing(dt) OrElse dt.Rows.Count = 0 Then
                data("IDFormulaPadre") = DBNull.Value
            End If
        End If

    End Sub

    ''' <summary>
    ''' Deletion is refused while any formula names this one as its parent.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarFormulaPadre(ByVal data As DataRow, ByVal services As ServiceProvider)

        Dim dt As DataTable = New CfgMaestroFormula().Filter(New StringFilterItem("IDFormulaPadre", data("IDFormula")))
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then _
        ApplicationService.GenerateError("No se puede eliminar la fórmula. Es fórmula padre de otra fórmula.")

    End Sub

    ''' <summary>
    ''' Registers the field-change rule so CambioIDFormulaPadre runs when IDFormulaPadre is edited.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim oBrl As New BusinessRules
        oBrl.Add("IDFormulaPadre", AddressOf CambioIDFormulaPadre)
        Return oBrl
    End Function

    ''' <summary>
    ''' Writes the new value into the current row first, then checks it; unlike AsignarFormulaPadre,
    ''' an unknown parent here is reported as an error instead of being cleared.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDFormulaPadre(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        data.Current(data.ColumnName) = data.Value

        If Length(data.Current("IDFormulaPadre")) > 0 Then
            Dim dt As DataTable = New CfgMaestroFormula().SelOnPrimaryKey(data.Current("IDFormulaPadre"))
            If dt.Rows.Count = 0 Then
                ApplicationService.GenerateError("La fórmula introducida no existe.")
            End If
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Input to GetComponentesFormula: the formula whose text is analysed and the text itself,
    ''' which the method normalises in place.
    ''' </summary>
    <System.Serializable()> _
    Public Class DataGetComponentesFormula
        Public IDFormula As String
        Public TextoFormula As String
        Public Sub New(ByVal IDFormula As String, ByVal TextoFormula As String)
            Me.IDFormula = IDFormula
            Me.TextoFormula = TextoFormula
        End Sub
    End Class

    ''' <summary>
    ''' Input to EsCaracteristicaEnTabla: the formula text to scan and the characteristic ID to look
    ''' for inside TABLA(...) calls.
    ''' </summary>
    <Serializable()> _
    Public Class DataEsCaracteristicaEnTabla
        Public Formula As String
        Public IDCaracteristica As String
        Public Sub New(ByVal Formula As String, ByVal IDCaracteristica As String)
            Me.Formula = Formula
            Me.IDCaracteristica = IDCaracteristica
        End Sub
    End Class

    ''' <summary>
    ''' Input to CaracteristicaTratada: the components table, the characteristic and the owning
    ''' formula to look for.
    ''' </summary>
    <Serializable()> _
    Public Class DataCaracteristicaTratada
        Public dt As DataTable
        Public IDCaracteristica As String
        Public IDFormulaPadre As String
        Public Sub New(ByVal dt As DataTable, ByVal IDCaracteristica As String, ByVal IDFormulaPadre As String)
            Me.dt = dt
            Me.IDCaracteristica = IDCaracteristica
            Me.IDFormulaPadre = IDFormulaPadre
        End Sub
    End Class

    ''' <summary>
    ''' Input to FormulaTratada: the components table, the sub-formula and the owning formula to
    ''' look for.
    ''' </summary>
    <Serializable()> _
    Public Class DataFormulaTratada
        Public dt As DataTable
        Public IDFormula As String
        Public IDFormulaPadre As String
        Public Sub New(ByVal dt As DataTable, ByVal IDFormula As String, ByVal IDFormulaPadre As String)
            Me.dt = dt
            Me.IDFormula = IDFormula
            Me.IDFormulaPadre = IDFormulaPadre
        End Sub
    End Class

    ''' <summary>
    ''' Input to TratarSubFormula: the sub-formula to expand, the ID its rows are recorded under,
    ''' and the components table they are added to.
    ''' </summary>
    <Serializable()> _
    Public Class DataTratarSubFormula
        Public IDFormula As String
        Public IDFormulaPadre As String
        Public dt As DataTable
        Public Sub New(ByVal IDFormula As String, ByVal IDFormulaPadre As String, ByVal dt As DataTable)
            Me.IDFormula = IDFormula
            Me.IDFormulaPadre = IDFormulaPadre
            Me.dt = dt
        End Sub
    End Class

    ''' <summary>
    ''' Input to EliminarFormulasSubFormulasHijas: the formula whose rows are inspected and the
    ''' components table being edited in place.
    ''' </summary>
    Public Class DataEliminarFormulasSubFormulasHijas
        Public IDFormula As String
        Public dtComponentesFormula As DataTable
        Public Sub New(ByVal IDFormula As String, ByVal dtComponentesFormula As DataTable)
            Me.IDFormula = IDFormula
            Me.dtComponentesFormula = dtComponentesFormula
        End Sub
    End Class

    ''' <summary>
    ''' Accumulates upper-cased formula IDs already marked as removed; starting with an empty array
    ''' keeps Array.IndexOf and Length valid on first use.
    ''' </summary>
    Public Class DataFormulasEliminadas
        Public FormulasQuitadas() As String = New String() {}
    End Class

    ''' <summary>
    ''' Input to DuplicarFormula: source key, and key plus description for the copy.
    ''' </summary>
    <Serializable()> _
    Public Class DataDuplicarFormula
        Public IDFormulaOrigen As String
        Public IDFormulaDestino As String
        Public DescFormulaDestino As String
        Public Sub New(ByVal IDFormulaOrigen As String, ByVal IDFormulaDestino As String, ByVal DescFormulaDestino As String)
            Me.IDFormulaOrigen = IDFormulaOrigen
            Me.IDFormulaDestino = IDFormulaDestino
            Me.DescFormulaDestino = DescFormulaDestino
        End Sub
    End Class

    ''' <summary>
    ''' Input to EvaluarFormula: formula ID and the characteristic values to evaluate it with.
    ''' </summary>
    <Serializable()> _
    Public Class DataEvaluarFormula
        Public IDFormula As String
        Public dtCaracteristicas As DataTable
        Public Sub New(ByVal IDFormula As String, ByVal dtCaracteristicas As DataTable)
            Me.IDFormula = IDFormula
            Me.dtCaracteristicas = dtCaracteristicas
        End Sub
    End Class

#Region " Comprobar "

    ''' <summary>
    ''' Each call starts from a fresh components table, so the duplicate checks below only see rows
    ''' added during this call and its nested expansions, not rows held by an outer caller's table.
    ''' </summary>
    <Task()> Public Shared Function GetComponentesFormula(ByVal data As DataGetComponentesFormula, ByVal services As ServiceProvider) As DataTable

        'Comprobar que existe la CAracteristica
        Dim drCFC As DataRow

        Dim dtComponentesFormula As DataTable = ProcessServer.ExecuteTask(Of Object, DataTable) _
                                            (AddressOf CrearDTComponentesFormula, Nothing, services)

        'Alternativa 1
        data.TextoFormula = Trim(data.TextoFormula)
        'Resolución de un bug.
        data.TextoFormula = data.TextoFormula.Replace(ControlChars.Quote, Space(1))
        ' A single Replace pass halves runs of spaces rather than collapsing them, e.g. four
        ' spaces become two; this only affects readability, since spaces are separators for Split
        ' anyway.
        data.TextoFormula = data.TextoFormula.Replace(Space(2), Space(1))
        'En caso de una formula multilinea, el Return lo ponemos a space.
        data.TextoFormula = data.TextoFormula.Replace(ControlChars.Cr, Space(1))
        data.TextoFormula = data.TextoFormula.Replace(ControlChars.Lf, Space(1))


        ' The normalised text is written back into data.TextoFormula, and that cleaned version is
        ' what EsCaracteristicaEnTabla scans later.
        Dim strTextoFormula As String = data.TextoFormula
        ' Each separator string becomes a single Char, so multi-character operators split on each
        ' of their characters; adjacent separators produce empty tokens.
        Dim arrPalabras() As String = strTextoFormula.Split(New Char() {"=", "<>", "<=", ">=", "(", ")", "<", ">", "=>", "=<", "+", "-", "*", "/", " ", ",", ControlChars.Lf, ControlChars.Cr, ControlChars.Tab, String.Empty})
        ' Sorting puts all empty tokens first and groups repeated names together, e.g. "A + B"
        ' splits to "A","","","B" and sorts to "","","A","B".
        Array.Sort(arrPalabras)

        ' In that example LastIndexOf finds the empty token at index 1, so the loop starts at 2;
        ' with no empty tokens it returns -1 and the loop starts at 0.
        Dim i As Integer = Array.LastIndexOf(arrPalabras, String.Empty) + 1
        Dim strPalabra As String
        Dim intPos As Integer
        For intPos = i To arrPalabras.Length - 1
            'Hay que validar que realmente en el Array tenemos sólo los campos

            strPalabra = UCase(arrPalabras(intPos))
            ' Skips the formula's own name (case-insensitively), reserved words, numbers and empty
            ' strings, so only possible characteristic or formula names reach the lookups.
            If Length(strPalabra) > 0 AndAlso strPalabra <> data.IDFormula AndAlso _
                Array.IndexOf(General.mPalabrasReservadas, strPalabra) < 0 AndAlso Not IsNumeric(strPalabra) Then

                'Saber si una fórmula es fórmula o característica
                Dim dcfic As EntityInfoCache(Of CaractFormulaInfo) = services.GetService(Of EntityInfoCache(Of CaractFormulaInfo))()
                'Este método buscará información de la entidad solo la primera vez, 
                'el resto de veces devolverá el valor cacheado
                Dim Cfic As CaractFormulaInfo = dcfic.GetEntity(strPalabra)

                ' A token unknown as either characteristic or formula, such as a literal, is
                ' silently ignored.
                If Not Cfic Is Nothing AndAlso Length(Cfic.ID) > 0 Then

                    ' Characteristics produce a component row; formulas produce only a sub-formula
                    ' expansion in the ElseIf branch.
                    If Cfic.EsCaracteristica Then

                        Dim dcic As EntityInfoCache(Of CaracteristicaInfo) = services.GetService(Of EntityInfoCache(Of CaracteristicaInfo))()
                        'Este método buscará información de la entidad solo la primera vez, 
                        'el resto de veces devolverá el valor cacheado
                        Dim cic As CaracteristicaInfo = dcic.GetEntity(strPalabra)

                        If Not cic Is Nothing AndAlso Length(cic.IDCaracteristica) > 0 Then
                            'Comprobar que la Característica aún no esta en la tabla¿
                            Dim data2 As New DataCaracteristicaTratada(dtComponentesFormula, strPalabra, data.IDFormula)
                            ' Guards against a second row for a characteristic that appears twice
                            ' in the text, or was already added by a nested expansion under this
                            ' formula.
                            Dim IsCaracTratada As Boolean = ProcessServer.ExecuteTask(Of DataCaracteristicaTratada, Boolean)(AddressOf CaracteristicaTratada, data2, services)

                            'Comprobar si existe TABLA en la cadaena de Formula
                            Dim dataE As New DataEsCaracteristicaEnTabla(data.TextoFormula, strPalabra)
                            ' A characteristic used as the second argument of TABLA(...) is not
                            ' treated as a component.
                            Dim EsCaracEnTabla As Boolean = ProcessServer.ExecuteTask(Of DataEsCaracteristicaEnTabla, Boolean)(AddressOf EsCaracteristicaEnTabla, dataE, services)

                            ' Both conditions must hold before the row is added; otherwise the
                            ' token is skipped without expanding its own formula.
                            If Not IsCaracTratada AndAlso Not EsCaracEnTabla Then

                                ' Quitar starts False and Visible True;
                                ' EliminarCaracteristicasHijas later changes these from the
                                ' entered values.
                                drCFC = dtComponentesFormula.NewRow
                                drCFC("IDFormula") = data.IDFormula
                                drCFC("IDCaracteristica") = strPalabra
                                drCFC("DescCaracteristica") = cic.DescCaracteristica
                                drCFC("TipoCaracteristica") = cic.TipoCaracteristica
                                drCFC("FormulaCaracteristica") = cic.IDFormula
                                drCFC("IDCaracteristicaPadre") = cic.IDCaracteristicaPadre
                                drCFC("TipoDato") = cic.TipoDato
                                drCFC("TipoValor") = cic.TipoValor
                                drCFC("Quitar") = False
                                drCFC("Visible") = True
                                dtComponentesFormula.Rows.Add(drCFC)

                                'Puede existir formula
                                If Length(cic.IDFormula) > 0 Then
                                    'Vemos que componentes (Características y fórmula) la construyen
                                    dtComponentesFormula = ProcessServer.ExecuteTask(Of DataTratarSubFormula, DataTable) _
                                                            ( _
                                                                AddressOf TratarSubFormula _
                                                                , New DataTratarSubFormula(cic.IDFormula, _
                                                                                           strPalabra, _
                                                                                           dtComponentesFormula) _
                                                                , services _
                                                            )

                                End If
                            End If
                        End If
                    ElseIf Cfic.EsFormula Then
                        ' A formula token is expanded under the current formula's ID, so its
                        ' components become rows owned by data.IDFormula as well.
                        dtComponentesFormula = ProcessServer.ExecuteTask(Of DataTratarSubFormula, DataTable) _
                                                ( _
                                                    AddressOf TratarSubFormula _
                                                    , New DataTratarSubFormula(strPalabra, _
                                                                               data.IDFormula, _
                                                                               dtComponentesFormula) _
                                                    , services _
                                                )

                    End If
                End If
            End If

        Next

        Return dtComponentesFormula

    End Function

    ''' <summary>
    ''' Defines the components table shape: IDFormula is the owner, each row carries either
    ''' IDCaracteristica or IDSubFormula, FormulaCaracteristica holds a characteristic's own
    ''' formula, and Valor, Quitar and Visible are read and written by the value checks.
    ''' </summary>
    <Task()> Public Shared Function CrearDTComponentesFormula(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim dtComponentesFormula As New DataTable
        With dtComponentesFormula
            .Columns.Add("IDFormula", GetType(String))
            .Columns.Add("Formula", GetType(String))
            .Columns.Add("Valor", GetType(Object))
            .Columns.Add("IDCaracteristica", GetType(String))
            .Columns.Add("DescCaracteristica", GetType(String))
            .Columns.Add("TipoCaracteristica", GetType(Integer))
            .Columns.Add("FormulaCaracteristica", GetType(String))
            .Columns.Add("TipoDato", GetType(Integer))
            .Columns.Add("TipoValor", GetType(Integer))
            .Columns.Add("IDSubFormula", GetType(String))
            .Columns.Add("IDCaracteristicaPadre", GetType(String))
            .Columns.Add("Quitar", GetType(Boolean))
            .Columns.Add("Visible", GetType(Boolean))
            .Columns.Add("Modificar", GetType(Boolean))
            .Columns.Add("Orden", GetType(Integer))
            .Columns.Add("ValorEvaluacion", GetType(Object))
        End With

        Return dtComponentesFormula
    End Function

    ''' <summary>
    ''' Scans every TABLA occurrence in the text; a match in any one of them makes the result True.
    ''' </summary>
    <Task()> Public Shared Function EsCaracteristicaEnTabla(ByVal data As DataEsCaracteristicaEnTabla, ByVal services As ServiceProvider) As Boolean

        Dim intPosTabla As Integer = data.Formula.IndexOf("TABLA", 0)
        Dim blnEsCaracteristicaEnTabla As Boolean = False
        Dim posP As Integer
        Dim posF As Integer
        Dim strTabla As String

        ' IndexOf with a string argument is case-sensitive here, so only the upper-case spelling
        ' TABLA is found.
        While intPosTabla >= 0
            ' For each occurrence, the call is taken from TABLA up to the first ")" after the next
            ' "(".
            posP = data.Formula.IndexOf("(", intPosTabla + 1)
            posF = data.Formula.IndexOf(")", posP + 1)

            ' If no parentheses follow, the piece is empty and the split below yields one element,
            ' so that occurrence is skipped.
            strTabla = If(posP >= 0 AndAlso posF > posP, data.Formula.Substring(intPosTabla, posF - intPosTabla + 1), String.Empty)

            ' For "TABLA(T1, COLOR)" the split gives "TABLA", "T1", " COLOR", "", so element 2 is
            ' the second argument.
            Dim arrTabla() As String = strTabla.Split(New Char() {"(", ",", ")"})
            If Not arrTabla Is Nothing AndAlso arrTabla.Length > 2 Then
                ' Both sides are trimmed, and under Option Compare Text the comparison ignores
                ' case, so " color" matches COLOR.
                If Length(arrTabla(2)) > 0 AndAlso Trim(arrTabla(2)) = Trim(data.IDCaracteristica) Then
                    blnEsCaracteristicaEnTabla = True
                End If
            End If

            ' Searching from one character past the current hit moves to the next occurrence and
            ' ends the loop when none remains.
            intPosTabla = data.Formula.IndexOf("TABLA", intPosTabla + 1)
            posP = -1
            posF = -1
            strTabla = String.Empty
        End While
        Return blnEsCaracteristicaEnTabla
    End Function

    <Task()> Public Shared Function CaracteristicaTratada(ByVal data As DataCaracteristicaTratada, ByVal services As ServiceProvider) As Boolean
        ' Looks for a row owned by IDFormulaPadre with that IDCaracteristica; the DataView filter
        ' only sees current, not deleted, rows.
        Dim f As New Filter
        f.Add("IDFormula", data.IDFormulaPadre)
        f.Add("IDCaracteristica", data.IDCaracteristica)
        Dim strFiltro As String = f.Compose(New AdoFilterComposer)

        Dim dv As New DataView(data.dt, strFiltro, Nothing, DataViewRowState.CurrentRows)

        ' A DataView built with New is never Nothing, so the result is simply whether any row
        ' matched.
        Return Not (dv Is Nothing OrElse dv.Count <= 0)
    End Function

    <Task()> Public Shared Function FormulaTratada(ByVal data As DataFormulaTratada, ByVal services As ServiceProvider) As Boolean

        ' Matches rows owned by IDFormulaPadre whose IDSubFormula or FormulaCaracteristica is the
        ' given formula, i.e. the formula was already reached either directly or through a
        ' characteristic's own formula.
        Dim fMaster As New Filter(FilterUnionOperator.Or)
        Dim f As New Filter
        f.Add(New StringFilterItem("IDFormula", data.IDFormulaPadre))
        fMaster.Add(New StringFilterItem("IDSubFormula", data.IDFormula))
        fMaster.Add(New StringFilterItem("FormulaCaracteristica", data.IDFormula))
        f.Add(fMaster)
        Dim strFiltro As String = f.Compose(New AdoFilterComposer)

        Dim dv As New DataView(data.dt, strFiltro, Nothing, DataViewRowState.CurrentRows)

        Return Not (dv Is Nothing OrElse dv.Count <= 0)

    End Function

    ''' <summary>
    ''' data is late-bound, so its dt, IDFormula and IDFormulaPadre members are resolved at run
    ''' time; callers pass a DataTratarSubFormula.
    ''' </summary>
    <Task()> Public Shared Function TratarSubFormula(ByVal data As Object, ByVal services As ServiceProvider) As DataTable

        'Evitar que se vuelvan a tratar los componentes de una subfórmula ya tratada
        Dim dataFormTratada As New DataFormulaTratada(data.dt, data.IDFormula, data.IDFormulaPadre)
        Dim IsFormulaTratada As Boolean = ProcessServer.ExecuteTask(Of DataFormulaTratada, Boolean) _
                                          (AddressOf FormulaTratada, dataFormTratada, services)

        ' An already-expanded sub-formula returns the table unchanged, which is what stops
        ' repeated tokens from expanding twice.
        If IsFormulaTratada = False Then

            'Sí es formula vemos componentes Características

            'volvemos a obtener los campos de esta formula.
            Dim dw As Cyrinex.Expertis.Business.General.EntityInfoCache(Of FormulaInfo) = services.GetService(Of EntityInfoCache(Of FormulaInfo))()
            'Este método buscará información de la entidad solo la primera vez, 
            'el resto de veces devolverá el valor cacheado
            Dim foi As FormulaInfo = dw.GetEntity(data.IDFormula)

            ' A name that is not a known formula adds nothing.
            If Not foi Is Nothing AndAlso Length(foi.IDFormula) > 0 Then

                ' This marker row records that IDFormulaPadre uses IDFormula; FormulaTratada later
                ' finds it through IDSubFormula.
                Dim drP As DataRow = data.dt.NewRow
                drP("IDFormula") = data.IDFormulaPadre
                drP("IDSubFormula") = data.IDFormula
                drP("Quitar") = False
                drP("Visible") = True
                data.dt.Rows.Add(drP)

                If Length(foi.Formula) > 0 Then

                    ' First expansion of a formula records its parent. On a later expansion of the
                    ' same formula, if its parent is itself recorded as expanded under this
                    ' formula, the two include each other: with A using B and B using A, the map
                    ' gets B to A, then A to B, and expanding B under A again raises the error.
                    If PosiblesFormulasRecursivas.ContainsKey(UCase(data.IDFormula)) = False Then
                        PosiblesFormulasRecursivas(UCase(data.IDFormula)) = UCase(data.IDFormulaPadre)
                    ElseIf PosiblesFormulasRecursivas.ContainsKey(UCase(data.IDFormulaPadre)) Then
                        If PosiblesFormulasRecursivas.Item(UCase(data.IDFormulaPadre)) = UCase(data.IDFormula) Then _
                        ApplicationService.GenerateError("Posible recursividad en Fórmulas {0},  {1}. Revise sus datos. ", Quoted(data.IDFormula), Quoted(data.IDFormulaPadre))
                    End If

                    ' Recursive step: the sub-formula's own text is analysed into a separate
                    ' table, which is then merged into data.dt below.
                    Dim cfmC As New DataGetComponentesFormula(data.IDFormula, foi.Formula)
                    Dim dtComponentesFormula As DataTable = ProcessServer.ExecuteTask(Of DataGetComponentesFormula, DataTable) _
                                                            (AddressOf GetComponentesFormula, cfmC, services)

                    If Not dtComponentesFormula Is Nothing AndAlso dtComponentesFormula.Rows.Count > 0 Then

                        Dim drCF As DataRow
                        ' Each nested row is considered twice: once under its own owner ID and
                        ' once re-owned by this sub-formula, so deeper components are also listed
                        ' under the sub-formula that pulled them in.
                        For Each drCF In dtComponentesFormula.Rows

                            'tratamos Caracteristica de la subfórmula
                            Dim dataC As New DataCaracteristicaTratada(data.dt, _
                                                 Nz(drCF("IDCaracteristica"), Nothing), drCF("IDFormula"))
                            ' Both the characteristic and the sub-formula checks are computed for
                            ' every row, but only the one matching the non-empty column decides
                            ' below.
                            Dim IsCaraTratada As Boolean = ProcessServer.ExecuteTask(Of DataCaracteristicaTratada, Boolean) _
                                                              (AddressOf CaracteristicaTratada, dataC, services)

                            'Tratamos Formula de la subfórmula
                            Dim dataF As New DataFormulaTratada(data.dt, _
                                 Nz(drCF("IDSubFormula"), Nothing), drCF("IDFormula"))
                            Dim IsFormTratada As Boolean = ProcessServer.ExecuteTask(Of DataFormulaTratada, Boolean) _
                                                              (AddressOf FormulaTratada, dataF, services)

                            If (Length(drCF("IDCaracteristica")) > 0 AndAlso Not IsCaraTratada) OrElse _
                                   (Length(drCF("IDSubFormula")) > 0 AndAlso Not IsFormTratada) Then
                                ' ItemArray copies the values, so the new row is independent of
                                ' the nested table's row.
                                data.dt.Rows.Add(drCF.ItemArray)
                            End If
                            ' Second pass checks whether the component is already present under
                            ' data.IDFormula; for direct components of this sub-formula it finds
                            ' the row just added and adds nothing.
                            dataC = New DataCaracteristicaTratada(data.dt, _
                                                  Nz(drCF("IDCaracteristica"), Nothing), data.IDFormula)
                            IsCaraTratada = ProcessServer.ExecuteTask(Of DataCaracteristicaTratada, Boolean) _
                                            (AddressOf CaracteristicaTratada, dataC, services)

                            dataF = New DataFormulaTratada(data.dt, _
                                  Nz(drCF("IDSubFormula"), Nothing), data.IDFormula)
                            IsFormTratada = ProcessServer.ExecuteTask(Of DataFormulaTratada, Boolean) _
                                            (AddressOf FormulaTratada, dataF, services)

                            If (Length(drCF("IDCaracteristica")) > 0 AndAlso Not IsCaraTratada) OrElse _
                                   (Length(drCF("IDSubFormula")) > 0 AndAlso Not IsFormTratada) Then

                                'Añadir la primera fila de la tabla temporal con los Componentes de la Formula 
                                drCF("IDFormula") = data.IDFormula
                                ' The owner was rewritten on the nested row just before, so the
                                ' copy is recorded under this sub-formula.
                                data.dt.Rows.Add(drCF.ItemArray)
                            End If

                        Next drCF

                    End If

                Else
                    ' Reached when the formula exists but its body is empty.
                    ApplicationService.GenerateError("No se ha especificado la fórmula para |.", data.IDFormula)
                End If
            End If
        End If

        Return data.dt

    End Function

    ''' <summary>
    ''' Needs Valor already filled on parent characteristic rows; rows with no parent, or whose
    ''' parent has no value, keep their flags.
    ''' </summary>
    <Task()> Public Shared Function EliminarCaracteristicasHijas(ByVal dtComponentesFormula As DataTable, ByVal services As ServiceProvider) As DataTable

        Dim f As New Filter
        ' IsNullFilterItem with False selects rows whose IDCaracteristicaPadre is set, i.e. child
        ' characteristics.
        f.Add(New IsNullFilterItem("IDCaracteristicaPadre", False))
        Dim strFiltro As String = f.Compose(New AdoFilterComposer)

        Dim drCFP As DataRowView
        Dim dvCFP As New DataView(dtComponentesFormula, strFiltro, Nothing, DataViewRowState.CurrentRows)

        Dim fHija As New Filter

        For Each drCFP In dvCFP
            fHija.Clear()
            ' Finds the parent characteristic's own row by its ID.
            fHija.Add(New StringFilterItem("IDCaracteristica", drCFP.Row("IDCaracteristicaPadre")))
            Dim strFiltroHija As String = fHija.Compose(New AdoFilterComposer)

            Dim drCFH As DataRowView
            Dim dvCFH As New DataView(dtComponentesFormula, strFiltroHija, Nothing, DataViewRowState.CurrentRows)

            If Not dvCFH Is Nothing AndAlso dvCFH.Count > 0 Then
                For Each drCFH In dvCFH
                    'Sólo puede haber un padre por cada subítem
                    If Length(drCFH.Row("Valor")) > 0 Then
                        ' A true parent value shows the child and a false one removes and hides
                        ' it, e.g. Valor True gives Quitar False, Visible True.
                        drCFP.Row("Quitar") = Not CBool(drCFH.Row("Valor"))
                        drCFP.Row("Visible") = CBool(drCFH.Row("Valor"))
                    End If

                Next
            End If
        Next

        ' The filter is reused for the second phase, which runs only after all child flags have
        ' been set.
        f.Clear()
        f.Add(New BooleanFilterItem("Quitar", True))
        Dim strFiltroCFQ As String = f.Compose(New AdoFilterComposer)

        Dim drCFQ As DataRowView
        Dim dvCFQ As New DataView(dtComponentesFormula, strFiltroCFQ, Nothing, DataViewRowState.CurrentRows)
        ' For each removed row, its owning formula may now have nothing left and is handed on to
        ' the cascade.
        For Each drCFQ In dvCFQ

            Dim dataCE As New DataEliminarFormulasSubFormulasHijas(drCFQ.Row("IDFormula"), _
                                                                   dtComponentesFormula)
            ProcessServer.ExecuteTask(Of DataEliminarFormulasSubFormulasHijas) _
            (AddressOf EliminarFormulasSubFormulasHijas, dataCE, services)

        Next
        Return dtComponentesFormula
    End Function

    ''' <summary>
    ''' Recursive cascade; the list of already removed IDs in the service provider makes each
    ''' formula handled once, which ends the recursion.
    ''' </summary>
    <Task()> Public Shared Sub EliminarFormulasSubFormulasHijas(ByVal data As DataEliminarFormulasSubFormulasHijas, ByVal services As ServiceProvider)
        ' Upper-casing makes FormulasQuitadas entries compare equal regardless of input case,
        ' since Array.IndexOf is case-sensitive.
        data.IDFormula = UCase(data.IDFormula)

        Dim fMaster As New Filter(FilterUnionOperator.Or)
        Dim f As New Filter
        f.Add(New StringFilterItem("IDFormula", data.IDFormula))
        f.Add(New BooleanFilterItem("Quitar", False))
        Dim strFiltro As String = f.Compose(New AdoFilterComposer)

        Dim dv As New DataView(data.dtComponentesFormula, strFiltro, Nothing, DataViewRowState.CurrentRows)
        ' Proceeds only when the formula has no row left with Quitar False, including when it has
        ' no rows at all.
        If dv Is Nothing OrElse dv.Count = 0 Then

            Dim dataFrmQ As DataFormulasEliminadas = services.GetService(Of DataFormulasEliminadas)()

            ' Duplicates are skipped, so a formula reached through two paths is neither added nor
            ' cascaded twice.
            If Array.IndexOf(dataFrmQ.FormulasQuitadas, data.IDFormula) < 0 Then
                ' Grows the array by one and stores the ID in the new last slot, e.g. length 2
                ' becomes 3 and the ID goes at index 2.
                ReDim Preserve dataFrmQ.FormulasQuitadas(dataFrmQ.FormulasQuitadas.Length)
                dataFrmQ.FormulasQuitadas(dataFrmQ.FormulasQuitadas.Length - 1) = data.IDFormula
                ' Re-registers the same object so later tasks in this request see the updated
                ' list.
                services.RegisterService(dataFrmQ)

                ' Finds every row that uses this formula, whether as a characteristic's formula or
                ' as a sub-formula, to remove them too.
                fMaster.Clear()
                fMaster.Add(New StringFilterItem("FormulaCaracteristica", data.IDFormula))
                fMaster.Add(New StringFilterItem("IDSubFormula", data.IDFormula))
                Dim strFiltroFC As String = fMaster.Compose(New AdoFilterComposer)

                Dim dv2 As New DataView(data.dtComponentesFormula, strFiltroFC, Nothing, DataViewRowState.CurrentRows)
                If Not dv2 Is Nothing AndAlso dv2.Count > 0 Then
                    Dim drFC As DataRowView
                    For Each drFC In dv2
                        ' Once a formula is gone, rows that depend on it are removed and hidden as
                        ' well.
                        drFC.Row("Quitar") = True
                        drFC.Row("Visible") = False

                        ' The owner of each affected row may now be empty in turn, so the cascade
                        ' continues upwards.
                        Dim dataCE As New DataEliminarFormulasSubFormulasHijas(drFC.Row("IDFormula"), _
                                                                               data.dtComponentesFormula)
                        ProcessServer.ExecuteTask(Of DataEliminarFormulasSubFormulasHijas) _
                        (AddressOf EliminarFormulasSubFormulasHijas, dataCE, services)
                    Next
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Expects Valor to be filled for the characteristics involved; checks parents first, then
    ''' children, then top-level characteristics.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarValorCaracteristicas(ByVal dtComponentesFormula As DataTable, ByVal services As ServiceProvider)

        ' Running the parent check first means the children check can convert a parent's Valor
        ' with CBool knowing it is not empty.
        ProcessServer.ExecuteTask(Of DataTable) _
                            (AddressOf ComprobarValorCaracteristicasPadre, dtComponentesFormula, services)

        ProcessServer.ExecuteTask(Of DataTable) _
                   (AddressOf ComprobarValorCaracteristicasHijas, dtComponentesFormula, services)

        ' Final rule: every top-level characteristic of type 0 that is not removed must have a
        ' value.
        Dim f As New Filter
        f.Add(New IsNullFilterItem("IDCaracteristica", False))
        ' IsNullFilterItem without a second argument selects rows with no IDCaracteristicaPadre.
        f.Add(New IsNullFilterItem("IDCaracteristicaPadre"))
        f.Add(New NumberFilterItem("TipoCaracteristica", 0))
        'Si no se quita
        f.Add(New BooleanFilterItem("Quitar", False))
        Dim strFiltro As String = f.Compose(New AdoFilterComposer)

        Dim dv As New DataView(dtComponentesFormula, strFiltro, Nothing, DataViewRowState.CurrentRows)
        ' The first row without a value is the one reported.
        If Not dv Is Nothing AndAlso dv.Count > 0 Then

            Dim i As Integer
            For i = 0 To dv.Count - 1
                If Length(dv(i).Row("Valor")) = 0 Then
                    ApplicationService.GenerateError("Compruebe que las características comerciales necesarias tengan algún valor: |.", Quoted(dv(i).Row("IDCaracteristica")))
                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' For every child characteristic row, its parent's first row must have a value.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarValorCaracteristicasPadre(ByVal dtComponentesFormula As DataTable, ByVal services As ServiceProvider)

        'Validacion para característica padre

        Dim f As New Filter
        ' Rows with both a characteristic and a parent, i.e. child characteristic rows.
        Dim fPadre As New Filter
        fPadre.Add(New IsNullFilterItem("IDCaracteristica", False))
        fPadre.Add(New IsNullFilterItem("IDCaracteristicaPadre", False))
        Dim strFiltroPadre As String = fPadre.Compose(New AdoFilterComposer)

        Dim drCFP As DataRowView
        Dim dvCFP As New DataView(dtComponentesFormula, strFiltroPadre, Nothing, DataViewRowState.CurrentRows)
        For Each drCFP In dvCFP
            f.Clear()
            f.Add(New StringFilterItem("IDCaracteristica", drCFP.Row("IDCaracteristicaPadre")))
            Dim strFiltroHija As String = f.Compose(New AdoFilterComposer)

            Dim dvCFH As New DataView(dtComponentesFormula, strFiltroHija, Nothing, DataViewRowState.CurrentRows)
            ' A parent with no row in the table is not checked; only the first matching parent row
            ' is looked at.
            If Not dvCFH Is Nothing AndAlso dvCFH.Count > 0 AndAlso Length(dvCFH(0).Row("Valor")) = 0 Then
                ApplicationService.GenerateError("Compruebe que las características comerciales que son padre tengan algún valor.")
            End If
        Next

    End Sub

    ''' <summary>
    ''' For child characteristics of type 0, a value is required only when the parent's value is
    ''' true.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarValorCaracteristicasHijas(ByVal dtComponentesFormula As DataTable, ByVal services As ServiceProvider)

        'Validación para ver si tiene hijas y no son padre.
        Dim f As New Filter
        ' Rows with both a characteristic and a parent, limited to type 0.
        Dim fHijas As New Filter
        fHijas.Add(New IsNullFilterItem("IDCaracteristica", False))
        fHijas.Add(New IsNullFilterItem("IDCaracteristicaPadre", False))
        fHijas.Add(New NumberFilterItem("TipoCaracteristica", 0))
        Dim strFiltroHijas As String = fHijas.Compose(New AdoFilterComposer)

        Dim drCFH As DataRowView
        Dim dvCFH As New DataView(dtComponentesFormula, strFiltroHijas, Nothing, DataViewRowState.CurrentRows)
        For Each drCFH In dvCFH
            f.Clear()
            f.Add(New StringFilterItem("IDCaracteristica", drCFH.Row("IDCaracteristicaPadre")))
            Dim strFiltroPadre As String = f.Compose(New AdoFilterComposer)

            Dim dvCFP As New DataView(dtComponentesFormula, strFiltroPadre, Nothing, DataViewRowState.CurrentRows)
            ' A false parent value exempts the child, matching EliminarCaracteristicasHijas, which
            ' removes such children.
            If Not dvCFP Is Nothing AndAlso dvCFP.Count > 0 AndAlso CBool(dvCFP(0).Row("Valor")) AndAlso Length(drCFH.Row("Valor")) = 0 Then
                ApplicationService.GenerateError("Compruebe que las características comerciales cuya característica padre es | tengan algún valor: |.", drCFH.Row("IDCaracteristicaPadre"), drCFH.Row("IDCaracteristica"))
            End If
        Next

    End Sub


    ''' <summary>
    ''' Exposes General's character test as a task with the standard data and services signature.
    ''' </summary>
    <Task()> Public Shared Function CaracterEspecial(ByVal strChar As Char, ByVal services As ServiceProvider) As Boolean
        Return General.CaracterEspecial(strChar)
    End Function

    ''' <summary>
    ''' Exposes General's double-quote test as a task with the standard signature.
    ''' </summary>
    <Task()> Public Shared Function CaracterComillasDobles(ByVal strChar As Char, ByVal services As ServiceProvider) As Boolean
        Return General.CaracterComillasDobles(strChar)
    End Function

    ''' <summary>
    ''' Returns the reserved words minus operators and separators, e.g. a list of "=", "X" and "Y"
    ''' yields "X" and "Y".
    ''' </summary>
    <Task()> Public Shared Function GetPalabrasReservadas(ByVal data As Object, ByVal services As ServiceProvider) As String()

        Dim ArrPR() As String = General.mPalabrasReservadas
        ' Same separators GetComponentesFormula splits on, kept here as whole strings.
        Dim ArrBD() As String = {"=", _
                                 "<>", _
                                 "<", _
                                 ">", _
                                 "(", _
                                 ")", _
                                 "<=", _
                                 ">=", _
                                 "=>", _
                                 "=<", _
                                 "+", _
                                 "-", _
                                 "*", _
                                 "/", _
                                 " ", _
                                 ",", _
                                ControlChars.Cr, _
                                ControlChars.Lf, _
                                ControlChars.Tab, _
                                 String.Empty}
        ' Starts empty so UBound is -1 and the first ReDim creates index 0.
        Dim arrDiferencia() As String = New String() {}

        For Each strPalabra As String In ArrPR
            If Array.IndexOf(ArrBD, strPalabra) < 0 Then
                ' Grows by one each time, keeping the original order of the reserved words.
                ReDim Preserve arrDiferencia(UBound(arrDiferencia) + 1)
                arrDiferencia(UBound(arrDiferencia)) = strPalabra
            End If
        Next

        Return arrDiferencia

    End Function

#End Region

#Region " Duplicar Fórmulas "

    ''' <summary>
    ''' A missing source formula does nothing, without an error.
    ''' </summary>
    <Task()> Public Shared Sub DuplicarFormula(ByVal data As DataDuplicarFormula, ByVal services As ServiceProvider)
        Dim dt As DataTable
        Dim BHp As New CfgMaestroFormula
        ' Uses the single-row result of the key lookup as the template.
        dt = BHp.SelOnPrimaryKey(data.IDFormulaOrigen)
        ' The copy is built on the row from AddNewForm so it has that table's structure.
        If dt.Rows.Count > 0 Then
            Dim dtAdd As DataTable = BHp.AddNewForm()
            ' Copies every column first, then overwrites key and description, so all other fields,
            ' including the parent link and Validada, come from the source.
            dtAdd.Rows(0).ItemArray = dt.Rows(0).ItemArray
            dtAdd.Rows(0)("IDFormula") = data.IDFormulaDestino
            dtAdd.Rows(0)("DescFormula") = data.DescFormulaDestino
            ' Saves the copy through this object's Update.
            BHp.Update(dtAdd)
        End If
    End Sub

#End Region

#Region " Evaluación "

    ''' <summary>
    ''' Evaluates with the caller's characteristic values by delegating to
    ''' Evaluacion.EvaluarFormula.
    ''' </summary>
    <Task()> Public Shared Function EvaluarFormula(ByVal data As DataEvaluarFormula, ByVal services As ServiceProvider) As EvaluacionInfoResult

        ' The request is built from the characteristics table alone; the formula to evaluate is
        ' named separately through IDFormulaValidar.
        Dim objRequest As New EvaluacionInfoRequest(data.dtCaracteristicas, Nothing, Nothing)
        objRequest.IDFormulaValidar = data.IDFormula
        EvaluarFormula = ProcessServer.ExecuteTask(Of EvaluacionInfoRequest, EvaluacionInfoResult)(AddressOf Evaluacion.EvaluarFormula, objRequest, services)

    End Function

    ''' <summary>
    ''' Thin task wrapper used by ValidarFormulaCorrecta; the Boolean result comes from
    ''' Evaluacion.ValidarFormula.
    ''' </summary>
    <Task()> Public Shared Function ValidarFormula(ByVal data As EvaluacionInfoRequest, ByVal services As ServiceProvider) As Boolean

        ValidarFormula = ProcessServer.ExecuteTask(Of EvaluacionInfoRequest, Boolean)(AddressOf Evaluacion.ValidarFormula, data, services)

    End Function

#End Region

End Class
