''' <summary>Financing forms of the own banks (tbBancoPropioFormFinanc: bank, description, interest, limit), kept by 145's MntoFormFinanc through vFrmBancoPropioFormulasFinancieras. A new form is numbered (IDFormFinanc) when saved.</summary>
Public Class BancoPropioFormFinanc
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbBancoPropioFormFinanc"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    ''' <summary>A new row with no IDFormFinanc gets the next number.</summary>
    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDFormFinanc")) = 0 Then
            data("IDFormFinanc") = AdminData.GetAutoNumeric
        End If
    End Sub
End Class
