' Modal dialog that collects a new counter and a non-invoiceable albarán type. The caller reads
' both from Contador and TipoAlbaran after a DialogResult of OK.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class frmCambiarContador
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Public ReadOnly Property Contador() As String
        Get
            Return MStrContador
        End Get
    End Property

    Public ReadOnly Property TipoAlbaran() As String
        Get
            Return MStrTipoAlb
        End Get
    End Property


    ''' <summary>
    ''' These stay Nothing until Aceptar succeeds, so they are only meaningful after OK.
    ''' </summary>
    Private MStrContador As String
    Private MStrTipoAlb As String

    Private Sub AdvTipoAlbaran_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvTipoAlbaran.SetPredefinedFilter
        ' Only types with Facturable equal to False are offered.
        e.Filter.Add("Facturable", Cyrinex.Expertis.Engine.FilterOperator.Equal, False)
    End Sub

    ''' <summary>
    ''' The counter is checked before the type. On either failure a message is shown and
    ''' DialogResult stays unset, so the dialog remains open.
    ''' </summary>
    Private Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAceptar.Click
        If Length(AdvContador.Value) > 0 Then
            If Length(AdvTipoAlbaran.Value) > 0 Then
                MStrContador = AdvContador.Value
                MStrTipoAlb = AdvTipoAlbaran.Value
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                ExpertisApp.GenerateMessage("No se ha seleccionado un tipo de albaran.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            ExpertisApp.GenerateMessage("No se ha seleccionado un contador nuevo para las albaranes seleccionados.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
