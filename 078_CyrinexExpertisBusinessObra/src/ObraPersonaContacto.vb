''' <summary>
''' The contact people of a project (tbObraPersonaContacto): each with its id (IDPersona), name and
''' phones, and the project and client it belongs to. A job's contact text is taken from them, and
''' they follow the project when its client changes.
''' </summary>
Public Class ObraPersonaContacto
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbObraPersonaContacto"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    ''' <summary>A new contact gets its id when it is made.</summary>
    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDPersona")) = 0 Then data("IDPersona") = AdminData.GetAutoNumeric
    End Sub

End Class
