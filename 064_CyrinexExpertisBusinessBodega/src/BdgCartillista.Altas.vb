Partial Public Class BdgCartillista

    ''' <summary>A grower's new supplier (005 BdgCartillista's "Crear proveedor", frmAltaProveedor): its code
    ''' (empty: its counter's, else the suppliers' default counter) and its data; the last flag is kept as
    ''' the screen gives it (always True): no account is made here.</summary>
    <Serializable()> Public Class stCrearProveedor
        Public IDProveedor, IDContador, DescProveedor, Cif, IDGrupoProveedor, IDCNAE As String
        Public FechaAlta As Date
        Public IDCentroGestion, RazonSocial, Direccion, CodPostal, Poblacion, Provincia, IDPais, IDZona, Telefono, Email As String
        Public CrearCCEfectos As Boolean
        Public Sub New(ByVal IDProveedor As String, ByVal IDContador As String, ByVal DescProveedor As String, ByVal Cif As String, ByVal IDGrupoProveedor As String, ByVal IDCNAE As String, _
                       ByVal FechaAlta As Date, ByVal IDCentroGestion As String, ByVal RazonSocial As String, ByVal Direccion As String, ByVal CodPostal As String, ByVal Poblacion As String, ByVal Provincia As String, ByVal IDPais As String, ByVal IDZona As String, ByVal Telefono As String, ByVal Email As String, ByVal CrearCCEfectos As Boolean)
            Me.IDProveedor = IDProveedor : Me.IDContador = IDContador : Me.DescProveedor = DescProveedor : Me.Cif = Cif
            Me.IDGrupoProveedor = IDGrupoProveedor : Me.IDCNAE = IDCNAE : Me.FechaAlta = FechaAlta : Me.IDCentroGestion = IDCentroGestion
            Me.RazonSocial = RazonSocial : Me.Direccion = Direccion : Me.CodPostal = CodPostal : Me.Poblacion = Poblacion
            Me.Provincia = Provincia : Me.IDPais = IDPais : Me.IDZona = IDZona : Me.Telefono = Telefono : Me.Email = Email
            Me.CrearCCEfectos = CrearCCEfectos
        End Sub
    End Class

    ''' <summary>
    ''' The supplier written through 077's Proveedor (its rules: a code and a name, a code not taken), with
    ''' the company's defaults of a new one (currency, payment day, shipping). Returns the supplier written.
    ''' </summary>
    <Task()> Public Shared Function CrearProveedor(ByVal data As stCrearProveedor, ByVal services As ServiceProvider) As DataTable
        Dim p As New Proveedor
        Dim dt As DataTable = p.AddNewForm
        Dim r As DataRow = dt.Rows(0)
        Dim strContador As String = data.IDContador
        If Length(data.IDProveedor) > 0 Then
            r("IDProveedor") = data.IDProveedor
        Else
            If Length(strContador) = 0 Then strContador = ProcessServer.ExecuteTask(Of String, Contador.DefaultCounter)(AddressOf Contador.GetDefaultCounterValue, GetType(Proveedor).Name, services).CounterID
            If Length(strContador) > 0 Then r("IDProveedor") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, strContador, services)
        End If
        If Length(strContador) > 0 Then r("IDContador") = strContador
        r("DescProveedor") = data.DescProveedor
        r("RazonSocial") = data.RazonSocial
        r("CifProveedor") = data.Cif
        If Length(data.IDGrupoProveedor) > 0 Then r("IDGrupoProveedor") = data.IDGrupoProveedor
        If Length(data.IDCNAE) > 0 Then r("IDCNAE") = data.IDCNAE
        If data.FechaAlta <> Date.MinValue Then r("FechaAlta") = data.FechaAlta
        If Length(data.IDCentroGestion) > 0 Then r("IDCentroGestion") = data.IDCentroGestion
        r("Direccion") = data.Direccion
        r("CodPostal") = data.CodPostal
        r("Poblacion") = data.Poblacion
        r("Provincia") = data.Provincia
        If Length(data.IDPais) > 0 Then r("IDPais") = data.IDPais
        If Length(data.IDZona) > 0 Then r("IDZona") = data.IDZona
        r("Telefono") = data.Telefono
        r("Email") = data.Email

        Dim param As New Parametro
        If Length(r("IDMoneda")) = 0 Then r("IDMoneda") = param.MonedaPred()
        If Length(r("IDDiaPago")) = 0 Then r("IDDiaPago") = param.DiaPago()
        If Length(r("IDFormaEnvio")) = 0 Then r("IDFormaEnvio") = param.FormaEnvio()
        If Length(r("IDCondicionEnvio")) = 0 Then r("IDCondicionEnvio") = param.CondicionEnvio()
        Return p.Update(dt)
    End Function

    ''' <summary>A grower's new vineyards' operator (005 BdgCartillista's "Crear explotador", frmAltaExplotador).</summary>
    <Serializable()> Public Class stCrearExplotador
        Public IDExplotadorFincas As String
        Public DescExplotadorFincas As String
        Public Sub New(ByVal IDExplotadorFincas As String, ByVal DescExplotadorFincas As String)
            Me.IDExplotadorFincas = IDExplotadorFincas
            Me.DescExplotadorFincas = DescExplotadorFincas
        End Sub
    End Class

    ''' <summary>The operator written (tbBdgExplotadorFincas); returns it.</summary>
    <Task()> Public Shared Function CrearExplotador(ByVal data As stCrearExplotador, ByVal services As ServiceProvider) As DataTable
        Dim ex As New BdgExplotadorFincas
        Dim dt As DataTable = ex.AddNewForm
        dt.Rows(0)("IDExplotadorFincas") = data.IDExplotadorFincas
        dt.Rows(0)("DescExplotadorFincas") = data.DescExplotadorFincas
        ex.Update(dt)
        Return ex.SelOnPrimaryKey(data.IDExplotadorFincas)
    End Function

End Class
