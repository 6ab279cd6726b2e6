' Validates rows of the billing master entity "tbMaestroFacturacion" through the engine's
' business-helper validation pipeline. The constructor binds the helper to that entity, and
' RegisterValidateTasks adds two row checks after the base class's own tasks. The first check
' requires a code and a description, and the second rejects a new row whose code is already
' stored.
Option Compare Text
Option Strict Off
Option Explicit On

#If Not PocketPC Then
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
#End If
Public Class Facturacion
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbMaestroFacturacion"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "Eventos del Negocio"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)

        ' The tasks run on each DataRow in registration order, so the mandatory-field check
        ' precedes the duplicate-key lookup.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)

    End Sub

#End Region

#Region "Validar Datos Negocio"
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDFacturacion")) = 0 Then
            ApplicationService.GenerateError("Él código es un dato obligatorio.")
        End If

        If Length(data("DescFacturacion")) = 0 Then
            ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
        End If
    End Sub

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only rows in the Added state are checked, because a modified row that is already saved
        ' would find itself by its own key.
        If data.RowState = DataRowState.Added Then
            Dim dt As DataTable
            ' A fresh helper instance queries storage by the code, and any returned row means that
            ' code is already taken.
            dt = New Facturacion().SelOnPrimaryKey(data("IDFacturacion"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("El Código introducido ya existe.")
            End If
        End If
        
    End Sub

#End Region

End Class
