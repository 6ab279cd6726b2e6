' Dialog that lets the user narrow a numeric Precinta range and pick a date. The caller sets Desde
' and Hasta before showing it, and Load copies them into the text boxes and sets the date to
' today. Accept checks the edited range against those starting bounds and returns OK with the new
' values, while Cancel leaves the properties unchanged.
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Global

Public Class frmDevolucionPrecintas

    Dim mDesde As Long
    Dim mHasta As Long
    Dim mFecha As String

    Public Property Desde() As Long
        Get
            Return mDesde
        End Get
        Set(ByVal value As Long)
            mDesde = value
        End Set
    End Property

    Public Property Hasta() As Long
        Get
            Return mHasta
        End Get
        Set(ByVal value As Long)
            mHasta = value
        End Set
    End Property

    Public Property Fecha() As Date
        Get
            Return mFecha
        End Get
        Set(ByVal value As Date)
            mFecha = value
        End Set
    End Property

    Private Sub frmDevolucionPrecintas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtDesdePrecinta.Text = Desde
        txtHastaPrecinta.Text = Hasta
        CldFecha.Value = Date.Today
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' Val reads leading digits only, so "12abc" gives 12 and non-numeric text gives 0, which
        ' fails the lower-bound check when Desde is positive.
        Dim lngDesde As Long = Val(txtDesdePrecinta.Text)
        Dim lngHasta As Long = Val(txtHastaPrecinta.Text)

        If lngDesde > lngHasta Then
            ExpertisApp.GenerateMessage("El valor Desde Precinta debe ser menor o igual que el valor Hasta Precinta")
            Exit Sub
        End If

        ' With Desde=100 and Hasta=200, entering 90 to 150 is rejected here.
        If lngDesde < Desde Then
            ExpertisApp.GenerateMessage("El valor mínimo para Desde Precinta es |", MessageBoxButtons.OK, MessageBoxIcon.Information, Desde)
            Exit Sub
        End If

        If lngHasta > Hasta Then
            ExpertisApp.GenerateMessage("El valor máximo para Hasta Precinta es |", MessageBoxButtons.OK, MessageBoxIcon.Information, Hasta)
            Exit Sub
        End If

        If Length(CldFecha.Text) = 0 Then
            ExpertisApp.GenerateMessage("La Fecha es un campo Obligatorio")
            Exit Sub
        End If

        ' The properties are written only after every check passes.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Desde = lngDesde
        Me.Hasta = lngHasta
        Me.Fecha = CldFecha.Value
        Me.Close()
    End Sub
End Class
