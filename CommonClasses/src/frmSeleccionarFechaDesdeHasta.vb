''' <summary>
''' Asks a date range. After Aceptar (DialogResult.OK) FechaDesdeSeleccionada and
''' FechaHastaSeleccionada hold the dates chosen; both are required and Desde may not be later
''' than Hasta.
''' </summary>
Public Class frmSeleccionarFechaDesdeHasta

    Private mFechaDesde As Date = Date.Today
    Private mFechaHasta As Date = Date.Today

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public ReadOnly Property FechaDesdeSeleccionada() As Date
        Get
            Return mFechaDesde
        End Get
    End Property

    Public ReadOnly Property FechaHastaSeleccionada() As Date
        Get
            Return mFechaHasta
        End Get
    End Property

    Private Sub frmSeleccionarFechaDesdeHasta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.clbFechaDesde.Value = mFechaDesde
        Me.clbFechaHasta.Value = mFechaHasta
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        If Cyrinex.Expertis.Engine.[Global].Length(Me.clbFechaDesde.Value) = 0 OrElse Cyrinex.Expertis.Engine.[Global].Length(Me.clbFechaHasta.Value) = 0 Then
            ExpertisApp.GenerateMessage("Los campos Fecha Desde y Fecha Hasta son obligatorios.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If CDate(Me.clbFechaDesde.Value) > CDate(Me.clbFechaHasta.Value) Then
            ExpertisApp.GenerateMessage("La Fecha Desde no puede ser posterior a la Fecha Hasta.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        mFechaDesde = CDate(Me.clbFechaDesde.Value)
        mFechaHasta = CDate(Me.clbFechaHasta.Value)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
