' Collects a declaration year and number through two text boxes and checks them when the accept
' button is clicked, closing with OK only when both are numeric or when both are empty and the
' user confirms annulment. Callers read the entered values through the two text properties
' afterwards.
Imports Cyrinex.Expertis.Engine.UI

Public Class frmCamposDeclaracion
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub


#End Region

    ''' <summary>
    ''' Reads and writes the text box directly, with no checks, so callers can preload values before
    ''' showing the form.
    ''' </summary>
    Public Property AñoDeclaracion() As String
        Get
            Return fwiAñoDeclaracion.Text
        End Get
        Set(ByVal value As String)
            fwiAñoDeclaracion.Text = value
        End Set
    End Property

    Public Property NDeclaracion() As String
        Get
            Return fwiNDeclaracion.Text
        End Get
        Set(ByVal value As String)
            fwiNDeclaracion.Text = value
        End Set
    End Property

    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        Try
            ' When both fields are empty, accepting closes with OK and empty values, so the caller
            ' must treat empty as an annulment. If the user answers No, the next check shows the
            ' required-fields message.
            If (fwiAñoDeclaracion.TextLength = 0 And fwiNDeclaracion.TextLength = 0) Then
                If ExpertisApp.GenerateMessage("¿Desea anular la Declaración?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Me.DialogResult = DialogResult.OK
                    Exit Sub
                End If
            End If
            ' For example, year "5" with an empty number shows this message, and the dialog stays
            ' open.
            If fwiAñoDeclaracion.TextLength = 0 Or fwiNDeclaracion.TextLength = 0 Then
                ExpertisApp.GenerateMessage("El Año y el Nº de Declaración son obligatorios.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If IsNumeric(fwiAñoDeclaracion.Text) = False Or IsNumeric(fwiNDeclaracion.Text) = False Then
                ExpertisApp.GenerateMessage("El Año y el Nº de Declaración introducidos deben ser numéricos.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            ' Setting DialogResult closes the modal dialog.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            ' Any error is shown, and the dialog stays open.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
