''' <summary>
''' Creates a new address of a customer (entity ClienteDireccion) from a sales screen. The
''' customer and the kind of address (shipping, invoicing or payment) come in an
''' AddDireccionInfo; the address is marked for that use. For a rental site (TipoAlquiler Obra) the
''' address belongs to the site (IDObra) and takes the deposit warehouse where the site's material
''' is kept. OpenAddDireccion returns the new address's IDDireccion (0 when the user cancels) and
''' the warehouse chosen.
''' </summary>
Public Class frmAddDireccion

    ''' <summary>
    ''' Whether the address is a rental site's (Obra) or a plain customer address (Ninguno).
    ''' </summary>
    Public Enum enumTipoAlquiler
        Ninguno
        Obra
    End Enum

    ''' <summary>
    ''' The customer the address is for (its code, name and tax id), the use of the address and,
    ''' for a rental site, the site (IDObra, NObra).
    ''' </summary>
    Public Class AddDireccionInfo
        Public strIDCliente As String
        Public strDescCliente As String
        Public strCifCliente As String
        Public TipoDireccion As enumcdTipoDireccion
        Public TipoAlquiler As enumTipoAlquiler = enumTipoAlquiler.Ninguno
        Public intIDObra As Integer
        Public strNObra As String
    End Class

    Private mInfo As AddDireccionInfo
    Private mIDDireccion As Integer
    Private mIDAlmacen As String = String.Empty

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Shows the dialog for the customer in info. IDDireccion gets the new address's key (0 when
    ''' none is created) and IDAlmacen the deposit warehouse chosen for a rental site (empty
    ''' otherwise).
    ''' </summary>
    Public Sub OpenAddDireccion(ByVal info As AddDireccionInfo, ByRef IDDireccion As Integer, ByRef IDAlmacen As String)
        If info Is Nothing Then info = New AddDireccionInfo
        mInfo = info
        mIDDireccion = 0
        mIDAlmacen = String.Empty

        Me.txtIDCliente.Text = info.strIDCliente & String.Empty
        Me.txtDescCliente.Text = info.strDescCliente & String.Empty
        Me.txtCifCliente.Text = info.strCifCliente & String.Empty
        Me.txtRazonSocial.Text = info.strDescCliente & String.Empty
        Me.chkEnvio.Checked = (info.TipoDireccion = enumcdTipoDireccion.cdDireccionEnvio)
        Me.chkFactura.Checked = (info.TipoDireccion = enumcdTipoDireccion.cdDireccionFactura)
        Me.chkGiro.Checked = (info.TipoDireccion = enumcdTipoDireccion.cdDireccionGiro)

        Dim blnObra As Boolean = (info.TipoAlquiler = enumTipoAlquiler.Obra)
        Me.lblObra.Visible = blnObra
        Me.txtNObra.Visible = blnObra
        Me.lblAlmacen.Visible = blnObra
        Me.AdvAlmacen.Visible = blnObra
        Me.lblDescAlmacen.Visible = blnObra
        If blnObra Then
            Me.txtNObra.Text = info.strNObra & String.Empty
            ' A site's material goes out by shipping.
            Me.chkEnvio.Checked = True
        End If

        Dim dtCliente As DataTable = Nothing
        If Cyrinex.Expertis.Engine.[Global].Length(info.strIDCliente) > 0 Then dtCliente = New Cliente().SelOnPrimaryKey(info.strIDCliente)
        If Not dtCliente Is Nothing AndAlso dtCliente.Rows.Count > 0 Then
            If Cyrinex.Expertis.Engine.[Global].Length(dtCliente.Rows(0)("RazonSocial")) > 0 Then Me.txtRazonSocial.Text = dtCliente.Rows(0)("RazonSocial") & String.Empty
            Me.AdvPais.Value = dtCliente.Rows(0)("IDPais")
        End If

        Me.ShowDialog()

        IDDireccion = mIDDireccion
        IDAlmacen = mIDAlmacen
    End Sub

    ''' <summary>
    ''' Only deposit warehouses can keep a site's material.
    ''' </summary>
    Private Sub AdvAlmacen_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvAlmacen.SetPredefinedFilter
        e.Filter.Add(New BooleanFilterItem("Deposito", FilterOperator.Equal, True))
    End Sub

    Private Shared Sub Asignar(ByVal row As DataRow, ByVal columna As String, ByVal valor As Object)
        If Not row.Table.Columns.Contains(columna) Then Exit Sub
        If valor Is Nothing OrElse (TypeOf valor Is String AndAlso CStr(valor).Length = 0) Then valor = DBNull.Value
        row(columna) = valor
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        If Cyrinex.Expertis.Engine.[Global].Length(mInfo.strIDCliente) = 0 Then
            ExpertisApp.GenerateMessage("El Cliente es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If Me.txtRazonSocial.Text.Trim.Length = 0 Then
            ExpertisApp.GenerateMessage("La Razón Social es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.txtRazonSocial.Focus()
            Exit Sub
        End If
        If Me.txtDireccion.Text.Trim.Length = 0 Then
            ExpertisApp.GenerateMessage("La Dirección es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.txtDireccion.Focus()
            Exit Sub
        End If
        If mInfo.TipoAlquiler = enumTipoAlquiler.Obra AndAlso Cyrinex.Expertis.Engine.[Global].Length(Me.AdvAlmacen.Value) = 0 Then
            ExpertisApp.GenerateMessage("El Almacén de depósito de la Obra es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.AdvAlmacen.Focus()
            Exit Sub
        End If

        Dim bhDireccion As New ClienteDireccion
        ' AddNewForm gives the new row filled with the entity's defaults.
        Dim dt As DataTable = bhDireccion.AddNewForm()
        Dim dr As DataRow = dt.Rows(0)
        Asignar(dr, "IDCliente", mInfo.strIDCliente)
        Asignar(dr, "RazonSocial", Me.txtRazonSocial.Text.Trim)
        Asignar(dr, "Direccion", Me.txtDireccion.Text.Trim)
        Asignar(dr, "CodPostal", Me.txtCodPostal.Text.Trim)
        Asignar(dr, "Poblacion", Me.txtPoblacion.Text.Trim)
        Asignar(dr, "Provincia", Me.txtProvincia.Text.Trim)
        Asignar(dr, "IDPais", Me.AdvPais.Value)
        Asignar(dr, "Telefono", Me.txtTelefono.Text.Trim)
        Asignar(dr, "Email", Me.txtEmail.Text.Trim)
        Asignar(dr, "Envio", Me.chkEnvio.Checked)
        Asignar(dr, "Factura", Me.chkFactura.Checked)
        Asignar(dr, "Giro", Me.chkGiro.Checked)
        If mInfo.TipoAlquiler = enumTipoAlquiler.Obra Then
            Asignar(dr, "IDObra", mInfo.intIDObra)
            Asignar(dr, "IDAlmacen", Me.AdvAlmacen.Value)
        End If
        dt = bhDireccion.Update(dt)

        mIDDireccion = CInt(dt.Rows(0)("IDDireccion"))
        If mInfo.TipoAlquiler = enumTipoAlquiler.Obra Then mIDAlmacen = Me.AdvAlmacen.Value & String.Empty
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
