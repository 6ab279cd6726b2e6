' Stores, for each company, the answer it gives to a question. Validation requires both keys and
' rejects a new row whose company and question pair is already stored. The update task checks the
' answer against the question's type, read from Cuestion, and normalises it. Two shared helpers
' run outside the row pipeline: one generates a company's questions through a stored procedure,
' and one finds the companies whose answers meet a filter and returns their rows from a view.
' Option Compare Text makes string comparisons in this file ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General

Public Class EmpresaCuestion
    Inherits BusinessHelper

#Region "Declaraciones"
    Private Const cnEntidad As String = "tbEmpresaCuestion"
#End Region

#Region "Constructores"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#End Region

#Region "BusinessHelper Events"
    ''' <summary>
    ''' The tasks are added after the base tasks, so the mandatory-field check runs before the
    ''' duplicate-key lookup.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        'Llamada a la implementación base
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarCamposObligatorios)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClaveDuplicada)
    End Sub

    <Task()> Public Shared Sub ValidarCamposObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IDEmpresa")) = 0 Then ApplicationService.GenerateError("La Empresa es un dato obligatorio.")

        If Length(data("IDCuestion")) = 0 Then ApplicationService.GenerateError("La Cuestión es un dato obligatorio.")

    End Sub

    ''' <summary>
    ''' Only rows in the Added state are checked, because an edited row already owns its key. The
    ''' pair (IDEmpresa, IDCuestion) is looked up through a fresh instance, and any returned row
    ''' counts as a duplicate.
    ''' </summary>
    <Task()> Public Shared Sub ValidarClaveDuplicada(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            Dim dtClave As DataTable
            dtClave = New EmpresaCuestion().SelOnPrimaryKey(data("IDEmpresa"), data("IDCuestion"))
            If dtClave IsNot Nothing AndAlso dtClave.Rows.Count > 0 Then ApplicationService.GenerateError("Ese registro ya existe en la Base de Datos.")
        End If

    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)

        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf TratarCuestion)
    End Sub

    ''' <summary>
    ''' Runs only when Valor is non-empty. The question's TipoCuestion selects the rule. A type
    ''' outside 0, 2, 3, 4 and 5, such as 1, leaves Valor unchecked and unchanged.
    ''' </summary>
    <Task()> Public Shared Sub TratarCuestion(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Tratar el valor segun el TipoCuestion
        If Length(data("Valor")) > 0 Then
            Dim drCuestion As DataRow
            drCuestion = New Cuestion().GetItemRow(data("IDCuestion"))
            Dim TipoCuestion As enumprtTipoParametro = CInt(drCuestion("TipoCuestion"))

            Select Case TipoCuestion
                Case 0
                    ' Type 0 is a yes/no answer. The VB True value -1 is rewritten as 1, and then
                    ' only 0 or 1 is accepted. For example, "-1" is stored as 1, while "2" or
                    ' "abc" raises the error.
                    If IsNumeric(data("Valor")) AndAlso data("Valor") = -1 Then
                        data("Valor") = 1
                    End If
                    If Not (IsNumeric(data("Valor")) AndAlso (CInt(data("Valor")) = 0 Or CInt(data("Valor")) = 1)) Then
                        ApplicationService.GenerateError("El valor | no es válido para la Cuestión |.", data("Valor"), data("IDCuestion"))
                    End If
                Case 2
                    If Not IsDate(data("Valor")) Then
                        ApplicationService.GenerateError("El valor | no es válido para la Cuestión |.", data("Valor"), data("IDCuestion"))
                    Else
                        ' A valid date is stored as text in the current culture's short date
                        ' pattern ("d"), so the stored form depends on the culture.
                        data("Valor") = CType(data("Valor"), Date).ToString("d")
                    End If

                ' Types 3 and 4 must both be numeric, but only type 3 is converted to Integer.
                ' CType rounds half to even, so "2.5" becomes 2 and "3.5" becomes 4.
                Case 3, 4
                    If Not IsNumeric(data("Valor")) Then
                        ApplicationService.GenerateError("El valor | no es válido para la Cuestión |.", data("Valor"), data("IDCuestion"))
                    Else
                        If TipoCuestion = 3 Then
                            data("Valor") = CType(data("Valor"), Integer)
                        End If
                    End If

                ' Type 5 applies four checks in turn: the value is numeric, the question names an
                ' enumeration, that name appears in the system enumeration list, and xEnumerate
                ' holds a row with that name and this exact value.
                Case 5
                    If Not IsNumeric(data("Valor")) Then
                        ApplicationService.GenerateError("El valor | no es válido para la Cuestión |.", data("Valor"), data("IDCuestion"))
                    End If
                    'Validar Enumerado. 
                    'Seleccionar Enumerado
                    If Length(drCuestion("NombEnumerado")) = 0 Then
                        ApplicationService.GenerateError("Introduzca el nombre del enumerado")
                    Else
                        Dim dt As DataTable
                        dt = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf DatosSistema.GetEnumerados, Nothing, services)
                        Dim dr() As DataRow = dt.Select(String.Format("NombEnum='{0}'", drCuestion("NombEnumerado")))

                        If dr Is Nothing OrElse dr.GetLength(0) = 0 Then
                            ApplicationService.GenerateError("El enumerado elegido no existe")
                        Else
                            Dim objfilter As New Engine.Filter

                            objfilter.Add(New StringFilterItem("NombEnum", FilterOperator.Equal, drCuestion("NombEnumerado")))
                            objfilter.Add(New NumberFilterItem("Valor", FilterOperator.Equal, data("Valor")))

                            Dim oBEM As New DataEngine
                            Dim dtAux As DataTable
                            dtAux = oBEM.Filter("xEnumerate", objfilter, , , , True)

                            If dtAux Is Nothing OrElse dtAux.Rows.Count = 0 Then
                                ApplicationService.GenerateError("El valor | no es válido para la Cuestión |.", data("Valor"), data("IDCuestion"))
                            End If
                        End If
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' An empty IDEmpresa skips the stored procedure, so nothing is generated.
    ''' </summary>
    <Task()> Public Shared Sub GenerarCuestiones(ByVal IDEmpresa As String, ByVal services As ServiceProvider)

        If Length(IDEmpresa) > 0 Then
            AdminData.ExecuteNonQuery("spADDCuestionesEmpresa", False, IDEmpresa)
        End If

    End Sub

    ''' <summary>
    ''' Each row of vEmpresaCuestion answers one question, so one row cannot meet an AND of several
    ''' conditions. For an AND filter of N items, the filter is switched to OR and a company must
    ''' match at least N rows. With three AND conditions, a company with three matching rows
    ''' qualifies and one with two does not. An OR filter keeps the threshold at 1. The caller's
    ''' filter is left set to OR afterwards.
    ''' </summary>
    <Task()> Public Shared Function GetCIEmpresaCuestiones(ByVal Filtro As Engine.Filter, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable
        Dim value As Integer = 1
        Dim strSQL As String

        If Filtro.UnionOperator = FilterUnionOperator.And Then
            value = Filtro.Count
            Filtro.UnionOperator = FilterUnionOperator.Or
        End If

        strSQL = "SELECT IDEmpresa, COUNT(IDEmpresa) AS CumplenCondicion"
        strSQL &= " FROM vEmpresaCuestion"

        'Montamos el filtro
        If Filtro.Count > 0 Then
            ' With an empty filter there is no WHERE clause, so every company with at least the
            ' threshold number of rows is counted.
            strSQL &= " WHERE(" & AdminData.ComposeFilter(Filtro) & ")"
        End If

        strSQL &= " GROUP BY IDEmpresa"
        strSQL &= " HAVING(COUNT(IDEmpresa) >= " & value & ")"

        dt = AdminData.Execute(strSQL, ExecuteCommand.ExecuteReader, False)

        ' Nothing is returned when no company qualifies. Otherwise the qualifying IDEmpresa values
        ' are joined with OR, and their rows are read from vCIEncuestasEmpresas.
        If Not (dt Is Nothing OrElse dt.Rows.Count <= 0) Then
            Dim objFilter As New Engine.Filter(FilterUnionOperator.Or)
            For Each dr As DataRow In dt.Rows
                If dr("CumplenCondicion") >= value Then
                    objFilter.Add(New StringFilterItem("IDEmpresa", dr("IDEmpresa")))
                End If
            Next

            If objFilter.Count > 0 Then
                strSQL = "SELECT * FROM vCIEncuestasEmpresas WHERE " & AdminData.ComposeFilter(objFilter)
                Return AdminData.Execute(strSQL, ExecuteCommand.ExecuteReader, False)
            Else
                Return Nothing
            End If

        Else
            Return Nothing
        End If
    End Function

#End Region


End Class
