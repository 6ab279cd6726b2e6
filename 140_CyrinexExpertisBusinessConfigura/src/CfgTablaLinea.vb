' Stores the value lines of a configured table. Before an update, each new line without an
' IDTablaLinea gets a key from AdminData.GetAutoNumeric.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class CfgTablaLinea
    Inherits BusinessHelper

#Region "Propiedades"
    Private Const cnEntidad As String = "tbCfgTablaLinea"
#End Region

#Region "Constructores"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#End Region

#Region "Validar y Borrar"

#Region "Insertar y actualizar"

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)

        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)

    End Sub

    ''' <summary>
    ''' Runs only for Added rows with an empty IDTablaLinea, so a key the caller already set is kept
    ''' and existing rows are never renumbered.
    ''' </summary>
    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)

        '*************************************************
        '*  Asignamos la clave primaria
        '*************************************************
        If data.RowState = DataRowState.Added Then
            If Length(data("IDTablaLinea")) = 0 Then
                data("IDTablaLinea") = AdminData.GetAutoNumeric()
            End If
        End If

    End Sub

#End Region

#End Region

End Class
