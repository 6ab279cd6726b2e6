' Business entity for the tbMntoCategoriaActivo table. It adds one validation task after the base
' ones. The task checks the IDCategoriaActivo and DescCategoriaActivo fields through the shared
' Comunes routine, then checks the key of newly added rows against a new instance of this class.
' No column rules are attached here.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports System.Data

Public Class MntoCategoriaActivo
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper


#Region "Constantes"
    Private Const cnEntidad As String = "tbMntoCategoriaActivo"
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
        ' Two slots: the key column first, then its description column.
        oParam.Campos = New String(1) {}
        oParam.Campos(0) = "IDCategoriaActivo"
        oParam.Campos(1) = "DescCategoriaActivo"
        oParam.Data = data
        ProcessServer.ExecuteTask(Of Comunes.DataValidateEntity)(AddressOf Comunes.ValidarDatosClavePrimaria, oParam, services)
        ' Rows that are modified rather than added skip the key check and get only the field check
        ' above.
        If data.RowState = DataRowState.Added Then
            oParam.Entidad = New MntoCategoriaActivo
            oParam.ValorKeyField = data("IDCategoriaActivo")
            ProcessServer.ExecuteTask(Of Comunes.DataValidateEntity)(AddressOf Comunes.ValidarClavePrimaria, oParam, services)
        End If

    End Sub

#End Region

End Class
