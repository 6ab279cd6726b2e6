' Business entity for the customer print-documents table; its update process, after the base
' tasks, gives each new row lacking IDClienteDocum a number from AdminData.GetAutoNumeric.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class ClienteDocumImprimir
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbClienteDocumImprimir"

#Region " Métodos de Registro "

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIDClienteDocum)

    End Sub

#End Region


#Region "Tareas de Validación / Actualización"

    <Task()> Public Shared Sub AsignarIDClienteDocum(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Modified rows, and new rows that already carry an ID, keep their value.
        If data.RowState = DataRowState.Added Then
            If Length(data("IDClienteDocum")) = 0 Then
                data("IDClienteDocum") = AdminData.GetAutoNumeric
            End If
        End If
    End Sub
#End Region

End Class
