' Keeps the characteristics assigned to a configured table. Deleting one also deletes the
' CfgTablaLinea rows stored for the same table and characteristic. Setting IDCaracteristica fills
' DescCaracteristica from Caracteristica.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio

Public Class CfgTablaCaracteristica
    Inherits BusinessHelper

#Region "Propiedades"
    Private Const cnEntidad As String = "tbCfgTablaCaracteristica"
#End Region

#Region "Constructores"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#End Region

#Region "Validar y Borrar"

    ''' <summary>
    ''' The cascade is added after the base delete tasks.
    ''' </summary>
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As BusinessProcesses.Process)

        MyBase.RegisterDeleteTasks(deleteProcess)

        deleteProcess.AddTask(Of DataRow)(AddressOf EliminarRegistro)

    End Sub

    ''' <summary>
    ''' Matches the lines on both IDTabla and IDCaracteristica of the deleted row, and calls Delete
    ''' only when at least one line exists.
    ''' </summary>
    <Task()> Public Shared Sub EliminarRegistro(ByVal data As DataRow, ByVal services As ServiceProvider)

        '*************************************************
        '*  Borramos los valores existentes en la línea
        '*************************************************
        Dim dt As DataTable
        Dim Filter1 As New Filter
        Filter1.Add(New StringFilterItem("IDTabla", data("IDTabla")))
        Filter1.Add(New StringFilterItem("IDCaracteristica", data("IDCaracteristica")))
        With New CfgTablaLinea
            dt = .Filter(Filter1)
            If dt.Rows.Count > 0 Then .Delete(dt)
        End With

    End Sub

#End Region

#Region "Business Rules"

    Public Overrides Function GetBusinessRules() As Engine.BE.BusinessRules

        GetBusinessRules = New BusinessRules()
        GetBusinessRules.Add("IDCaracteristica", AddressOf CambioIDCaracteristica)

    End Function

    ''' <summary>
    ''' The value is stored first. DescCaracteristica is then copied from the matching
    ''' Caracteristica row, or set to DBNull when the value is empty or has no match, so no stale
    ''' description remains.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDCaracteristica(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        '*************************************************
        '*  Compruebo que la Caracteristica exista
        '*************************************************
        data.Current(data.ColumnName) = data.Value
        If Length(data.Current("IDCaracteristica")) > 0 Then
            Dim dt As DataTable = New Negocio.Caracteristica().SelOnPrimaryKey(data.Current("IDCaracteristica"))
            If dt.Rows.Count > 0 Then
                data.Current("DescCaracteristica") = dt.Rows(0)("DescCaracteristica")
            Else
                data.Current("DescCaracteristica") = DBNull.Value
            End If
        Else
            data.Current("DescCaracteristica") = DBNull.Value
        End If

    End Sub

#End Region

End Class
