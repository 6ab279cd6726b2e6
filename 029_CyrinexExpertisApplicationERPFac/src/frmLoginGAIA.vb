' Modal login form that pre-fills the user and password and hands them back as a GaiaLoginInfo
' through DatosLogin. On load, LoadUser takes the user from the Cif of the first company row and
' the password from the GAIAPASS parameter's Valor. Accept closes with OK only after ValidarDatos
' passes. The Cancel button asks for confirmation itself, while Escape and the window's close box
' go through FormClosing, which asks only while DialogResult is still None.
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Global

Public Class frmLoginGAIA

#Region " Propiedades "

    Public ReadOnly Property DatosLogin() As GaiaLoginInfo
        Get
            ' A new object is built from the current text on each read, so it reflects what the
            ' user last typed.
            Return New GaiaLoginInfo(Me.TxtUsuario.Text, Me.TxtPassword.Text)
        End Get
    End Property

#End Region

#Region " Métodos auxiliares "

    Private Sub LoadUser()
        Dim dtCodIG As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosEmpresa.FilterSinLogos, Nothing)
        If dtCodIG IsNot Nothing AndAlso dtCodIG.Rows.Count > 0 Then
            ' A null Cif becomes an empty string, which leaves the user box blank and makes
            ' ValidarDatos reject Accept.
            Me.TxtUsuario.Text = CStr(Nz(dtCodIG.Rows(0)("Cif"), String.Empty))
            'Obtenemos el password obligatoriamente.
            Me.TxtPassword.Focus()

            'Obtenemos el PP de GAIA
            Dim dtParam As DataTable = New Parametro().SelOnPrimaryKey("GAIAPASS")
            ' Without a GAIAPASS row the password box stays empty and the user must type it.
            If dtParam IsNot Nothing AndAlso dtParam.Rows.Count > 0 Then
                Me.TxtPassword.Text = CStr(dtParam.Rows(0)("Valor"))
            End If
        Else
            Me.TxtUsuario.Focus()
        End If
    End Sub

    Private Function ValidarDatos() As Boolean
        If Length(Me.TxtUsuario.Text) = 0 Then
            ExpertisApp.GenerateMessage("El usuario es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        If Length(Me.TxtPassword.Text) = 0 Then
            ExpertisApp.GenerateMessage("La contraseña es obligatoria.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        Return True
    End Function

#End Region

#Region " Eventos "

    ''' <summary>
    ''' Runs each time the form regains focus, sending the cursor to the password once a user is
    ''' filled in.
    ''' </summary>
    Private Sub frmLoginGAIA_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Length(Me.TxtUsuario.Text) > 0 Then
            Me.TxtPassword.Focus()
        Else
            Me.TxtUsuario.Focus()
        End If
    End Sub

    Private Sub frmLoginGAIA_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' None means no button has decided the outcome yet. Buttons that already set OK or Cancel
        ' close without a second prompt.
        If Me.DialogResult = Windows.Forms.DialogResult.None Then
            If ExpertisApp.GenerateMessage("¿Está seguro que desea salir?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Else
                ' Cancelling the event keeps the form open.
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub frmLoginGAIA_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If (e.KeyCode = Keys.Escape) Then
            ' Close has no DialogResult set, so FormClosing shows the exit confirmation.
            Me.Close()
        End If
    End Sub

    Private Sub frmLoginGAIA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadUser()
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If Me.ValidarDatos Then Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        If ExpertisApp.GenerateMessage("¿Está seguro que desea salir?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

#End Region

End Class
