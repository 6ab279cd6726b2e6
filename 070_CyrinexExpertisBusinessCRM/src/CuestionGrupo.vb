' Defines the business entity over tbCuestionGrupo and extends validation with two row checks that
' run after the base helper's own. IDGrupo and DescGrupo must be non-empty. A new row whose
' IDGrupo already exists in the table is reported with a message that does not name the code.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.BE.ApplicationService
Imports Cyrinex.Expertis.Engine.DN.DNApplicationService
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class CuestionGrupo
    Inherits BusinessHelper

#Region " Código generado por el Asistente para tipos de negocios "

    Private Const cnEntidad As String = "tbCuestionGrupo"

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

        If Length(data("DescGrupo")) = 0 Then
            ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
        End If

    End Sub

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Only new rows are checked, because a stored row being modified would match its own key.
        If data.RowState = DataRowState.Added Then
            Dim dt As DataTable
            Dim bo As New CuestionGrupo
            ' The Shared task has no instance, so a new CuestionGrupo is created just to run the
            ' key lookup.
            dt = bo.SelOnPrimaryKey(data("IDGrupo"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("El Código introducido ya existe.")
            End If
        End If

    End Sub

#End Region

End Class
