' Business object for tbOficinaContable whose save validation requires nine fields. These are the
' identifier, description, name, both surnames, and the national address, postal code, city and
' province. RegisterValidateTasks appends a single task after the inherited ones. That task calls
' GenerateError with a field-specific message for each value whose Length is 0.
Option Strict On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class OficinaContable
    Inherits BusinessHelper

#Region " Constantes"

    Private Const cnEntidad As String = "tbOficinaContable"

#End Region

#Region " Constructores "

    Public Sub New()
        ' The entity name is handed to the BusinessHelper base, which this class relies on for
        ' everything except validation.
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region " Métodos replicados "

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)

        ' Inherited tasks are registered before the required-fields task.
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)

    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' There is no RowState test here, unlike in the Analitica classes. The checks therefore
        ' apply to every row the process passes in, and an edit that empties a field is reported
        ' as well.
        If Length(data("IDOficinaContable")) = 0 Then
            ApplicationService.GenerateError("La Oficina Contable es un dato obligatorio.")
        End If

        If Length(data("DescOficinaContable")) = 0 Then
            ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
        End If

        If Length(data("Nombre")) = 0 Then
            ApplicationService.GenerateError("El nombre es un dato obligatorio.")
        End If

        If Length(data("Apellido1")) = 0 Then
            ApplicationService.GenerateError("El Primer Apellido es un dato obligatorio.")
        End If

        If Length(data("Apellido2")) = 0 Then
            ApplicationService.GenerateError("El Segundo Apellido es un dato obligatorio.")
        End If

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
