' Business object for tbOrganoProponente whose only added rule is a required-fields task.
' RegisterValidateTasks keeps the inherited tasks and appends ValidarDatosObligatorios. That task
' calls GenerateError for each empty value among nine columns: the identifier, description, name,
' both surnames, and the national address, postal code, city and province. RowState is not
' examined, so additions and edits are held to the same rules.
Option Strict On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class OrganoProponente
    Inherits BusinessHelper

#Region " Constantes "
    Private Const cnEntidad As String = "tbOrganoProponente"
#End Region

#Region " Constructores "
    Public Sub New()
        ' The entity name is the only thing passed to the base.
        MyBase.New(cnEntidad)
    End Sub
#End Region

#Region " Métodos replicados"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)

        ' Inherited tasks stay first, and the local check follows.
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)

    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Emptiness is judged by Length being 0, and each column has its own message so the user
        ' can see which value is missing.
        If Length(data("IDOrganoProponente")) = 0 Then
            ApplicationService.GenerateError("El Organo Proponente es un dato obligatorio.")
        End If

        If Length(data("DescOrganoProponente")) = 0 Then
            ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
        End If

        If Length(data("Nombre")) = 0 Then
            ApplicationService.GenerateError("El nombre es un dato obligatorio.")
        End If

        ' Both surnames are mandatory, and the second is checked on its own after the first.
        If Length(data("Apellido1")) = 0 Then
            ApplicationService.GenerateError("El Primer Apellido es un dato obligatorio.")
        End If

        If Length(data("Apellido2")) = 0 Then
            ApplicationService.GenerateError("El Segundo Apellido es un dato obligatorio.")
        End If

        ' The national address parts are checked individually: street, postal code, city, then
        ' province.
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
