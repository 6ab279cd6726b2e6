' Business entity for the tbMntoCentroCoste table. Validation runs the base tasks, then one task
' that checks the IDCentroCoste and DescCentroCoste fields. For a row in Added state, the same
' task then checks its IDCentroCoste value through the shared key routine, against a new instance
' of this class.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports System.Data


Public Class MntoCentroCoste
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region "Constantes"
    Private Const cnEntidad As String = "tbMntoCentroCoste"
#End Region

#Region "Constructores"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#End Region

#Region "Validaciones"
    Protected Overloads Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatos)
    End Sub

    <Task()> Public Shared Sub ValidarDatos(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oParam As New Comunes.DataValidateEntity
        oParam.Campos = New String(1) {}
        oParam.Campos(0) = "IDCentroCoste"
        oParam.Campos(1) = "DescCentroCoste"
        oParam.Data = data
        ProcessServer.ExecuteTask(Of Comunes.DataValidateEntity)(AddressOf Comunes.ValidarDatosClavePrimaria, oParam, services)
        ' Rows in any state other than Added stop after the field check.
        If data.RowState = DataRowState.Added Then
            oParam.Entidad = New MntoCentroCoste
            oParam.ValorKeyField = data("IDCentroCoste")
            ProcessServer.ExecuteTask(Of Comunes.DataValidateEntity)(AddressOf Comunes.ValidarClavePrimaria, oParam, services)
        End If

    End Sub
#End Region

End Class
