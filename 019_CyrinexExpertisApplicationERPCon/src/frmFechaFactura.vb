' Dialog that lets the user pick an invoice date and a sales invoice counter. The caller sets
' Fecha and Contador before showing it, and Load copies them into the controls. Only an accepted
' date writes the edited values back and closes the dialog with OK.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class frmFechaFactura

    Private FechaFact As Date
    Private IDContador As String
    Public Property Fecha() As Date
        Get
            Return FechaFact
        End Get
        Set(ByVal value As Date)
            FechaFact = value
        End Set
    End Property
    Public Property Contador() As String
        Get
            Return IDContador
        End Get
        Set(ByVal value As String)
            IDContador = value
        End Set
    End Property

    Private Sub frmFechaFactura_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ClbFecha.Value = FechaFact
        ' The counter list is loaded for FacturaVentaCabecera first, and the stored value is set
        ' afterwards so it can match a loaded entry.
        CmbContador.DataSource = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf Business.General.Contador.CounterDt, "FacturaVentaCabecera")
        CmbContador.Value = IDContador
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        ' An empty date keeps the dialog open with a message and leaves Fecha and Contador
        ' unchanged.
        If Length(ClbFecha.Value) > 0 Then
            FechaFact = ClbFecha.Value
            IDContador = CmbContador.Value
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            ExpertisApp.GenerateMessage("Se debe seleccionar una fecha.")
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
End Class
