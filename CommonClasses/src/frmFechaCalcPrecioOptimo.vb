''' <summary>
''' Asks the date on which the best prices of a delivery note are to be worked out. Fecha is the
''' date offered when the dialog opens and, after Aceptar (DialogResult.OK), the date chosen.
''' </summary>
Public Class frmFechaCalcPrecioOptimo

    Private mFecha As Date = Date.Today

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Property Fecha() As Date
        Get
            Return mFecha
        End Get
        Set(ByVal Value As Date)
            mFecha = Value
            Me.clbFecha.Value = Value
        End Set
    End Property

    Private Sub frmFechaCalcPrecioOptimo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Cyrinex.Expertis.Engine.[Global].Length(Me.clbFecha.Value) = 0 Then Me.clbFecha.Value = mFecha
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        If Cyrinex.Expertis.Engine.[Global].Length(Me.clbFecha.Value) = 0 Then
            ExpertisApp.GenerateMessage("La Fecha es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.clbFecha.Focus()
            Exit Sub
        End If
        mFecha = CDate(Me.clbFecha.Value)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
