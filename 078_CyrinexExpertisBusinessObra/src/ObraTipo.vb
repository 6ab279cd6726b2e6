' Business entity for tbObraTipo, keyed by the single IDTipoObra code. Two validation tasks,
' registered after the base ones, apply only to newly added rows: the code must be 1 to 10
' characters long, and no stored row may already use it.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.Negocio.OleDB
Imports Cyrinex.Expertis.Business.General.OleDB
Imports Cyrinex.Expertis.Business.Obra.OleDB
Imports Cyrinex.Expertis.Engine.Global

Public Class ObraTipo
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbObraTipo"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "Validaciones"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Engine.BE.BusinessProcesses.Process)

        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClaveDuplicada)

    End Sub

    ''' <summary>
    ''' Both checks are skipped for rows already in the table, so an existing code is never
    ''' re-validated. An empty code fails the first test, and an 11-character code fails the second.
    ''' </summary>
    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDTipoObra")) = 0 Then ApplicationService.GenerateError("El Tipo Proyecto es un dato obligatorio.")
            If Length(data("IDTipoObra")) > 10 Then ApplicationService.GenerateError("El Tipo Proyecto no puede superar los 10 caracteres.")
        End If
    End Sub

    ''' <summary>
    ''' A fresh instance looks the code up by primary key, and any row found means the code is
    ''' already taken.
    ''' </summary>
    <Task()> Public Shared Sub ValidarClaveDuplicada(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            Dim docKey As New ObraTipo
            Dim dtClave As DataTable

            dtClave = docKey.SelOnPrimaryKey(data("IDTipoObra"))

            If Not IsNothing(dtClave) AndAlso dtClave.Rows.Count > 0 Then
                ApplicationService.GenerateError("El Tipo Proyecto está duplicado.")
            End If
        End If
    End Sub

#End Region

End Class
