' Maintains control lines of miscellaneous items that belong to a project header, with updates
' delegated to the ObraCabecera business object. New rows get an autonumeric key. Deleting a row
' runs a fixed chain: refuse grouped or accounted lines, call
' GeneralObras.ActualizarAlbaranCompra, delete and mark the row, then send the deleted table
' through the header's update package. Business rules react to changes of project, work, item and
' amount by clearing dependent fields and linking a budget line when exactly one match exists.
Option Compare Text

#Region "Imports"

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio

#End Region

Public Class ObraVariosControl
    Inherits BusinessHelper

#Region "Constantes"

    ''' <summary>
    ''' Entity name handed to the base BusinessHelper by the constructor.
    ''' </summary>
    Private Const cnEntidad As String = "tbObraVariosControl"

#End Region

#Region "Constructores"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region "Propiedades"

    ''' <summary>
    ''' Returns a new ObraCabecera business object as the one that updates of these lines are
    ''' delegated to.
    ''' </summary>
    Public Overrides ReadOnly Property UpdateDelegatedOn() As BusinessHelper
        Get
            Return CreateBusinessObject("ObraCabecera")
        End Get
    End Property

#End Region

#Region "Addnew"
    Protected Overloads Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
        MyBase.RegisterAddnewTasks(addnewProcess)

        ' Added after the base registration, so the default values are filled after the base
        ' addnew tasks.
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarClavePrimaria, data, services)
    End Sub

    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Overwrites any key already in the row with a fresh value from AdminData.GetAutoNumeric.
        data("IDLineaVariosControl") = AdminData.GetAutoNumeric
    End Sub

#End Region

#Region " Delete "

    Protected Overloads Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)

        ' The two checks are registered ahead of the tasks that change data, so they run before
        ' the albaran update, the row delete and the header refresh.
        deleteProcess.AddTask(Of DataRow)(AddressOf ValidarParteAgrupadoVarios)
        deleteProcess.AddTask(Of DataRow)(AddressOf ComprobarContabilizado)
        deleteProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ActualizarAlbaranCompra)
        deleteProcess.AddTask(Of DataRow)(AddressOf Cyrinex.Expertis.Business.General.Comunes.DeleteEntityRow)
        deleteProcess.AddTask(Of DataRow)(AddressOf Cyrinex.Expertis.Business.General.Comunes.MarcarComoEliminado)
        deleteProcess.AddTask(Of DataRow)(AddressOf ActualizarCabecera)
    End Sub

    <Task()> Public Shared Sub ValidarParteAgrupadoVarios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' When the table has no such column the check is skipped and deletion goes ahead.
        If data.Table.Columns.Contains("IDParteAgrupadoVarios") Then
            If Length(data("IDParteAgrupadoVarios")) > 0 Then
                ApplicationService.GenerateError("No se puede borrar la línea. Forma parte de un Parte Agrupado.")
            End If
        End If
    End Sub

    <Task()> Public Shared Sub ComprobarContabilizado(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Contabilizado must hold a value convertible to Boolean; a DBNull in it cannot be cast.
        If CType(data("Contabilizado"), Boolean) Then
            ApplicationService.GenerateError("No se puede borrar esta línea. Está Contabilizada.")
        End If
    End Sub

    <Task()> Public Shared Sub ActualizarCabecera(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim obra As New ObraCabecera
        ' Loads the header by IdObra and wraps it in an UpdatePackage. The whole table of the
        ' deleted row is attached under the key "ObraVariosControl", not only the single row.
        Dim dt As DataTable = obra.SelOnPrimaryKey(data("IdObra"))
        Dim up As New UpdatePackage(dt)

        up.DeletedData("ObraVariosControl") = data.Table

        BusinessHelper.UpdatePackage(up)
    End Sub

#End Region
 
#Region " Validate "

    Protected Overloads Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)

        ' GeneralObras.ValidarIDObra is the only check added on top of the base validation.
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDObra)
    End Sub

#End Region

#Region " Business Rules "

    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules
        ' Each handler writes the new value into the row itself before adjusting dependent fields.
        GetBusinessRules = New Cyrinex.Expertis.Engine.BE.BusinessRules
        GetBusinessRules.Add("IDObra", AddressOf CambioIDObra)
        GetBusinessRules.Add("IDTrabajo", AddressOf CambioIDTrabajo)
        GetBusinessRules.Add("IDVarios", AddressOf CambioVarios)

        GetBusinessRules.Add("ImpRealVariosA", AddressOf CambioImporte)

    End Function

    <Task()> Public Shared Sub CambioIDObra(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        ' Work, work code and budget line depend on the project, so they are cleared on any
        ' change, including clearing the project.
        data.Current("IDTrabajo") = DBNull.Value
        data.Current("CodTrabajo") = DBNull.Value
        data.Current("IDLineaVarios") = DBNull.Value
        ' The value is already written to the row before this existence check raises its error.
        If Length(data.Current("IDObra")) Then
            Dim dtObra As DataTable = CreateBusinessObject("ObraCabecera").SelOnPrimaryKey(data.Current("IDObra"))
            If dtObra Is Nothing OrElse dtObra.Rows.Count = 0 Then
                ApplicationService.GenerateError("El Proyecto | no existe.", Quoted(data.Value))
            End If
        End If
    End Sub

    <Task()> Public Shared Sub CambioIDTrabajo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        'Borrar la Línea de Presupuesto.
        data.Current("IDLineaVarios") = DBNull.Value
        ' An emptied IDTrabajo only clears the budget line link; no lookup is done.
        If Length(data.Current(data.ColumnName)) > 0 Then
            Dim dtT As DataTable = AdminData.GetData("tbObraTrabajo" _
                                                     , New NumberFilterItem("IDTrabajo", data.Current(data.ColumnName)))
            If dtT Is Nothing OrElse dtT.Rows.Count = 0 Then
                ApplicationService.GenerateError("El Trabajo '|' no existe.", data.Value)
            Else
                ' ComprobarTTerminado returns rows carrying IDObra and NObra, which fill the
                ' header only when the row has no project yet.
                Dim dtV As DataTable = ProcessServer.ExecuteTask(Of DataRow, DataTable)(AddressOf GeneralObras.ComprobarTTerminado, dtT.Rows(0), services)
                If Not dtV Is Nothing AndAlso dtV.Rows.Count > 0 Then
                    If Length(data.Current("IDObra")) = 0 Then
                        'Si no tenemos cabecera se la montamos para que no nos repercuta en las líneas.
                        data.Current("IDObra") = dtV.Rows(0).Item("IDObra")
                        data.Current("NObra") = dtV.Rows(0).Item("NObra")
                    End If
                    data.Current = ProcessServer.ExecuteTask(Of IPropertyAccessor, IPropertyAccessor)(AddressOf ComprobarLineasVarios, data.Current, services)
                End If
            End If
        End If
    End Sub

    <Task()> Public Shared Function ComprobarLineasVarios(ByVal current As IPropertyAccessor, ByVal services As ServiceProvider) As IPropertyAccessor
        ' Links a budget line only when a work is set and no link exists yet. The filter is on
        ' IDTrabajo and, if present, IDVarios. For example, two ObraVarios rows match work 10 and
        ' item X: nothing is linked. Exactly one matches: its IDLineaVarios is copied.
        If Length(current("IDTrabajo")) > 0 And Length(current("IDLineaVarios")) = 0 Then
            Dim dtVT As DataTable
            Dim f As New Filter
            f.Add(New NumberFilterItem("IDTrabajo", current("IDTrabajo")))
            If Length(current("IDVarios")) > 0 Then
                f.Add(New StringFilterItem("IDVarios", current("IDVarios")))
            End If
            dtVT = New ObraVarios().Filter(f)
            If Not dtVT Is Nothing AndAlso dtVT.Rows.Count > 0 Then
                If dtVT.Rows.Count = 1 Then
                    current("IDLineaVarios") = dtVT.Rows(0).Item("IDLineaVarios")
                End If
            End If
        End If
        Return current
    End Function

    <Task()> Public Shared Sub CambioVarios(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        If Length(data.Value) > 0 Then
            Dim dr As DataRow = New Varios().GetItemRow(data.Value)
            data.Current("DescVarios") = dr("DescVarios")
            ' The link is cleared before it is recomputed, so a line that matched the previous
            ' item is not kept.
            data.Current("IDLineaVarios") = DBNull.Value
            data.Current = ProcessServer.ExecuteTask(Of IPropertyAccessor, IPropertyAccessor)(AddressOf ComprobarLineasVarios, data.Current, services)
        Else
            ' Clearing the item clears both its description and the budget line link.
            data.Current("DescVarios") = DBNull.Value
            data.Current("IDLineaVarios") = DBNull.Value
        End If
    End Sub

    <Task()> Public Shared Sub CambioImporte(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Checks the value before writing it into the row.
        If Not IsNumeric(data.Value) Then ApplicationService.GenerateError("Campo no numérico.")
        ' IsNumeric is False for DBNull and for an empty string, so clearing the amount also
        ' raises the error.
        data.Current(data.ColumnName) = data.Value
    End Sub

#End Region


End Class
