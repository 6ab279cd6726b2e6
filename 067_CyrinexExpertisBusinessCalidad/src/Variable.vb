' Maintains the tbMaestroVariable master table. Validation requires IDVariable and DescVariable
' and, for new rows only, rejects an IDVariable that already exists; no update tasks beyond the
' base ones are registered.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class Variable
    Inherits BusinessHelper

#Region " Miembros "
    Private Const cnEntidad As String = "tbMaestroVariable"
#End Region

#Region " Constructores "
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#End Region

#Region " Reglas de Negocio "
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        ' Validaciones de Campos
        validateProcess.AddTask(Of DataRow)(AddressOf Variable.ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf Variable.ValidarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDVariable")) = 0 Then ApplicationService.GenerateError("La Variable es un dato obligatorio.")
        If Length(data("DescVariable")) = 0 Then ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
    End Sub

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only Added rows are checked; the existing key is looked up with SelOnPrimaryKey on a
        ' fresh instance bound to the same table.
        If data.RowState = DataRowState.Added Then
            Dim oMaes As New Variable
            Dim dtMaes As DataTable = oMaes.SelOnPrimaryKey(data("IDVariable"))
            ' Rows.Count is used as the condition, so any nonzero count raises the duplicate-code
            ' error.
            If Not dtMaes Is Nothing AndAlso dtMaes.Rows.Count Then
                ApplicationService.GenerateError("El Código introducido ya existe.")
            End If
        End If
    End Sub
#End Region

End Class
