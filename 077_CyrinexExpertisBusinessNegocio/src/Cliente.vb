''' <summary>
''' Customer master (tbMaestroCliente). A new customer needs a code and a name, its code must not
''' exist yet; a blocked customer (Bloqueado) or a blocked article for a customer
''' (tbArticuloCliente.Bloqueado) stops sales.
''' </summary>
Partial Public Class Cliente
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbMaestroCliente"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDCliente")) = 0 Then ApplicationService.GenerateError("El Cliente es un dato obligatorio.")
        If Length(data("DescCliente")) = 0 Then ApplicationService.GenerateError("La Razón Social es un dato obligatorio.")
    End Sub

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            Dim dt As DataTable = New Cliente().SelOnPrimaryKey(data("IDCliente"))
            If dt.Rows.Count > 0 Then ApplicationService.GenerateError("El Cliente | ya existe.", Quoted(data("IDCliente")))
        End If
    End Sub

    <Serializable()> Public Class DataGrupoCliente
        Public IDCliente As String
        ''' <summary>What the group shares: "Direccion", "Tarifa", ... (column Grupo + TipoGrupo).</summary>
        Public TipoGrupo As String
    End Class

    ''' <summary>
    ''' The group customer (IDGrupoCliente) whose data of the given kind the customer uses, when the
    ''' customer's flag Grupo&lt;TipoGrupo&gt; is set; otherwise an empty string.
    ''' </summary>
    <Task()> Public Shared Function Grupo(ByVal data As DataGrupoCliente, ByVal services As ServiceProvider) As String
        Dim dt As DataTable = New Cliente().SelOnPrimaryKey(data.IDCliente)
        If dt.Rows.Count = 0 Then Return String.Empty
        Dim dr As DataRow = dt.Rows(0)
        Dim flag As String = "Grupo" & data.TipoGrupo
        If dt.Columns.Contains(flag) AndAlso Nz(dr(flag), False) AndAlso Length(dr("IDGrupoCliente")) > 0 Then
            Return CStr(dr("IDGrupoCliente"))
        End If
        Return String.Empty
    End Function

    <Task()> Public Shared Function ComprobarBloqueoCliente(ByVal IDCliente As String, ByVal services As ServiceProvider) As Boolean
        Dim dt As DataTable = New Cliente().SelOnPrimaryKey(IDCliente)
        Return dt.Rows.Count > 0 AndAlso CBool(Nz(dt.Rows(0)("Bloqueado"), False))
    End Function

    <Serializable()> Public Class DataBloqArtClie
        Public IDArticulo As String
        Public IDCliente As String
    End Class

    <Task()> Public Shared Function ComprobarBloqueoArticuloCliente(ByVal data As DataBloqArtClie, ByVal services As ServiceProvider) As Boolean
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", data.IDArticulo))
        f.Add(New StringFilterItem("IDCliente", data.IDCliente))
        f.Add(New BooleanFilterItem("Bloqueado", True))
        Return New ArticuloCliente().Filter(f).Rows.Count > 0
    End Function
End Class

''' <summary>A customer as the rules read it (tbMaestroCliente row).</summary>
<Serializable()> Partial Public Class ClienteInfo
    Inherits ClassEntityInfo

    Public IDCliente As String
    Public DescCliente As String
    Public RazonSocial As String
    Public CifCliente As String
    Public IDPais As String
    Public IDMoneda As String
    Public IDFormaPago As String
    Public IDCondicionPago As String
    Public IDDiaPago As String
    Public IDFormaEnvio As String
    Public IDCondicionEnvio As String
    Public IDTarifa As String
    Public IDGrupoCliente As String
    Public Bloqueado As Boolean
    Public DtoComercial As Double
    Public RiesgoConcedido As Double

    Public Sub New()
    End Sub

    Public Sub New(ByVal data As DataRow)
        MyBase.New(data)
    End Sub

    Public Overrides Sub Fill(ByVal ParamArray PrimaryKey() As Object)
        Dim dt As DataTable = New Cliente().SelOnPrimaryKey(PrimaryKey(0))
        If dt.Rows.Count > 0 Then
            Me.Fill(dt.Rows(0))
        Else
            ApplicationService.GenerateError("El Cliente | no existe.", Quoted(PrimaryKey(0)))
        End If
    End Sub
End Class

''' <summary>
''' Supplier master (tbMaestroProveedor). A new supplier needs a code and a name and its code must
''' not exist yet.
''' </summary>
Partial Public Class Proveedor
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbMaestroProveedor"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDProveedor")) = 0 Then ApplicationService.GenerateError("El Proveedor es un dato obligatorio.")
        If Length(data("DescProveedor")) = 0 Then ApplicationService.GenerateError("La Razón Social es un dato obligatorio.")
        If data.RowState = DataRowState.Added Then
            If New Proveedor().SelOnPrimaryKey(data("IDProveedor")).Rows.Count > 0 Then
                ApplicationService.GenerateError("El Proveedor | ya existe.", Quoted(data("IDProveedor")))
            End If
        End If
    End Sub
End Class

''' <summary>A supplier as the rules read it (tbMaestroProveedor row).</summary>
<Serializable()> Partial Public Class ProveedorInfo
    Inherits ClassEntityInfo

    Public IDProveedor As String
    Public DescProveedor As String
    Public RazonSocial As String
    Public CifProveedor As String
    Public IDPais As String
    Public IDMoneda As String
    Public IDFormaPago As String
    Public IDCondicionPago As String
    Public IDDiaPago As String
    Public Bloqueado As Boolean

    Public Sub New()
    End Sub

    Public Sub New(ByVal data As DataRow)
        MyBase.New(data)
    End Sub

    Public Overrides Sub Fill(ByVal ParamArray PrimaryKey() As Object)
        Dim dt As DataTable = New Proveedor().SelOnPrimaryKey(PrimaryKey(0))
        If dt.Rows.Count > 0 Then
            Me.Fill(dt.Rows(0))
        Else
            ApplicationService.GenerateError("El Proveedor | no existe.", Quoted(PrimaryKey(0)))
        End If
    End Sub
End Class
