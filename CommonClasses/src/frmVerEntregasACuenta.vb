''' <summary>
''' The advance payments (entregas a cuenta: advances, deposits and withholdings, tbEntregaCuenta) of
''' a customer (sales) or a supplier (purchases), with what each has already been deducted in invoices
''' and what is still pending. The caller gives the side (CircuitoOrigen) and the customer or supplier;
''' with AñadirEntregas the user may also record new advances for it, which Aceptar saves.
''' </summary>
Public Class frmVerEntregasACuenta

    Private Const cnTablaEntregas As String = "tbEntregaCuenta"
    Private Const cnColumnaPendiente As String = "Pendiente"

    Private mblnAñadirEntregas As Boolean = True
    Private mCircuito As Circuito = Circuito.Ventas
    Private mstrIDClienteProveedor As String
    Private mdtEntregas As DataTable

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Propiedades "

    ''' <summary>Whether new advances can be recorded here.</summary>
    Public Property AñadirEntregas() As Boolean
        Get
            Return mblnAñadirEntregas
        End Get
        Set(ByVal Value As Boolean)
            mblnAñadirEntregas = Value
        End Set
    End Property

    ''' <summary>Sales (the id is a customer) or purchases (a supplier).</summary>
    Public Property CircuitoOrigen() As Circuito
        Get
            Return mCircuito
        End Get
        Set(ByVal Value As Circuito)
            mCircuito = Value
        End Set
    End Property

    Public Property IDClienteProveedor() As String
        Get
            Return mstrIDClienteProveedor
        End Get
        Set(ByVal Value As String)
            mstrIDClienteProveedor = Value
            Me.txtIDClienteProveedor.Text = Value & String.Empty
        End Set
    End Property

    Public Property DescClienteProveedor() As String
        Get
            Return Me.lblDescClienteProveedor.Text
        End Get
        Set(ByVal Value As String)
            Me.lblDescClienteProveedor.Text = Value & String.Empty
        End Set
    End Property

#End Region

#Region " Eventos "

    Private Sub frmVerEntregasACuenta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.DesignMode Then Exit Sub
        Me.lblClienteProveedor.Text = IIf(mCircuito = Circuito.Compras, "Proveedor", "Cliente")
        EnumData.PopulateValueList("enumTipoEntrega", Me.jngEntregas.Columns("TipoEntrega"))
        CargarEntregas()
        With Me.jngEntregas
            Dim permiso As Janus.Windows.GridEX.InheritableBoolean = IIf(mblnAñadirEntregas, Janus.Windows.GridEX.InheritableBoolean.True, Janus.Windows.GridEX.InheritableBoolean.False)
            .AllowAddNew = permiso
            .AllowEdit = permiso
            .AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
            .Columns("FechaEntrega").DefaultValue = Date.Today
            .Columns("TipoEntrega").DefaultValue = CInt(enumTipoEntrega.Anticipo)
            .Columns("Importe").DefaultValue = 0
        End With
        Me.btnAceptar.Visible = mblnAñadirEntregas
        Me.btnCancelar.Text = IIf(mblnAñadirEntregas, "Cancelar", "Cerrar")
    End Sub

    Private Sub jngEntregas_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles jngEntregas.UpdatingCell
        If e.Column.Key = "Importe" AndAlso [Global].Length(e.Value) > 0 AndAlso Not IsNumeric(e.Value) Then
            ExpertisApp.GenerateMessage("Campo no numérico.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If
    End Sub

    Private Sub jngEntregas_RecordChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngEntregas.RecordAdded, jngEntregas.RecordUpdated
        RefrescarTotales()
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Me.jngEntregas.UpdateData()
        Try
            GuardarEntregas()
        Catch ex As Exception
            ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

#Region " Métodos privados "

    Private ReadOnly Property CampoClienteProveedor() As String
        Get
            Return IIf(mCircuito = Circuito.Compras, "IDProveedor", "IDCliente")
        End Get
    End Property

    ''' <summary>The advances of the customer or supplier, oldest first, with what is pending of each.</summary>
    Private Sub CargarEntregas()
        Dim f As New Filter
        f.Add(New NumberFilterItem("Circuito", FilterOperator.Equal, CInt(mCircuito)))
        f.Add(New StringFilterItem(CampoClienteProveedor, FilterOperator.Equal, mstrIDClienteProveedor & String.Empty))
        mdtEntregas = New DataEngine().Filter(cnTablaEntregas, f, Nothing, "FechaEntrega")
        If Not mdtEntregas.Columns.Contains(cnColumnaPendiente) Then
            mdtEntregas.Columns.Add(cnColumnaPendiente, GetType(Double), "ISNULL(Importe, 0) - ISNULL(ImporteFacturado, 0)")
        End If
        mdtEntregas.Columns("Circuito").DefaultValue = CInt(mCircuito)
        mdtEntregas.Columns(CampoClienteProveedor).DefaultValue = mstrIDClienteProveedor
        mdtEntregas.Columns("ImporteFacturado").DefaultValue = 0
        Me.jngEntregas.DataSource = mdtEntregas
        RefrescarTotales()
    End Sub

    Private Sub RefrescarTotales()
        If mdtEntregas Is Nothing Then Exit Sub
        Me.ntxTotalEntregado.Value = CDbl([Global].Nz(mdtEntregas.Compute("SUM(Importe)", String.Empty), 0))
        Me.ntxTotalPendiente.Value = CDbl([Global].Nz(mdtEntregas.Compute("SUM(" & cnColumnaPendiente & ")", String.Empty), 0))
    End Sub

    ''' <summary>
    ''' The advances recorded here get their key and are saved into the advances table.
    ''' </summary>
    Private Sub GuardarEntregas()
        If mdtEntregas Is Nothing Then Exit Sub
        Dim dtCambios As DataTable = mdtEntregas.GetChanges()
        If dtCambios Is Nothing OrElse dtCambios.Rows.Count = 0 Then Exit Sub
        dtCambios.Columns.Remove(cnColumnaPendiente)
        For Each dr As DataRow In dtCambios.Rows
            If dr.RowState = DataRowState.Added AndAlso [Global].Length(dr("IDEntrega")) = 0 Then dr("IDEntrega") = Cyrinex.Expertis.Engine.DAL.AdminData.GetAutoNumeric()
            If Not IsDate(dr("FechaEntrega")) Then Throw New Exception(ExpertisApp.Traslate("Debe indicar la Fecha de la Entrega."))
        Next
        BusinessHelper.UpdateTable(cnTablaEntregas, dtCambios)
        mdtEntregas.AcceptChanges()
    End Sub

#End Region

End Class
