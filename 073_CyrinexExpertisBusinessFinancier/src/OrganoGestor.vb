' Business object for tbOrganoGestor that adds one validation task to the inherited process. The
' task reports an error for each of nine required columns whose Length is 0. Those columns cover
' the identifier, description, name, first and second surname, and the national address, postal
' code, city and province. The checks do not depend on RowState, so they apply to new and edited
' rows alike.
Option Strict On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class OrganoGestor
    Inherits BusinessHelper

#Region " Constantes "
    Private Const cnEntidad As String = "tbOrganoGestor"
#End Region

#Region " Constructores "
    Public Sub New()
        ' The BusinessHelper base receives the entity name.
        MyBase.New(cnEntidad)
    End Sub
#End Region

#Region " Métodos replicados "

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)

        ' The base registrations come first, and the required-fields task is added after them.
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)

    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' The fields are tested one after another in a fixed order, and each empty one gets its
        ' own message.
        If Length(data("IDOrganoGestor")) = 0 Then
            ApplicationService.GenerateError("El Organo Gestor es un dato obligatorio.")
        End If

        If Length(data("DescOrganoGestor")) = 0 Then
            ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
        End If

        ' The personal name and both surnames are required, so a blank Apellido2 is rejected too.
        If Length(data("Nombre")) = 0 Then
            ApplicationService.GenerateError("El nombre es un dato obligatorio.")
        End If

        If Length(data("Apellido1")) = 0 Then
            ApplicationService.GenerateError("El Primer Apellido es un dato obligatorio.")
        End If

        If Length(data("Apellido2")) = 0 Then
            ApplicationService.GenerateError("El Segundo Apellido es un dato obligatorio.")
        End If

        ' The four address fields are checked separately, so a partial address produces one
        ' message per blank part.
        If Length(data("DireccionEspana")) = 0 Then
            ApplicationService.GenerateError("La Dirección Nacional es un dato obligatorio.")
        End If

        If Length(data("CPEspana")) = 0 Then
            ApplicationService.GenerateError("El Código Postal Nacional es un dato obligatorio.")
        End If

        If Length(data("CiudadEspana")) = 0 Then
            ApplicationService.GenerateError("La Ciudad Nacional es un dato obligatorio.")
        End If

        If Length(data("ProvinciaEspana")) = 0 Then
            ApplicationService.GenerateError("La Provincia Nacional es un dato obligatorio.")
        End If

    End Sub

#End Region

End Class
