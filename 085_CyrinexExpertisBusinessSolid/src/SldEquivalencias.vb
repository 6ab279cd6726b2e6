' Business helper for tbSldEquivalencias rows that adds an ID-assigning task to the addnew and
' update processes and a required-field check to validation. Each task is registered after the
' base class's own tasks. Validation problems are raised as errors through ApplicationService.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DB
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE

Public Class SldEquivalencias
    Inherits BusinessHelper

    ''' <summary>
    ''' Entity name passed to the base constructor.
    ''' </summary>
    Private Const cnEntidad As String = "tbSldEquivalencias"

    Public Sub New()
        MyBase.New((cnEntidad))
    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        Dim t As Task(Of DataRow) = AddressOf AsignarIdentificador
        addnewProcess.AddTask(Of DataRow)(t)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        Dim t As Task(Of DataRow) = AddressOf ValidarDatosObligatorios
        validateProcess.AddTask(Of DataRow)(t)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("SolidField")) = 0 Then
            ApplicationService.GenerateError("Debe indicar el Identificador Solid.")
        End If
        ' A null TipoElementoXML becomes -1, so both a missing value and a stored -1 fail this
        ' check.
        If Nz(data("TipoElementoXML"), -1) = -1 Then
            ApplicationService.GenerateError("Debe indicar el Tipo de Elemento de Solid.")
        End If
        ' The Solid and Expertis attribute fields must be filled together; both empty passes.
        If Length(data("SolidFieldAttr")) > 0 AndAlso Length(data("ExpertisFieldAttr")) = 0 Then
            ApplicationService.GenerateError("Debe indicar las equivalencias de los atributos de Solid en Expertis.")
        End If
        If Length(data("ExpertisFieldAttr")) > 0 AndAlso Length(data("SolidFieldAttr")) = 0 Then
            ApplicationService.GenerateError("Debe indicar las equivalencias de los campos de Expertis en los atributos de Solid.")
        End If
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        ' Also registered on update, so rows still lacking an ID get one here.
        Dim t As Task(Of DataRow) = AddressOf AsignarIdentificador
        updateProcess.AddTask(Of DataRow)(t)
    End Sub

    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' An existing non-empty ID is kept; only a null or Guid.Empty ID is replaced.
        If IsDBNull(data("ID")) OrElse CType(data("ID"), Guid).Equals(Guid.Empty) Then
            data("ID") = System.Guid.NewGuid()
        End If
    End Sub

End Class
