' Validates survey dimensions and keeps exactly one dimension per survey type flagged Principal.
' Validation requires a code, a description and a type, and rejects a new code that is already
' stored. On update, the dimension saved as principal takes the flag from the current one, and a
' type's first dimension becomes principal.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Namespace Expertis.Business.RH

Public Class RHEncuestaDimension
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbRHEncuestaDimension"
    
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub
    
    ''' <summary>
    ''' The checks run in order, so the first missing field is the one reported through
    ''' GenerateError.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDDimension")) = 0 Then ApplicationService.GenerateError("El Código es un dato obligatorio.")
        If Length(data("DescDimension")) = 0 Then ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
        If Length(data("IDTipoEncuesta")) = 0 Then ApplicationService.GenerateError("El Tipo Encuesta es un dato obligatorio.")
    End Sub
    
    ''' <summary>
    ''' Only new rows are checked; the lookup uses IDDimension alone as the key.
    ''' </summary>
    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            Dim EncuestaDimension As New RHEncuestaDimension
            Dim tbEncuesta As DataTable
            tbEncuesta = EncuestaDimension.SelOnPrimaryKey(data("IDDimension"))
            If tbEncuesta IsNot Nothing AndAlso tbEncuesta.Rows.Count > 0 Then
                ApplicationService.GenerateError("Ya existe este Código en la base de datos.")
            End If
        End If
    End Sub
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf TratarPrincipal)
    End Sub
    
    ''' <summary>
    ''' For added or modified rows, this looks up the current principal of the same type. With none,
    ''' the row becomes principal. If the row is principal and another dimension holds the flag,
    ''' that one is cleared and saved at once. A modified row that drops its own flag gets it back.
    ''' Example: with D1 principal for type T, saving D2 as principal sets D1 to False.
    ''' </summary>
    <Task()> Public Shared  Sub TratarPrincipal(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
            Dim f As New Filter
            Dim t As DataTable
            f.Add(New StringFilterItem("IDTipoEncuesta", data("IDTipoEncuesta")))
            f.Add(New BooleanFilterItem("Principal", True))
            t = New RHEncuestaDimension().Filter(f, Nothing, Nothing)
            ' The row count serves as the condition, so any nonzero count counts as a match.
            If Not t Is Nothing AndAlso t.Rows.Count Then
                If Length(data("Principal")) = 0 Then
                    data("Principal") = False
                End If
                If CType(data("Principal"), Boolean) Then
                    ' Under Option Compare Text, this comparison ignores case, so "d1" and "D1"
                    ' count as the same dimension.
                    If data("IDDimension") <> t.Rows(0)("IDDimension") Then
                        t.Rows(0)("Principal") = False
                        UpdateTable(t)
                    End If
                ElseIf data.RowState = DataRowState.Modified AndAlso data("Principal") <> data("Principal", DataRowVersion.Original) Then
                    data("Principal") = True
                End If
            Else
                data("Principal") = True
            End If
        End If
    End Sub
    
End Class

End Namespace
