''' <summary>
''' Generates the excise accompanying document (DAA) of a customer's sales documents: the sales
''' order (IDPedido), the delivery note (IDAlbaran) or several delivery notes, each of the company
''' database it belongs to (AñadirRegistro). The user picks the recipient's address and the place
''' of delivery among the customer's addresses (both start at IDDireccionEnvioAV, or at the
''' customer's default shipping address after DireccionDefecto) and the DAA date.
''' Generar DAA creates the DAA header (entity BdgDAACabecera) with the customer's and the
''' addresses' data, records each document as an origin of the DAA (entity BdgDAAOrigenes) and
''' links the documents of the current database to it (their IDDAA), then offers to open it.
''' </summary>
Public Class frmSelectDaa

    Private Const cnEntidadDAA As String = "BdgDAACabecera"
    Private Const cnEntidadOrigenes As String = "BdgDAAOrigenes"
    Private Const cnOrigenAlbaran As String = "Albarán"
    Private Const cnOrigenPedido As String = "Pedido"

    Private mIDCliente As String
    Private mIDDireccionEnvio As Integer
    Private mdtOrigenes As DataTable

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        mdtOrigenes = New DataTable
        mdtOrigenes.Columns.Add("TipoOrigen", GetType(String))
        mdtOrigenes.Columns.Add("IDOrigen", GetType(Integer))
        mdtOrigenes.Columns.Add("IDBaseDatos", GetType(Guid))
    End Sub

