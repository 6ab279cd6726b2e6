''' <summary>
''' The periods of the treasury simulation's ageing reports: four limits in days from the
''' simulation's start (30, 60, 90 and 120 to begin with), each above the one before. Accept
''' leaves them in Periodo1..Periodo4 with Accion True; Cancel or closing leaves Accion False.
''' </summary>
Partial Public Class frmPeriodosVencimientos

    Public Periodo1 As Long = 30
    Public Periodo2 As Long = 60
    Public Periodo3 As Long = 90
    Public Periodo4 As Long = 120
    Public Accion As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmPeriodosVencimientos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ntbPeriodo1.Value = Periodo1
        ntbPeriodo2.Value = Periodo2
        ntbPeriodo3.Value = Periodo3
        ntbPeriodo4.Value = Periodo4
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Dim valores() As Long = {CLng(Nz(ntbPeriodo1.Value, 0)), CLng(Nz(ntbPeriodo2.Value, 0)), CLng(Nz(ntbPeriodo3.Value, 0)), CLng(Nz(ntbPeriodo4.Value, 0))}
        For i As Integer = 1 To 3
            If valores(i) <= valores(i - 1) Then
                ExpertisApp.GenerateMessage("Cada periodo debe ser mayor que el anterior.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Next
        Periodo1 = valores(0) : Periodo2 = valores(1) : Periodo3 = valores(2) : Periodo4 = valores(3)
        Accion = True
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Accion = False
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
