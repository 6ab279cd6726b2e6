' Keeps the company-to-category rows of tbEmpresaCategoria and, for categories flagged
' ObligatorioID whose Entidad is Cliente or Proveedor, mirrors the row's Valor onto that customer
' or supplier record by setting or clearing its IDEmpresa. The delete and update processes both
' look the category up first and then dispatch to CambioCliente or CambioProveedor, which do the
' unlinking and relinking. Validation checks for the two key fields and rejects duplicate keys on
' new rows. The shared tasks and the two interface methods resolve a category from an Entidad
' name, then read, add or compare a company's Valor. Text comparison applies to the whole class,
' so "cliente" equals "Cliente" and Valor matches ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class EmpresaCategoria

    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Implements Negocio.Cliente.ICliente, Negocio.Proveedor.IProveedor

    ''' <summary>
    ''' Table name passed to the base helper; every SelOnPrimaryKey, AddNewForm and Update on this
    ''' class works against it.
    ''' </summary>
    Private Const cnEntidad As String = "tbEmpresaCategoria"

#Region " Constructores "

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region " Eventos de BusinessHelper "

    Dim blnCambioCliente As Boolean
    Dim blnCambioProveedor As Boolean

#Region " DeleteTasks "

    ''' <summary>
    ''' Chains to the base registration first, so the base delete tasks are added before the
    ''' Cliente/Proveedor unlinking.
    ''' </summary>
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf ActualizarClienteProveedor)
    End Sub

    ''' <summary>
    ''' Does nothing for a Nothing row or an unknown category. Only categories with ObligatorioID
    ''' set and Entidad exactly Cliente or Proveedor (any case) are mirrored onto another record;
    ''' other categories are deleted without side effects.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarClienteProveedor(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Not data Is Nothing Then
            ' Preguntamos si es el Cliente o el Proveedor
            Dim dtCategoria As DataTable = New CategoriaEmpresa().SelOnPrimaryKey(data("IDCategoriaEmpresa"))
            If Not dtCategoria Is Nothing AndAlso dtCategoria.Rows.Count > 0 Then
                If (CBool(dtCategoria.Rows(0)("ObligatorioID")) AndAlso dtCategoria.Rows(0).Item("Entidad") = "Cliente") Then
                    ProcessServer.ExecuteTask(Of DataRow)(AddressOf CambioCliente, data, services)
                ElseIf (CBool(dtCategoria.Rows(0)("ObligatorioID")) AndAlso dtCategoria.Rows(0).Item("Entidad") = "Proveedor") Then
                    ProcessServer.ExecuteTask(Of DataRow)(AddressOf CambioProveedor, data, services)
                End If

            End If
        End If
    End Sub
#End Region


#Region " ValidateTasks "

    ''' <summary>
    ''' The required-field check is added before the duplicate-key check, so a row with an empty key
    ''' part reports the missing field first.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    ''' <summary>
    ''' Length treats a missing or empty value as zero, so an empty IDEmpresa or IDCategoriaEmpresa
    ''' raises the error.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDEmpresa")) = 0 Then
            ApplicationService.GenerateError("La Empresa es un dato obligatorio.")
        End If
        If Length(data("IDCategoriaEmpresa")) = 0 Then
            ApplicationService.GenerateError("La Categoría es un dato obligatorio.")
        End If
    End Sub

    ''' <summary>
    ''' Only new rows are checked, because a modified or unchanged row already owns its stored key.
    ''' For example, adding (E1, CAT1) when that pair is already stored raises the error.
    ''' </summary>
    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            Dim dtDatos As DataTable = New EmpresaCategoria().SelOnPrimaryKey(data("IDEmpresa"), data("IDCategoriaEmpresa"))
            If Not dtDatos Is Nothing AndAlso dtDatos.Rows.Count > 0 Then
                ApplicationService.GenerateError("Ya existe la Empresa-Categoria dada.")
            End If
        End If
    End Sub

#End Region

#Region " UpdateTasks "
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf TratarValor)
    End Sub

    ''' <summary>
    ''' Uses the same dispatch as ActualizarClienteProveedor. Unlike that task it has no Nothing
    ''' check on data, and it reads IDCategoriaEmpresa straight away.
    ''' </summary>
    <Task()> Public Shared Sub TratarValor(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oEmpresaCat As New CategoriaEmpresa
        Dim dtCategoria As DataTable = oEmpresaCat.SelOnPrimaryKey(data("IDCategoriaEmpresa"))
        If Not dtCategoria Is Nothing AndAlso dtCategoria.Rows.Count > 0 Then
            If (CBool(dtCategoria.Rows(0)("ObligatorioID")) AndAlso dtCategoria.Rows(0).Item("Entidad") = "Cliente") Then
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf CambioCliente, data, services)
            ElseIf (CBool(dtCategoria.Rows(0)("ObligatorioID")) AndAlso dtCategoria.Rows(0).Item("Entidad") = "Proveedor") Then
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf CambioProveedor, data, services)
            End If
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Moves the company link from the old Cliente to the new one. If Valor changes from C1 to C2
    ''' on company E1, C1 first gets IDEmpresa cleared and then C2 gets IDEmpresa E1. If Valor stays
    ''' C1, it is cleared and set again, so the link survives because the clear runs before the set.
    ''' </summary>
    <Task()> Public Shared Sub CambioCliente(ByVal dr As DataRow, ByVal services As ServiceProvider)
        Dim strValor As String
        Dim oCliente As Negocio.Cliente

        Dim dt As DataTable

        ' Nos han modificado(o modificado nosotros) esta categoria sin Padre,
        ' en el caso de ser el valor del Cliente, le asignaremos la Empresa
        strValor = String.Empty
        oCliente = New Negocio.Cliente

        ' Rows that already carried a Valor (modified, deleted or unchanged) must first release
        ' the Cliente they pointed to.
        If dr.RowState = DataRowState.Modified OrElse dr.RowState = DataRowState.Deleted OrElse dr.RowState = DataRowState.Unchanged Then

            If dr.RowState = DataRowState.Modified Then
                ' A modified row takes the value from before the edit, because the Cliente named
                ' there is the one losing the link. Appending String.Empty turns DBNull into an
                ' empty string.
                strValor = dr("Valor", DataRowVersion.Original) & String.Empty
            ElseIf dr.RowState = DataRowState.Deleted OrElse dr.RowState = DataRowState.Unchanged Then
                strValor = dr("Valor") & String.Empty
            End If

            ' An empty previous value means no Cliente was linked, so nothing is cleared. A
            ' missing Cliente is ignored here without an error.
            If Len(strValor) > 0 Then

                dt = oCliente.SelOnPrimaryKey(strValor)

                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    dt.Rows(0)("IDEmpresa") = DBNull.Value
                    oCliente.Update(dt)
                End If

            End If

        End If

        ' Only added or modified rows with a non-empty Valor link a Cliente. Unlike the clearing
        ' step above, a Valor with no matching Cliente raises an error here.
        If (dr.RowState = DataRowState.Added OrElse dr.RowState = DataRowState.Modified) AndAlso Length(dr("Valor")) > 0 Then

            dt = oCliente.SelOnPrimaryKey(dr("Valor"))

            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                dt.Rows(0)("IDEmpresa") = dr("IDEmpresa")
                oCliente.Update(dt)
            Else
                ApplicationService.GenerateError("El Cliente introducido en la Categoría no existe.")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same unlink-then-link sequence as CambioCliente, applied to Proveedor records. Clearing the
    ''' old supplier's IDEmpresa before setting the new one keeps the link when Valor is unchanged.
    ''' </summary>
    <Task()> Public Shared Sub CambioProveedor(ByVal dr As DataRow, ByVal services As ServiceProvider)
        Dim dt As DataTable
        Dim strValor As String

        Dim oProveedor As Negocio.Proveedor

        ' Nos han modificado(o modificado nosotros) esta categoria sin Padre,
        ' en el caso de ser el valor del Proveedor, le asignaremos la Empresa
        strValor = String.Empty
        oProveedor = New Negocio.Proveedor

        ' Previously linked rows release their old supplier first. Modified rows read the original
        ' Valor so that the supplier losing the link is the one cleared.
        If dr.RowState = DataRowState.Modified OrElse dr.RowState = DataRowState.Deleted OrElse dr.RowState = DataRowState.Unchanged Then

            If dr.RowState = DataRowState.Modified Then
                strValor = dr("Valor", DataRowVersion.Original) & String.Empty
            ElseIf dr.RowState = DataRowState.Deleted OrElse dr.RowState = DataRowState.Unchanged Then
                strValor = dr("Valor") & String.Empty
            End If

            If Len(strValor) > 0 Then

                dt = oProveedor.SelOnPrimaryKey(strValor)

                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    dt.Rows(0)("IDEmpresa") = DBNull.Value
                    oProveedor.Update(dt)
                End If

            End If

        End If

        ' A non-empty Valor on an added or modified row must name an existing Proveedor, otherwise
        ' the error stops the process.
        If (dr.RowState = DataRowState.Added OrElse dr.RowState = DataRowState.Modified) AndAlso Length(dr("Valor")) > 0 Then

            dt = oProveedor.SelOnPrimaryKey(dr("Valor"))

            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                dt.Rows(0)("IDEmpresa") = dr("IDEmpresa")
                oProveedor.Update(dt)
            Else
                ApplicationService.GenerateError("El Proveedor introducido en la Categoría no existe.")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Carries the inputs for the shared tasks below. The two-argument constructor leaves Valor as
    ''' Nothing, which is enough for lookups that do not need a value.
    ''' </summary>
    <Serializable()> _
    Public Class DataEmpresaCategoria
        Public IDEmpresa As String
        Public Entidad As String
        Public Valor As String

        Public Sub New()

        End Sub

        Public Sub New(ByVal IDEmpresa As String, ByVal Entidad As String, ByVal Valor As String)
            Me.IDEmpresa = IDEmpresa
            Me.Entidad = Entidad
            Me.Valor = Valor
        End Sub

        Public Sub New(ByVal IDEmpresa As String, ByVal Entidad As String)
            Me.IDEmpresa = IDEmpresa
            Me.Entidad = Entidad
        End Sub
    End Class


    ''' <summary>
    ''' Resolves the category ID for the Entidad name through CategoriaEmpresa.GetCategoriaEmpresa,
    ''' then reads the (IDEmpresa, category) row. It returns its Valor, or an empty string when any
    ''' input is empty, the category is unknown or no row exists.
    ''' </summary>
    <Task()> Public Shared Function GetValorEntidad(ByVal data As DataEmpresaCategoria, ByVal services As ServiceProvider) As String
        Dim strValor As String = String.Empty
        If Length(data.IDEmpresa) > 0 And Length(data.Entidad) > 0 Then
            Dim strIdCategoria As String = ProcessServer.ExecuteTask(Of String, String)(AddressOf CategoriaEmpresa.GetCategoriaEmpresa, data.Entidad, services)
            If Length(strIdCategoria) > 0 Then
                Dim dt As DataTable = New EmpresaCategoria().SelOnPrimaryKey(data.IDEmpresa, strIdCategoria)
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    strValor = dt.Rows(0)("Valor") & String.Empty
                End If
            End If
        End If
        Return strValor
    End Function

    ''' <summary>
    ''' Only IDEmpresa is checked here. If Entidad does not resolve to a category, nothing is added
    ''' and no error is raised. AddNewForm supplies the single new row that is filled in and saved.
    ''' </summary>
    <Task()> Public Shared Sub ADDEmpresaCategoria(ByVal data As DataEmpresaCategoria, ByVal services As ServiceProvider)
        If Length(data.IDEmpresa) > 0 Then
            Dim strIdCategoria As String = ProcessServer.ExecuteTask(Of String, String)(AddressOf CategoriaEmpresa.GetCategoriaEmpresa, data.Entidad, services)
            If Length(strIdCategoria) > 0 Then
                Dim empresa As New EmpresaCategoria
                Dim dt As DataTable = empresa.AddNewForm()
                dt.Rows(0)("IDEmpresa") = data.IDEmpresa
                dt.Rows(0)("IDCategoriaEmpresa") = strIdCategoria
                dt.Rows(0)("Valor") = data.Valor
                empresa.Update(dt)

            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns the stored row only when its Valor equals data.Valor. For example, stored "c001" and
    ''' given "C001" match, because the comparison ignores case. A missing or different value
    ''' returns Nothing.
    ''' </summary>
    <Task()> Public Shared Function ComprobarCategoriaEmpresaCRMCliente(ByVal data As DataEmpresaCategoria, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable
        If Length(data.IDEmpresa) > 0 And Length(data.Entidad) > 0 Then
            Dim strIdCategoria As String = ProcessServer.ExecuteTask(Of String, String)(AddressOf CategoriaEmpresa.GetCategoriaEmpresa, data.Entidad, services)
            If Length(strIdCategoria) > 0 Then
                dt = New EmpresaCategoria().SelOnPrimaryKey(data.IDEmpresa, strIdCategoria)
                If dt.Rows.Count > 0 Then
                    If dt.Rows(0)("Valor") = data.Valor Then
                        Return dt
                    End If
                End If
            End If
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Same check as the Cliente version. Both look up the category by Entidad, so only the Entidad
    ''' passed in decides whether a supplier category is compared.
    ''' </summary>
    <Task()> Public Shared Function ComprobarCategoriaEmpresaCRMProveedor(ByVal data As DataEmpresaCategoria, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable
        If Length(data.IDEmpresa) > 0 And Length(data.Entidad) > 0 Then
            Dim strIdCategoria As String = ProcessServer.ExecuteTask(Of String, String)(AddressOf CategoriaEmpresa.GetCategoriaEmpresa, data.Entidad, services)
            If Length(strIdCategoria) > 0 Then
                dt = New EmpresaCategoria().SelOnPrimaryKey(data.IDEmpresa, strIdCategoria)
                If dt.Rows.Count > 0 Then
                    If dt.Rows(0)("Valor") = data.Valor Then
                        Return dt
                    End If
                End If

            End If
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Interface entry point. It wraps the three strings in DataEmpresaCategoria and runs the
    ''' shared task with a new ServiceProvider of its own.
    ''' </summary>
    Public Function ComprobarCategoriaEmpresaCRMCliente(ByVal IDEmpresa As String, ByVal Entidad As String, ByVal IDValor As String) As DataTable Implements Negocio.Cliente.ICliente.ComprobarCategoriaEmpresaCRMCliente
        Dim services As New ServiceProvider
        Dim data As New DataEmpresaCategoria(IDEmpresa, Entidad, IDValor)
        Return ProcessServer.ExecuteTask(Of DataEmpresaCategoria, DataTable)(AddressOf ComprobarCategoriaEmpresaCRMCliente, data, services)
    End Function

    ''' <summary>
    ''' Supplier counterpart of the interface wrapper above. It also builds a new ServiceProvider
    ''' for each call and returns the shared task's table or Nothing.
    ''' </summary>
    Public Function ComprobarCategoriaEmpresaCRMProveedor(ByVal IDEmpresa As String, ByVal Entidad As String, ByVal IDValor As String) As DataTable Implements Negocio.Proveedor.IProveedor.ComprobarCategoriaEmpresaCRMProveedor
        Dim services As New ServiceProvider
        Dim data As New DataEmpresaCategoria(IDEmpresa, Entidad, IDValor)
        Return ProcessServer.ExecuteTask(Of DataEmpresaCategoria, DataTable)(AddressOf ComprobarCategoriaEmpresaCRMProveedor, data, services)
    End Function

#End Region


End Class
