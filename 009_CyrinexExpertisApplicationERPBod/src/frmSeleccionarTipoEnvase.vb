' Modal dialog where the user picks a TipoEnvase from the AdvTipoEnvase search, which is limited
' to the code list that BdgSilicieListaCodigos returns for TipoEnvase. On load it shows whether
' the SilicieTipoEnvasePorTipoDeposito parameter is on. Aceptar stores the chosen value in
' mTipoEnvase and closes with OK, so the caller should read TipoEnvase only after an OK result.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BodegaSilicie

Public Class frmSeleccionarTipoEnvase
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Protected mTipoEnvase As String

    Public Property TipoEnvase() As String
        Get
            Return mTipoEnvase
        End Get
        Set(ByVal Value As String)
            mTipoEnvase = Value
        End Set
    End Property

    Protected Overridable Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        If Length(AdvTipoEnvase.Value) > 0 Then
            ' Setting DialogResult on a modal form closes it, so mTipoEnvase must be assigned
            ' first.
            mTipoEnvase = CType(AdvTipoEnvase.Value, String)
            DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            ' An empty selection is not rejected: once the user confirms, the dialog returns OK
            ' with String.Empty, which the message presents as clearing the type.
            Dim l_diaRes As Integer
            l_diaRes = ExpertisApp.GenerateMessage("Se eliminará el Tipo de Envase de todos los Artículos seleccionados. ¿Desea continuar?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            ' On Cancel, DialogResult is left unset, so the dialog stays open and mTipoEnvase
            ' keeps its previous value.
            If l_diaRes = System.Windows.Forms.DialogResult.OK Then
                mTipoEnvase = String.Empty
                DialogResult = System.Windows.Forms.DialogResult.OK
            End If
        End If
    End Sub

    Protected Overridable Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Protected Overridable Sub frmSeleccionarTipoEnvase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim l_bResultado As Boolean
        l_bResultado = ExpertisApp.ExecuteTask(Of Object, Boolean)(AddressOf BdgSilicieParametro.SilicieTipoEnvasePorTipoDeposito, Nothing)

        ' This text only informs the user; it has no effect on what the dialog returns.
        If l_bResultado Then
            Me.txtParametro.Text = "Está activado el Parámetro de Tipo de Envase por Tipo de Depósito. No es necesario indicar el Tipo de Envase en cada Artículo."

        Else
            Me.txtParametro.Text = "Está desactivado el Parámetro de Tipo de Envase por Tipo de Depósito. Es necesario indicar el Tipo de Envase en cada Artículo."
        End If

    End Sub

    Protected Overridable Sub AdvTipoEnvase_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvTipoEnvase.SetPredefinedFilter
        Dim l_sIdLista As String

        l_sIdLista = ExpertisApp.ExecuteTask(Of SilicieListaCodigos, String)(AddressOf BdgSilicieListaCodigos.GetIdLista, SilicieListaCodigos.TipoEnvase)

        ' The search then offers only rows whose IDLista matches the TipoEnvase list.
        e.Filter.Add(New StringFilterItem("IDLista", l_sIdLista))
    End Sub

End Class
