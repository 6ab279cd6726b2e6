''' <summary>
''' Dialog that asks for a working date. A caller may preset Fecha before the form loads, and Load
''' puts that value in the calendar, or tomorrow if none was set. Accept sets DialogResult to OK
''' only when the calendar text is filled, and Fecha returns the chosen calendar value.
''' </summary>
Public Class frmFechaBodega
    Inherits Engine.UI.FormBase

    Private fechaTra As String

#Region "Propiedades"

    Public Property Fecha() As Date
        Get
            Return Me.CldTrabajo.Value
        End Get
        Set(ByVal Value As Date)
            ' The setter only stores the value, and the calendar reads it at Load, so setting
            ' Fecha after that does not change the display.
            fechaTra = Value
        End Set
    End Property

#End Region

    Private Sub frmFechaBodega_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Engine.Global.Length(fechaTra) > 0 Then
            Me.CldTrabajo.Value = fechaTra
            Me.CldTrabajo.Text = fechaTra
        Else
            Me.CldTrabajo.Value = Date.Today.AddDays(1)
        End If


    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If Engine.Global.Length(Me.CldTrabajo.Text) = 0 Then
            Engine.UI.ExpertisApp.GenerateMessage("La Fecha de trabajo es un campo Obligatorio", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
        Else
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
