' Business entity for calibration families in tbMaestroCalibracionFamilia. Validation runs the
' base tasks, then requires an ID and a description and rejects an ID that is already stored.
' ExistRecord also serves the equipment entity when it checks that a referenced family exists.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class CalibracionFamilia
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroCalibracionFamilia"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "Validaciones"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarCamposObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarRegistroExistente)
    End Sub

    <Task()> Public Shared Sub ValidarCamposObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDCalibracionFamilia")) = 0 Then ApplicationService.GenerateError("Es obligatorio indicar el Identificador de la Familia.")
        If Length(data("DescCalibracionFamilia")) = 0 Then ApplicationService.GenerateError("Es obligatorio indicar una Descripción de la Familia.")
    End Sub

    <Task()> Public Shared Sub ValidarRegistroExistente(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Added rows are always checked, and modified rows only when the ID differs from its
        ' original value. Under Option Compare Text, that comparison ignores letter case.
        If data.RowState = DataRowState.Added OrElse data.RowState = DataRowState.Modified AndAlso data("IDCalibracionFamilia") <> data("IDCalibracionFamilia", DataRowVersion.Original) Then
            If ProcessServer.ExecuteTask(Of String, Boolean)(AddressOf ExistRecord, data("IDCalibracionFamilia"), services) Then
                ApplicationService.GenerateError("La Familia '|' ya se encuentra registrada en la Base de Datos.", data("IDCalibracionFamilia"))
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' An empty ID returns False without a query. Otherwise it returns True when a filter on
    ''' IDCalibracionFamilia finds any row.
    ''' </summary>
    <Task()> Public Shared Function ExistRecord(ByVal data As String, ByVal services As ServiceProvider) As Boolean
        If Length(data) > 0 Then
            Dim dt As DataTable = New CalibracionFamilia().Filter(New StringFilterItem("IDCalibracionFamilia", data))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then Return True
        End If
        Return False
    End Function
End Class
