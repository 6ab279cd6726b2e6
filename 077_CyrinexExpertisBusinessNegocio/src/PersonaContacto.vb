''' <summary>
''' Contact persons of a customer (tbClientePersonaContacto), keyed by an autonumeric
''' IDPersonaContacto: name, phones, fax, e-mail, position (IDCargo) and whether it is the
''' customer's default contact. The CRM copies a company's contacts into them when the company
''' becomes a customer.
''' </summary>
Public Class ClientePersonaContacto
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbClientePersonaContacto"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    ''' <summary>A contact without an identifier gets the next autonumeric value.</summary>
    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDPersonaContacto")) = 0 Then data("IDPersonaContacto") = AdminData.GetAutoNumeric
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDCliente")) = 0 Then ApplicationService.GenerateError("El Cliente es un dato obligatorio.")
    End Sub

End Class

''' <summary>
''' Contact persons of a supplier (tbProveedorPersonaContacto), keyed by an autonumeric
''' IDPersonaContacto, with the same data as a customer's contacts.
''' </summary>
Public Class ProveedorPersonaContacto
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbProveedorPersonaContacto"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    ''' <summary>A contact without an identifier gets the next autonumeric value.</summary>
    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDPersonaContacto")) = 0 Then data("IDPersonaContacto") = AdminData.GetAutoNumeric
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDProveedor")) = 0 Then ApplicationService.GenerateError("El Proveedor es un dato obligatorio.")
    End Sub

End Class
