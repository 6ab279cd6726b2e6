' Shows a dialog that asks for a new file name and accepts it only if no file with that name,
' minus any extension, exists in the folder set by the caller. The caller sets RutaFichero before
' showing the dialog and reads NombreFichero after an OK result.
Imports System.IO
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.[Global]
Public Class FrmNombreFichero

    Private StrNomFichero, StrRutaFichero As String

    Public Sub New()
        ' Llamada necesaria para el Windows Form Designer.
        InitializeComponent()


        ' Incluya el código de inicialización después de llamar a InitializeComponent
    End Sub

    Public ReadOnly Property NombreFichero() As String
        Get

            Return StrNomFichero
        End Get
    End Property

    Public WriteOnly Property RutaFichero() As String
        Set(ByVal Value As String)
            StrRutaFichero = Value
        End Set
    End Property

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If Length(Me.TxtNomFichero.Text) > 0 Then
            ' The folder and the name are joined by plain concatenation, so RutaFichero must
            ' already end in a directory separator.
            Dim infofich As New FileInfo(StrRutaFichero & Me.TxtNomFichero.Text)
            StrNomFichero = Me.TxtNomFichero.Text

            ' Requiring the last dot past position 0 keeps a name like ".txt" whole, even though
            ' FileInfo reports ".txt" as its extension.
            If Length(infofich.Extension) > 0 AndAlso StrNomFichero.LastIndexOf(".") > 0 Then
                ' Cuts at the last dot, so "a.b.txt" becomes "a.b".
                StrNomFichero = StrNomFichero.Substring(0, StrNomFichero.LastIndexOf("."))
            End If
            ' The existence check uses the stripped name, so with folder "C:\d\" and input
            ' "inf.txt" it looks for "C:\d\inf".
            If Not File.Exists(StrRutaFichero & StrNomFichero) Then
                Me.DialogResult = DialogResult.OK
            Else
                ExpertisApp.GenerateMessage("El nombre de fichero establecido ya existe en el directorio actual. Por favor cambie el nombre.", _
                                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' The text is cleared and DialogResult stays unset, so the dialog remains open for
                ' a new name.
                Me.TxtNomFichero.Focus()
                Me.TxtNomFichero.Text = String.Empty
            End If
        Else
            ExpertisApp.GenerateMessage("Debe escribir un nombre para el nuevo fichero.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
