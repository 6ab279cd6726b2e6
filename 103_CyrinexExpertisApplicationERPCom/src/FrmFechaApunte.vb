''' <summary>
''' Asks for the date of the accounting entry a compensation of collections and payments makes
''' (CICompClteProv's "Compensación"): today to start with; OK needs a date.
''' </summary>
Public Class FrmFechaApunte

    Private mFechaApunte As Date = Today

    Public Property FechaApunte() As Date
        Get
            Return mFechaApunte
        End Get
        Set(ByVal value As Date)
            mFechaApunte = value
        End Set
    End Property

    Private Sub FrmFechaApunte_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ClbFechaApunte.Value = mFechaApunte
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If Length(ClbFechaApunte.Value) > 0 Then
            mFechaApunte = ClbFechaApunte.Value
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            ExpertisApp.GenerateMessage("Se debe seleccionar una fecha.")
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

End Class
