' Stores which values are linked to which company, and on save checks that IDEmpresa and IDValor
' are both filled and, for new rows, that the same pair is not already stored. The mandatory check
' is registered before the key check, so the key lookup only runs once both parts have values.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Namespace Expertis.Business.RH
Public Class RHEvalValorEmpresa
    Inherits BE.BusinessHelper
    Private Const cnEntidad As String = "tbRHEvalValorEmpresa"

    '##################################################################################################
    '######################################## CONSTRUCTOR #############################################
    '##################################################################################################

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    '##################################################################################################
    '##################################### VALIDACIONES ###############################################
    '##################################################################################################

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDEmpresa")) = 0 Then ApplicationService.GenerateError("La Empresa es un dato obligatorio.")
        If Length(data("IDValor")) = 0 Then ApplicationService.GenerateError("El Valor es un dato obligatorio.")
    End Sub

    ''' <summary>
    ''' Only Added rows are checked, so editing an existing record never collides with itself; the
    ''' lookup key is IDEmpresa then IDValor, in that order.
    ''' </summary>
    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            Dim tbRHEvalValorEmpresa As New RHEvalValorEmpresa
            Dim aux() As Object
            ' ReDim aux(1) gives two elements, indexes 0 and 1, one per key column.
            ReDim aux(1)
            aux(0) = data("IDEmpresa")
            aux(1) = data("IDValor")
            Dim dt As DataTable

            dt = tbRHEvalValorEmpresa.SelOnPrimaryKey(aux)
            ' Any row found for the pair means a duplicate, and the save stops with an error.
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("Ya existe ese Valor, con esa Empresa, en la base de datos.")
            End If
        End If
    End Sub
End Class
End Namespace
