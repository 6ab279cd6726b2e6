' Holds the payment-schedule lines of a unit type in tbObraPromoTipoLocalVencimiento. On update,
' each added or modified line without an IDTipoLocalVencimiento is given an autonumeric. The
' amount and IVA rules copy the instalment amount into ImpVentaA before calling
' GeneralObras.AplicarIva, so the tax is worked out on that instalment. Updates are delegated to
' ObraCabecera.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.DAL.AdminData
Imports Cyrinex.Expertis.Engine.DAL.SQLGenerator
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class ObraPromoTipoLocalVencimiento
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbObraPromoTipoLocalVencimiento"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ' Para que, al actualizar por detras, actualice las Ventas de esta obra
    Public Overrides ReadOnly Property UpdateDelegatedOn() As BusinessHelper
        Get
            Return BusinessHelper.CreateBusinessObject("ObraCabecera")
        End Get
    End Property

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        ' Registered after the base tasks, so it runs for each row after them.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarAutonumerico)
    End Sub

    ''' <summary>
    ''' An ID that is already set is kept, and unchanged or deleted rows are skipped.
    ''' </summary>
    <Task()> Friend Shared Sub AsignarAutonumerico(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
            If Length(data("IDTipoLocalVencimiento")) = 0 Then
                data("IDTipoLocalVencimiento") = AdminData.GetAutoNumeric
            End If
        End If
    End Sub

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim rules As New BusinessRules

        rules.Add("ImpVencimientoA", AddressOf CambioImporte)
        rules.Add("IDTipoIVA", AddressOf CambioTipoIVA)

        Return rules
    End Function

    ''' <summary>
    ''' An empty value is ignored, and the row keeps its previous amount.
    ''' </summary>
    <Task()> Public Shared Sub CambioImporte(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            ' ImpVentaA is set to the instalment amount so that AplicarIva computes tax on that
            ' amount.
            data.Current("ImpVentaA") = data.Value
            data.Current(data.ColumnName) = data.Value
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.AplicarIva, data.Current, services)
        End If
    End Sub

    <Task()> Public Shared Sub CambioTipoIVA(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            ' The current instalment amount is used here, because only the IVA type is changing.
            data.Current("ImpVentaA") = data.Current("ImpVencimientoA")
            data.Current(data.ColumnName) = data.Value
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.AplicarIva, data.Current, services)
        End If
    End Sub

End Class
