' A date-picking dialog for closing evaluations. On load the picker starts at the current date and
' time, and the chosen value is exposed as a date property. Accept closes with OK only when the
' picker shows some text, while Cancel always closes with Cancel.
Imports Cyrinex.Expertis.Application.ERP.RH
#Region "Imports Lornezo"

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.BE

#End Region

Namespace Global.Cyrinex.Expertis.Application.ERP.RH
Partial Public Class frmCierreEvaluaciones
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Reads and writes the picker directly, so a value set before the form loads is overwritten by
    ''' the load handler with the current time.
    ''' </summary>
    Public Property FechaCierre() As DateTime
        Get
            Return CDate(cbxFechaCierre.Value)
        End Get
        Set(ByVal Value As DateTime)
            cbxFechaCierre.Value = Value
        End Set
    End Property


    Private Sub frmCierreEvaluaciones_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cbxFechaCierre.Value = DateTime.Now

    End Sub

    Private Sub CmbAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        ' Cleared first so that a failed validation leaves the modal dialog open instead of
        ' returning a result.
        Me.DialogResult = DialogResult.None
        If ValidadaDatosObligatorios() Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Function ValidadaDatosObligatorios() As Boolean

        ' Checks the displayed text rather than Value, and Len returns 0 for Nothing as well as
        ' for an empty string.
        If Len(cbxFechaCierre.Text) = 0 Then
            ExpertisApp.GenerateMessage("La fecha de cierre es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        Return True
    End Function
End Class
End Namespace
