' Business object for the tbAnaliticaNivel2 entity that plugs four row checks into the inherited
' validation process. These checks mirror the level-one rules but use the IDAnalitica2 and
' DescAnalitica2 columns. The identifier must be present, have an accepted length and not exist
' yet, and these three tests apply only to Added rows. The description must be filled on both
' Added and Modified rows.
Option Strict On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class AnaliticaNivel2
    Inherits BusinessHelper

#Region "Constantes"
    Private Const cnEntidad As String = "tbAnaliticaNivel2"
#End Region

#Region "Constructores"

    Public Sub New()
        MyBase.New(cnEntidad)

    End Sub

#End Region

#Region "Métodos replicados"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)

        ' The inherited tasks are kept and registered first, and the four local ones follow in
        ' this order.
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarIdentificadorObligatorio)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDescripcionObligatoria)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarLongitudIdentificador)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarRegistroExistente)

    End Sub

    <Task()> Public Shared Sub ValidarIdentificadorObligatorio(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Only new rows are checked, so an existing row with an empty identifier passes this task.
        If data.RowState = DataRowState.Added AndAlso Length(data("IDAnalitica2")) = 0 Then
            ApplicationService.GenerateError("El Identificador es obligatorio.")
        End If

    End Sub

    <Task()> Public Shared Sub ValidarDescripcionObligatoria(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' The description is checked again on edits, so clearing it on an existing row is
        ' reported.
        If data.RowState = DataRowState.Added OrElse _
            data.RowState = DataRowState.Modified Then
            If Length(data("DescAnalitica2")) = 0 Then
                ApplicationService.GenerateError("La descripción es obligatoria.")
            End If
        End If

    End Sub

    <Task()> Public Shared Sub ValidarLongitudIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)

        If data.RowState = DataRowState.Added Then
            ' The length in characters, for example 4 for 'X001', goes to the shared
            ' FinancieroGeneral rule that owns the permitted range.
            ProcessServer.ExecuteTask(Of Int32)(AddressOf FinancieroGeneral.ValidarLongitudNivelesAnalitica, Length(data("IDAnalitica2")), services)
        End If

    End Sub

    <Task()> Public Shared Sub ValidarRegistroExistente(ByVal data As DataRow, ByVal services As ServiceProvider)

        If data.RowState = DataRowState.Added Then
            ' The duplicate search uses a new instance of this class. A Nothing result and an
            ' empty table both count as a free identifier.
            Dim oBO As New AnaliticaNivel2
            Dim oDt As DataTable = oBO.SelOnPrimaryKey(data("IDAnalitica2"))
            If Not oDt Is Nothing AndAlso oDt.Rows.Count > 0 Then
                ApplicationService.GenerateError("El Nivel introducido ya existe en el sistema.")
            End If
        End If

    End Sub
#End Region


End Class
