' Defines the business entity over tbCRMIncidenciaClasificacion and adds two row checks after the
' base helper's own validation tasks. Each row must carry both IDClasificacion and
' DescClasificacion. A newly added row is reported when its IDClasificacion already exists in the
' table. Option Compare Text makes string comparisons in this file case-insensitive.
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

Public Class CRMIncidenciaClasificacion
    Inherits BusinessHelper

#Region " Código generado por el Asistente para tipos de negocios "

    Private Const cnEntidad As String = "tbCRMIncidenciaClasificacion"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub


    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IDClasificacion")) = 0 Then
            ApplicationService.GenerateError("Clasificación es un dato obligatorio.")
        End If

        If Length(data("DescClasificacion")) = 0 Then
            ApplicationService.GenerateError("Desc. Clasificación es un dato obligatorio.")
        End If

    End Sub

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Only new rows are looked up, because a modified row that is already stored would find
        ' itself under its own key and be reported as a duplicate.
        If data.RowState = DataRowState.Added Then
            Dim dt As DataTable
            Dim bo As New CRMIncidenciaClasificacion
            dt = bo.SelOnPrimaryKey(data("IDClasificacion"))
            ' A non-empty result means the key is taken, and the message names the clashing
            ' IDClasificacion.
            If IsNothing(dt) = False AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("La Clasificación {0} ya existe.", data("IDClasificacion"))
            End If
        End If

    End Sub

#End Region

End Class
