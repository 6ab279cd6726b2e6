' Modal dialog that collects an origin obra and a Desde/Hasta date range. Accept closes with OK
' only once ValidarDatosObligatorios passes. AbrirAltaObraCampaña shows the dialog and, on OK,
' returns the selection from GetFormInfo; otherwise it returns Nothing.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class frmGeneracionObraFinca

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If ValidarDatosObligatorios() Then
            ' Setting DialogResult closes the modal dialog, so a failed validation leaves it open
            ' for correction.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Function ValidarDatosObligatorios() As Boolean

        ' Both dates are checked for presence first, so the range comparison below only runs with
        ' two values.
        If Length(clbFechaDesde.Value) = 0 OrElse Length(clbFechaHasta.Value) = 0 Then
            ExpertisApp.GenerateMessage("Introduce la Fecha Desde y la Fecha Hasta.", System.Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Return False
        ElseIf clbFechaDesde.Value > clbFechaHasta.Value Then
            ExpertisApp.GenerateMessage("Rango de fechas no válido.", System.Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Return False
        ElseIf Length(advObra.Text) = 0 OrElse advObra.SelectedRow Is Nothing OrElse Length(advObra.SelectedRow.Item("IDObra")) = 0 Then
            ExpertisApp.GenerateMessage("La obra origen es obligatoria.", System.Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Return False
        Else
            Return True
        End If

    End Function

    Public Function AbrirAltaObraCampaña() As GeneracionObraFincaInfo
        Me.ShowDialog()
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            Return GetFormInfo()
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' This relies on validation having passed; with no selected row the Item access would fail.
    ''' </summary>
    Public Function GetFormInfo() As GeneracionObraFincaInfo
        Return New GeneracionObraFincaInfo( _
                CType(Me.advObra.SelectedRow.Item("IDObra"), Integer), _
                CType(Me.clbFechaDesde.Value, Date), _
                CType(Me.clbFechaHasta.Value, Date))
    End Function

End Class

Public Class GeneracionObraFincaInfo
    ''' <summary>
    ''' This field holds text although the constructor takes an Integer, so an id of 42 is stored as
    ''' "42".
    ''' </summary>
    Public IDObra As String
    Public FechaDesde As Date
    Public FechaHasta As Date

    Public Sub New(ByVal idObra As Integer, ByVal fechaDesde As Date, ByVal fechaHasta As Date)
        Me.IDObra = idObra
        Me.FechaDesde = fechaDesde
        Me.FechaHasta = fechaHasta
    End Sub
End Class
