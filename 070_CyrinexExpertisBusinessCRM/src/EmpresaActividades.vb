' Manages the contact persons of a company, stored through the base helper under the entity name
' "tbEmpresaPersona". Validation requires IDEmpresa. On update, a row gets an IDPersona if it
' lacks one, the company's single default person is kept consistent, and each new person is copied
' as a contact to the company's client and supplier records when those exist. Adding a new row
' assigns an IDPersona. A postal code change is forwarded to Poblacion. Nombre builds the display
' name used when copying contacts and by NombreCompleto. Option Compare Text makes string =, <>
' and Select Case comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

''' <summary>
''' Input for ADDPersonasContacto: the company, the target client or supplier ID, and that entity's
''' type name. dtEmpPersona is filled by the task with the company's persons and stays readable by
''' the caller afterwards.
''' </summary>
<Serializable()> _
Public Class dataPersona
    Public IDEmpresa As String
    Public ID As String
    Public Entidad As String
    Public dtEmpPersona As DataTable
End Class

Public Class EmpresaPersona
    Inherits BusinessHelper

#Region "Contructor"


    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' Passed to the base constructor as the entity this helper reads and writes.
    ''' </summary>
    Private Const cnEntidad As String = "tbEmpresaPersona"

#End Region

#Region "Validate"
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub
    ''' <summary>
    ''' An empty or null IDEmpresa stops the save through ApplicationService.GenerateError.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDEmpresa")) = 0 Then ApplicationService.GenerateError("La cuenta es un dato obligatorio.")
    End Sub
#End Region

#Region "Update"

    ''' <summary>
    ''' Order matters: the ID is assigned first, so the default check compares real IDPersona values
    ''' and the copied contacts come from a complete row.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
        updateProcess.AddTask(Of DataRow)(AddressOf TratarPersonaPredeterminada)
        updateProcess.AddTask(Of DataRow)(AddressOf ADDPersonaContactoIdentificar)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then

            ' Only added rows without an ID are filled; rows created through AddNew already got
            ' one in AsignarValoresPredeterminados.
            If Length(data("IDPersona")) = 0 Then data("IDPersona") = AdminData.GetAutoNumeric

        End If
    End Sub
    ''' <summary>
    ''' Keeps one default person per company. If no stored row is default, this row becomes default.
    ''' If this row is marked default and the stored default is another person, that other row is
    ''' unset and saved at once, before this row is saved. Example: persons 10 (default) and 11;
    ''' saving 11 with Predeterminada True writes 10 as False. A modified row whose flag was
    ''' switched off is switched back on, so the default moves only when another person is made
    ''' default.
    ''' </summary>
    <Task()> Public Shared Sub TratarPersonaPredeterminada(ByVal dr As DataRow, ByVal services As ServiceProvider)

        ' Si ha cambiado el valor
        Dim oFltr As New Filter
        oFltr.Add(New StringFilterItem("IDEmpresa", dr("IDEmpresa")))
        oFltr.Add(New BooleanFilterItem("Predeterminada", True))
        Dim dt As DataTable = New EmpresaPersona().Filter(oFltr)

        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            dr("Predeterminada") = True

        Else
            ' A null flag is treated as not default so CBool below does not fail.
            If Length(dr("Predeterminada")) = 0 Then dr("Predeterminada") = False

            If CBool(dr("Predeterminada")) Then
                ' Compares against the first stored default; when this row is that default, the
                ' IDs match and nothing changes.
                If dr("IDPersona") <> dt.Rows(0)("IDPersona") Then
                    'quitar el valor de predeterminado
                    dt.Rows(0)("Predeterminada") = False
                    UpdateTable(dt)
                End If
            ElseIf dr.RowState = DataRowState.Modified AndAlso dr("Predeterminada") <> dr("Predeterminada", DataRowVersion.Original) Then
                dr("Predeterminada") = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' For added rows only, asks EmpresaCategoria for the company's client value and then its
    ''' supplier value. Each non-empty result gets a contact row built from this person. The same
    ''' DataEmpresaCategoria and dataPersonaRow objects are reused, with their fields reset before
    ''' each call.
    ''' </summary>
    <Task()> Public Shared Sub ADDPersonaContactoIdentificar(ByVal dr As DataRow, ByVal services As ServiceProvider)
        If dr.RowState = DataRowState.Added Then

            Dim oDataEmpresaCategoria As EmpresaCategoria.DataEmpresaCategoria

            ' Concatenating String.Empty turns a DBNull IDEmpresa into an empty string instead of
            ' failing the conversion.
            oDataEmpresaCategoria = New EmpresaCategoria.DataEmpresaCategoria(dr("IDEmpresa") & String.Empty, GetType(Cyrinex.Expertis.Business.Negocio.Cliente).Name)

            ' Lo envia a cliente...
            Dim strIDCliente As String = ProcessServer.ExecuteTask(Of EmpresaCategoria.DataEmpresaCategoria, String)(AddressOf EmpresaCategoria.GetValorEntidad, oDataEmpresaCategoria, services)

            ' Lo envia proveedor
            oDataEmpresaCategoria.Entidad = GetType(Cyrinex.Expertis.Business.Negocio.Proveedor).Name
            Dim strIDProveedor As String = ProcessServer.ExecuteTask(Of EmpresaCategoria.DataEmpresaCategoria, String)(AddressOf EmpresaCategoria.GetValorEntidad, oDataEmpresaCategoria, services)

            Dim oDataPersona As New dataPersonaRow

            If Length(strIDCliente) > 0 Then
                oDataPersona.Entidad = GetType(Cyrinex.Expertis.Business.Negocio.Cliente).Name
                oDataPersona.ID = strIDCliente
                oDataPersona.drEmpPersona = dr
                ProcessServer.ExecuteTask(Of dataPersonaRow)(AddressOf RellenarPersonaContacto, oDataPersona, services)
            End If
            If Length(strIDProveedor) > 0 Then
                oDataPersona.Entidad = GetType(Cyrinex.Expertis.Business.Negocio.Proveedor).Name
                oDataPersona.ID = strIDProveedor
                oDataPersona.drEmpPersona = dr
                ProcessServer.ExecuteTask(Of dataPersonaRow)(AddressOf RellenarPersonaContacto, oDataPersona, services)

            End If
        End If
    End Sub
#End Region

#Region "AddNew"

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub
    ''' <summary>
    ''' Runs when a new row is created, not when it is saved.
    ''' </summary>
    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValoresPredeterminados, data, services)
    End Sub
    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Gives every new row an ID straight away, before any save.
        data("IDPersona") = AdminData.GetAutoNumeric()
    End Sub
