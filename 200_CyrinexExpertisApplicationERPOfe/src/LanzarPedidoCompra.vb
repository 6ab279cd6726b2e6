' Shows a dialog for the customer held in the LanzarPedidoInfo it receives, lists the counters for
' the purchase-order header entity, and preselects the user's default purchase-order counter. On
' OK it copies the chosen counter text into IDContador and returns DialogResult OK, so callers
' read IDContador only after that result.
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class LanzarPedidoCompra

#Region " Declaras "
    ''' <summary>
    ''' Entity name passed to the counter lookup so the combo lists only this entity's counters.
    ''' </summary>
    Private Const ENTITY As String = "PedidoCompraCabecera"
    Private mInfo As LanzarPedidoInfo
    Public IDContador As String


#End Region

    Public Sub New(ByVal info As LanzarPedidoInfo)
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        ' Kept for the Load handler, which closes the form when it is Nothing.
        mInfo = info
    End Sub

    Private Sub PedidoCompraDialogForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With no info there is nothing to display, so the dialog closes before any lookup runs.
        If mInfo Is Nothing Then
            Me.Close()
            Exit Sub
        End If

        Dim blnAltaCliente As Boolean = mInfo.AltaCliente

        txtCliente.Text = mInfo.IDCliente

        ulDescCliente.Text = mInfo.DescCliente

        'Cargamos los datos del contador
        Dim dtContador As DataTable
        dtContador = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf Business.General.Contador.CounterDt, ENTITY)
        cboContador.DataSource = dtContador

        ' Preselects the default counter for the user's management centre for purchase orders.
        cboContador.Value = ExpertisApp.ExecuteTask(Of _
               Business.Negocio.CentroGestion.ContadorEntidad, String) _
               (AddressOf Business.Negocio.CentroGestion.GetContadorPredeterminadoCGestionUsuario, _
                Business.Negocio.CentroGestion.ContadorEntidad.PedidoCompra)
    End Sub

#Region "Eventos"
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' Len returns zero for empty or Nothing text, so OK is refused until a counter is chosen.
        If Len(Me.cboContador.Text) = 0 Then
            ExpertisApp.GenerateMessage("El contador es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' This is the only place IDContador is set.
        IDContador = Me.cboContador.Text
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Cancel leaves IDContador unchanged.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
#End Region

End Class
