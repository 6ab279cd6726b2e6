' Holds two business helpers for maintenance work orders, each bound to its table by the name
' passed to the base constructor. MntoOTDefectoOT checks the IDDefecto field by passing it with a
' MntoDefecto entity to the shared mandatory-field check. MntoOTEstado requires IDEstadoOT and
' DescEstadoOT, looks up the primary key only for newly added rows, and can report whether a state
' counts as closing. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine

Public Class MntoOTDefectoOT
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbMntoOTDefectoOT"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules
        Dim rules As New Cyrinex.Expertis.Engine.BE.BusinessRules

        ' The same ValidarDefecto routine is bound here as a field rule for IDDefecto and is also
        ' registered below as a row validation task.
        rules.Add("IDDefecto", AddressOf ValidarDefecto)

        Return rules
    End Function

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        ' The base tasks are registered first, so they run before this check.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDefecto)

    End Sub

    <Task()> Public Shared Sub ValidarDefecto(ByVal data As Object, ByVal services As ServiceProvider)
        Dim vo As New Comunes.DataValidateEntity

        ' ReDim with upper bound 0 gives a one-element field list.
        ReDim vo.Campos(0)
        vo.Campos(0) = "IDDefecto"
        vo.Data = data
        vo.Entidad = New MntoDefecto
        ProcessServer.ExecuteTask(Of Comunes.DataValidateEntity)(AddressOf Comunes.ValidarExisteCampoObligatorio, vo, services)
    End Sub

End Class

Public Class MntoOTEstado
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbMntoOTEstado"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatos)

    End Sub

    <Task()> Public Shared Sub ValidarDatos(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim vo As New Comunes.DataValidateEntity
        ' An upper bound of 1 gives two slots, one for each required field.
        ReDim vo.Campos(1)
        vo.Campos(0) = "IDEstadoOT"
        vo.Campos(1) = "DescEstadoOT"
        vo.Data = data
        ProcessServer.ExecuteTask(Of Comunes.DataValidateEntity)(AddressOf Comunes.ValidarDatosClavePrimaria, vo, services)

        ' Only rows in the Added state get the duplicate-key lookup; modified or unchanged rows
        ' skip it.
        If data.RowState = DataRowState.Added Then
            vo.Entidad = New MntoOTEstado
            vo.ValorKeyField = CStr(data("IDEstadoOT"))
            ProcessServer.ExecuteTask(Of Comunes.DataValidateEntity)(AddressOf Comunes.ValidarClavePrimaria, vo, services)
        End If
    End Sub

    ''' <summary>
    ''' Returns True when at least one state row matches the given ID with Cierre equal to 1; an
    ''' unknown ID or a non-closing state returns False.
    ''' </summary>
    <Task()> Public Shared Function ComprobarEstadoCerrado(ByVal StrIDEstado As String, ByVal services As ServiceProvider) As Boolean
        Dim dtMnt As DataTable
        Dim f As New Filter
        f.Add("IDEstadoOT", FilterOperator.Equal, StrIDEstado)
        f.Add("Cierre", FilterOperator.Equal, 1)
        dtMnt = New MntoOTEstado().Filter(f, Nothing, Nothing)
        Return CType(IIf(dtMnt.Rows.Count > 0, True, False), Boolean)
    End Function

End Class
