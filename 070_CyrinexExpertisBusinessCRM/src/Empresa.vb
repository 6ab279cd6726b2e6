' Business logic for the company master table: it fills defaults when a company row is created,
' validates it, and assigns its identifier from a counter on save. Field-change rules keep the
' business name, the postcode data and the identity document consistent. Other tasks copy shared
' contact data between a company and its linked customer and supplier, turn a company into a
' customer or supplier (or a customer into a company), create ledger account codes and detect
' repeated tax IDs. Links between a company and its customer or supplier are read and written
' through EmpresaCategoria, keyed by the entity type name. Option Compare Text makes every plain
' string comparison here case-insensitive, including the entity-name tests.
Option Compare Text

Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class Empresa
    Inherits BusinessHelper

    ''' <summary>
    ''' Table name handed to the base helper, which uses it for every select, update and new form
    ''' this class makes.
    ''' </summary>
    Const cnEntidad As String = "tbMaestroEmpresa"

#Region " Construtor "
    ''' <summary>
    ''' Every instance works against the company master table, so the other tasks can call new
    ''' Empresa() to read or write company rows.
    ''' </summary>
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#End Region

#Region "Públicos"

    '''------------------------------------------------------------------
    ''' <summary>
    ''' Registro las tareas que se harán cuando se cree un registro de Empresa
    ''' </summary>
    ''' <param name="addnewProcess">
    ''' Proceso de creación
    ''' </param>
    '''------------------------------------------------------------------
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        ' The base tasks are registered first, so the defaults below run after them and can
        ' overwrite what they put in the row.
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of System.Data.DataRow)(AddressOf FillDefaultValues)
    End Sub

    ''' <summary>
    ''' Order matters: the default counter goes on the row first, then the fixed defaults, and last
    ''' the management centre, which can depend on the current user.
    ''' </summary>
    <Task()> Public Shared Sub FillDefaultValues(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarContadorPredeterminado, data, services)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValoresPredeterminados, data, services)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarCentroGestion, data, services)
    End Sub

    ''' <summary>
    ''' Puts the default counter for entity Empresa on the row through the counter service, aimed at
    ''' the IDEmpresa field. ValidarEmpresaPorContador also calls it on save when the row still has
    ''' no IDContador.
    ''' </summary>
    <Task()> Public Shared Sub AsignarContadorPredeterminado(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider)
        Dim dt As New Contador.DatosDefaultCounterValue
        dt.row = data
        dt.EntityName = "Empresa"
        dt.FieldName = "IDEmpresa"
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, dt, services)
    End Sub

    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider)
        ' A new company starts with today's date and zero financial figures. ActualizarCliente is
        ' set to 0, and country and identity document type come from the application parameters.
        data("FechaAlta") = Date.Today
        data("CapitalSocial") = 0
        data("Beneficios") = 0
        data("Patrimonio") = 0
        data("ValorActivos") = 0
        data("ActualizarCliente") = 0

        Dim MyParam As New Parametro
        data("IDPais") = MyParam.Pais()

        data("TipoDocIdentidad") = MyParam.TipoDocIdentificativo()
    End Sub

    ''' <summary>
    ''' Uses the current user's management centre. If the user has none, it falls back to the
    ''' CGestionPredet parameter, and if that is empty too the column stays as the new row had it.
    ''' </summary>
    <Task()> Public Shared Sub AsignarCentroGestion(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider)
        Dim User As New UsuarioCentroGestion.UsuarioCentroGestionInfo
        ' The empty info object goes in as input and the filled one for the current user comes
        ' back.
        User = ProcessServer.ExecuteTask(Of Business.Negocio.UsuarioCentroGestion.UsuarioCentroGestionInfo, Business.Negocio.UsuarioCentroGestion.UsuarioCentroGestionInfo)(AddressOf UsuarioCentroGestion.ObtenerUsuarioCentroGestion, User, services)

        Dim strIDCentro As String = User.IDCentroGestion
        If Length(strIDCentro) = 0 Then
            Dim strCentroPredet As String = New Business.General.Parametro().CGestionPredet
            ' Length returns a number; any nonzero length counts as True here.
            If Length(strCentroPredet) Then
                data("IDCentroGestion") = strCentroPredet
            End If
        Else
            data("IDCentroGestion") = strIDCentro
        End If
    End Sub


    '''------------------------------------------------------------------
    ''' <summary>
    ''' Registro las tareas que se harán cuando se valide un registro de Empresa
    ''' </summary>
    ''' <param name="validateProcess">
    ''' Proceso de validación
    ''' </param>
    '''------------------------------------------------------------------
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        ' Base validation runs first, then the mandatory-field check, then the document check.
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of System.Data.DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of System.Data.DataRow)(AddressOf ValidarCifCliente)
    End Sub

    '''------------------------------------------------------------------
    ''' <summary>
    ''' Comprueba si los datos obligatorios de la Empresa estan informados
    ''' </summary>
    ''' <param name="data">
    ''' Datarow de la Empresa
    ''' </param>
    '''------------------------------------------------------------------
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider)
        ' Length treats a null or DBNull value as length zero, so a missing value and an empty
        ' string both fail.
        If Length(data("DescEmpresa")) = 0 Then
            ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
        End If
        If Length(data("IDPais")) = 0 Then
            ApplicationService.GenerateError("País es un dato obligatorio.")
        End If
    End Sub

    ''' <summary>
    ''' The document type is always required. The document number is checked against country and
    ''' type only when one was typed, so a company can be saved with no CIF.
    ''' </summary>
    <Task()> Public Shared Sub ValidarCifCliente(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider)

        If Length(data("TipoDocIdentidad")) = 0 Then
            ApplicationService.GenerateError("Es necesario especificar el tipo de documento.")
        End If

        If Length(data("CifCliente")) > 0 Then
            ' The DataRow is wrapped in a property accessor because ValidaDocumentoIdentificativo
            ' is shared with the business rules, which hand it data.Current instead of a row.
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf ValidaDocumentoIdentificativo, New DataRowPropertyAccessor(data), services)
        End If
    End Sub

    ''' ---------------------------------------------------------------------------------
    ''' <summary>
    ''' Registro las tareas que se harán cuando se modifique un registro de Empresa
    ''' </summary>
    ''' <param name="updateProcess">
    ''' Proceso de modificación
    ''' </param>
    ''' ---------------------------------------------------------------------------------
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        ' AsignarValoresVacios is registered before the counter task so FechaAlta is filled before
        ' the counter, which is told to use that column as its date field, reads it.
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
        updateProcess.AddTask(Of DataRow)(AddressOf ValidarEmpresaPorContador)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' New rows always get today's date, even when one was entered. Existing rows are only
        ' filled in when FechaAlta is null.
        If data.RowState = DataRowState.Added OrElse data.IsNull("FechaAlta") Then
            data("FechaAlta") = Today
        End If
    End Sub


    ''' <summary>Tarea que valida que la Empresa introducida no exista, se pueda coger un contador</summary>
    ''' <param name="data">Fila con la Empresa</param>
    ''' <param name="services">Proveedor de Servicio</param>
    ''' <remarks></remarks>
    <Task()> Public Shared Sub ValidarEmpresaPorContador(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider)
        ' Only inserted rows get an identifier; on rows that already exist IDEmpresa is left
        ' alone.
        If data.RowState = DataRowState.Added Then
            'Comprobamos que no exista ya la Empresa introducido
            If Length(data("IDEmpresa")) = 0 Then
                'Cogemos el contador predeterminado.
                If Length(data("IDContador")) = 0 Then
                    ' The default counter is set on the row so the CStr below has a counter to
                    ' read.
                    ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarContadorPredeterminado, data, services)
                End If
                Dim DatosContador As New Contador.DatosCounterValue
                DatosContador.IDCounter = CStr(data("IDContador"))
                DatosContador.TargetClass = New Empresa()
                DatosContador.TargetField = "IDEmpresa" 'Nombre del campo Contador
                DatosContador.DateField = "FechaAlta" 'Nombre del campo FECHA
                ' Asks the counter service for the next value of the chosen counter and stores it
                ' as the new key.
                data("IDEmpresa") = ProcessServer.ExecuteTask(Of Contador.DatosCounterValue, String)(AddressOf Contador.CounterValue, DatosContador, services)
                'Comprobamos si la Empresa ya existe
            Else
                'Cogemos el Siguiente Numero 
                If Length(data("IdContador")) > 0 Then
                    Dim DatosContador As New Contador.DatosCounterValue
                    DatosContador.IDCounter = CStr(data("IDContador"))
                    DatosContador.TargetClass = New Empresa()
                    DatosContador.TargetField = "IDEmpresa" 'Nombre del campo Contador
                    DatosContador.DateField = "FechaAlta" 'Nombre del campo FECHA
                    data("IDEmpresa") = ProcessServer.ExecuteTask(Of Contador.DatosCounterValue, String)(AddressOf Contador.CounterValue, DatosContador, services)
                End If

                Dim dt As DataTable
                ' Looks up the final key in the database. A row found there means the number is
                ' already used, and the error message puts the ID in place of '|'.
                dt = New Empresa().SelOnPrimaryKey(data("IDEmpresa"))
                If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                    ApplicationService.GenerateError("La Empresa '|' ya existe en la Base de Datos.", data("IDEmpresa"))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each listed column is tied to a handler that runs when that field changes. CIF, country and
    ''' document type share one handler so any of the three re-checks the document.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules
        Dim rules As New BusinessRules
        rules.Add("DescEmpresa", AddressOf CambioDescripcion)
        rules.Add("CodPostal", AddressOf CambioCodPostal)
        rules.Add("CifCliente", AddressOf CambioCifPais)
        rules.Add("IDPais", AddressOf CambioCifPais)
        rules.Add("TipoDocIdentidad", AddressOf CambioCifPais)
        Return rules
    End Function


    <Task()> Public Shared Sub CambioDescripcion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' A nonempty description is copied to RazonSocial only while RazonSocial is still empty,
        ' so an entered business name is never overwritten.
        If Length(data.Value) Then
            If Length(data.Current("RazonSocial")) = 0 Then
                data.Current("RazonSocial") = data.Value
            End If
        End If
    End Sub

    <Task()> Public Shared Sub CambioCodPostal(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        'Situo el codigo postal
        data.Current(data.ColumnName) = data.Value
        ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Business.General.Poblacion.TratarCodigoPostal, data.Current, services)
    End Sub

    <Task()> Public Shared Sub CambioCifPais(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' An empty new value is not written back and skips validation. The new value goes on the
        ' record before validating, so the check sees the changed field next to the other two.
        If Length(data.Value) > 0 Then
            data.Current(data.ColumnName) = data.Value
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf ValidaDocumentoIdentificativo, data.Current, services)
        End If
    End Sub

    <Task()> Public Shared Sub ValidaDocumentoIdentificativo(ByVal data As Cyrinex.Expertis.Engine.IPropertyAccessor, ByVal services As ServiceProvider)
        ' Nothing is checked until CIF, country and document type all have values; while any is
        ' missing the call does nothing.
        If Length(data("CifCliente")) > 0 AndAlso Length(data("IDPais")) > 0 AndAlso Length(data("TipoDocIdentidad")) > 0 Then
            ' TipoDocIdentidad goes in as an integer, so the column must hold a numeric type code.
            Dim objDatos As New DataDocIdentificacion(CStr(data("CifCliente")), CStr(data("IDPais")), CInt(data("TipoDocIdentidad")))
            objDatos = ProcessServer.ExecuteTask(Of DataDocIdentificacion, DataDocIdentificacion)(AddressOf Comunes.ValidarDocumentoIdentificativo, objDatos, services)
            If Not objDatos.EsCorrecto Then
                ' When the validator can give a corrected form of the document, the corrected form
                ' replaces the entered CIF and is also kept in CifCorrecto, with no error raised.
                ' Only when no correction exists does it raise an error naming the document type.
                If (Length(objDatos.DocumentoCorrecto) > 0) Then
                    'Habria un documento correcto, modificamos el campo cifcliente.
                    data("CifCorrecto") = objDatos.DocumentoCorrecto
                    data("CifCliente") = objDatos.DocumentoCorrecto
                Else
                    'No se ha podido calcular un documento correcto.
                    ApplicationService.GenerateError("El Documento introducido no es un '|'. Intoduzca uno correcto o cambie de tipo de documento", objDatos.TipoDocumento)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Pushes changed contact data from each row of ActualizarDatos.dt to the other two linked
    ''' entities. The EntidadActualizadora value says which entity the rows come from, and so which
    ''' two of customer, supplier and company receive the copy.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarDatosRelacionados(ByVal ActualizarDatos As infoActualizarDatos, ByVal services As ServiceProvider)
        Dim DatosOrigen As DataEmpresaOrigen

        For Each objRw As DataRow In ActualizarDatos.dt.Rows
            ' A new holder per row means Valor starts empty for each row, so the first lookup
            ' below always resolves the linked ID.
            DatosOrigen = New DataEmpresaOrigen(objRw)
            'Actualizamos los datos desde Proveedor. Si existe Proveedor
            If ActualizarDatos.EntidadActualizadora = enumEntidadActualizadora.Proveedor Then
                DatosOrigen.Entidad = GetType(Business.Negocio.Proveedor).Name

                ' Rows from a supplier go to the linked customer and then to the company.
                ' PrepararInfoEmpresa overwrites Valor with IDEmpresa, so the order of these two
                ' calls does not affect the lookup.
                ProcessServer.ExecuteTask(Of DataEmpresaOrigen)(AddressOf PrepararInfoCliente, DatosOrigen, services)

                ProcessServer.ExecuteTask(Of DataEmpresaOrigen)(AddressOf PrepararInfoEmpresa, DatosOrigen, services)

            End If


            If ActualizarDatos.EntidadActualizadora = enumEntidadActualizadora.Cliente Then
                DatosOrigen.Entidad = GetType(Cyrinex.Expertis.Business.Negocio.Cliente).Name

                ' Rows from a customer go to the linked supplier and then to the company itself.
                ProcessServer.ExecuteTask(Of DataEmpresaOrigen)(AddressOf PrepararInfoProveedor, DatosOrigen, services)

                ProcessServer.ExecuteTask(Of DataEmpresaOrigen)(AddressOf PrepararInfoEmpresa, DatosOrigen, services)


            End If

            If ActualizarDatos.EntidadActualizadora = enumEntidadActualizadora.Empresa Then
                DatosOrigen.Entidad = GetType(Empresa).Name

                'Actualizamos los datos desde Empresa. Si existe Empresa
                ProcessServer.ExecuteTask(Of DataEmpresaOrigen)(AddressOf PrepararInfoCliente, DatosOrigen, services)

                'Es necesario que en cada llamada sea vacio, porque sino la tarea de ObtenerValorEntidad, no se ejecuta no devolviendo el valor.
                DatosOrigen.Valor = String.Empty

                ProcessServer.ExecuteTask(Of DataEmpresaOrigen)(AddressOf PrepararInfoProveedor, DatosOrigen, services)

            End If

        Next
    End Sub

    ''' <summary>
    ''' Finds the customer linked to the row's company unless Valor already holds an ID, and updates
    ''' that customer only when an ID was found. A company with no linked customer is skipped
    ''' quietly.
    ''' </summary>
    <Task()> Public Shared Sub PrepararInfoCliente(ByVal data As DataEmpresaOrigen, ByVal services As ServiceProvider)
        Dim dce As EmpresaCategoria.DataEmpresaCategoria
        dce = New EmpresaCategoria.DataEmpresaCategoria(CStr(data.drOrigen("IDEmpresa")), GetType(Business.Negocio.Cliente).Name)
        If Length(data.Valor) = 0 Then
            data.Valor = ProcessServer.ExecuteTask(Of EmpresaCategoria.DataEmpresaCategoria, String)(AddressOf EmpresaCategoria.GetValorEntidad, dce, services)
        End If

        If Length(data.Valor) > 0 Then
            ProcessServer.ExecuteTask(Of DataEmpresaOrigen)(AddressOf ActualizarCliente, data, services)
        End If
    End Sub

    ''' <summary>
    ''' Same as PrepararInfoCliente but for the linked supplier. An ID already in Valor is used as
    ''' the supplier key without any lookup.
    ''' </summary>
    <Task()> Public Shared Sub PrepararInfoProveedor(ByVal data As DataEmpresaOrigen, ByVal services As ServiceProvider)
        Dim dce As EmpresaCategoria.DataEmpresaCategoria
        'Actualizamos los datos desde Proveedor. Si existe Proveedor
        dce = New EmpresaCategoria.DataEmpresaCategoria(CStr(data.drOrigen("IDEmpresa")), GetType(Business.Negocio.Proveedor).Name)
        If Length(data.Valor) = 0 Then
            data.Valor = ProcessServer.ExecuteTask(Of EmpresaCategoria.DataEmpresaCategoria, String)(AddressOf EmpresaCategoria.GetValorEntidad, dce, services)
        End If

        If Length(data.Valor) > 0 Then
            ProcessServer.ExecuteTask(Of DataEmpresaOrigen)(AddressOf ActualizarProveedor, data, services)
        End If
    End Sub

    <Task()> Public Shared Sub PrepararInfoEmpresa(ByVal data As DataEmpresaOrigen, ByVal services As ServiceProvider)
        ' The company key comes straight from the source row, so no category lookup is needed.
        data.Valor = CStr(data.drOrigen("IDEmpresa"))
        ProcessServer.ExecuteTask(Of DataEmpresaOrigen)(AddressOf ActualizarEmpresa, data, services)
    End Sub

    ''' <summary>
    ''' Loads the customer whose key is in Valor and copies address and contact data from the source
    ''' row onto it. Source rows can be company, supplier or customer shaped, so columns that differ
    ''' are chosen by checking which ones exist.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarCliente(ByVal data As DataEmpresaOrigen, ByVal services As ServiceProvider)
        Dim dtCliente As DataTable
        dtCliente = New Cliente().SelOnPrimaryKey(data.Valor)
        If Not dtCliente Is Nothing AndAlso dtCliente.Rows.Count > 0 Then


            dtCliente.Rows(0)("Web") = data.drOrigen("Web")
            ' The CIF comes from CifCliente when that column exists and has a value, otherwise
            ' from CifProveedor. If neither has a value, the customer keeps its current CIF.
            If data.drOrigen.Table.Columns.Contains("CifCliente") AndAlso Length(data.drOrigen("CifCliente")) > 0 Then
                dtCliente.Rows(0)("CifCliente") = data.drOrigen("CifCliente")
            Else
                If data.drOrigen.Table.Columns.Contains("CifProveedor") AndAlso Length(data.drOrigen("CifProveedor")) > 0 Then
                    dtCliente.Rows(0)("CifCliente") = data.drOrigen("CifProveedor")
                End If
            End If

            dtCliente.Rows(0)("CodPostal") = data.drOrigen("CodPostal")
            dtCliente.Rows(0)("Direccion") = data.drOrigen("Direccion")

            dtCliente.Rows(0)("Email") = data.drOrigen("Email")
            dtCliente.Rows(0)("Fax") = data.drOrigen("Fax")
            ' Only company rows have Telefono1; customer and supplier rows use Telefono.
            If data.drOrigen.Table.Columns.Contains("Telefono1") Then
                dtCliente.Rows(0)("Telefono") = data.drOrigen("Telefono1")
            Else
                dtCliente.Rows(0)("Telefono") = data.drOrigen("Telefono")
            End If
            dtCliente.Rows(0)("Telefono2") = data.drOrigen("Telefono2")
            dtCliente.Rows(0)("IDCentroGestion") = data.drOrigen("IDCentroGestion")
            dtCliente.Rows(0)("IDPais") = data.drOrigen("IDPais")
            dtCliente.Rows(0)("IdZona") = data.drOrigen("IdZona")
            dtCliente.Rows(0)("Poblacion") = data.drOrigen("Poblacion")
            dtCliente.Rows(0)("Provincia") = data.drOrigen("Provincia")
            dtCliente.Rows(0)("RazonSocial") = data.drOrigen("RazonSocial")

            ' The description column depends on the source entity. For any other entity name
            ' DescCliente is left unchanged.
            If data.Entidad = GetType(Empresa).Name Then
                dtCliente.Rows(0)("DescCliente") = data.drOrigen("DescEmpresa")
            ElseIf data.Entidad = GetType(Cyrinex.Expertis.Business.Negocio.Proveedor).Name Then
                dtCliente.Rows(0)("DescCliente") = data.drOrigen("DescProveedor")
            End If

            ' Writes the change directly through UpdateTable.
            BusinessHelper.UpdateTable(dtCliente)
        End If
    End Sub

    ''' <summary>
    ''' Mirror of ActualizarCliente for the supplier whose key is in Valor, copying the same contact
    ''' fields into supplier columns.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarProveedor(ByVal data As DataEmpresaOrigen, ByVal services As ServiceProvider)
        Dim dtProveedor As DataTable
        dtProveedor = New Business.Negocio.Proveedor().SelOnPrimaryKey(data.Valor)
        If Not dtProveedor Is Nothing AndAlso dtProveedor.Rows.Count > 0 Then


            dtProveedor.Rows(0)("Web") = data.drOrigen("Web")
            ' Unlike the customer path, CifCliente is used whenever the column exists, even when
            ' it is empty. CifProveedor is used only when there is no CifCliente column.
            If data.drOrigen.Table.Columns.Contains("CifCliente") Then
                dtProveedor.Rows(0)("CifProveedor") = data.drOrigen("CifCliente")
            ElseIf data.drOrigen.Table.Columns.Contains("CifProveedor") Then
                dtProveedor.Rows(0)("CifProveedor") = data.drOrigen("CifProveedor")
            End If

            dtProveedor.Rows(0)("CodPostal") = data.drOrigen("CodPostal")
            dtProveedor.Rows(0)("Direccion") = data.drOrigen("Direccion")

            dtProveedor.Rows(0)("Email") = data.drOrigen("Email")
            dtProveedor.Rows(0)("Fax") = data.drOrigen("Fax")
            If data.drOrigen.Table.Columns.Contains("Telefono1") Then
                dtProveedor.Rows(0)("Telefono") = data.drOrigen("Telefono1")
            Else
                dtProveedor.Rows(0)("Telefono") = data.drOrigen("Telefono")
            End If

            dtProveedor.Rows(0)("Telefono2") = data.drOrigen("Telefono2")
            dtProveedor.Rows(0)("IDCentroGestion") = data.drOrigen("IDCentroGestion")
            dtProveedor.Rows(0)("IDPais") = data.drOrigen("IDPais")
            dtProveedor.Rows(0)("IdZona") = data.drOrigen("IdZona")
            dtProveedor.Rows(0)("Poblacion") = data.drOrigen("Poblacion")
            dtProveedor.Rows(0)("Provincia") = data.drOrigen("Provincia")
            dtProveedor.Rows(0)("RazonSocial") = data.drOrigen("RazonSocial")

            If data.Entidad = GetType(Empresa).Name Then
                dtProveedor.Rows(0)("DescProveedor") = data.drOrigen("DescEmpresa")
            ElseIf data.Entidad = GetType(Cyrinex.Expertis.Business.Negocio.Cliente).Name Then
                dtProveedor.Rows(0)("DescProveedor") = data.drOrigen("DescCliente")
            End If

            BusinessHelper.UpdateTable(dtProveedor)
        End If
    End Sub

    ''' <summary>
    ''' Loads the company named by the source row's IDEmpresa and copies customer or supplier data
    ''' onto it. The source must have Telefono, so a company-shaped row does not fit here.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarEmpresa(ByVal data As DataEmpresaOrigen, ByVal services As ServiceProvider)
        Dim dtEmpresa As DataTable
        dtEmpresa = New Empresa().SelOnPrimaryKey(data.drOrigen("IDEmpresa"))
        If Not dtEmpresa Is Nothing AndAlso dtEmpresa.Rows.Count > 0 Then
            dtEmpresa.Rows(0)("Web") = data.drOrigen("Web")
            ' A source entity of Cliente takes the customer CIF and description. Any other entity
            ' takes the supplier columns.
            If data.Entidad = GetType(Cyrinex.Expertis.Business.Negocio.Cliente).Name Then
                dtEmpresa.Rows(0)("CIfCliente") = data.drOrigen("CIfCliente")
                dtEmpresa.Rows(0)("DescEmpresa") = data.drOrigen("DescCliente")
            Else
                dtEmpresa.Rows(0)("CIfCliente") = data.drOrigen("CifProveedor")
                dtEmpresa.Rows(0)("DescEmpresa") = data.drOrigen("DescProveedor")
            End If


            dtEmpresa.Rows(0)("CodPostal") = data.drOrigen("CodPostal")
            dtEmpresa.Rows(0)("Direccion") = data.drOrigen("Direccion")

            dtEmpresa.Rows(0)("Email") = data.drOrigen("Email")
            dtEmpresa.Rows(0)("Fax") = data.drOrigen("Fax")
            dtEmpresa.Rows(0)("Telefono1") = data.drOrigen("Telefono")
            dtEmpresa.Rows(0)("Telefono2") = data.drOrigen("Telefono2")
            dtEmpresa.Rows(0)("IDCentroGestion") = data.drOrigen("IDCentroGestion")
            dtEmpresa.Rows(0)("IDPais") = data.drOrigen("IDPais")
            dtEmpresa.Rows(0)("IdZona") = data.drOrigen("IdZona")
            dtEmpresa.Rows(0)("Poblacion") = data.drOrigen("Poblacion")
            dtEmpresa.Rows(0)("Provincia") = data.drOrigen("Provincia")
            dtEmpresa.Rows(0)("RazonSocial") = data.drOrigen("RazonSocial")

            BusinessHelper.UpdateTable(dtEmpresa)
        End If
    End Sub

    ''' <summary>
    ''' Decides whether a customer document is already used by another customer with the same
    ''' document type. When it is, IDGrupo names the customer or customer group found. The customer
    ''' being edited is left out through the not-equal filter on IDCliente.
    ''' </summary>
    <Task()> Public Shared Function ValidarCIFRepetidoCliente(ByVal data As Business.Negocio.Cliente.DataCIFRepetido, ByVal services As ServiceProvider) As DataResultValidacionDocumento
        Dim dev As New DataResultValidacionDocumento
        dev.Repetido = False
        If Length(data.Documento) > 0 Then
            Dim oFilter As New Filter
            Dim dt As DataTable
            oFilter.Add(New StringFilterItem("CifCliente", data.Documento))
            oFilter.Add(New NumberFilterItem("TipoDocIdentidad", CInt(data.TipoDocumento)))
            oFilter.Add(New StringFilterItem("IDCliente", FilterOperator.NotEqual, data.IDCliente))

            dt = New Business.Negocio.Cliente().Filter(oFilter)
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                ' Exactly one other holder: its customer ID is returned as the group.
                If dt.Rows.Count = 1 Then
                    dev.Repetido = True
                    dev.IDGrupo = CStr(dt.Rows(0)("IDCliente"))
                Else
                    ' Several holders: the filter is rebuilt as an OR and applied in memory to the
                    ' rows already fetched. For example, with IDGrupoCliente G1 it keeps rows in
                    ' group G1 and the row whose ID is G1 itself.
                    oFilter.Clear()
                    oFilter.UnionOperator = FilterUnionOperator.Or
                    If Length(data.IDGrupoCliente) > 0 Then
                        oFilter.Add(New StringFilterItem("IDGrupoCliente", data.IDGrupoCliente))
                        oFilter.Add(New StringFilterItem("IDCliente", data.IDGrupoCliente))
                    ElseIf Length(data.IDCliente) > 0 Then
                        oFilter.Add(New StringFilterItem("IDGrupoCliente", data.IDCliente))
                    End If

                    Dim drTemp() As DataRow = dt.Select(oFilter.Compose(New AdoFilterComposer))
                    If Not IsNothing(drTemp) AndAlso drTemp.Length > 0 Then
                        dev.Repetido = True
                        ' A single match gives its group, or an empty string when that group is
                        ' null, because of the & String.Empty. With several matches, the group
                        ' comes from the first fetched row that has any group.
                        If drTemp.Length = 1 Then
                            dev.IDGrupo = CStr(drTemp(0)("IDGrupoCliente") & String.Empty)
                        Else
                            Dim drTemp2() As DataRow = dt.Select("NOT IDGrupoCliente IS NULL")
                            If Not drTemp2 Is Nothing AndAlso drTemp2.Length > 0 Then
                                dev.IDGrupo = CStr(drTemp2(0)("IDGrupoCliente") & String.Empty)
                            End If
                        End If
                    Else
                        ' Even when no row fits the group filter, the document counts as repeated
                        ' because several customers share it, but no IDGrupo is returned.
                        dev.Repetido = True
                    End If


                End If
            End If
        End If
        Return dev
    End Function

    ''' <summary>
    ''' Supplier version of the repeated-document check, with the same filters on supplier columns.
    ''' When several group rows match, it always takes the first match's group and never looks
    ''' further for a non-null one.
    ''' </summary>
    <Task()> Public Shared Function ValidarCIFRepetidoProveedor(ByVal data As Business.Negocio.Proveedor.DatosCifRepetido, ByVal services As ServiceProvider) As DataResultValidacionDocumento
        Dim dev As New DataResultValidacionDocumento
        dev.Repetido = False
        If Length(data.Documento) > 0 Then
            Dim oFilter As New Filter
            Dim dt As DataTable
            oFilter.Add(New StringFilterItem("CifProveedor", data.Documento))
            oFilter.Add(New NumberFilterItem("TipoDocIdentidad", CInt(data.TipoDocumento)))
            oFilter.Add(New StringFilterItem("IDProveedor", FilterOperator.NotEqual, data.IDProveedor))

            dt = New Business.Negocio.Proveedor().Filter(oFilter)
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                If dt.Rows.Count = 1 Then
                    dev.Repetido = True
                    dev.IDGrupo = CStr(dt.Rows(0)("IDProveedor"))
                Else
                    oFilter.Clear()
                    oFilter.UnionOperator = FilterUnionOperator.Or
                    If Length(data.IDGrupoProveedor) > 0 Then
                        oFilter.Add(New StringFilterItem("IDGrupoProveedor", data.IDGrupoProveedor))
                        oFilter.Add(New StringFilterItem("IDProveedor", data.IDGrupoProveedor))
                    ElseIf Length(data.IDProveedor) > 0 Then
                        oFilter.Add(New StringFilterItem("IDGrupoProveedor", data.IDProveedor))
                    End If

                    Dim drTemp() As DataRow = dt.Select(oFilter.Compose(New AdoFilterComposer))
                    If Not IsNothing(drTemp) AndAlso drTemp.Length > 0 Then
                        dev.Repetido = True
                        dev.IDGrupo = CStr(drTemp(0)("IDGrupoProveedor") & String.Empty)
                    Else
                        dev.Repetido = True
                    End If
                End If
            End If
        End If
        Return dev
    End Function

    ''' <summary>
    ''' Returns the customer for a company, creating it, its ledger accounts, its contact people and
    ''' the company link when none exists. It then writes the customer ID and shipping address onto
    ''' the caller's original row. An empty IDEmpresa returns Nothing.
    ''' </summary>
    <Task()> Public Shared Function ConvertirEmpresaEnCliente(ByVal info As infoConvertirEmpresaEnCliente, ByVal services As ServiceProvider) As DataTable
        If Length(info.IDEmpresa) > 0 Then
            ' The caller's table is copied now because info.dtOrigen is replaced with the company
            ' row further down; the copy is what gets the customer ID at the end.
            Dim dtOrigen As DataTable = info.dtOrigen.Copy()

            Dim dceEmp As New EmpresaCategoria.DataEmpresaCategoria
            dceEmp.IDEmpresa = info.IDEmpresa
            dceEmp.Entidad = GetType(Cyrinex.Expertis.Business.Negocio.Cliente).Name

            ' An empty result means the company has no linked customer yet.
            Dim strIDEnt As String = ProcessServer.ExecuteTask(Of EmpresaCategoria.DataEmpresaCategoria, String)(AddressOf EmpresaCategoria.GetValorEntidad, dceEmp, services)
            Dim cliente As New Cyrinex.Expertis.Business.Negocio.Cliente

            Dim dtCliente As DataTable
            Dim cContable As String
            If Length(strIDEnt) = 0 Then
                Dim dtEmpresa As DataTable
                dtEmpresa = New Empresa().SelOnPrimaryKey(info.IDEmpresa)
                If Not dtEmpresa Is Nothing AndAlso dtEmpresa.Rows.Count > 0 Then

                    ' RellenarDatosClientes reads company columns such as DescEmpresa from
                    ' info.dtOrigen, so the freshly read company row must be put there before it
                    ' is called.
                    info.dtOrigen = dtEmpresa
                    'Carga de datos del Cliente
                    dtCliente = ProcessServer.ExecuteTask(Of infoConvertirEmpresaEnCliente, DataTable)(AddressOf RellenarDatosClientes, info, services)
                    cliente.Update(dtCliente)

                    ' The saved customer is read back by IDEmpresa so the key it got on save is
                    ' available.
                    dtCliente = cliente.Filter(New FilterItem("IDEmpresa", FilterOperator.Equal, info.IDEmpresa))

                    ' CCContables
                    If IsNumeric(dtCliente.Rows(0)("IDCliente")) AndAlso New Parametro().CrearCuentasContables() Then
                        cContable = ProcessServer.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Nothing, services)
                        dtCliente.Rows(0)("CCCliente") = GeneraCContable(CStr(dtCliente.Rows(0)("IDCliente")), cContable, enumTipoCodigo.CLI)
                        If info.blnCrearCCEfectosCliente Then
                            dtCliente.Rows(0)("CCEfectosCliente") = GeneraCContable(CStr(dtCliente.Rows(0)("IDCliente")), cContable, enumTipoCodigo.CEC)
                        End If
                        If info.blnCrearCCEGestionCobros Then
                            dtCliente.Rows(0)("CCEfectosGestionCobros") = GeneraCContable(CStr(dtCliente.Rows(0)("IDCliente")), cContable, enumTipoCodigo.GCB)
                        End If
                        BusinessHelper.UpdateTable(dtCliente)
                    End If
                    ' From here strIDEnt holds the new customer's ID. It is used for the contact
                    ' people, the company-category link and the caller's row.
                    strIDEnt = CStr(dtCliente.Rows(0)("IDCliente"))

                    'Generamos el contacto asociado a la Empresa
                    Dim dp As New dataPersona
                    dp.IDEmpresa = info.IDEmpresa
                    dp.ID = strIDEnt
                    dp.Entidad = "Cliente"
                    ProcessServer.ExecuteTask(Of dataPersona)(AddressOf EmpresaPersona.ADDPersonasContacto, dp, services)

                    dceEmp.Valor = strIDEnt
                    ProcessServer.ExecuteTask(Of EmpresaCategoria.DataEmpresaCategoria)(AddressOf EmpresaCategoria.ADDEmpresaCategoria, dceEmp, services)
                End If
            Else
                ' An already linked customer is only loaded; none of its data is changed.
                dtCliente = cliente.SelOnPrimaryKey(strIDEnt)
            End If

            'Actualizamos los datos de Cliente en el Grupo
            If Not dtOrigen Is Nothing AndAlso dtOrigen.Rows.Count > 0 Then
                If dtOrigen.Columns.Contains("IDCliente") Then
                    dtOrigen.Rows(0)("IDCliente") = strIDEnt

                    ' When the customer's addresses are kept at group level, the shipping address
                    ' is looked up under IDGrupoCliente instead of the customer itself.
                    Dim blnGrupoDirec As Boolean = Nz(dtCliente.Rows(0)("GrupoDireccion"), False)
                    If blnGrupoDirec Then
                        strIDEnt = dtCliente.Rows(0)("IDGrupoCliente") & String.Empty
                    End If
                    Dim dce As New Cyrinex.Expertis.Business.Negocio.ClienteDireccion.DataDirecEnvio(strIDEnt, Business.BusinessEnum.enumcdTipoDireccion.Envio)
                    Dim dtDireccion As DataTable = ProcessServer.ExecuteTask(Of Business.Negocio.ClienteDireccion.DataDirecEnvio, DataTable)(AddressOf Business.Negocio.ClienteDireccion.ObtenerDireccionEnvio, dce, services)
                    If dtDireccion IsNot Nothing AndAlso dtDireccion.Rows.Count > 0 Then
                        ' The address ID goes into whichever of the two column names the caller's
                        ' table has. If it has neither, only IDCliente is written.
                        If dtOrigen.Columns.Contains("IDDireccion") Then
                            dtOrigen.Rows(0)("IDDireccion") = dtDireccion.Rows(0)("IDDireccion")
                        ElseIf dtOrigen.Columns.Contains("IDDireccionCliente") Then
                            dtOrigen.Rows(0)("IDDireccionCliente") = dtDireccion.Rows(0)("IDDireccion")
                        End If
                    End If

                    BusinessHelper.UpdateTable(dtOrigen)
                End If
            End If
            Return dtCliente
        End If
    End Function


    ''' <summary>
    ''' Builds an unsaved customer row from the company in info.dtOrigen.Rows(0), with the chosen
    ''' counter, CIF, group and activity code, template ledger accounts and the shared contact
    ''' fields and defaults.
    ''' </summary>
    <Task()> Public Shared Function RellenarDatosClientes(ByVal info As infoConvertirEmpresaEnCliente, ByVal services As ServiceProvider) As DataTable
        Dim param As New Parametro
        Dim dtCliente As DataTable = New Cliente().AddNewForm
        If Len(info.IDContador) > 0 Then
            dtCliente.Rows(0)("IDContador") = info.IDContador
        End If
        dtCliente.Rows(0)("DescCliente") = info.dtOrigen.Rows(0)("DescEmpresa")
        ' The CIF comes from the request, not from the company row.
        dtCliente.Rows(0)("CifCliente") = info.Cif

        If Len(info.IDGrupoCliente) > 0 Then dtCliente.Rows(0)("IDGrupoCliente") = info.IDGrupoCliente

        dtCliente.Rows(0)("IDEmpresa") = info.dtOrigen.Rows(0)("IDEmpresa")

        ' IDCNAE is copied only when the customer table has that column, but then the company row
        ' must have it too.
        If dtCliente.Columns.Contains("IDCNAE") Then
            dtCliente.Rows(0)("IDCNAE") = info.dtOrigen.Rows(0)("IDCNAE")
        End If

        Dim NDigitosCContable As Integer = ProcessServer.ExecuteTask(Of Object, Integer)(AddressOf DigitosCContable, Nothing, services)
        ' Account fields left empty get a template: the parameter prefix plus a dot, which
        ' PuntoPorCero pads out to the fiscal year's account length. Effect and collection
        ' accounts are filled only when the request asks for them.
        If Length(dtCliente.Rows(0)("CCCliente")) = 0 Then dtCliente.Rows(0)("CCCliente") = PuntoPorCero(param.CCCliente() & ".", NDigitosCContable)
        If Length(dtCliente.Rows(0)("CCEfectosCliente")) = 0 AndAlso info.blnCrearCCEfectosCliente Then dtCliente.Rows(0)("CCEfectosCliente") = PuntoPorCero(param.CCEfectosCliente() & ".", NDigitosCContable)
        If Length(dtCliente.Rows(0)("CCEfectosGestionCobros")) = 0 AndAlso info.blnCrearCCEGestionCobros Then dtCliente.Rows(0)("CCEfectosGestionCobros") = PuntoPorCero(param.CCEfectosGestionCobros() & ".", NDigitosCContable)

        Dim drCliente As New DataRellenarDatosComunes(dtCliente, info.dtOrigen.Rows(0))
        ProcessServer.ExecuteTask(Of DataRellenarDatosComunes)(AddressOf RellenarDatosComunes, drCliente, services)

        Return dtCliente
    End Function


    ''' <summary>
    ''' Supplier counterpart of ConvertirEmpresaEnCliente. It does not touch any caller row and it
    ''' returns the linked or newly created supplier. The tasks inside run on a new ServiceProvider
    ''' made here, not on the one passed in. An empty IDEmpresa returns Nothing.
    ''' </summary>
    <Task()> Public Shared Function ConvertirEmpresaEnProveedor(ByVal info As infoConvertirEmpresaEnProveedor, ByVal service As ServiceProvider) As DataTable

        If Length(info.IDEmpresa) > 0 Then
            Dim serv As New ServiceProvider
            Dim dceEmp As New EmpresaCategoria.DataEmpresaCategoria
            dceEmp.IDEmpresa = info.IDEmpresa
            dceEmp.Entidad = GetType(Cyrinex.Expertis.Business.Negocio.Proveedor).Name

            Dim strIDEnt As String = ProcessServer.ExecuteTask(Of EmpresaCategoria.DataEmpresaCategoria, String)(AddressOf EmpresaCategoria.GetValorEntidad, dceEmp, serv)
            Dim proveedor As New Cyrinex.Expertis.Business.Negocio.Proveedor

            Dim dtProveedor As DataTable
            If Length(strIDEnt) = 0 Then
                Dim dtEmpresa As DataTable
                dtEmpresa = New Empresa().SelOnPrimaryKey(info.IDEmpresa)
                ' The company row read here is only a check that the company exists.
                ' RellenarDatosProveedor reads info.dtOrigen, so the caller must put the company
                ' row there.
                If Not dtEmpresa Is Nothing AndAlso dtEmpresa.Rows.Count > 0 Then
                    'Carga de datos del Proveedor
                    dtProveedor = ProcessServer.ExecuteTask(Of infoConvertirEmpresaEnProveedor, DataTable)(AddressOf RellenarDatosProveedor, info, serv)
                    ' The table returned by Update is kept because its row carries the saved
                    ' supplier's key, which is read next.
                    dtProveedor = proveedor.Update(dtProveedor)

                    strIDEnt = CStr(dtProveedor.Rows(0)("IDProveedor"))

                    'Generamos el contacto asociado a la Empresa
                    Dim dp As New dataPersona
                    dp.IDEmpresa = info.IDEmpresa
                    dp.ID = strIDEnt
                    dp.Entidad = "Proveedor"
                    ProcessServer.ExecuteTask(Of dataPersona)(AddressOf EmpresaPersona.ADDPersonasContacto, dp, serv)


                    ' Saves the company-to-supplier link so later calls find this supplier instead
                    ' of creating another.
                    dceEmp.Valor = strIDEnt
                    ProcessServer.ExecuteTask(Of EmpresaCategoria.DataEmpresaCategoria)(AddressOf EmpresaCategoria.ADDEmpresaCategoria, dceEmp, serv)
                End If
            Else
                dtProveedor = proveedor.SelOnPrimaryKey(strIDEnt)
            End If
            Return dtProveedor
        End If
    End Function

    ''' <summary>
    ''' Builds an unsaved supplier row from the company in info.dtOrigen.Rows(0). Unlike the
    ''' customer path, real account codes are made here before saving, and templates fill whatever
    ''' is still empty.
    ''' </summary>
    <Task()> Public Shared Function RellenarDatosProveedor(ByVal info As infoConvertirEmpresaEnProveedor, ByVal services As ServiceProvider) As DataTable
        Dim param As New Parametro

        Dim dtProveedor As DataTable = New Business.Negocio.Proveedor().AddNewForm
        If Len(info.IDContador) > 0 Then
            dtProveedor.Rows(0)("IDContador") = info.IDContador
        End If
        dtProveedor.Rows(0)("IDEmpresa") = info.dtOrigen.Rows(0)("IDEmpresa")
        dtProveedor.Rows(0)("DescProveedor") = info.dtOrigen.Rows(0)("DescEmpresa")
        dtProveedor.Rows(0)("CifProveedor") = info.Cif
        If Len(info.IDGrupoProveedor) > 0 Then dtProveedor.Rows(0)("IDGrupoProveedor") = info.IDGrupoProveedor
        ' Suppliers also get the default classification type from the parameters.
        dtProveedor.Rows(0)("IDTipoClasif") = param.TipoClasificacionProveedor()

        If dtProveedor.Columns.Contains("IDCNAE") Then
            dtProveedor.Rows(0)("IDCNAE") = info.dtOrigen.Rows(0)("IDCNAE")
        End If


        ' Accounts can only be derived when the new-form row already has a numeric IDProveedor and
        ' the parameters ask for accounts.
        If IsNumeric(dtProveedor.Rows(0)("IDProveedor")) AndAlso param.CrearCuentasContables() Then
            Dim cContable As String = ProcessServer.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Today.Date, services)

            dtProveedor.Rows(0)("CCProveedor") = GeneraCContable(CStr(dtProveedor.Rows(0)("IDProveedor")), cContable, enumTipoCodigo.CPR)
            If info.blnCrearCCEfectos Then
                dtProveedor.Rows(0)("CCEfectos") = GeneraCContable(CStr(dtProveedor.Rows(0)("IDProveedor")), cContable, enumTipoCodigo.CEP)
            End If
        End If

        Dim NDigitosCContable As Integer = ProcessServer.ExecuteTask(Of Object, Integer)(AddressOf DigitosCContable, Nothing, services)
        ' Runs after the derived accounts, so a template is used only where no real account code
        ' was made.
        If Length(dtProveedor.Rows(0)("CCProveedor")) = 0 Then dtProveedor.Rows(0)("CCProveedor") = PuntoPorCero(param.CCProveedor() & ".", NDigitosCContable)
        If Length(dtProveedor.Rows(0)("CCEfectos")) = 0 AndAlso info.blnCrearCCEfectos Then dtProveedor.Rows(0)("CCEfectos") = PuntoPorCero(param.CCEfectosProveedor() & ".", NDigitosCContable)

        Dim drProveedor As New DataRellenarDatosComunes(dtProveedor, info.dtOrigen.Rows(0))
        ProcessServer.ExecuteTask(Of DataRellenarDatosComunes)(AddressOf RellenarDatosComunes, drProveedor, services)

        Return dtProveedor
    End Function


    ''' <summary>
    ''' Proceso que convierte un Cliente en Empresa
    ''' </summary>
    ''' <param name="IDCliente">Identificador del cliente a convertir en Empresa en CRM</param>
    ''' <param name="services">Servicios necesarios para la ejecución</param>
    ''' <returns>Identificador de la Empresa creada o mensaje de error</returns>
    ''' <remarks></remarks>
    <Task()> Public Shared Function ConvertirClienteEmpresaCRM(ByVal IDCliente As String, ByVal services As ServiceProvider) As DataReturnConverClie
        ' Creates a company from an existing customer, saves it through the normal validate and
        ' update path, stores the new IDEmpresa back on the customer and records the link. Any
        ' failure is returned as a message instead of thrown.
        Dim dev As New DataReturnConverClie
        Try

            Dim dt As DataTable
            Dim objCliente As New Business.Negocio.Cliente
            dt = objCliente.SelOnPrimaryKey(IDCliente)
            Dim objEmpresa As New Empresa
            Dim dtEmpresa As DataTable = objEmpresa.AddNewForm
            ' An unknown IDCliente leaves dt with no rows, so Rows(0) throws, and the catch block
            ' below turns that into the returned error message.
            dtEmpresa.Rows(0)("DescEmpresa") = dt.Rows(0)("DescCliente")
            dtEmpresa.Rows(0)("IDPais") = dt.Rows(0)("IDPais")
            dtEmpresa.Rows(0)("CifCliente") = dt.Rows(0)("CifCliente")
            If dt.Columns.Contains("IDCNAE") Then
                dtEmpresa.Rows(0)("IDCNAE") = dt.Rows(0)("IDCNAE")
            End If

            dtEmpresa.Rows(0)("FechaAlta") = dt.Rows(0)("FechaAlta")
            dtEmpresa.Rows(0)("IDCentroGestion") = dt.Rows(0)("IDCentroGestion")
            dtEmpresa.Rows(0)("RazonSocial") = dt.Rows(0)("RazonSocial")
            dtEmpresa.Rows(0)("Direccion") = dt.Rows(0)("Direccion")
            dtEmpresa.Rows(0)("CodPostal") = dt.Rows(0)("CodPostal")
            dtEmpresa.Rows(0)("Poblacion") = dt.Rows(0)("Poblacion")
            dtEmpresa.Rows(0)("Provincia") = dt.Rows(0)("Provincia")
            If Length(dt.Rows(0)("IDPais")) > 0 Then dtEmpresa.Rows(0)("IDPais") = dt.Rows(0)("IDPais")
            dtEmpresa.Rows(0)("IDZona") = dt.Rows(0)("IdZona")
            dtEmpresa.Rows(0)("Telefono1") = dt.Rows(0)("Telefono")
            dtEmpresa.Rows(0)("Provincia") = dt.Rows(0)("Provincia")
            dtEmpresa.Rows(0)("Fax") = dt.Rows(0)("Fax")
            dtEmpresa.Rows(0)("Email") = dt.Rows(0)("Email")
            dtEmpresa.Rows(0)("Web") = dt.Rows(0)("Web")
            dtEmpresa.Rows(0)("Texto") = dt.Rows(0)("Texto")
            dtEmpresa.Rows(0)("TipoDocIdentidad") = dt.Rows(0)("TipoDocIdentidad")

            ' Validate runs before Update, so a customer without description, country or document
            ' type cannot become a company. The counter tasks give the company its IDEmpresa
            ' during Update.
            objEmpresa.Validate(dtEmpresa)
            objEmpresa.Update(dtEmpresa)
            ' The customer points to the new company only after the company save has worked.
            dt.Rows(0)("IDEmpresa") = dtEmpresa.Rows(0)("IDEmpresa")
            BusinessHelper.UpdateTable(dt)

            'Actualizamos la EmpresaCategoria
            Dim dce As New EmpresaCategoria.DataEmpresaCategoria
            dce.IDEmpresa = CStr(dtEmpresa.Rows(0)("IDEmpresa"))
            dce.Entidad = GetType(Cyrinex.Expertis.Business.Negocio.Cliente).Name
            dce.Valor = IDCliente
            ProcessServer.ExecuteTask(Of Cyrinex.Expertis.Business.CRM.EmpresaCategoria.DataEmpresaCategoria)(AddressOf EmpresaCategoria.ADDEmpresaCategoria, dce, services)

            dev.IDEmpresa = CStr(dtEmpresa.Rows(0)("IDEmpresa"))
        Catch ex As Exception
            ' The inner exception's message is preferred because it usually holds the original
            ' error when the task engine wraps a failure.
            If Not ex.InnerException Is Nothing AndAlso Length(ex.InnerException.Message) > 0 Then
                dev.ErrorMessage = ex.InnerException.Message
            Else
                dev.ErrorMessage = ex.Message
            End If
        End Try


        Return dev
    End Function



    ''' <summary>
    ''' Copies the shared address, contact and document data from a company row onto row 0 of a
    ''' customer or supplier table. The company's Telefono1 becomes Telefono. Country is copied only
    ''' when the company has one.
    ''' </summary>
    <Task()> Public Shared Sub RellenarDatosComunes(ByVal data As DataRellenarDatosComunes, ByVal services As ServiceProvider)
        data.dt.Rows(0)("FechaAlta") = data.drEmpresa("FechaAlta")
        data.dt.Rows(0)("IDCentroGestion") = data.drEmpresa("IDCentroGestion")
        data.dt.Rows(0)("RazonSocial") = data.drEmpresa("RazonSocial")
        data.dt.Rows(0)("Direccion") = data.drEmpresa("Direccion")
        data.dt.Rows(0)("CodPostal") = data.drEmpresa("CodPostal")
        data.dt.Rows(0)("Poblacion") = data.drEmpresa("Poblacion")
        data.dt.Rows(0)("Provincia") = data.drEmpresa("Provincia")
        If Length(data.drEmpresa("IDPais")) > 0 Then data.dt.Rows(0)("IDPais") = data.drEmpresa("IDPais")
        data.dt.Rows(0)("IDZona") = data.drEmpresa("IdZona")
        data.dt.Rows(0)("Telefono") = data.drEmpresa("Telefono1")
        data.dt.Rows(0)("Telefono2") = data.drEmpresa("Telefono2")
        data.dt.Rows(0)("Provincia") = data.drEmpresa("Provincia")
        data.dt.Rows(0)("Fax") = data.drEmpresa("Fax")
        data.dt.Rows(0)("Email") = data.drEmpresa("Email")
        data.dt.Rows(0)("Web") = data.drEmpresa("Web")
        data.dt.Rows(0)("Texto") = data.drEmpresa("Texto")
        data.dt.Rows(0)("TipoDocIdentidad") = data.drEmpresa("TipoDocIdentidad")

        Dim param As New Parametro
        ' Currency, payment day and shipping method and terms come from the parameters only when
        ' the target row has none, so values set by the new form stay.
        If Length(data.dt.Rows(0)("IDMoneda")) = 0 Then data.dt.Rows(0)("IDMoneda") = param.MonedaPred()

        If Length(data.dt.Rows(0)("IDDiaPago")) = 0 Then data.dt.Rows(0)("IDDiaPago") = param.DiaPago()

        If Length(data.dt.Rows(0)("IDFormaEnvio")) = 0 Then data.dt.Rows(0)("IDFormaEnvio") = param.FormaEnvio()

        If Length(data.dt.Rows(0)("IDCondicionEnvio")) = 0 Then data.dt.Rows(0)("IDCondicionEnvio") = param.CondicionEnvio()
    End Sub

    ''' <summary>
    ''' Same copy as RellenarDatosComunes, but the source row supplies Telefono and the target takes
    ''' Telefono1, and Telefono2 is not copied.
    ''' </summary>
    <Task()> Public Shared Sub RellenarDatosComunesClienteEmpresa(ByVal data As DataRellenarDatosComunes, ByVal services As ServiceProvider)
        data.dt.Rows(0)("FechaAlta") = data.drEmpresa("FechaAlta")
        data.dt.Rows(0)("IDCentroGestion") = data.drEmpresa("IDCentroGestion")
        data.dt.Rows(0)("RazonSocial") = data.drEmpresa("RazonSocial")
        data.dt.Rows(0)("Direccion") = data.drEmpresa("Direccion")
        data.dt.Rows(0)("CodPostal") = data.drEmpresa("CodPostal")
        data.dt.Rows(0)("Poblacion") = data.drEmpresa("Poblacion")
        data.dt.Rows(0)("Provincia") = data.drEmpresa("Provincia")
        If Length(data.drEmpresa("IDPais")) > 0 Then data.dt.Rows(0)("IDPais") = data.drEmpresa("IDPais")
        data.dt.Rows(0)("IDZona") = data.drEmpresa("IdZona")
        data.dt.Rows(0)("Telefono1") = data.drEmpresa("Telefono")
        data.dt.Rows(0)("Provincia") = data.drEmpresa("Provincia")
        data.dt.Rows(0)("Fax") = data.drEmpresa("Fax")
        data.dt.Rows(0)("Email") = data.drEmpresa("Email")
        data.dt.Rows(0)("Web") = data.drEmpresa("Web")
        data.dt.Rows(0)("Texto") = data.drEmpresa("Texto")
        data.dt.Rows(0)("TipoDocIdentidad") = data.drEmpresa("TipoDocIdentidad")

        Dim param As New Parametro
        If Length(data.dt.Rows(0)("IDMoneda")) = 0 Then data.dt.Rows(0)("IDMoneda") = param.MonedaPred()

        If Length(data.dt.Rows(0)("IDDiaPago")) = 0 Then data.dt.Rows(0)("IDDiaPago") = param.DiaPago()

        If Length(data.dt.Rows(0)("IDFormaEnvio")) = 0 Then data.dt.Rows(0)("IDFormaEnvio") = param.FormaEnvio()

        If Length(data.dt.Rows(0)("IDCondicionEnvio")) = 0 Then data.dt.Rows(0)("IDCondicionEnvio") = param.CondicionEnvio()
    End Sub

    ''' <summary>
    ''' Procedimiento que obtine la cuenta contable de una persona
    ''' </summary>
    ''' <param name="strCodigo">Codigo de la persona</param>
    ''' <param name="strEjercicio">Predeterminado del ejercicio</param>
    ''' <param name="TipoCodigo">Tipo de código de una Empresa</param>
    ''' <returns>Codigo contable de la persona</returns>
    Shared Function GeneraCContable(ByVal strCodigo As String, _
                                    ByVal strEjercicio As String, _
                                    ByVal TipoCodigo As enumTipoCodigo) As String
        ' Each type of code picks a parameter prefix and the error text used when the code is not
        ' numeric. A type not listed leaves the prefix empty, so the result is an empty string.
        Dim param As New Parametro
        Dim strCCContable As String = String.Empty
        Dim strCCPrincipio As String = String.Empty
        Dim strMensaje As String = String.Empty

        Select Case TipoCodigo

            Case enumTipoCodigo.ART
                strCCPrincipio = param.CCArticulo()
                strMensaje = "El código de Artículo no es un número. No se puede crear automáticamente una cuenta contable."

            Case enumTipoCodigo.CLI
                strCCPrincipio = param.CCCliente()
                strMensaje = "El código de Cliente no es un número. No se puede crear automáticamente una cuenta contable."

            Case enumTipoCodigo.CEC
                strCCPrincipio = param.CCEfectosCliente()
                strMensaje = "El código de Cliente no es un número. No se puede crear automáticamente una cuenta contable."

            Case enumTipoCodigo.GCB
                strCCPrincipio = param.CCEfectosGestionCobros()
                strMensaje = "El código de Cliente no es un número. No se puede crear automáticamente una cuenta contable."

            Case enumTipoCodigo.ANT
                strCCPrincipio = param.CCClienteAnticipo()
                strMensaje = "El código de Cliente no es un número. No se puede crear automáticamente una cuenta contable."

            Case enumTipoCodigo.CPR
                strCCPrincipio = param.CCProveedor()
                strMensaje = "El código de Proveedor no es un número. No se puede crear automáticamente una cuenta contable. "

            Case enumTipoCodigo.BAN
                strCCPrincipio = param.CCBanco()
                strMensaje = "El código del Banco no es un número. No se puede crear automáticamente una cuenta contable."

            Case enumTipoCodigo.GCL
                strCCPrincipio = param.CCClienteGrupo()

            Case enumTipoCodigo.GPR
                strCCPrincipio = param.CCProveedorGrupo()

            Case enumTipoCodigo.CEP
                strCCPrincipio = param.CCEfectosProveedor()

        End Select

        ' Non-numeric codes raise an error, because the account is built from the code's digits.
        If Not IsNumeric(strCodigo) Then

            ApplicationService.GenerateError(strMensaje, GetType(Empresa).Name)

        Else

            If Len(strCCPrincipio) Then

                Dim objEjercicio As New EjercicioContable
                ' strEjercicio is the fiscal year key; its DigitosAuxiliar column gives the total
                ' account length. If the year is not found the result stays empty.
                Dim dtEjercicio As DataTable = objEjercicio.SelOnPrimaryKey(strEjercicio)

                If Not dtEjercicio Is Nothing AndAlso dtEjercicio.Rows.Count > 0 Then

                    Dim NDigitosAuxiliar As Integer = CInt(dtEjercicio.Rows(0)("DigitosAuxiliar"))

                    Dim NLongCliente As Integer = Len(strCodigo)

                    ' Example with prefix 430 and 8 digits: the code gets 5 positions. Code 25 is
                    ' padded to 00025, giving 43000025. Code 1234567 is longer than 5, so only its
                    ' rightmost five digits 34567 are kept, giving 43034567.
                    If NLongCliente > (NDigitosAuxiliar - Len(strCCPrincipio)) Then

                        strCodigo = Microsoft.VisualBasic.Right(strCodigo, NDigitosAuxiliar - Len(strCCPrincipio))

                    Else

                        strCodigo = New String("0"c, (NDigitosAuxiliar - Len(strCCPrincipio) - NLongCliente)) & _
                                strCodigo

                    End If

                    strCCContable = strCCPrincipio & strCodigo
                End If

            End If

        End If

        Return strCCContable

    End Function

    ''' <summary>
    ''' Returns the account length of today's default fiscal year, or 0 when there is no default
    ''' year.
    ''' </summary>
    <Task()> Public Shared Function DigitosCContable(ByVal data As Object, ByVal services As ServiceProvider) As Integer
        Dim NDigitosCuenta As Integer
        Dim ejercicio As String = ProcessServer.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Today.Date, services)

        If Length(ejercicio) > 0 Then
            NDigitosCuenta = ProcessServer.ExecuteTask(Of String, Integer)(AddressOf EjercicioContable.GetNDigitosAuxiliar, ejercicio, services)
        End If

        Return NDigitosCuenta
    End Function

    ''' <summary>
    ''' Turns a template such as 43. into a full account of pNDigitos characters. The first dot or
    ''' comma becomes enough zeros to reach the length, and any dots or commas left become single
    ''' zeros.
    ''' </summary>
    Private Shared Function PuntoPorCero(ByVal pCuenta As String, ByVal pNDigitos As Integer) As String
        Dim delimitador As String

        If InStr(pCuenta, ".", CompareMethod.Text) <> 0 Then
            delimitador = "."
        ElseIf InStr(pCuenta, ",", CompareMethod.Text) <> 0 Then
            delimitador = ","
        End If

        If Length(delimitador) Then
            ' Example: 43. with 8 digits has length 3, so 8 - 3 + 1 = 6 zeros replace the dot,
            ' giving 43000000, which is 8 characters.
            Dim str As String = New String("0"c, pNDigitos - Len(pCuenta) + 1)
            pCuenta = Replace(pCuenta, delimitador, str, , 1, CompareMethod.Text)
        End If

        If InStr(pCuenta, ".", CompareMethod.Text) <> 0 Then
            pCuenta = Replace(pCuenta, ".", "0", , -1, CompareMethod.Text)
        End If
        If InStr(pCuenta, ",", CompareMethod.Text) <> 0 Then
            pCuenta = Replace(pCuenta, ",", "0", , -1, CompareMethod.Text)
        End If

        Return pCuenta
    End Function


    ''' <summary>
    ''' Returns the linked customer's row as a one-row table, or Nothing when the ID is empty or no
    ''' customer is linked. A stale link gives an empty table instead of Nothing.
    ''' </summary>
    <Task()> Public Shared Function EmpresaEsCliente(ByVal strIDEmpresa As String, ByVal services As ServiceProvider) As DataTable
        If Len(strIDEmpresa) > 0 Then
            'Obtener Cliente para la empresa
            Dim dceEmp As New EmpresaCategoria.DataEmpresaCategoria
            dceEmp.IDEmpresa = strIDEmpresa
            dceEmp.Entidad = GetType(Cyrinex.Expertis.Business.Negocio.Cliente).Name

            Dim strIDCliente As String = ProcessServer.ExecuteTask(Of EmpresaCategoria.DataEmpresaCategoria, String)(AddressOf EmpresaCategoria.GetValorEntidad, dceEmp, services)
            If Len(strIDCliente) > 0 Then
                Dim dtCliente2 As DataTable
                Dim fltCliente As New Filter
                fltCliente.Add(New StringFilterItem("IDCliente", strIDCliente))
                dtCliente2 = New Negocio.Cliente().Filter(fltCliente)
                Return dtCliente2
            Else
                Return Nothing
            End If
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Supplier version of EmpresaEsCliente, with the same Nothing and empty-table cases.
    ''' </summary>
    <Task()> Public Shared Function EmpresaEsProveedor(ByVal strIDEmpresa As String, ByVal services As ServiceProvider) As DataTable
        If Len(strIDEmpresa) > 0 Then
            'Obtener Proveedor para la empresa
            Dim dceEmp As New EmpresaCategoria.DataEmpresaCategoria
            dceEmp.IDEmpresa = strIDEmpresa
            dceEmp.Entidad = GetType(Cyrinex.Expertis.Business.Negocio.Proveedor).Name

            Dim strIDProveedor As String = ProcessServer.ExecuteTask(Of EmpresaCategoria.DataEmpresaCategoria, String)(AddressOf EmpresaCategoria.GetValorEntidad, dceEmp, services)
            If Len(strIDProveedor) > 0 Then
                Dim dtProveedor As DataTable
                Dim fltProveedor As New Filter
                fltProveedor.Add(New StringFilterItem("IDProveedor", strIDProveedor))
                dtProveedor = New Negocio.Proveedor().Filter(fltProveedor)
                Return dtProveedor
            Else
                Return Nothing
            End If
        Else
            Return Nothing
        End If
    End Function