#Region " Propiedades y métodos públicos "

    ''' <summary>
    ''' The customer whose documents go in the DAA; its addresses are the ones offered.
    ''' </summary>
    Public Property IDCliente() As String
        Get
            Return mIDCliente
        End Get
        Set(ByVal Value As String)
            mIDCliente = Value & String.Empty
            Me.txtCliente.Text = mIDCliente
            Me.lblDescCliente.Text = String.Empty
            If mIDCliente.Length > 0 Then
                Dim dt As DataTable = New Cliente().SelOnPrimaryKey(mIDCliente)
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then Me.lblDescCliente.Text = dt.Rows(0)("DescCliente") & String.Empty
            End If
        End Set
    End Property

    ''' <summary>
    ''' The customer's address the DAA is sent to; also offered as the place of delivery.
    ''' </summary>
    Public Property IDDireccionEnvioAV() As Integer
        Get
            Return mIDDireccionEnvio
        End Get
        Set(ByVal Value As Integer)
            mIDDireccionEnvio = Value
            If Value > 0 Then
                Me.AdvDireccionDestino.Value = Value
                Me.AdvDireccionEntrega.Value = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The sales order of the current database that goes in the DAA.
    ''' </summary>
    Public WriteOnly Property IDPedido() As Integer
        Set(ByVal Value As Integer)
            AñadirOrigen(cnOrigenPedido, Value, BaseDatosActual)
        End Set
    End Property

    ''' <summary>
    ''' The delivery note of the current database that goes in the DAA.
    ''' </summary>
    Public WriteOnly Property IDAlbaran() As Integer
        Set(ByVal Value As Integer)
            AñadirOrigen(cnOrigenAlbaran, Value, BaseDatosActual)
        End Set
    End Property

    ''' <summary>
    ''' Adds a delivery note, of the company database given, to the DAA.
    ''' </summary>
    Public Sub AñadirRegistro(ByVal IDAlbaran As String, ByVal IDBaseDatos As Guid)
        AñadirOrigen(cnOrigenAlbaran, CInt(IDAlbaran), IDBaseDatos)
    End Sub

    ''' <summary>
    ''' Takes as the recipient's address the customer's default shipping address, or its first
    ''' shipping address when none is marked default.
    ''' </summary>
    Public Sub DireccionDefecto(ByVal IDCliente As String)
        Dim f As New Filter
        f.Add(New StringFilterItem("IDCliente", FilterOperator.Equal, IDCliente))
        f.Add(New BooleanFilterItem("Envio", FilterOperator.Equal, True))
        Dim dt As DataTable = New ClienteDireccion().Filter(f, "PredeterminadaEnvio DESC, IDDireccion")
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Me.IDDireccionEnvioAV = CInt(dt.Rows(0)("IDDireccion"))
        End If
    End Sub

#End Region

#Region " Métodos privados "

    Private ReadOnly Property BaseDatosActual() As Guid
        Get
            Return ExpertisApp.Token.DataBase.DataBaseID
        End Get
    End Property

    Private Sub AñadirOrigen(ByVal tipo As String, ByVal id As Integer, ByVal IDBaseDatos As Guid)
        For Each dr As DataRow In mdtOrigenes.Rows
            If dr("TipoOrigen") = tipo AndAlso dr("IDOrigen") = id AndAlso dr("IDBaseDatos").Equals(IDBaseDatos) Then Exit Sub
        Next
        mdtOrigenes.Rows.Add(tipo, id, IDBaseDatos)
    End Sub

    Private Function DatosDireccion(ByVal IDDireccion As Object) As DataRow
        If Cyrinex.Expertis.Engine.[Global].Length(IDDireccion) = 0 Then Return Nothing
        Dim dt As DataTable = New ClienteDireccion().SelOnPrimaryKey(IDDireccion)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function

    ''' <summary>
    ''' Sets a DAA column when the DAA has it.
    ''' </summary>
    Private Shared Sub Asignar(ByVal row As DataRow, ByVal columna As String, ByVal valor As Object)
        If row.Table.Columns.Contains(columna) Then
            If valor Is Nothing Then valor = DBNull.Value
            row(columna) = valor
        End If
    End Sub

    ''' <summary>
    ''' Links the document to the DAA: its IDDAA and, when it keeps it, the DAA's number.
    ''' </summary>
    Private Sub VincularDocumento(ByVal documento As BusinessHelper, ByVal campoID As String, ByVal id As Integer, ByVal IDDAA As Object, ByVal NDAA As Object)
        Dim dt As DataTable = documento.Filter(New NumberFilterItem(campoID, FilterOperator.Equal, id))
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub
        Asignar(dt.Rows(0), "IDDAA", IDDAA)
        Asignar(dt.Rows(0), "NDAA", NDAA)
        documento.Update(dt)
    End Sub

    Private Function GenerarDAA() As Object
        Dim drCliente As DataRow = Nothing
        Dim dtCliente As DataTable = New Cliente().SelOnPrimaryKey(mIDCliente)
        If Not dtCliente Is Nothing AndAlso dtCliente.Rows.Count > 0 Then drCliente = dtCliente.Rows(0)
        Dim drDestino As DataRow = DatosDireccion(Me.AdvDireccionDestino.Value)
        Dim drEntrega As DataRow = DatosDireccion(Me.AdvDireccionEntrega.Value)

        ' The new DAA comes with the defaults of its entity (key, counter and number).
        Dim bhDAA As BusinessHelper = BusinessHelper.CreateBusinessObject(cnEntidadDAA)
        Dim dtDAA As DataTable = bhDAA.AddNewForm()
        Dim drDAA As DataRow = dtDAA.Rows(0)
        If Cyrinex.Expertis.Engine.[Global].Length(drDAA("IDDaa")) = 0 Then drDAA("IDDaa") = Guid.NewGuid
        Asignar(drDAA, "FechaDocumento", CDate(Me.clbFecha.Value))
        If Not drCliente Is Nothing Then
            Asignar(drDAA, "Destinatario", IIf(Cyrinex.Expertis.Engine.[Global].Length(drCliente("RazonSocial")) > 0, drCliente("RazonSocial"), drCliente("DescCliente")))
            Asignar(drDAA, "NIFDestinatario", drCliente("CifCliente"))
        End If
        If Not drDestino Is Nothing Then
            Asignar(drDAA, "IDDireccionDestino", drDestino("IDDireccion"))
            Asignar(drDAA, "DireccionDestinatario", drDestino("Direccion"))
            Asignar(drDAA, "CodPostalDestinatario", drDestino("CodPostal"))
            Asignar(drDAA, "PoblacionDestinatario", drDestino("Poblacion"))
            Asignar(drDAA, "IDPaisDestinatario", drDestino("IDPais"))
            Asignar(drDAA, "SYNOLORDestinatario", drDestino("IDCAE"))
        End If
        If Not drEntrega Is Nothing Then
            Asignar(drDAA, "IDDireccionEntrega", drEntrega("IDDireccion"))
            Asignar(drDAA, "IDCAELugarEntrega", drEntrega("IDCAE"))
            Asignar(drDAA, "RazonSocialLugarEntrega", drEntrega("RazonSocial"))
            Asignar(drDAA, "DireccionLugarEntrega", drEntrega("Direccion"))
            Asignar(drDAA, "CodPostalLugarEntrega", drEntrega("CodPostal"))
            Asignar(drDAA, "PoblacionLugarEntrega", drEntrega("Poblacion"))
        End If
        bhDAA.Update(dtDAA)

        Dim IDDAA As Object = drDAA("IDDaa")
        Dim NDAA As Object = DBNull.Value
        If dtDAA.Columns.Contains("NDaa") Then NDAA = drDAA("NDaa")

        ' Every document is recorded as an origin of the DAA, with its database.
        Dim bhOrigenes As BusinessHelper = BusinessHelper.CreateBusinessObject(cnEntidadOrigenes)
        Dim dtOrigenes As DataTable = bhOrigenes.AddNew()
        For Each drOrigen As DataRow In mdtOrigenes.Rows
            Dim dr As DataRow = dtOrigenes.NewRow
            Asignar(dr, "IDDAA", IDDAA)
            Asignar(dr, "IDBaseDatos", drOrigen("IDBaseDatos"))
            If drOrigen("TipoOrigen") = cnOrigenPedido Then
                Asignar(dr, "IDPedido", drOrigen("IDOrigen"))
            Else
                Asignar(dr, "IDAlbaran", drOrigen("IDOrigen"))
            End If
            dtOrigenes.Rows.Add(dr)
        Next
        bhOrigenes.Update(dtOrigenes)

        ' The documents of the current database point to their DAA.
        For Each drOrigen As DataRow In mdtOrigenes.Rows
            If drOrigen("IDBaseDatos").Equals(BaseDatosActual) Then
                If drOrigen("TipoOrigen") = cnOrigenPedido Then
                    VincularDocumento(New PedidoVentaCabecera, "IDPedido", CInt(drOrigen("IDOrigen")), IDDAA, NDAA)
                Else
                    VincularDocumento(New AlbaranVentaCabecera, "IDAlbaran", CInt(drOrigen("IDOrigen")), IDDAA, NDAA)
                End If
            End If
        Next
        Return IDDAA
    End Function

#End Region

#Region " Eventos "

    Private Sub frmSelectDaa_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.DesignMode Then Exit Sub
        If Cyrinex.Expertis.Engine.[Global].Length(Me.clbFecha.Value) = 0 Then Me.clbFecha.Value = Date.Today
        Dim dtVista As New DataTable
        dtVista.Columns.Add("TipoOrigen", GetType(String))
        dtVista.Columns.Add("IDOrigen", GetType(Integer))
        dtVista.Columns.Add("BaseDatos", GetType(String))
        For Each dr As DataRow In mdtOrigenes.Rows
            Dim strBase As String = IIf(dr("IDBaseDatos").Equals(BaseDatosActual), ExpertisApp.DataBaseName, dr("IDBaseDatos").ToString)
            dtVista.Rows.Add(dr("TipoOrigen"), dr("IDOrigen"), strBase)
        Next
        Me.GridOrigenes.DataSource = dtVista
        With Me.GridOrigenes.RootTable
            .Columns("TipoOrigen").Caption = ExpertisApp.Traslate("Documento")
            .Columns("IDOrigen").Caption = ExpertisApp.Traslate("Identificador")
            .Columns("BaseDatos").Caption = ExpertisApp.Traslate("Base de Datos")
            .Columns("BaseDatos").Width = 250
        End With
    End Sub

    ''' <summary>
    ''' Only the customer's addresses are offered.
    ''' </summary>
    Private Sub AdvDireccion_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvDireccionDestino.SetPredefinedFilter, AdvDireccionEntrega.SetPredefinedFilter
        e.Filter.Add(New StringFilterItem("IDCliente", FilterOperator.Equal, mIDCliente))
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        If Cyrinex.Expertis.Engine.[Global].Length(mIDCliente) = 0 Then
            ExpertisApp.GenerateMessage("El Cliente es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If Cyrinex.Expertis.Engine.[Global].Length(Me.AdvDireccionDestino.Value) = 0 Then
            ExpertisApp.GenerateMessage("La Dirección del Destinatario es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.AdvDireccionDestino.Focus()
            Exit Sub
        End If
        If Cyrinex.Expertis.Engine.[Global].Length(Me.clbFecha.Value) = 0 Then
            ExpertisApp.GenerateMessage("La Fecha es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.clbFecha.Focus()
            Exit Sub
        End If
        If mdtOrigenes.Rows.Count = 0 Then
            ExpertisApp.GenerateMessage("No hay documentos para generar el DAA.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim IDDAA As Object
        Try
            IDDAA = GenerarDAA()
        Finally
            Me.Cursor = Cursors.Default
        End Try

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
        If ExpertisApp.GenerateMessage("Se ha generado el DAA. ¿Desea abrir su mantenimiento?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ExpertisApp.OpenForm("BDGDAA", New GuidFilterItem("IDDAA", FilterOperator.Equal, IDDAA))
        End If
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

End Class
