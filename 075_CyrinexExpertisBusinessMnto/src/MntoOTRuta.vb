' Business entity for tbMntoOTRuta, with one field rule and two row-level checks on the route's
' order type. Editing IDTipoOT triggers a lookup of that value through MntoOTTipo. On validation,
' the ID and description go through the shared check, new rows also get a key check, and a row
' with an empty order type is rejected.
Option Compare Text
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum


Public Class MntoOTRuta
    Inherits BusinessHelper

#Region "Miembros privados de la clase"

    Private Const cnEntidad As String = "tbMntoOTRuta"

#End Region

#Region "Constructor de la clase"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim oRules As New BusinessRules
        ' The rule is keyed by field name, so ValidarTipoOTExiste is bound to IDTipoOT alone and
        ' receives the edited value in data.Value.
        oRules.Add("IDTipoOT", AddressOf ValidarTipoOTExiste)
        Return oRules
    End Function
    <Task()> Public Shared Sub ValidarTipoOTExiste(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' An empty value skips the lookup, so clearing the field passes here.
        ' ValidarTipoOTObligatorio rejects that case when the row is validated.
        If Length(data.Value) > 0 Then
            Dim tabla As DataTable
            ' The lookup uses an equality filter typed as string, so the value is compared as text
            ' against MntoOTTipo's IDTipoOT column.
            tabla = New MntoOTTipo().Filter(New FilterItem("IDTipoOT", FilterOperator.Equal, data.Value, FilterType.String), Nothing, Nothing)
            ' A Nothing result is handled the same way as a table with no matching rows.
            If tabla Is Nothing OrElse tabla.Rows.Count = 0 Then
                ApplicationService.GenerateError("No se ha encontrado el Tipo de OT.")
            End If
        End If
    End Sub
#End Region

#Region "   RegisterValidateTasks"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatos)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarTipoOTObligatorio)
    End Sub

#End Region

#Region "Validación de la entidad"

    '--------------------------------------------------------------------------------
    <Task()> Public Shared Sub ValidarDatos(ByVal data As DataRow, ByVal services As ServiceProvider)
        '--------------------------------------------------------------------------------

        Dim odv As New Comunes.DataValidateEntity

        odv.Campos = New String() {"IDRutaOT", "DescRutaOT"}
        odv.Data = data
        ProcessServer.ExecuteTask(Of Comunes.DataValidateEntity)(AddressOf Comunes.ValidarDatosClavePrimaria, odv, services)

        'Validar el campo Clave Primaria (IDRutaOT)
        If data.RowState = DataRowState.Added Then
            odv.Entidad = New MntoOTRuta
            odv.ValorKeyField = data("IDRutaOT")
            ProcessServer.ExecuteTask(Of Comunes.DataValidateEntity)(AddressOf Comunes.ValidarClavePrimaria, odv, services)
        End If

    End Sub
    <Task()> Public Shared Sub ValidarTipoOTObligatorio(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' This name differs in case from IDTipoOT. DataRow name lookup falls back to a
        ' case-insensitive match, so the same column is read.
        If Length(data("IdTipoOT")) = 0 Then
            ApplicationService.GenerateError("El Tipo OT es Obligatorio.")
        End If
    End Sub
#End Region


End Class
