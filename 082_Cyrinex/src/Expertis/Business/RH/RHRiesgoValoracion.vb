' Business entity for risk valuations in tbRHRiesgoValoracion, keyed by the pair IdConsecuencia
' and IdProbabilidad, plus a batch save for the whole valuation setup. UpdateValoracion receives
' the consequence, probability, evaluation and valuation tables together in one
' datainfoUpdateValoracion and passes each one, in that order, to EvaluarCambios. EvaluarCambios
' chooses the business object from the table's name and sends deleted rows to its Delete and added
' or modified rows to its Update. Each catalog therefore goes through its own class's validation
' tasks.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.ValidateHelper


Namespace Expertis.Business.RH
Public Class RHRiesgoValoracion
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbRHRiesgoValoracion"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Both halves of the composite key are required, and no description field is checked here.
        If Length(data("IdConsecuencia")) = 0 Then
            ApplicationService.GenerateError("La consecuencia es un dato obligatorio.")
        End If
        If Length(data("IdProbabilidad")) = 0 Then
            ApplicationService.GenerateError("La probabilidad es un dato obligatorio.")
        End If
    End Sub

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            ' The lookup uses both key parts. A pair such as consecutive IdConsecuencia with a
            ' different IdProbabilidad is a distinct record and is allowed.
            Dim dt As DataTable = New RHRiesgoValoracion().SelOnPrimaryKey(data("IdConsecuencia"), data("IdProbabilidad"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("Ya existe este Código en la base de datos.")
            End If
        End If

    End Sub

#Region "Cargar datos Valoración"

    <Serializable()> _
    Public Class datainfoUpdateValoracion
        Public dtConsecuencias As DataTable
        Public dtProbabilidades As DataTable
        Public dtEvaluaciones As DataTable
        Public dtValoraciones As DataTable
        Public Sub New(ByVal dtConsecuencias As DataTable, ByVal dtProbabilidades As DataTable, ByVal dtEvaluaciones As DataTable, ByVal dtValoraciones As DataTable)
            Me.dtConsecuencias = dtConsecuencias
            Me.dtProbabilidades = dtProbabilidades
            Me.dtEvaluaciones = dtEvaluaciones
            Me.dtValoraciones = dtValoraciones
        End Sub
    End Class

    <Task()> Public Shared Sub UpdateValoracion(ByVal data As datainfoUpdateValoracion, ByVal services As ServiceProvider)
        ' The catalog tables are processed before dtValoraciones, whose rows carry IdConsecuencia
        ' and IdProbabilidad values.
        ProcessServer.ExecuteTask(Of DataTable)(AddressOf EvaluarCambios, data.dtConsecuencias, services)
        ProcessServer.ExecuteTask(Of DataTable)(AddressOf EvaluarCambios, data.dtProbabilidades, services)
        ProcessServer.ExecuteTask(Of DataTable)(AddressOf EvaluarCambios, data.dtEvaluaciones, services)
        ProcessServer.ExecuteTask(Of DataTable)(AddressOf EvaluarCambios, data.dtValoraciones, services)
    End Sub

    <Task()> Public Shared Sub EvaluarCambios(ByVal dtCambios As DataTable, ByVal services As ServiceProvider)
        If Not dtCambios Is Nothing AndAlso dtCambios.Rows.Count > 0 Then
            ' Declared as Object, so the Delete and Update calls below bind late at run time.
            Dim oBus As Object
            Dim dt As DataTable
            Dim tableName As String = dtCambios.TableName
            ' TableName matching is case-insensitive under Option Compare Text. Any unmatched
            ' name, including a mistyped one, falls through to RHRiesgoValoracion.
            Select Case tableName
                Case "RHRiesgoConsecuencia"
                    oBus = New Business.RH.RHRiesgoConsecuencia
                Case "RHRiesgoProbabilidad"
                    oBus = New Business.RH.RHRiesgoProbabilidad
                Case "RHRiesgoEvaluacion"
                    oBus = New Business.RH.RHRiesgoEvaluacion
                Case Else
                    oBus = New Business.RH.RHRiesgoValoracion
            End Select
            If Not IsNothing(dtCambios) AndAlso dtCambios.Rows.Count > 0 Then
                ' Deleted rows are copied into a separate table. Their field values cannot be read
                ' while they are in Deleted state.
                dt = dtCambios.GetChanges(DataRowState.Deleted)
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    ' RejectChanges on the copy returns those rows to Unchanged with their
                    ' original values, so Delete receives rows whose keys can be read.
                    dt.RejectChanges()
                    oBus.Delete(dt)
                End If
                ' Added and modified rows are combined into one copy through the flag OR.
                ' Deletions were already sent before this step.
                dt = dtCambios.GetChanges(DataRowState.Added Or DataRowState.Modified)
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    oBus.Update(dt)
                End If
            End If
        End If
    End Sub

#End Region

End Class
End Namespace
