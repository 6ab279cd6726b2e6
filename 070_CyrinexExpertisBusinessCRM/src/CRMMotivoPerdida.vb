' Defines the business entity over tbCRMMotivoPerdida and registers two checks after the base
' helper's own validation tasks: one for required fields and one for duplicate keys.
' IDMotivoPerdida and DescMotivoPerdida must both be non-empty. A new row whose IDMotivoPerdida
' already exists in the table is reported with a generic message that does not name the code.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.BE.ApplicationService
Imports Cyrinex.Expertis.Engine.DN.DNApplicationService
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.FinancialManagement
Imports Cyrinex.Expertis.Engine.Enumerados
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.ObjectTranslation

Public Class CRMMotivoPerdida
    Inherits BusinessHelper

#Region " Código generado por el Asistente para tipos de negocios "

    Private Const cnEntidad As String = "tbCRMMotivoPerdida"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub


    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IDMotivoPerdida")) = 0 Then
            ApplicationService.GenerateError("Motivo Pérdida es un dato obligatorio.")
        End If

        If Length(data("DescMotivoPerdida")) = 0 Then
            ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
        End If

    End Sub

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' The duplicate lookup runs only for added rows, since an existing row would match its own
        ' stored key.
        If data.RowState = DataRowState.Added Then
            Dim dt As DataTable
            Dim bo As New CRMMotivoPerdida
            ' The method is Shared and has no instance to query through, so a fresh instance is
            ' created for the lookup.
            dt = bo.SelOnPrimaryKey(data("IDMotivoPerdida"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("El Código introducido ya existe.")
            End If
        End If

    End Sub

#End Region

End Class
