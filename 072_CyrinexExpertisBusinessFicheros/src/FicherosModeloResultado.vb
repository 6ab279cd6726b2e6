' Business helper for the entity tbFicherosModeloResultado. During update it fills in a missing
' IDDeclaracion on new rows, using AdminData.GetAutoNumeric.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL

Public Class FicherosModeloResultado
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbFicherosModeloResultado"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    #Region " Reglas de Actualización "

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf FillPrimaryKey)
    End Sub

    <Task()> Public Shared Sub FillPrimaryKey(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Rows that already exist, and new rows that already carry an IDDeclaracion, keep their
        ' value.
        If data.RowState = DataRowState.Added Then
            If Length(data("IDDeclaracion")) = 0 Then
                data("IDDeclaracion") = AdminData.GetAutoNumeric
            End If
        End If
    End Sub


    #End Region


End Class
