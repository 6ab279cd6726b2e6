' Business entity for the tbMntoOTPrioridad table. The constructor binds the base helper to that
' table name. The validation override adds one row-level task after the base class's own tasks.
' Option Compare Text makes string comparisons in this file ignore case.
Option Compare Text
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum


Public Class MntoOTPrioridad
    Inherits BusinessHelper

#Region "Miembros privados de la clase"

    Private Const cnEntidad As String = "tbMntoOTPrioridad"

#End Region

#Region "Constructor de la clase"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region "   RegisterValidateTasks"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)

        ' Registered after the base call, so ValidarDatos is added alongside the base tasks rather
        ' than replacing them.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatos)

    End Sub

#End Region

#Region "Validación de la entidad"

    '--------------------------------------------------------------------------------
    <Task()> Public Shared Sub ValidarDatos(ByVal data As DataRow, ByVal services As ServiceProvider)
        '--------------------------------------------------------------------------------

        Dim odv As New Comunes.DataValidateEntity

        ' Both columns go to the shared check for every row state, while the key check below runs
        ' only for new rows.
        odv.Campos = New String() {"IDPrioridad", "DescPrioridad"}
        odv.Data = data
        ProcessServer.ExecuteTask(Of Comunes.DataValidateEntity)(AddressOf Comunes.ValidarDatosClavePrimaria, odv, services)

        'Validar el campo Clave Primaria (IDPrioridad)
        If data.RowState = DataRowState.Added Then
            odv.Entidad = New MntoOTPrioridad
            odv.ValorKeyField = data("IDPrioridad")
            ProcessServer.ExecuteTask(Of Comunes.DataValidateEntity)(AddressOf Comunes.ValidarClavePrimaria, odv, services)
        End If

    End Sub

#End Region


End Class