#End Region

#Region "Update"
    ''' <summary>
    ''' The only column rule: a change to CodPostal.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim rules As New BusinessRules
        rules.Add("CodPostal", AddressOf CambioCodPostal)
        Return rules
    End Function

    <Task()> Public Shared Sub CambioCodPostal(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' The new value is written into the row first, so TratarCodigoPostal works on the changed
        ' code.
        data.Current(data.ColumnName) = data.Value
        ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Cyrinex.Expertis.Business.General.Poblacion.TratarCodigoPostal, data.Current, services)
    End Sub

#End Region
#Region "Personas Contacto"
    ''' <summary>
    ''' Copies every person of the company into the contact list of one client or supplier. Nothing
    ''' happens unless both IDEmpresa and ID are non-empty. One dataPersonaRow is reused and its
    ''' fields are overwritten for each person.
    ''' </summary>
    <Task()> Public Shared Sub ADDPersonasContacto(ByVal data As dataPersona, ByVal services As ServiceProvider)
        If Length(data.IDEmpresa) > 0 AndAlso Length(data.ID) > 0 Then
            ' Recuperamos las personas de contacto de la empresa
            data.dtEmpPersona = New EmpresaPersona().Filter(New StringFilterItem("IDEmpresa", data.IDEmpresa))

            Dim oDataPersona As New dataPersonaRow

            For Each drPersonas As DataRow In data.dtEmpPersona.Rows
                oDataPersona.Entidad = data.Entidad
                oDataPersona.ID = data.ID
                oDataPersona.drEmpPersona = drPersonas

                ProcessServer.ExecuteTask(Of dataPersonaRow)(AddressOf RellenarPersonaContacto, oDataPersona, services)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Entidad chooses the contact helper, Cliente or Proveedor type name, and the key column to
    ''' set. AddNewForm returns a table whose first row is then filled from the company person and
    ''' saved through that helper's Update.
    ''' </summary>
    <Task()> Public Shared Sub RellenarPersonaContacto(ByVal data As dataPersonaRow, ByVal services As ServiceProvider)
        Dim dtPers As DataTable
        Dim oBRPers As BusinessHelper

        Select Case data.Entidad
            Case GetType(Cyrinex.Expertis.Business.Negocio.Cliente).Name
                oBRPers = New Cyrinex.Expertis.Business.Negocio.ClientePersonaContacto
                dtPers = oBRPers.AddNewForm
                dtPers.Rows(0)("IDCliente") = data.ID

            Case GetType(Cyrinex.Expertis.Business.Negocio.Proveedor).Name
                oBRPers = New Cyrinex.Expertis.Business.Negocio.ProveedorPersonaContacto
                dtPers = oBRPers.AddNewForm
                dtPers.Rows(0)("IDProveedor") = data.ID

        End Select
        ' The contact name is built by Nombre from the title and name parts.
        dtPers.Rows(0)("Nombre") = ProcessServer.ExecuteTask(Of DataRow, String)(AddressOf Nombre, data.drEmpPersona, services)
        dtPers.Rows(0)("Telefono1") = data.drEmpPersona("TelefonoDirecto")
        dtPers.Rows(0)("Telefono2") = data.drEmpPersona("TelefonoMovil")
        dtPers.Rows(0)("Fax") = data.drEmpPersona("Fax")
        dtPers.Rows(0)("Email") = data.drEmpPersona("Email")
        dtPers.Rows(0)("IDCargo") = data.drEmpPersona("IDCargo")
        ' The default flag is copied as it stands, so a default company person also becomes a
        ' default contact.
        dtPers.Rows(0)("Predeterminada") = data.drEmpPersona("Predeterminada")

        oBRPers.Update(dtPers)

    End Sub


    ''' <summary>
    ''' Input for RellenarPersonaContacto: the target ID, the entity type name and the source
    ''' company person row.
    ''' </summary>
    Public Class dataPersonaRow
        Public ID As String
        Public Entidad As String
        Public drEmpPersona As DataRow
    End Class
