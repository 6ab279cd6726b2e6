' Checks rows that pair an IDAnalitica4 value with an IDAnalitica5 value, adding three shared
' tasks to the BusinessHelper validation process after the base ones. On insert, both identifiers
' must be present and each length is passed on its own to the FinancieroGeneral level-length task.
' No two rows may hold the same pair. This is enforced on insert and on any edit that changes
' either identifier, by filtering stored rows on both columns.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class AnaliticaR45
    Inherits BusinessHelper

#Region "Constantes"
    ''' <summary>
    ''' This is passed to MyBase.New, so the Filter lookup below targets this entity.
    ''' </summary>
    Private Const cnEntidad As String = "tbAnaliticaR45"
#End Region

#Region "Constructor"
    Public Sub New()
        MyBase.New(AnaliticaR45.cnEntidad)
    End Sub
#End Region

#Region "Configuración de Procesos"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        ' The base tasks are registered first, so these come after them in the process.
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarIdentificadoresObligatorios)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarLongitudIdentificadores)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarRegistroExistente)
    End Sub

#End Region

#Region "Valores por defecto"

#End Region

#Region "Validaciones"

    <Task()> Public Shared Sub ValidarIdentificadoresObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The check fails if either identifier is empty on a new row, and it does not run for
        ' modified rows.
        If data.RowState = DataRowState.Added AndAlso (Length(data("IDAnalitica4")) = 0 OrElse Length(data("IDAnalitica5")) = 0) Then
            ApplicationService.GenerateError("Los Identificadores son obligatorios.")
        End If
    End Sub

    <Task()> Public Shared Sub ValidarLongitudIdentificadores(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            ' Two separate calls apply the shared length rule to IDAnalitica4 and to IDAnalitica5.
            ProcessServer.ExecuteTask(Of Integer)(AddressOf FinancieroGeneral.ValidarLongitudNivelesAnalitica, Length(data("IDAnalitica4")), services)
            ProcessServer.ExecuteTask(Of Integer)(AddressOf FinancieroGeneral.ValidarLongitudNivelesAnalitica, Length(data("IDAnalitica5")), services)
        End If
    End Sub

    <Task()> Public Shared Sub ValidarRegistroExistente(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Lookups happen for inserts and for edits where either identifier differs from its
        ' original value. Skipping unchanged pairs stops a row from matching its own stored copy,
        ' while an edit from (P,Q) to (P,R) is still searched as (P,R).
        If data.RowState = DataRowState.Added OrElse (data.RowState = DataRowState.Modified AndAlso _
            (Not Object.Equals(data("IDAnalitica4"), data("IDAnalitica4", DataRowVersion.Original)) OrElse _
             Not Object.Equals(data("IDAnalitica5"), data("IDAnalitica5", DataRowVersion.Original)))) Then
            ' The filter requires both columns to match, so sharing one identifier with another
            ' row is allowed.
            Dim f As New Filter
            f.Add("IDAnalitica4", FilterOperator.Equal, data("IDAnalitica4"), FilterType.Automatic)
            f.Add("IDAnalitica5", FilterOperator.Equal, data("IDAnalitica5"), FilterType.Automatic)
            Dim dtRepetidos As DataTable = New AnaliticaR45().Filter(f, Nothing, Nothing)
            If Not dtRepetidos Is Nothing AndAlso dtRepetidos.Rows.Count > 0 Then
                ApplicationService.GenerateError("La relación Introducida ya existe. Por favor revise las relaciones.")
            End If
        End If
    End Sub

#End Region

#Region "Funciones personalizadas"

#End Region

End Class
