' Business object for tbUnidadTramitadora that applies the same required-fields pattern as the
' other bodies in this project. RegisterValidateTasks adds ValidarDatosObligatorios after the
' inherited tasks. That task reports each blank value among the identifier, description, name,
' both surnames and the national address, postal code, city and province. These nine checks run
' without a RowState filter, so inserts and updates are both covered.
Option Strict On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class UnidadTramitadora
    Inherits BusinessHelper

#Region " Constantes"

    Private Const cnEntidad As String = "tbUnidadTramitadora"

#End Region

#Region " Constructores "

    Public Sub New()
        ' The BusinessHelper base is bound to tbUnidadTramitadora through this name.
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region " Métodos replicados "

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)

        ' Calling the base first keeps the inherited tasks and puts this check after them.
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)

    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' The checks run in a fixed order, and each blank column produces its own message.
        If Length(data("IDUnidadTramitadora")) = 0 Then
            ApplicationService.GenerateError("La Unidad Tramitadora es un dato obligatorio.")
        End If

        If Length(data("DescUnidadTramitadora")) = 0 Then
            ApplicationService.GenerateError("La descripción es un dato obligatorio.")
        End If

        If Length(data("Nombre")) = 0 Then
            ApplicationService.GenerateError("El nombre es un dato obligatorio.")
        End If

        If Length(data("Apellido1")) = 0 Then
            ApplicationService.GenerateError("El Primer Apellido es un dato obligatorio.")
        End If

        ' A row with only one surname filled is rejected here.
        If Length(data("Apellido2")) = 0 Then
            ApplicationService.GenerateError("El Segundo Apellido es un dato obligatorio.")
        End If

        If Length(data("DireccionEspana")) = 0 Then
            ApplicationService.GenerateError("La Dirección Nacional es un dato obligatorio.")
        End If

        If Length(data("CPEspana")) = 0 Then
            ApplicationService.GenerateError("El Código Postal Nacional es un dato obligatorio.")
        End If

        ' The postal code, city and province are required independently of the street address, so
        ' each blank part is reported.
        If Length(data("CiudadEspana")) = 0 Then
            ApplicationService.GenerateError("La Ciudad Nacional es un dato obligatorio.")
        End If

        If Length(data("ProvinciaEspana")) = 0 Then
            ApplicationService.GenerateError("La Provincia Nacional es un dato obligatorio.")
        End If

    End Sub

#End Region

End Class
