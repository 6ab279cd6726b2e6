''' <summary>
''' Customer addresses (tbClienteDireccion) are keyed by an autonumeric IDDireccion: a new address
''' saved without one (as the new-address dialog of the sales screens saves it) gets the next
''' value.
''' </summary>
Partial Public Class ClienteDireccion

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIDDireccion)
    End Sub

    <Task()> Public Shared Sub AsignarIDDireccion(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDDireccion")) = 0 Then data("IDDireccion") = AdminData.GetAutoNumeric
        End If
    End Sub

End Class
