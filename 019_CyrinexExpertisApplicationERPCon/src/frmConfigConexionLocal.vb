' Lets the user edit and save the local database connection and synchronisation settings of one
' point-of-sale machine. The caller may supply a settings object through ConfiguracionMaquina;
' otherwise CentroGestion and IDTPV must be set before the form loads, because Load uses them to
' read the settings through ParametrosConexionLocalTPV. Load copies the object into the controls,
' and Aceptar validates the controls, writes them back into the same object, saves it and closes
' with OK.
Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class frmConfigConexionLocal
    ''' <summary>
    ''' The settings object edited in place, so a caller that passed it in sees the accepted values
    ''' on the same instance.
    ''' </summary>
    Private mdataConfig As dataConexionLocalTPV

    Private MCentroGestion As String
    Private MIDTPV As Guid

    Public WriteOnly Property ConfiguracionMaquina() As dataConexionLocalTPV
        Set(value As dataConexionLocalTPV)
            Me.mdataConfig = value
        End Set
    End Property

    Public WriteOnly Property CentroGestion() As String
        Set(value As String)
            MCentroGestion = value
        End Set
    End Property

    Public WriteOnly Property IDTPV() As System.Guid
        Set(value As System.Guid)
            MIDTPV = value
        End Set
    End Property

    Private Sub frmConfigConexionLocal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.mdataConfig Is Nothing Then
            ' Only reached when no settings object was supplied, so an unset CentroGestion or
            ' IDTPV reaches the loader as Nothing or Guid.Empty.
            Dim wfilMaquina As New ParametrosConexionLocalTPV.DataFilMaquinaSinc(MCentroGestion, MIDTPV, 0)
            Me.mdataConfig = New ParametrosConexionLocalTPV().LoadParametrosMaquinaSincTPV(wfilMaquina)
        End If

        Me.txtServerName.Text = Me.mdataConfig.ServerName
        Me.txtDataBase.Text = Me.mdataConfig.DataBase
        ' The checkbox means SQL authentication, the inverse of IntegratedSecurity. It is set
        ' before the user and password boxes are filled, because a change here fires
        ' chkUseSQL_CheckedChanged, which empties both boxes.
        Me.chkUseSQL.Checked = Not Me.mdataConfig.IntegratedSecurity
        Me.txtUser.Text = Me.mdataConfig.User
        Me.txtPassword.Text = Me.mdataConfig.Password

        Me.ChkSincLocal.Checked = Me.mdataConfig.SincronizarBDLocal
        Me.ClbFechaUltimaSincronizacion.Value = Me.mdataConfig.FechaUltimaSincronizacion
        Me.chkSincArticulosTarifa.Checked = Me.mdataConfig.SincArticulosTarifa
        Me.chkSincTarifaCompleta.Checked = Me.mdataConfig.SincTarifaCompleta
        Me.chkSincTarifaCentroGest.Checked = Me.mdataConfig.SincTarifaCentroGest

        chkSincTarifaCentroGest_CheckedChanged(Me.chkSincTarifaCentroGest, Nothing)
    End Sub

    Private Sub chkUseSQL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseSQL.CheckedChanged
        ' Every toggle discards typed credentials, and they stay editable only for SQL
        ' authentication.
        Me.txtUser.Text = String.Empty
        Me.txtPassword.Text = String.Empty
        Me.txtUser.Enabled = Me.chkUseSQL.Checked
        Me.txtPassword.Enabled = Me.txtUser.Enabled
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' Keeps the form open if validation fails. Only a full save sets OK below.
        Me.DialogResult = DialogResult.None

        If Me.Validar Then
            Me.mdataConfig.ServerName = Me.txtServerName.Text
            Me.mdataConfig.DataBase = Me.txtDataBase.Text
            Me.mdataConfig.IntegratedSecurity = Not Me.chkUseSQL.Checked
            Me.mdataConfig.User = Me.txtUser.Text
            Me.mdataConfig.FechaUltimaSincronizacion = CDate(Me.ClbFechaUltimaSincronizacion.Value)
            Me.mdataConfig.Password = Me.txtPassword.Text
            Me.mdataConfig.SincronizarBDLocal = ChkSincLocal.Checked
            Me.mdataConfig.SincTarifaCentroGest = chkSincTarifaCentroGest.Checked
            Me.mdataConfig.SincArticulosTarifa = chkSincArticulosTarifa.Checked
            Me.mdataConfig.SincTarifaCompleta = chkSincTarifaCompleta.Checked

            ' The save gets the whole edited object, credentials included, even under integrated
            ' security.
            Dim wfilter As New ParametrosConexionLocalTPV
            wfilter.SaveParametrosMaquinaSincTPV(Me.mdataConfig)

            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first empty field, showing a message that includes that
    ''' field's label text. User and password are required only when SQL authentication is checked.
    ''' </summary>
    Private Function Validar() As Boolean
        If Length(Me.txtServerName.Text) = 0 Then
            ExpertisApp.GenerateMessage("El | es un campo obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, Me.lblServerName.Text)
            Return False
        End If

        If Length(Me.txtDataBase.Text) = 0 Then
            ExpertisApp.GenerateMessage("La | es un campo obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, Me.lblDataBase.Text)
            Return False
        End If

        If Me.chkUseSQL.Checked Then
            If Length(Me.txtUser.Text) = 0 Then
                ExpertisApp.GenerateMessage("El | es un campo obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, Me.lblUser.Text)
                Return False
            End If

            If Length(Me.txtPassword.Text) = 0 Then
                ExpertisApp.GenerateMessage("El | es un campo obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, Me.lblPassword.Text)
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Checking the centre tariff option checks and enables both dependent options, and unchecking
    ''' it clears and disables them, so neither can be saved as checked without it.
    ''' </summary>
    Private Sub chkSincTarifaCentroGest_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSincTarifaCentroGest.CheckedChanged
        If Me.chkSincTarifaCentroGest.Checked = True Then
            Me.chkSincArticulosTarifa.Checked = True
            Me.chkSincTarifaCompleta.Checked = True
            Me.chkSincArticulosTarifa.Enabled = True
            Me.chkSincTarifaCompleta.Enabled = True
        Else
            Me.chkSincArticulosTarifa.Checked = False
            Me.chkSincTarifaCompleta.Checked = False
            Me.chkSincArticulosTarifa.Enabled = False
            Me.chkSincTarifaCompleta.Enabled = False
        End If
    End Sub
End Class
