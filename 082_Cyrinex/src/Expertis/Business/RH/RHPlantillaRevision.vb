' Business entity for template revisions in tbRHPlantillaRevision, hooking tasks into the
' framework's add-new, validate, update and delete processes. A new row gets an IDPlantillaRev
' from AdminData.GetAutoNumeric when it is created, and again on save if it is still empty.
' Deleting a revision repoints the parent template's IDPlantillaRevUlt to the highest-numbered
' earlier revision, or to 0 when none is left. Validation requires the template, the revision
' number and the date.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.ValidateHelper


Namespace Expertis.Business.RH
Public Class RHPlantillaRevision
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbRHPlantillaRevision"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)

        ' Registered after the base class's delete tasks.
        deleteProcess.AddTask(Of DataRow)(AddressOf RestaurarUltimaRevision)
    End Sub

    <Task()> Public Shared Sub RestaurarUltimaRevision(ByVal dtrSource As DataRow, ByVal services As ServiceProvider)
        ' The parent template is read by the deleted row's IDPlantilla, and if it is not found
        ' nothing is changed.
        Dim dtPlantilla As DataTable = New RHPlantillaCabecera().SelOnPrimaryKey(dtrSource("IDPlantilla"))
        If Not dtPlantilla Is Nothing AndAlso dtPlantilla.Rows.Count > 0 Then
            'Se restaura la última plantilla.
            Dim filtro As New Filter
            filtro.Add(New StringFilterItem("IDPlantilla", dtrSource("IDPlantilla")))
            ' Candidates are revisions of the same template with a smaller IDPlantillaRev. Sorted
            ' by NumRev descending, the first row is the highest-numbered of them. For example,
            ' deleting IDPlantillaRev 9 while 5 (NumRev 1) and 8 (NumRev 2) exist points the
            ' template at 8.
            filtro.Add(New NumberFilterItem("IDPlantillaRev", FilterOperator.LessThan, dtrSource("IDPlantillaRev")))
            Dim dtUltimaRev As DataTable = New RHPlantillaRevision().Filter(filtro, "NumRev DESC", Nothing)
            If Not dtUltimaRev Is Nothing AndAlso dtUltimaRev.Rows.Count > 0 Then
                dtPlantilla.Rows(0)("IDPlantillaRevUlt") = dtUltimaRev.Rows(0)("IDPlantillaRev")
            Else
                '//si no se ha realizado ninguna revisión, poner el IDPlantillaRevUlt = 0
                dtPlantilla.Rows(0)("IDPlantillaRevUlt") = 0
            End If
            ' Writes the changed IDPlantillaRevUlt back to the template table.
            BusinessHelper.UpdateTable(dtPlantilla)
        End If
    End Sub
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Each of the three fields is tested for length, so a null and an empty value both raise
        ' the error.
        If Length(data("IDPlantilla")) = 0 Then
            ApplicationService.GenerateError("La plantilla es un dato obligatorio.")
        End If
        If Length(data("NumRev")) = 0 Then
            ApplicationService.GenerateError("El Nº de revisión es un dato obligatorio.")
        End If
        If Length(data("FechaRevision")) = 0 Then
            ApplicationService.GenerateError("La Fecha es un dato obligatorio.")
        End If
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only added rows with an empty key get a number. A key already set by
        ' AsignarValoresPredeterminados is kept, and modified rows never get a new one.
        If data.RowState = DataRowState.Added AndAlso Length(data("IDPlantillaRev")) = 0 Then
            data("IDPlantillaRev") = AdminData.GetAutoNumeric
        End If
    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
        MyBase.RegisterAddnewTasks(addnewProcess)

        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Runs AsignarValoresPredeterminados through ProcessServer rather than calling it
        ' directly.
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValoresPredeterminados, data, services)
    End Sub

    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Overwrites IDPlantillaRev unconditionally with a fresh number.
        data("IDPlantillaRev") = AdminData.GetAutoNumeric
    End Sub
End Class
End Namespace
