' Business object for the tbAnaliticaNivel1 entity that adds four row checks to the inherited
' validation process. RegisterValidateTasks appends them after the base tasks. Each check receives
' the DataRow being saved and acts according to its RowState. The identifier is required,
' length-checked and tested for duplicates only on Added rows. The description is required on both
' Added and Modified rows.
Option Strict On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class AnaliticaNivel1
    Inherits BusinessHelper

#Region "Constantes"
    Private Const cnEntidad As String = "tbAnaliticaNivel1"
#End Region

#Region "Constructores"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region "Métodos replicados"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)

        ' Base tasks are registered first, so these four run after them in the order listed.
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarIdentificadorObligatorio)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDescripcionObligatoria)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarLongitudIdentificador)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarRegistroExistente)

    End Sub

    <Task()> Public Shared Sub ValidarIdentificadorObligatorio(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Modified rows skip this test, so an empty identifier is reported only when the row is
        ' new.
        If data.RowState = DataRowState.Added AndAlso Length(data("IDAnalitica1")) = 0 Then
            ApplicationService.GenerateError("El Identificador es obligatorio.")
        End If

    End Sub

    <Task()> Public Shared Sub ValidarDescripcionObligatoria(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Unchanged and Deleted rows are not checked for a description.
        If data.RowState = DataRowState.Added OrElse _
            data.RowState = DataRowState.Modified Then
            If Length(data("DescAnalitica1")) = 0 Then
                ApplicationService.GenerateError("La descripción es obligatoria.")
            End If
        End If

    End Sub

    <Task()> Public Shared Sub ValidarLongitudIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)

        If data.RowState = DataRowState.Added Then
            ' Only the identifier's length is passed on, so 'A12' becomes 3.
            ' FinancieroGeneral.ValidarLongitudNivelesAnalitica decides which lengths are allowed.
            ProcessServer.ExecuteTask(Of Int32)(AddressOf FinancieroGeneral.ValidarLongitudNivelesAnalitica, Length(data("IDAnalitica1")), services)
        End If

    End Sub

    <Task()> Public Shared Sub ValidarRegistroExistente(ByVal data As DataRow, ByVal services As ServiceProvider)

        If data.RowState = DataRowState.Added Then
            ' A fresh instance looks up the new key. The Nothing test covers a lookup that returns
            ' no table, and any returned row means the identifier is already taken.
            Dim oBO As New AnaliticaNivel1
            Dim oDt As DataTable = oBO.SelOnPrimaryKey(data("IDAnalitica1"))
            If Not oDt Is Nothing AndAlso oDt.Rows.Count > 0 Then
                ApplicationService.GenerateError("El Nivel introducido ya existe en el sistema.")
            End If

        End If

    End Sub

#End Region

End Class