#End Region

#Region "Metodos Varios"

    ''' <summary>
    ''' Returns an empty string for an ID of zero or less, or when no row matches the primary key.
    ''' </summary>
    <Task()> Public Shared Function NombreCompleto(ByVal intIDPersona As Integer, ByVal services As ServiceProvider) As String
        If intIDPersona > 0 Then
            ' Obtenemos la informacion de la persona de contacto
            Dim dt As DataTable = New EmpresaPersona().SelOnPrimaryKey(intIDPersona)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Return ProcessServer.ExecuteTask(Of DataRow, String)(AddressOf Nombre, dt.Rows(0), services)
            End If
        End If
        Return String.Empty
    End Function

    ''' <summary>
    ''' Joins Tratamiento, Nombre, Apellido1 and Apellido2, skipping empty parts. Example: "Sr.",
    ''' "X", empty, "Y" gives "Sr. X Y". A Nothing row gives an empty string.
    ''' </summary>
    <Task()> Public Shared Function Nombre(ByVal dr As DataRow, ByVal services As ServiceProvider) As String
        Dim strNombre As String = String.Empty
        If Not dr Is Nothing Then

            If Length(dr("Tratamiento")) > 0 Then strNombre = dr("Tratamiento")
            If Length(dr("Nombre")) > 0 Then
                ' A space is added only when text is already present, so there is never a leading
                ' or double space.
                If Len(strNombre) > 0 Then strNombre &= " "
                strNombre &= dr("Nombre")
            End If
            If Length(dr("Apellido1")) > 0 Then
                If Len(strNombre) > 0 Then strNombre &= " "
                strNombre &= dr("Apellido1")
            End If
            If Length(dr("Apellido2")) > 0 Then
                If Len(strNombre) > 0 Then strNombre &= " "
                strNombre &= dr("Apellido2")
            End If
        End If
        Return strNombre
    End Function
#End Region


End Class
