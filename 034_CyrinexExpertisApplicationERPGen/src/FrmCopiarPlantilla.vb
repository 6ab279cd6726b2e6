' Collects the source and destination model IDs for copying a template. The caller sets
' IDModeloOrigen and DescModeloOrigen before showing the form, and Load puts them into the
' controls. After an OK result, the caller reads both IDs back from the properties, which Copiar
' has overwritten with the values entered.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class FrmCopiarPlantilla

    Private MStrModeloOrigen As String
    Private MStrModeloDestino As String
    Private MStrDescModeloOrigen As String
    Public Property IDModeloOrigen() As String
        Get
            Return MStrModeloOrigen
        End Get
        Set(ByVal Value As String)
            MStrModeloOrigen = Value
        End Set
    End Property
    Public Property IDModeloDestino() As String
        Get
            Return MStrModeloDestino
        End Get
        Set(ByVal Value As String)
            MStrModeloDestino = Value
        End Set
    End Property
    ''' <summary>
    ''' Write-only; its value is used only to fill the description label on load.
    ''' </summary>
    Public WriteOnly Property DescModeloOrigen() As String
        Set(ByVal Value As String)
            MStrDescModeloOrigen = Value
        End Set
    End Property

    Private Sub FrmCopiarPlantilla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.AdvModeloOrigen.Value = MStrModeloOrigen
        Me.AdvModeloOrigen.Text = MStrModeloOrigen
        Me.ULblDescOrigen.Text = MStrDescModeloOrigen
    End Sub

    Private Sub BtnCopiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCopiar.Click
        ' Both IDs are stored and the result is set to OK only when both values are non-empty.
        ' Otherwise the source is checked first, so with both empty only the source warning
        ' appears, and the form stays open.
        If Length(Me.AdvModeloOrigen.Value) > 0 AndAlso Length(Me.AdvModeloDestino.Value) > 0 Then
            MStrModeloOrigen = Me.AdvModeloOrigen.Value
            MStrModeloDestino = Me.AdvModeloDestino.Value
            Me.DialogResult = DialogResult.OK
        ElseIf Length(Me.AdvModeloOrigen.Value) = 0 Then
            ExpertisApp.GenerateMessage("El Modelo de Origen es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf Length(Me.AdvModeloDestino.Value) = 0 Then
            ExpertisApp.GenerateMessage("El Modelo de Destino es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
