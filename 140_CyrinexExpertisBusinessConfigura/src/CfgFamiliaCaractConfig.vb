' Business object for the characteristics assigned to a configuration family, stored in
' tbCfgFamiliaCaractConfig. On save, after the shared update and mark-as-updated tasks, a newly
' added characteristic of enumerated type gets its values generated through
' CfgFamiliaCaracteristicaValor. On delete, the characteristic's values for that family are
' removed first. The row is then marked as deleted and the family's remaining characteristics are
' reordered by OrdenAplicacion. Field rules check the default value, a numeric minimum and
' maximum, and a non-zero OrdenAplicacion.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General

Public Class CfgFamiliaCaractConfig
    Inherits BusinessHelper

#Region "Constructor"

    Shadows Const cnEntidad As String = "tbCfgFamiliaCaractConfig"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region 'Constructor

#Region "Registrar Actualizaciones"

    ''' <summary>
    ''' Tasks run in registration order after the base class's tasks. GenerarCaractValor therefore
    ''' receives the row only after UpdateEntityRow and MarcarComoActualizado have handled it.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf Comunes.UpdateEntityRow)
        updateProcess.AddTask(Of DataRow)(AddressOf Comunes.MarcarComoActualizado)

        updateProcess.AddTask(Of DataRow)(AddressOf GenerarCaractValor)
    End Sub

    ''' <summary>
    ''' Handles only rows still in Added state, and reads TipoValor from the characteristic's master
    ''' record. For Enumerado, the row is copied with ImportRow, which keeps its values and
    ''' RowState, into a table obtained from AddNew, because GeneraCaracteristicasValor takes a
    ''' DataTable.
    ''' </summary>
    <Task()> Public Shared Sub GenerarCaractValor(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            Dim oTblCerateristica As DataTable = New CfgFamiliaCaractConfig().AddNew

            Dim drCaracteristica As DataRow

            drCaracteristica = New Negocio.Caracteristica().GetItemRow(data("IDCaracteristica"))

            If drCaracteristica("TipoValor") = enumTipoValor.Enumerado Then
                oTblCerateristica.ImportRow(data)

                ProcessServer.ExecuteTask(Of DataTable)(AddressOf CfgFamiliaCaracteristicaValor.GeneraCaracteristicasValor, oTblCerateristica, services)
            End If

        End If

    End Sub

#End Region

#Region "Registrar Borrados"

    ''' <summary>
    ''' Values are deleted before the row is marked and the family is reordered. ReOrdenar's
    ''' NotEqual filter leaves out the characteristic being removed.
    ''' </summary>
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf EliminarRegistro)
        deleteProcess.AddTask(Of DataRow)(AddressOf Comunes.MarcarComoEliminado)
        deleteProcess.AddTask(Of DataRow)(AddressOf ReOrdenar)
    End Sub

    ''' <summary>
    ''' Deletes every CfgFamiliaCaracteristicaValor row that matches both the family and the
    ''' characteristic. Values of the same characteristic in other families are untouched.
    ''' </summary>
    <Task()> Public Shared Sub EliminarRegistro(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oFil As New Filter
        oFil.Add(New StringFilterItem("IDFamiliaConfiguracion", data("IDFamiliaConfiguracion")))
        oFil.Add(New StringFilterItem("IDCaracteristica", data("IDCaracteristica")))
        Dim oCaractValor As New CfgFamiliaCaracteristicaValor
        Dim ds As DataTable
        ds = oCaractValor.Filter(oFil)
        oCaractValor.Delete(ds)
    End Sub

    ''' <summary>
    ''' Loads the family's other characteristics sorted by OrdenAplicacion descending and passes
    ''' them to Ordenar together with the deleted row. The update is skipped when no other
    ''' characteristics exist or when Ordenar returns Nothing.
    ''' </summary>
    <Task()> Public Shared Sub ReOrdenar(ByVal dr As DataRow, ByVal services As ServiceProvider)
        If Not dr Is Nothing Then

            Dim oFilter As Filter = New Filter
            oFilter.Add(New StringFilterItem("IDCaracteristica", FilterOperator.NotEqual, dr("IDCaracteristica")))
            oFilter.Add(New StringFilterItem("IDFamiliaConfiguracion", dr("IDFamiliaConfiguracion")))

            Dim oBoFamiliaCaractValor As New CfgFamiliaCaractConfig
            Dim dt As DataTable
            dt = oBoFamiliaCaractValor.Filter(oFilter, "OrdenAplicacion DESC")

            If dt.Rows.Count > 0 Then
                dt = Ordenar(dr, dt)

                If Not dt Is Nothing Then oBoFamiliaCaractValor.Update(dt)
            End If
        End If

    End Sub

#End Region

#Region "Reglas de negocio"

    ''' <summary>
    ''' ValorMin and ValorMax share one handler, which tells them apart through data.ColumnName.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules
        Dim oBrl As New BusinessRules

        oBrl.Add("ValorPredeterminado", AddressOf CambioValorPredeterminado)
        oBrl.Add("ValorMin", AddressOf CambioValorMinMax)
        oBrl.Add("ValorMax", AddressOf CambioValorMinMax)
        oBrl.Add("OrdenAplicacion", AddressOf CambioOrdenAplicacion)
        Return oBrl
    End Function

    ''' <summary>
    ''' The ContainsKey check lets this run on records that have no Obligatoria column. A non-empty
    ''' IDCaracteristica forces Obligatoria to True, while clearing the characteristic leaves
    ''' Obligatoria as it was.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDCaracteristica(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        If Length(data.Current("IDCaracteristica")) > 0 AndAlso data.Current.ContainsKey("Obligatoria") Then
            data.Current("Obligatoria") = True
        End If
    End Sub

    <Task()> Public Shared Sub CambioValorPredeterminado(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value

        If Length(data.Current("ValorPredeterminado")) > 0 Then
            ValidaValorPredeterminado(data.Current, data.Context)
        End If
    End Sub

    ''' <summary>
    ''' Empty input is accepted without checks. A non-numeric entry such as abc reaches
    ''' GenerateError before ValidaValores is called with the column name and no context.
    ''' </summary>
    <Task()> Public Shared Sub CambioValorMinMax(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value

        If Length(data.Current(data.ColumnName)) > 0 Then
            If Not IsNumeric(data.Current(data.ColumnName)) Then
                ApplicationService.GenerateError("Campo no numérico.")
            End If

            ValidaValores(data.ColumnName, data.Current, Nothing)
        End If
    End Sub

    <Task()> Public Shared Sub CambioOrdenAplicacion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value

        ' Nz turns a null OrdenAplicacion into 0, so a cleared field and an explicit 0 both reach
        ' GenerateError. A value such as -1 passes this check.
        If Nz(data.Current("OrdenAplicacion"), 0) = 0 Then
            ApplicationService.GenerateError("Orden Aplicación no puede tomar valor cero.")
        End If

    End Sub

#End Region
End Class
