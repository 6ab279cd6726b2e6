' Modal dialog for creating, editing or viewing the text of a numbered note, with the user who
' wrote it shown alongside. The caller sets the text, number, user, fiscal year (IDEjercicio) and
' mode through the properties, then shows the form. If the dialog closes with OK, the caller reads
' the edited text and number back. On load, the mode decides which fields are filled, whether the
' text can be edited, and whether OK starts enabled.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.BE

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class FrmNotasAsientos
    Inherits Cyrinex.Expertis.Engine.UI.FormBase


    Private MStrTextoNota As String
    Private MstrUsuarioNota As String
    Private MIntNumNota As Integer

    ''' <summary>
    ''' Public field that is also exposed through ModoVentana, so writing to either one changes the
    ''' same mode.
    ''' </summary>
    Public MIntModo As Modos
    Private mIDEjercicio As String

    Public Property TextoNota() As String
        Get
            Return MStrTextoNota
        End Get
        Set(ByVal Value As String)
            MStrTextoNota = Value
        End Set
    End Property

    Public Property NumeroNota() As Integer
        Get
            Return MIntNumNota
        End Get
        Set(ByVal Value As Integer)
            MIntNumNota = Value
        End Set
    End Property

    ''' <summary>
    ''' Write-only: the user is only displayed and is never read back from the dialog.
    ''' </summary>
    Public WriteOnly Property UsuarioNota() As String
        Set(ByVal Value As String)
            MstrUsuarioNota = Value
        End Set
    End Property

    Public Property ModoVentana() As Modos
        Get
            Return MIntModo
        End Get
        Set(ByVal Value As Modos)
            MIntModo = Value
        End Set
    End Property

    Public Property IDEjercicio() As String
        Get
            Return mIDEjercicio
        End Get
        Set(ByVal value As String)
            mIDEjercicio = value
        End Set
    End Property

    Private Sub CargarModoVentana()
        Select Case MIntModo
            Case Modos.Alta
                ' Zero means the caller gave no number, so one is fetched for the fiscal year.
                ' IDEjercicio must therefore be set before the form loads.
                If MIntNumNota = 0 Then
                    NtbNumNota.Value = CargarNumeroNota()
                Else
                    NtbNumNota.Value = MIntNumNota
                End If
                TxtUsuarioNota.Text = MstrUsuarioNota
                ' The text box is left empty here, so OK stays disabled until
                ' TxtTextoNota_TextChanged sees some text.
                BtnAceptar.Enabled = False
            Case Modos.Modificacion
                TxtUsuarioNota.Text = CStr(Nz(MstrUsuarioNota, String.Empty))
                NtbNumNota.Value = Nz(MIntNumNota, 0)
                TxtTextoNota.Text = MStrTextoNota
                BtnAceptar.Enabled = True
            Case Modos.SoloLectura
                TxtTextoNota.Text = CStr(Nz(MStrTextoNota, String.Empty))
                NtbNumNota.Value = Nz(MIntNumNota, 0)
                TxtUsuarioNota.Text = CStr(Nz(MstrUsuarioNota, String.Empty))
                TxtTextoNota.ReadOnly = True
                ' Filling the text a few lines above fires TextChanged, which can enable OK.
                ' Disabling it afterwards keeps read-only mode without an active OK button.
                BtnAceptar.Enabled = False
        End Select
    End Sub

    Private Function CargarNumeroNota() As Integer
        Dim IntNumeroNota As Integer
        IntNumeroNota = ExpertisApp.ExecuteTask(Of String, Integer)(AddressOf Cyrinex.Expertis.Business.Financiero.DiarioContable.ObtenerUltimoNumeroNota, IDEjercicio)
        Return IntNumeroNota
    End Function

    Private Sub FrmNotasAsientos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        CargarModoVentana()
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If TxtTextoNota.Text.Length > 0 Then
            MStrTextoNota = TxtTextoNota.Text
            MIntNumNota = CInt(NtbNumNota.Value)
            ' Setting DialogResult closes the modal form and returns OK to the caller.
            Me.DialogResult = DialogResult.OK
        Else
            ExpertisApp.GenerateMessage("Debe de rellenar el texto con algún dato.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub TxtTextoNota_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTextoNota.TextChanged
        ' OK is enabled only while the note text is non-empty.
        BtnAceptar.Enabled = CBool(IIf(TxtTextoNota.Text.Length > 0, True, False))
    End Sub

    Public Enum Modos As Integer
        SoloLectura = 0
        Modificacion = 1
        Alta = 2
    End Enum

End Class
End Namespace
