' Modal dialog that asks for a cancellation reason from a coded list, plus free-text observations.
' A caller may supply the list through MotivosAnulacion; otherwise AbrirFormulario loads it before
' showing the dialog. After OK, the caller reads the choice and text through the read-only
' properties.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BodegaSilicie

Public Class frmMotivoAnulacion

    WriteOnly Property MotivosAnulacion() As DataTable
        Set(ByVal value As DataTable)
            cboMotivoAnulacion.DataSource = value
        End Set
    End Property

    ReadOnly Property GetMotivoAnulacion() As String
        Get
            Return CStr(cboMotivoAnulacion.Value())
        End Get
    End Property

    ReadOnly Property GetObservaciones() As String
        Get
            Return txtObservaciones.Text
        End Get
    End Property

    Protected Overridable Sub LoadListaMotivosAnulacion()

        ' Loads only when no list was assigned beforehand, so a table set through MotivosAnulacion
        ' is kept.
        If cboMotivoAnulacion.DataSource Is Nothing Then
            ' Resolves the list identifier for the cancellation-reason code set, then keeps only
            ' the lines with that IDLista.
            Dim IdLista As String = _
        ExpertisApp.ExecuteTask(Of SilicieListaCodigos, String)( _
            AddressOf BdgSilicieListaCodigos.GetIdLista, _
            SilicieListaCodigos.MotivoAnulacion)

            Dim dtListaMotivoAnulacion As DataTable = _
            New BdgSilicieListaCodigosLinea().Filter( _
                New StringFilterItem("IDLista", IdLista), Nothing, Nothing)
            cboMotivoAnulacion.DataSource = dtListaMotivoAnulacion
        End If

    End Sub

    Protected Overridable Function ValidarInformacion() As Boolean
        ' With no selection, the message is shown and the function falls through, returning False.
        If cboMotivoAnulacion.SelectedIndex = -1 Then
            ExpertisApp.GenerateMessage("Es necesario indicar un motivo de anulación.")
        Else
            Return True
        End If
    End Function

    Public Overridable Function AbrirFormulario() As DialogResult
        LoadListaMotivosAnulacion()
        Return ShowDialog()
    End Function

    Protected Overridable Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' Setting DialogResult closes the modal dialog, so a failed validation leaves it open.
        If ValidarInformacion() Then DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Protected Overridable Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
