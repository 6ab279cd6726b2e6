' Modal dialog that gathers a counter, a delivery date and the customer's order reference for a
' sales order. On load it shows the customer from the supplied info and fills the counter combo
' with the counters of the sales-order entity. It preselects the user's management-centre counter,
' or the entity default when the centre has none. The OK button validates the inputs and copies
' them into the public fields, which the caller should read only when DialogResult is OK.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI


Public Class LanzarPedidoVenta
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    ''' <summary>
    ''' Entity key used both to filter the counter list and to request the default counter, so the
    ''' two always refer to the same entity.
    ''' </summary>
    Private Const ENTITY As String = "PedidoVentaCabecera"

    ''' <summary>
    ''' Set only by the constructor; Load closes the form when it is Nothing.
    ''' </summary>
    Private mInfo As LanzarPedidoInfo

    ''' <summary>
    ''' These three fields are filled only by cmdOk_Click after every check passes; on Cancel they
    ''' keep their default values.
    ''' </summary>
    Public IDContador As String
    Public PedidoCliente As String
    Public FechaEntrega As Date

    Public Sub New(ByVal info As LanzarPedidoInfo)
        MyBase.New()

        InitializeComponent()

        Me.mInfo = info
    End Sub

    Private Sub LanzarPedidoBase_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim contador As String

        ' Closing here prevents every later mInfo access from failing on a null reference.
        If mInfo Is Nothing Then
            Me.Close()
            Exit Sub
        End If

        If mInfo.AltaCliente Then
            Me.pnlLabel.Visible = True
            ' Adds a line break so the new-customer notice starts on its own line under the
            ' existing label text.
            Me.lblInfo.Text = Me.lblInfo.Text & ControlChars.NewLine
            Me.lblInfo.Text = _
                Me.lblInfo.Text & "La empresa " & Engine.Global.Quoted(mInfo.IDEmpresa) & _
                " se dará de alta como cliente."
        End If

        Me.txtCliente.Text = mInfo.IDCliente
        Me.ulDescCliente.Text = mInfo.DescCliente

        Dim userInfo As Business.Negocio.UsuarioCentroGestion.UsuarioCentroGestionInfo
        Dim dtUsuarioCentro As DataTable
        ' This table becomes the combo's data source, and ContadorValido later reads it back to
        ' check the chosen counter.
        dtUsuarioCentro = New Business.Negocio.EntidadContador().Filter(New StringFilterItem("Entidad", ENTITY), Nothing, Nothing)
        Me.cboContador.DataSource = dtUsuarioCentro
        userInfo = New Business.Negocio.UsuarioCentroGestion.UsuarioCentroGestionInfo
        userInfo = ExpertisApp.ExecuteTask(Of Business.Negocio.UsuarioCentroGestion.UsuarioCentroGestionInfo, _
                                                            Business.Negocio.UsuarioCentroGestion.UsuarioCentroGestionInfo) _
                                                         (AddressOf Business.Negocio.UsuarioCentroGestion.ObtenerUsuarioCentroGestion, userInfo)
        Dim idCentro As String
        Dim dt As DataTable
        idCentro = userInfo.IDCentroGestion
        ' When the user has no management centre, no counter is preselected and the user must pick
        ' one.
        If Len(idCentro) > 0 Then
            dt = New Business.Negocio.CentroGestion().Filter(New FilterItem("IDCentroGestion", FilterOperator.Equal, idCentro, FilterType.String), Nothing, Nothing)
            ' Nz turns a null centre counter into an empty string, so the Len test below can
            ' choose between the centre counter and the entity default.
            contador = Nz(dt.Rows(0)("IDContadorPedidoVenta"), String.Empty)
            If Len(contador) > 0 Then
                Me.cboContador.Value = contador
            Else
                Dim def As Business.General.Contador.DefaultCounter
                def = ExpertisApp.ExecuteTask(Of String, _
                                        Business.General.Contador.DefaultCounter) _
                                    (AddressOf Business.General.Contador.GetDefaultCounterValue, ENTITY)

                Me.cboContador.Value = def.CounterID
            End If
        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) _
                            Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) _
                            Handles cmdOk.Click

        If Len(Me.cboContador.Text) = 0 Then
            ExpertisApp.GenerateMessage("El contador es obligatorio.", _
                 Windows.Forms.MessageBoxButtons.OK, _
                 Windows.Forms.MessageBoxIcon.Exclamation)

            Exit Sub
        End If

        ' Both conditions are required: the text must parse as a date and the value must not be
        ' Date.MinValue, which counts as no date chosen.
        If Not IsDate(Me.cbxFechaEntrega.Text) OrElse _
            (Me.cbxFechaEntrega.Value = Date.MinValue) Then

            ExpertisApp.GenerateMessage("La fecha no es válida.", _
                 Windows.Forms.MessageBoxButtons.OK, _
                 Windows.Forms.MessageBoxIcon.Exclamation)

            Exit Sub
        End If

        ' The counter is taken from the combo's Text, while ContadorValido checks its Value.
        Me.IDContador = Me.cboContador.Text
        Me.FechaEntrega = Me.cbxFechaEntrega.Value
        Me.PedidoCliente = Me.txtPedidoCliente.Text
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cboContador_Validating(ByVal sender As Object, _
                                ByVal e As System.ComponentModel.CancelEventArgs) _
                                Handles cboContador.Validating

        ' Cancelling Validating keeps focus on the combo until ContadorValido returns True.
        e.Cancel = Not ContadorValido()

    End Sub

    Private Function ContadorValido() As Boolean
        Dim valido As Boolean
        If Not Me.cboContador.DataSource Is Nothing Then
            Dim dt As DataTable
            dt = CType(Me.cboContador.DataSource, DataTable)

            Dim intPos As Integer
            Dim dv As DataView

            dv = New DataView(dt)
            dv.Sort = "IDContador"
            ' Find searches the sorted IDContador column and returns -1 when the value is absent,
            ' so valido is True only for a listed counter.
            intPos = dv.Find(Me.cboContador.Value)

            valido = intPos >= 0

            If Not valido Then
                ExpertisApp.GenerateMessage("El contador no se encuentra en la lista.", _
                     Windows.Forms.MessageBoxButtons.OK, _
                     Windows.Forms.MessageBoxIcon.Exclamation)

            End If
        End If
        ' With no data source, valido keeps its default False, so validation fails without showing
        ' a message.
        Return valido
    End Function
End Class
