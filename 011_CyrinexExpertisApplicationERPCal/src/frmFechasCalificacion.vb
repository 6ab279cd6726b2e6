' Dialog that asks for a date range. Accept checks that both pickers hold a value and that the
' start is not after the end, then copies the values into private fields, which the read-only
' properties expose, and closes with OK; Cancel closes without storing anything. Callers should
' read FechaDesde and FechaHasta only after the dialog returns OK.
Option Compare Text

Imports Cyrinex.Expertis
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class frmFechasCalificacion
    Inherits Cyrinex.Expertis.Engine.UI.FormBase


#Region "Variables Locales"
    ''' <summary>
    ''' Stays at the Date default (1 January of year 1) until Accept passes validation.
    ''' </summary>
    Private DteFechaDesde As Date
    Private DteFechaHasta As Date
#End Region


#Region "Propiedades Públicas"

    Public ReadOnly Property FechaDesde() As Date
        Get
            Return DteFechaDesde
        End Get
    End Property

    Public ReadOnly Property FechaHasta() As Date
        Get
            Return DteFechaHasta
        End Get
    End Property

#End Region


#Region "Manejadores de Eventos"

    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click

        If Length(ClbFechaDesde.Value) <= 0 Then
            ExpertisApp.GenerateMessage("La | es obligatoria.", MessageBoxButtons.OK, MessageBoxIcon.Warning, "'" & LblFechaDesde.Text & "'")

        ElseIf Length(ClbFechaHasta.Value) <= 0 Then
            ExpertisApp.GenerateMessage("La | es obligatoria.", MessageBoxButtons.OK, MessageBoxIcon.Warning, "'" & LblFechaHasta.Text & "'")

        ElseIf ClbFechaDesde.Value > ClbFechaHasta.Value Then
            ExpertisApp.GenerateMessage("La Fecha Hasta debe ser mayor que la Fecha Desde.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Else
            DteFechaDesde = ClbFechaDesde.Value
            DteFechaHasta = ClbFechaHasta.Value

            ' Setting DialogResult before Close lets ShowDialog return OK to the caller.
            Me.DialogResult = DialogResult.OK
            Me.Close()

        End If

    End Sub

    Private Sub CmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdCancelar.Click

        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

#End Region

End Class
