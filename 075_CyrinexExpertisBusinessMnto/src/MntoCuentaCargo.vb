' Business entity for the tbMntoCuentaCargo table. After the base validation tasks, it adds one
' task that passes the IDCuentaCargo and DescCuentaCargo fields to the shared field check. For a
' newly added row, that task then passes the IDCuentaCargo value and a new instance of this class
' to the shared key check.
Option Compare Text

Imports System.Data
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Microsoft.VisualBasic.CompilerServices


Public Class MntoCuentaCargo
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper


#Region "Constantes"
    Private Const cnEntidad As String = "tbMntoCuentaCargo"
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
        oParam.Campos(0) = "IDCuentaCargo"
        oParam.Campos(1) = "DescCuentaCargo"
        oParam.Data = data
        ProcessServer.ExecuteTask(Of Comunes.DataValidateEntity)(AddressOf Comunes.ValidarDatosClavePrimaria, oParam, services)
        ' The key check is limited to rows in Added state, and the parameter object from the field
        ' check is reused for it.
        If data.RowState = DataRowState.Added Then
            oParam.Entidad = New MntoCuentaCargo
            oParam.ValorKeyField = data("IDCuentaCargo")
            ProcessServer.ExecuteTask(Of Comunes.DataValidateEntity)(AddressOf Comunes.ValidarClavePrimaria, oParam, services)
        End If

    End Sub
#End Region

End Class
