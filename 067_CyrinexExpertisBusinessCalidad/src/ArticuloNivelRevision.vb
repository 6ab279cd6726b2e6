' Business entity for tbArticuloNivelRevision that adds a single validation task requiring an
' article and a plan level on every row. Unlike the other entities here, it registers no update
' task, so no identifier is generated for it.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class ArticuloNivelRevision
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbArticuloNivelRevision"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "Validación"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Each check runs independently, so an empty IDArticulo and an empty NivelPlano each
        ' produce their own error.
        If Length(data("IDArticulo")) = 0 Then
            ApplicationService.GenerateError("El Artículo es un dato obligatorio.")
        End If

        If Length(data("NivelPlano")) = 0 Then
            ApplicationService.GenerateError("El Nivel Plano es un dato obligatorio.")
        End If

    End Sub

#End Region

End Class
