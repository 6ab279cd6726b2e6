' Grid maintenance of mail account settings, where each row belongs to either an entity or a user.
' On load, the Entidad and Usuario dropdowns are bound to the xEntity and xUser tables. The cell
' handlers keep the two owner columns mutually exclusive, and a new row must name one of them.
' Clicking a Test cell reads the SMTP settings of the current row and asks for credentials in
' FrmPassword. It then sends a test mail through Correos.SendTestMail inside a progress form and
' shows the resulting log.
Option Compare Text

#Region " Imports "

Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine.UI
Imports System.ComponentModel
Imports Janus.Windows.GridEX
Imports System.Diagnostics.CodeAnalysis
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP

#End Region

Public Class MntoCorreos
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

#Region " Constructor "

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

#Region " LoadData "

    ''' <summary>
    ''' Runs from the Load handler, so the dropdown lists are bound before the user can pick an
    ''' owner.
    ''' </summary>
    Private Sub LoadData()
        Dim dtEntidades As DataTable = New DataEngine().Filter("xEntity", New Expertis.Engine.Filter, Nothing, "Entidad", False, True)
        Dim dtUsuarios As DataTable = New DataEngine().Filter("xUser", New Expertis.Engine.Filter, Nothing, "CUsuario", False, True)
        DirectCast(Me.Grid.Columns("Entidad").DropDown, Janus.Windows.GridEX.GridEX).SetDataBinding(dtEntidades, Nothing)
        DirectCast(Me.Grid.Columns("Usuario").DropDown, Janus.Windows.GridEX.GridEX).SetDataBinding(dtUsuarios, Nothing)

        ' New rows start with SSL off rather than with a null value.
        Me.Grid.Columns("UseSSL").DefaultValue = False
    End Sub

#End Region

#Region " Acciones Mantenimiento "

    ''' <summary>
    ''' Works on the grid's current row; the password is not read from the grid but comes from the
    ''' dialog.
    ''' </summary>
    Private Sub EnviarMailPrueba()
        Dim enviarMail As Boolean
        Dim datos As New SmtpServerInfo
        Dim frmPassword As FrmPassword

        datos.SmtpServerName = CStr(ValorGrid(Me.Grid.GetValue("SmtpServer")))
        ' ValorGrid turns DBNull into Nothing first, so an empty port or SSL cell becomes a
        ' Nullable with no value instead of failing the cast.
        datos.SmtpServerPort = CType(ValorGrid(Me.Grid.GetValue("PortServer")), Nullable(Of Integer))
        datos.UseSSL = CType(ValorGrid(Me.Grid.GetValue("UseSSL")), Nullable(Of Boolean))
        datos.UserMail = CStr(ValorGrid(Me.Grid.GetValue("Correo")))
        datos.UserName = CStr(ValorGrid(Me.Grid.GetValue("UserName")))

        frmPassword = New FrmPassword()
        frmPassword.Text = "Introduzca Usuario y Contraseña de la Cuenta de Correo: " & datos.UserMail
        frmPassword.DatosInfo = datos

        enviarMail = (frmPassword.ShowDialog() = Windows.Forms.DialogResult.OK)
        If enviarMail Then
            Dim log As LogProcess

            ' Takes back the settings object from the dialog, which may now hold the credentials
            ' the user entered.
            datos = frmPassword.DatosInfo
            Dim progreso As New FrmProgresoProceso
            Dim dEnviarMails As New EnviarCorreoPrueba(AddressOf Correos.SendTestMail)
            Dim desc As String = "El envío de mail de prueba se está realizando."
            Dim titulo As String = "Enviando correo de Prueba..."
            ' Start invokes the delegate with datos as its only argument and returns the
            ' LogProcess it produces.
            log = progreso.Start(dEnviarMails, New Object() {datos}, desc, titulo)
            ' The log is only shown when the send created elements or reported errors.
            If Not log Is Nothing AndAlso (log.CreatedElements.Length > 0 OrElse log.Errors.Length > 0) Then
                Correos.TratarMailLog(log)
            End If
        End If
        frmPassword.Dispose()
    End Sub

    Private Shared Function ValorGrid(ByVal valor As Object) As Object
        If IsDBNull(valor) Then Return Nothing
        Return valor
    End Function

    ''' <summary>
    ''' Matches the signature of Correos.SendTestMail so that method can be handed to the progress
    ''' form.
    ''' </summary>
    Private Delegate Function EnviarCorreoPrueba(ByVal data As Business.General.SmtpServerInfo) As Business.General.LogProcess

#End Region

#Region " Manejadores de Eventos: Form "

    Private Sub MntoCorreos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
    End Sub

#End Region

#Region " Manejadores de Eventos: Grid "

    ''' <summary>
    ''' Choosing an entity clears the user and vice versa, so a row never holds both owners.
    ''' </summary>
    Private Sub Grid_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.CellUpdated
        Select Case e.Column.Key
            Case "Entidad"
                If [Global].Length(Me.Grid.GetValue("Usuario")) > 0 Then
                    Me.Grid.SetValue("Usuario", Nothing)
                End If
            Case "Usuario"
                If [Global].Length(Me.Grid.GetValue("Entidad")) > 0 Then
                    Me.Grid.SetValue("Entidad", Nothing)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The Test column acts as a button: a click anywhere else, or outside a cell, does nothing.
    ''' </summary>
    Private Sub Grid_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Grid.Click
        Dim area As GridArea = Me.Grid.HitTest()

        If area = GridArea.Cell Then
            Dim columna As GridEXColumn = Me.Grid.ColumnFromPoint()

            If Not IsNothing(columna) Then
                Select Case columna.Key
                    Case "Test"
                        EnviarMailPrueba()
                End Select
            End If
        End If
    End Sub

    Private Sub Grid_EditinCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "Usuario", "Entidad"
                ' Owner columns are editable only when Grid.Row is -1; on any other row the edit
                ' is cancelled, so an existing configuration keeps its owner.
                If Not Me.Grid.Row = -1 Then
                    e.Cancel = True
                End If
        End Select
    End Sub

    Private Sub Grid_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.AddingRecord
        ' Rejects a new row with neither owner set.
        If [Global].Length(Me.Grid.GetValue("Entidad")) = 0 AndAlso [Global].Length(Me.Grid.GetValue("Usuario")) = 0 Then
            ExpertisApp.GenerateMessage("Debe especificar una entidad o usuario para dar de alta la configuración de correo electrónico.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
        End If
    End Sub

#End Region

End Class
