' Business entity for tbArticuloRutaAMFE that checks a row against other entities before it is
' saved. The customer and the operation are mandatory and must exist. The preparer and the
' responsible person are optional, but must exist when given. Existence is checked by loading the
' key through each entity's SelOnPrimaryKey and looking for at least one row. The update task then
' gives new or edited rows without IDRutaAMFE a generated number.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class ArticuloRutaAMFE
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbArticuloRutaAMFE"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "Validación"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' A filled IDCliente is looked up, and a Nothing result or an empty table both count as
        ' not found. An empty IDCliente fails as missing and never reaches the lookup.
        If Length(data("IDCliente")) > 0 Then
            Dim objCliente As New Business.Negocio.Cliente
            Dim dt As DataTable = objCliente.SelOnPrimaryKey(data("IDCliente"))
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then ApplicationService.GenerateError("El cliente no existe")
        Else
            ApplicationService.GenerateError("El cliente es obligatorio")
        End If

        ' The operation follows the same pattern: it is required, then confirmed by a primary-key
        ' lookup on Operacion.
        If Length(data("IDOperacion")) > 0 Then
            Dim obj As New Business.Negocio.Operacion
            Dim dt As DataTable = obj.SelOnPrimaryKey(data("IDOperacion"))
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then ApplicationService.GenerateError("La operación no existe")
        Else
            ApplicationService.GenerateError("La operación es obligatoria")
        End If

        ' PreparadoPor is optional: an empty value skips the Operario lookup entirely, but a
        ' filled one must match an existing operario.
        If Length(data("PreparadoPor")) > 0 Then
            Dim obj As New Business.General.Operario
            Dim dt As DataTable = obj.SelOnPrimaryKey(data("PreparadoPor"))
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then ApplicationService.GenerateError("El operario no existe")
        End If

        ' IDResponsable follows the same optional pattern and is checked against the Responsable
        ' entity.
        If Length(data("IDResponsable")) > 0 Then
            Dim obj As New Responsable
            Dim dt As DataTable = obj.SelOnPrimaryKey(data("IDResponsable"))
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then ApplicationService.GenerateError("El responsable no existe")
        End If

    End Sub

#End Region

#Region "Actualización"

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Only Added or Modified rows are touched, and an IDRutaAMFE that is already set is kept.
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then

            If Length(data("IDRutaAMFE")) = 0 Then
                data("IDRutaAMFE") = AdminData.GetAutoNumeric
            End If

        End If

    End Sub

#End Region

End Class
