' Shows a date picker for choosing a working date. A caller may preset the date through Fecha
' before showing the form, and Load copies it into the picker or else proposes tomorrow. The
' caller reads the chosen date back through Fecha after an OK result.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class frmFechas
    Dim fechaTra As String

    ''' <summary>
    ''' The setter only stores the date as text until Load runs, so reading Fecha before the form
    ''' loads returns the picker's value, not the preset.
    ''' </summary>
    Public Property Fecha() As Date
        Get
            Return CldTrabajo.Value
        End Get
        Set(ByVal Value As Date)
            fechaTra = Value
        End Set
    End Property

    Private Sub frmFechaBodega_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Length(fechaTra) > 0 Then
            CldTrabajo.Value = fechaTra
            CldTrabajo.Text = fechaTra
        Else
            ' No preset date, so the picker is filled with the day after today.
            CldTrabajo.Value = Date.Today.AddDays(1)
        End If
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        ' With empty text, no DialogResult is assigned here.
        If Length(CldTrabajo.Text) = 0 Then
            ExpertisApp.GenerateMessage("La Fecha es un campo Obligatorio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

End Class
