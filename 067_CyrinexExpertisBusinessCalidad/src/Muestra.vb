' Holds the business rules for the tbMaestroMuestra master table. On validation, each row must
' have a code and a description, and a new row's code must not already exist in the table.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DataDesign
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine


Public Class Muestra
    Inherits BE.BusinessHelper

    Private Const cnEntidad As String = "tbMaestroMuestra"


    Sub New()
        MyBase.New(cnEntidad)
    End Sub


    Protected Overrides Sub RegisterValidateTasks( _
       ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        ' The mandatory check is registered before the duplicate check, so a missing code is
        ' reported before any lookup is made.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)

    End Sub


#Region " Las rutinas insertadas manualmente pueden modificarse o eliminarse "

#Region " Rutinas de validación "
    '/// <summary>
    '/// Valida que el Codigo y Descripcion sean obligatorios
    '/// </summary>
    '/// <param name="data">tabla</param>
    '/// <remarks>
    '/// Se ejecuta en la validación
    '/// </remarks>

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Both fields are tested one after the other, the code first and then the description.
        If Length(data("IDMuestra")) = 0 Then
            ApplicationService.GenerateError("La Muestra es un dato obligatorio.")
        End If
        If Length(data("DescMuestra")) = 0 Then
            ApplicationService.GenerateError("La descripción es un dato obligatorio.")
        End If
    End Sub

    '/// <summary>
    '/// Comprueba que la clave primaria no existe 
    '/// </summary>
    '/// <param name="data">tabla</param>
    '/// <remarks>
    '/// Se ejecuta en la validación
    '/// </remarks>

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only added rows are checked, so saving edits to an existing sample does not report its
        ' own code as a duplicate.
        If data.RowState = DataRowState.Added Then
            ' A new helper instance is needed because this task is Shared, and the lookup uses the
            ' primary-key value of the row being saved.
            Dim dtPrimaryKey As DataTable = New Muestra().SelOnPrimaryKey(data("IDMuestra"))
            ' A table that is Nothing or has no rows means the code is free; any row found means
            ' the code is already taken.
            If Not dtPrimaryKey Is Nothing AndAlso dtPrimaryKey.Rows.Count > 0 Then
                ApplicationService.GenerateError("El Código introducido ya existe.")
            End If
        End If
    End Sub

#End Region
#End Region

End Class
