''' <summary>
''' The contact persons' master (tbMaestroPersonaContacto), kept by 227's MntoGestionContactos:
''' a person keyed by an autonumeric IDPersonaContacto with personal data (name, surnames,
''' address, phone, fax, e-mail, birth date, sex), position (IDCargo), comments and the
''' customer the person is with now (IDClienteActual, FechaAltaCliente).
''' </summary>
Public Class PersonaContacto
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbMaestroPersonaContacto"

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

    ''' <summary>A person without an identifier gets the next autonumeric value.</summary>
    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDPersonaContacto")) = 0 Then data("IDPersonaContacto") = AdminData.GetAutoNumeric
    End Sub

End Class
