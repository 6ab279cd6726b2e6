' Business logic for company records, where validation rejects a row with no description or code
' and rejects an insert whose code already exists. Two update tasks keep a single company holding
' the PredeterminadaBaja flag and a single one holding EmpresaMatriz. Each reads the current
' holder from the database: if there is none, the saved row takes the flag; if the saved row
' claims it, the old holder is cleared and saved at once. A column rule keeps EmpresaMatriz and
' EmpresaPadre apart, and GetEmpresaBaja reads back the company flagged PredeterminadaBaja.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum

Namespace Expertis.Business.RH
    Public Class RHEmpresa
        Inherits BE.BusinessHelper

        Private Const cnEntidad As String = "tbRHEmpresa"

        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub

#Region " Validaciones "

        ''' <summary>
        ''' The base tasks are registered first, so these checks run after them, in the order they
        ''' are added here.
        ''' </summary>
        Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
            MyBase.RegisterValidateTasks(validateProcess)
            'Validamos que se introduzcan los campos obligatorios
            validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
            'Validamos la clave primaria
            validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
        End Sub

        <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As BE.BusinessProcesses.ServiceProvider)
            If Length(data("DescEmpresa")) = 0 Then
                ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
            End If
            If Length(data("IDEmpresa")) = 0 Then
                ApplicationService.GenerateError("El Código es un dato obligatorio.")
            End If
        End Sub

        <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As BE.BusinessProcesses.ServiceProvider)
            ' Only new rows are checked, because a modified row would always find itself by its
            ' own key.
            If data.RowState = DataRowState.Added Then
                Dim oEmpresa As New RHEmpresa
                Dim oDT As DataTable = oEmpresa.SelOnPrimaryKey(data("IDEmpresa")) 'AddNew siempre rellena los miembros de la clave primaria
                If Not oDT Is Nothing AndAlso oDT.Rows.Count > 0 Then
                    ApplicationService.GenerateError("Ya existe este Código en la base de datos.")
                End If
            End If

        End Sub

#End Region

#Region " Actualizaciones "

        Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
            MyBase.RegisterUpdateTasks(updateProcess)

            updateProcess.AddTask(Of DataRow)(AddressOf TratarPredeterminadaBaja)
            updateProcess.AddTask(Of DataRow)(AddressOf TratarPredeterminadaMatriz)
        End Sub
        ''' <summary>
        ''' Sólo puede haber una empresa predeterminada para bajas
        ''' </summary>
        <Task()> Public Shared Sub TratarPredeterminadaBaja(ByVal data As DataRow, ByVal services As BE.BusinessProcesses.ServiceProvider)
            ' Deleted rows are skipped, so deleting the flag holder leaves no holder until the
            ' next save of any company, which then takes the flag.
            If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
                ' The holder is read from the database, not from the caller's table, so a row
                ' being inserted is never in oDT.
                Dim oDT As DataTable = New RHEmpresa().Filter(New BooleanFilterItem("PredeterminadaBaja", True))
                ' Nobody holds the flag yet, so the saved row takes it whatever the user entered.
                If oDT Is Nothing OrElse oDT.Rows.Count = 0 Then
                    data("PredeterminadaBaja") = True
                Else
                    ' A null flag becomes False before the Boolean cast below.
                    If Length(data("PredeterminadaBaja")) = 0 Then data("PredeterminadaBaja") = False
                    If CType(data("PredeterminadaBaja"), Boolean) Then
                        ' Example: saving B flagged while A holds the flag sets A to False and
                        ' saves A immediately, but re-saving A itself changes nothing. The
                        ' late-bound comparison ignores case under Option Compare Text.
                        If data("IDEmpresa") <> oDT.Rows(0)("IDEmpresa") Then
                            oDT.Rows(0)("PredeterminadaBaja") = False
                            BE.BusinessHelper.UpdateTable(oDT)
                        End If
                    ElseIf data.RowState = DataRowState.Modified AndAlso data("PredeterminadaBaja") <> data("PredeterminadaBaja", DataRowVersion.Original) Then
                        data("PredeterminadaBaja") = True
                    End If
                End If
            End If
        End Sub
        ''' <summary>
        ''' Sólo puede haber una empresa matriz
        ''' </summary>
        <Task()> Public Shared Sub TratarPredeterminadaMatriz(ByVal data As DataRow, ByVal services As BE.BusinessProcesses.ServiceProvider)
            If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
                Dim oDT As DataTable = New RHEmpresa().Filter(New BooleanFilterItem("EmpresaMatriz", True))
                If oDT Is Nothing OrElse oDT.Rows.Count = 0 Then
                    data("EmpresaMatriz") = True
                Else
                    If Length(data("EmpresaMatriz")) = 0 Then data("EmpresaMatriz") = False
                    If CType(data("EmpresaMatriz"), Boolean) Then
                        If data("IDEmpresa") <> oDT.Rows(0)("IDEmpresa") Then
                            oDT.Rows(0)("EmpresaMatriz") = False
                            BE.BusinessHelper.UpdateTable(oDT)
                        End If
                    ElseIf data.RowState = DataRowState.Modified AndAlso data("EmpresaMatriz") <> data("EmpresaMatriz", DataRowVersion.Original) Then
                        data("EmpresaMatriz") = True
                    End If
                End If
            End If
        End Sub
#End Region

#Region " BR "

        Public Overrides Function GetBusinessRules() As BusinessRules
            Dim oBRules As New BusinessRules
            oBRules.Add("EmpresaMatriz", AddressOf CambioEmpresaMatriz)
            oBRules.Add("EmpresaPadre", AddressOf CambioEmpresaMatriz)
            Return oBRules
        End Function

        <Task()> Public Shared Sub CambioEmpresaMatriz(ByVal data As BusinessRuleData, ByVal services As BE.BusinessProcesses.ServiceProvider)

            Select Case data.ColumnName
                Case "EmpresaMatriz"
                    ' Turning EmpresaMatriz on clears EmpresaPadre.
                    If CType(data.Value, Boolean) Then
                        data.Current("EmpresaPadre") = System.DBNull.Value
                    End If
                Case "EmpresaPadre"
                    ' A non-empty EmpresaPadre is refused on a row already flagged EmpresaMatriz.
                    ' The Length checks keep a null flag away from the Boolean cast.
                    If Length(data.Value) > 0 AndAlso Length(data.Current("EmpresaMatriz")) > 0 AndAlso CType(data.Current("EmpresaMatriz"), Boolean) Then
                        ApplicationService.GenerateError("No se puede establecer una Empresa Padre a una empresa que es Matriz.")
                    End If
            End Select
        End Sub
#End Region

#Region " Funciones "

        ''' <summary>
        ''' Returns the IDEmpresa of the first row flagged PredeterminadaBaja, or String.Empty when
        ''' no row has the flag. The obj argument is not read.
        ''' </summary>
        <Task()> Public Shared Function GetEmpresaBaja(ByVal obj As Object, ByVal services As BE.BusinessProcesses.ServiceProvider) As String

            Dim oDTEmp As DataTable = New RHEmpresa().Filter(New BooleanFilterItem("PredeterminadaBaja", True))

            If Not oDTEmp Is Nothing AndAlso oDTEmp.Rows.Count > 0 Then
                Return oDTEmp.Rows(0).Item("IDEmpresa")
            Else
                Return String.Empty
            End If

        End Function

        <Task()> Public Shared Function CalcularEmpresaExplosion(ByVal data As Object, ByVal services As BE.BusinessProcesses.ServiceProvider) As DataTable
        End Function

#End Region


    End Class
End Namespace
