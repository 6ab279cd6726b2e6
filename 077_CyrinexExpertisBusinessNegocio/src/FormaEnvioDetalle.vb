''' <summary>
''' Transport details of a shipping method (tbMaestroFormaEnvioDetalle: driver, driver's id card,
''' plate and trailer of each IDFormaEnvio), kept in 207's MntoFormaEnvio and offered by the
''' delivery notes. Lines are keyed by an autonumeric IDFormaEnvioDetalle.
''' </summary>
Public Class FormaEnvioDetalle
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroFormaEnvioDetalle"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarAutonumerico)
    End Sub

    ''' <summary>A new line saved without IDFormaEnvioDetalle gets the next autonumeric value.</summary>
    <Task()> Public Shared Sub AsignarAutonumerico(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDFormaEnvioDetalle")) = 0 Then data("IDFormaEnvioDetalle") = AdminData.GetAutoNumeric
        End If
    End Sub
End Class
