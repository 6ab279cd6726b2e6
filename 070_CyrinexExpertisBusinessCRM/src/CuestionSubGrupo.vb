' Defines the business entity over tbCuestionSubGrupo, whose rows are keyed by the pair IDGrupo
' and IDSubGrupo. Validation runs after the base helper's tasks. It requires both key parts and
' DescSubgrupo to be non-empty and reports a new row whose pair already exists.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.BE.ApplicationService
Imports Cyrinex.Expertis.Engine.DN.DNApplicationService
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Imports Cyrinex.Expertis.Engine.DAL

Public Class CuestionSubGrupo
    Inherits BusinessHelper

#Region " Código generado por el Asistente para tipos de negocios "

    Private Const cnEntidad As String = "tbCuestionSubGrupo"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IDGrupo")) = 0 Then
            ApplicationService.GenerateError("Grupo es un dato obligatorio.")
        End If

        If Length(data("IDSubGrupo")) = 0 Then
            ApplicationService.GenerateError("Subgrupo es un dato obligatorio.")
        End If

        If Length(data("DescSubgrupo")) = 0 Then
            ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
        End If

    End Sub

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Rows that are not new are skipped, since they would find themselves in the lookup.
        If data.RowState = DataRowState.Added Then
            Dim dt As DataTable
            Dim bo As New CuestionSubGrupo
            ' Both key parts are passed, in the order IDGrupo then IDSubGrupo. The same IDSubGrupo
            ' can therefore be reused under another group, and only the exact pair counts as a
            ' duplicate.
            dt = bo.SelOnPrimaryKey(data("IDGrupo"), data("IDSubGrupo"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("Ya existe el Grupo-SubGrupo dado.")
            End If
        End If

    End Sub

#End Region

End Class