#End Region

#Region " Actualizar Datos "
    ''' <summary>
    ''' Says which entity a row of changed data comes from in ActualizarDatosRelacionados, and so
    ''' which of the other two get the copy.
    ''' </summary>
    Public Enum enumEntidadActualizadora
        Cliente
        Proveedor
        Empresa
    End Enum

    ''' <summary>
    ''' Request for ActualizarDatosRelacionados. The rows of dt must have the columns of the source
    ''' entity that EntidadActualizadora names.
    ''' </summary>
    <Serializable()> _
    Public Class infoActualizarDatos
        Public IDCliente As String
        Public IDProveedor As String
        Public EntidadActualizadora As enumEntidadActualizadora
        Public dt As DataTable
    End Class

    ''' <summary>
    ''' Shared state for one source row during the update chain. Valor holds the key of the
    ''' customer, supplier or company being updated next, and Entidad holds the source type name
    ''' that decides which description and CIF columns are read.
    ''' </summary>
    Public Class DataEmpresaOrigen
        Public drOrigen As DataRow
        Public Valor As String
        Public Entidad As String
        Sub New(ByVal drOrigen As DataRow)
            Me.drOrigen = drOrigen
        End Sub

    End Class

    ''' <summary>
    ''' Result of the repeated-document checks. Repetido can be True while IDGrupo stays empty when
    ''' no group could be chosen.
    ''' </summary>
    <Serializable()> _
    Public Class DataResultValidacionDocumento
        Public IDGrupo As String
        Public Repetido As Boolean
    End Class
#End Region

#Region "Convertir Empresa en Cliente"

    ''' <summary>
    ''' Request for ConvertirEmpresaEnCliente. dtOrigen is the caller's row that gets the customer
    ''' ID and address, and the flags choose which optional ledger accounts are made.
    ''' </summary>
    <Serializable()> _
    Public Class infoConvertirEmpresaEnCliente
        Public IDEmpresa As String
        Public IDGrupoCliente As String
        Public Cif As String
        Public IDContador As String
        Public blnCrearCCCliente As Boolean
        Public blnCrearCCEfectosCliente As Boolean
        Public blnCrearCCEGestionCobros As Boolean
        Public dtOrigen As DataTable
    End Class

#End Region

    ''' <summary>
    ''' Request for ConvertirEmpresaEnProveedor. Here dtOrigen must hold the company row itself,
    ''' because RellenarDatosProveedor reads company columns from it.
    ''' </summary>
    <Serializable()> _
    Public Class infoConvertirEmpresaEnProveedor
        Public IDEmpresa As String
        Public IDGrupoProveedor As String
        Public Cif As String
        Public IDContador As String
        Public blnCrearCCProveedor As Boolean
        Public blnCrearCCEfectos As Boolean
        Public dtOrigen As DataTable
    End Class

    <Serializable()> _
    Public Class DataReturnConverClie
        Public IDEmpresa As String
        Public ErrorMessage As String
        Public Sub New()

        End Sub
        Public Sub New(ByVal IDEmpresa As String, ByVal ErrorMessage As String)
            Me.IDEmpresa = IDEmpresa
            Me.ErrorMessage = ErrorMessage
        End Sub
    End Class

    ''' <summary>
    ''' Holds the target customer or supplier table, whose row 0 is written, and the source row it
    ''' is filled from, for the two RellenarDatosComunes tasks.
    ''' </summary>
    Public Class DataRellenarDatosComunes
        Public dt As DataTable
        Public drEmpresa As DataRow

        Public Sub New(ByVal dt As DataTable, ByVal drEmpresa As DataRow)
            Me.dt = dt
            Me.drEmpresa = drEmpresa
        End Sub
    End Class
End Class
