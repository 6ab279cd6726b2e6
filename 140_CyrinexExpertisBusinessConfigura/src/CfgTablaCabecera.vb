' Finds a value in a configured parameter table. A CfgTablaCabecera row names the table and up to
' two characteristics, and CfgTablaLinea rows hold a Valor against the DesdeDimensionn1 and
' HastaDimensionn2 columns. Tabla loads the header and converts each input to its characteristic's
' TipoDato. It checks the operators with ComprobarOperador, builds one Filter through
' ConstruirFiltroOperador and, when several lines match, keeps the one with the highest bounds.
' Validation tasks require a non-empty, unused IDTabla on new headers, and one business rule
' checks both characteristic columns against Caracteristica. Option Compare Text makes the string
' comparisons in this file case-insensitive, including the Select Case on operators.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio

Public Class CfgTablaCabecera
    Inherits BusinessHelper

#Region "Propiedades"
    ''' <summary>
    ''' Entity name handed to BusinessHelper, which uses it for SelOnPrimaryKey and the other data
    ''' calls of this class.
    ''' </summary>
    Private Const cnEntidad As String = "tbCfgTablaCabecera"
#End Region

#Region "Constructores"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#End Region

#Region "Validar y Borrar"

    ''' <summary>
    ''' The two key checks are added after the base class tasks, primary-key presence first and
    ''' duplicate lookup second.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)

        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClaveDuplicada)

    End Sub

    ''' <summary>
    ''' Only rows in Added state are checked, so a modified existing header never reaches the
    ''' mandatory-key error.
    ''' </summary>
    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)

        '*************************************************
        '* Comprobamos la clave primaria
        '*************************************************
        If data.RowState = DataRowState.Added Then
            If Length(data("IDTabla")) = 0 Then
                ApplicationService.GenerateError("La Tabla es un dato obligatorio.")
            End If
        End If

    End Sub

    ''' <summary>
    ''' A throwaway instance reads the stored header with the same IDTabla; any row returned means
    ''' the new key is already taken.
    ''' </summary>
    <Task()> Public Shared Sub ValidarClaveDuplicada(ByVal data As DataRow, ByVal services As ServiceProvider)

        '*************************************************
        '* Comprobamos la existencia del registro 
        '*************************************************
        If data.RowState = DataRowState.Added Then
            With New CfgTablaCabecera
                Dim dtLinea As DataTable = .SelOnPrimaryKey(data("IDTabla"))
                If Not IsNothing(dtLinea) AndAlso dtLinea.Rows.Count > 0 Then
                    ApplicationService.GenerateError("La Tabla está duplicada.")
                End If
            End With
        End If

    End Sub

#End Region

#Region "Business Rules"

    ''' <summary>
    ''' Both characteristic columns share one handler, which reads data.ColumnName to know which of
    ''' the two changed.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As Engine.BE.BusinessRules

        GetBusinessRules = New BusinessRules()
        GetBusinessRules.Add("IDCaracteristica1", AddressOf CambioIDCaracteristica)
        GetBusinessRules.Add("IDCaracteristica2", AddressOf CambioIDCaracteristica)

    End Function

    ''' <summary>
    ''' The incoming value is written into the row before it is checked. An empty value is accepted,
    ''' and a non-empty one must be a Caracteristica primary key or an error is raised.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDCaracteristica(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        '*************************************************
        '*  Compruebo que la Caracteristica exista
        '*************************************************
        data.Current(data.ColumnName) = data.Value
        If Length(data.Current(data.ColumnName)) > 0 Then
            Dim dt As DataTable = New Negocio.Caracteristica().SelOnPrimaryKey(data.Current(data.ColumnName))
            If dt.Rows.Count = 0 Then
                ApplicationService.GenerateError("La Característica {0} no se encuentre en el sistema.", Quoted(data.Current(data.ColumnName)))
            End If
        End If

    End Sub

#End Region

#Region "Funcionalidad"

    ''' <summary>
    ''' Returns Valor from the line whose bounds bracket the inputs. It reads the header of IDTabla
    ''' and counts its filled characteristics in n, then converts the inputs and validates one
    ''' operator per counted dimension. Lines are filtered by IDTabla, by the IDCaracteristica
    ''' argument and by one clause per dimension. When no input is given, it returns "" for a String
    ''' characteristic or "0" for a Number one.
    ''' </summary>
    Friend Function Tabla(ByVal IDTabla As String, ByVal IDCaracteristica As String, _
                          ByVal oValorDimension1 As Object, ByVal oValorDimension2 As Object, _
                          ByVal Operador1 As String, ByVal Operador2 As String) As String

        '*************************************************
        '* Recibirá como parametros una tabla y
        '* 1 o 2 valores para las dimensiones 1 y 2.
        '* Retornará el valor devuelto por la tabla.
        'NOTAS:
        '   -Realizar todas las comprobaciones 
        '    dentro de este procedimiento
        '   -Los valores de entrada de las 
        '    dimensiones se validaran en todo momento
        '    comprobando que existan registros entre 
        '    los cuales se encuadre el valor                   (OK)
        '*************************************************

        '*************************************************
        '*  Declaramos variables
        '*************************************************
        Dim Valor As String
        ' Ends as 0, 1 or 2, the number of characteristic columns filled in the header; it decides
        ' which operators are checked and which dimension clauses go into the filter.
        Dim n As Integer

        '*************************************************
        '*  Declaramos las tablas
        '*************************************************
        Dim dtTablaCabecera As DataTable
        Dim Filter1 As Filter
        Dim dt As DataTable

        Dim IDCaracteristica1 As String
        Dim IDCaracteristica2 As String
        Dim dtCaracteristica1 As DataTable
        Dim dtCaracteristica2 As DataTable
        Dim dvTablaLinea As DataView
        Dim StrFilter As String
        Dim dtCaract As DataTable

        ' A lookup needs at least one non-empty input; with both empty the Else branch only
        ' returns a type-based default.
        If Length(oValorDimension1) > 0 OrElse Length(oValorDimension2) > 0 Then

            '*************************************************
            '*  Comprobamos el valor recibido en IDTabla
            '*************************************************
            IDTabla = Trim(IDTabla)
            Operador1 = Trim(Operador1)
            Operador2 = Trim(Operador2)
            If Length(IDTabla) = 0 Then
                ApplicationService.GenerateError("No ha indicado el nombre de la tabla.")
            Else

                '*************************************************
                '*  Cargamos la tabla
                '*************************************************
                dtTablaCabecera = New CfgTablaCabecera().SelOnPrimaryKey(IDTabla)

                '*************************************************
                '*  Comprobamos que la tabla parámetro exista
                '*  en la base de datos.
                '*************************************************
                If dtTablaCabecera Is Nothing OrElse dtTablaCabecera.Rows.Count = 0 Then
                    ApplicationService.GenerateError("La tabla | no existe.", Quoted(IDTabla))
                End If

                '*************************************************
                '*  Cargamos las dos caracteristicas
                '*************************************************
                IDCaracteristica1 = dtTablaCabecera.Rows(0)("IDCaracteristica1") & String.Empty
                IDCaracteristica2 = dtTablaCabecera.Rows(0)("IDCaracteristica2") & String.Empty

                '*************************************************
                '*  Comprobamos la dimension 1
                '*************************************************
                If Length(IDCaracteristica1) > 0 Then
                    n += 1

                    '*************************************************
                    '*  Buscamos el tipo de caracteristica
                    '*************************************************
                    dtCaracteristica1 = New Negocio.Caracteristica().SelOnPrimaryKey(IDCaracteristica1)

                    '*************************************************
                    '*  Comprobamos que exista
                    '*************************************************
                    If dtCaracteristica1.Rows.Count > 0 Then
                        ' Converting the input to the characteristic's type makes
                        ' ConstruirFiltroOperador, which branches on the runtime type, add a
                        ' StringFilterItem or NumberFilterItem. Other TipoDato values, or a
                        ' characteristic not found, leave the input as passed.
                        Select Case CType(dtCaracteristica1.Rows(0)("TipoDato"), enumTipoDato)
                            Case enumTipoDato.String
                                oValorDimension1 = CStr(oValorDimension1)
                            Case enumTipoDato.Number
                                oValorDimension1 = CDbl(oValorDimension1)
                        End Select
                    End If
                End If

                '*************************************************
                '*  Comprobamos la dimension 2
                '*************************************************
                If Length(IDCaracteristica2) > 0 Then
                    n += 1

                    '*************************************************
                    '*  Buscamos el tipo de caracteristica
                    '*************************************************
                    dtCaracteristica2 = New Negocio.Caracteristica().SelOnPrimaryKey(IDCaracteristica2)

                    '*************************************************
                    '*  Comprobamos que exista
                    '*************************************************
                    If dtCaracteristica2.Rows.Count > 0 Then
                        Select Case CType(dtCaracteristica2.Rows(0)("TipoDato"), enumTipoDato)
                            Case enumTipoDato.String
                                oValorDimension2 = CStr(oValorDimension2)
                            Case enumTipoDato.Number
                                ' Unlike dimension 1, an empty second value is left as passed
                                ' instead of going through CDbl.
                                If Length(oValorDimension2) > 0 Then oValorDimension2 = CDbl(oValorDimension2)
                        End Select
                    End If
                End If

                '*************************************************
                '*  Operadores
                '*************************************************
                Select Case n
                    Case 0
                        Valor = String.Empty
                        Return Valor
                    Case 1
                        ComprobarOperador(Operador1, n)
                    Case 2
                        ComprobarOperador(Operador1, n - 1)
                        ComprobarOperador(Operador2, n)
                End Select

                '*************************************************
                '*  Construccion de los filtros
                '*************************************************
                Filter1 = New Filter
                ' The lines are narrowed to this table and to the IDCaracteristica argument, not
                ' to the characteristics read from the header.
                Filter1.Add(New StringFilterItem("IDTabla", IDTabla))
                Filter1.Add(New StringFilterItem("IDCaracteristica", Trim(IDCaracteristica)))

                '*************************************************
                '*  Selecciona el recordset Entre los que 
                '*  Pudiera encontrarse el valor de cada una
                '*  de las caracteristicas
                '*************************************************
                Select Case n
                    Case 1
                        ConstruirFiltroOperador("DesdeDimensionn1", Operador1, oValorDimension1, Filter1)
                    Case 2
                        ConstruirFiltroOperador("DesdeDimensionn1", Operador1, oValorDimension1, Filter1)
                        ConstruirFiltroOperador("HastaDimensionn2", Operador2, oValorDimension2, Filter1)
                End Select
                dt = New CfgTablaLinea().Filter(Filter1)

                '*************************************************
                '*  Si cuento mas de un elemento tengo que 
                '*  comprobar si algun registro cumple
                '*  estrictamente
                '*************************************************
                If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                    ' A single match is returned directly. With several matches the closest
                    ' bracket wins. For example, with input 7 and "<=", lines starting at 0 and 5
                    ' both match, and the line at 5 is chosen because 5 is the maximum
                    ' DesdeDimensionn1.
                    Select Case dt.Rows.Count
                        Case 1
                            Valor = Nz(dt.Rows(0)("Valor"), String.Empty)
                        Case Else
                            Dim dvFilter As Filter
                            Dim valDimension1MAX As Object
                            Dim valDimension2MAX As Object
                            dvFilter = New Filter
                            ' The maximum is computed only over the already filtered rows in dt;
                            ' an "=" clause on it then marks the winning rows.
                            valDimension1MAX = dt.Compute("MAX(DesdeDimensionn1)", Nothing)
                            ConstruirFiltroOperador("DesdeDimensionn1", "=", valDimension1MAX, dvFilter)

                            ' The second maximum is taken over the rows that hold the first
                            ' maximum.
                            If n = 2 Then
                                valDimension2MAX = dt.Compute("MAX(HastaDimensionn2)", dvFilter.Compose(New AdoFilterComposer))
                                ConstruirFiltroOperador("HastaDimensionn2", "=", valDimension2MAX, dvFilter)
                            End If

                            ' The composed expression filters a DataView over dt. If several rows
                            ' still tie on both maxima, Item(0) takes the first one in the view.
                            StrFilter = dvFilter.Compose(New AdoFilterComposer)
                            dvTablaLinea = New DataView(dt, StrFilter, Nothing, DataViewRowState.CurrentRows)
                            Valor = Nz(dvTablaLinea.Item(0).Row("Valor"), String.Empty)
                    End Select
                Else
                    ' No matching line raises an error only when both inputs were given. Otherwise
                    ' Valor was never assigned, so Nothing is returned.
                    If Length(oValorDimension1) > 0 AndAlso Length(oValorDimension2) > 0 Then
                        ApplicationService.GenerateError("Revise los valores introducidos para la recuperación de datos de la Tabla |.", Trim(IDTabla))
                    End If
                End If
            End If
        Else    'En ambos casos no existe evaluación
            Valor = String.Empty

            ' The default depends on the IDCaracteristica argument's type: String leaves "",
            ' Number gives "0", and an unknown characteristic also leaves "".
            dtCaract = New Negocio.Caracteristica().SelOnPrimaryKey(Trim(IDCaracteristica))
            If dtCaract.Rows.Count > 0 Then
                Dim enumTipoDato As enumTipoDato = dtCaract.Rows(0)("TipoDato")
                Select Case enumTipoDato
                    Case enumTipoDato.String
                    Case enumTipoDato.Number
                        Valor = "0"
                End Select
            End If
        End If
        Return Valor

    End Function

    ''' <summary>
    ''' Accepts only "=" and "&lt;=". Array.IndexOf matches exact strings, and NumDimension is used
    ''' only in the error message.
    ''' </summary>
    Private Sub ComprobarOperador(ByVal Operador As String, ByVal NumDimension As Integer)

        '*************************************************
        '*  Comprobamos que el operador no este vacio
        '*************************************************
        If Length(Operador) = 0 Then
            ApplicationService.GenerateError("Debe indicar el operador para la dimensión |.", NumDimension)
        Else

            '*************************************************
            '*  Comprobamos que el Operador sea valido
            '*************************************************
            Dim dvOperadores As String() = New String(1) {"=", "<="}

            If Array.IndexOf(dvOperadores, Operador) < 0 Then
                ApplicationService.GenerateError("El Operador |, no es un Operador válido.", Quoted(Operador))
            End If

        End If

    End Sub

    ''' <summary>
    ''' Adds at most one clause to objFilter, chosen by the operator and by the runtime type of
    ''' Value.
    ''' </summary>
    Private Sub ConstruirFiltroOperador(ByVal ColumnName As String, ByVal Operador As String, _
                                        ByVal Value As Object, ByRef objFilter As Filter)

        ' ByRef lets a caller pass Nothing and get back a new Filter.
        If IsNothing(objFilter) Then objFilter = New Filter

        Select Case Operador
            Case "="
                ' Boolean values are only handled for "=". Integer and Double become
                ' NumberFilterItem. Any other runtime type adds no clause at all.
                If Value.GetType Is GetType(Boolean) Then objFilter.Add(New BooleanFilterItem(ColumnName, Value))
                If Value.GetType Is GetType(String) Then objFilter.Add(New StringFilterItem(ColumnName, Value))
                If Value.GetType Is GetType(Integer) OrElse Value.GetType Is GetType(Double) Then objFilter.Add(New NumberFilterItem(ColumnName, Value))
            Case "<="
                If Value.GetType Is GetType(String) Then objFilter.Add(New StringFilterItem(ColumnName, FilterOperator.SmallerOrEqual, Value))
                If Value.GetType Is GetType(Integer) OrElse Value.GetType Is GetType(Double) Then objFilter.Add(New NumberFilterItem(ColumnName, FilterOperator.SmallerOrEqual, Value))
            Case "<"
                If Value.GetType Is GetType(String) Then objFilter.Add(New StringFilterItem(ColumnName, FilterOperator.SmallerThan, Value))
                If Value.GetType Is GetType(Integer) OrElse Value.GetType Is GetType(Double) Then objFilter.Add(New NumberFilterItem(ColumnName, FilterOperator.SmallerThan, Value))
        End Select

    End Sub

#End Region

End Class
