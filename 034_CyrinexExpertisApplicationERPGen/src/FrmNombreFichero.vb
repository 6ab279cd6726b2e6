' Dialog that asks for a new file name, strips its last extension and accepts it only if no file
' with the stripped name exists in the folder the caller set through RutaFichero. The caller sets
' RutaFichero before the user presses Accept, then reads NombreFichero once the dialog returns OK.
Option Compare Text
Imports System.IO
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class FrmNombreFichero

    Private StrNomFichero As String
    Private StrRutaFichero As String

    Public Sub New()
        InitializeComponent()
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

        If Length(TxtNomFichero.Text) > 0 Then
            ' The folder and name are joined with no separator added, so RutaFichero must already
            ' end in one for the path to point inside the folder.
            Dim infoFic As New FileInfo(StrRutaFichero & TxtNomFichero.Text)
            StrNomFichero = TxtNomFichero.Text

            ' The name is cut at the last dot. For example, "mod.303.txt" becomes
            ' "mod.303".
            If Length(infoFic.Extension) > 0 AndAlso StrNomFichero.LastIndexOf(".") > 0 Then
                StrNomFichero = StrNomFichero.Substring(0, StrNomFichero.LastIndexOf("."))
            End If

            ' The existence check uses the stripped name: typing "a.txt" checks for a file named
            ' "a".
            If Not File.Exists(StrRutaFichero & StrNomFichero) Then
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Else
                ExpertisApp.GenerateMessage("El nombre de fichero establecido ya existe en el directorio actual. Por favor cambie el nombre.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                TxtNomFichero.Focus()
                ' DialogResult stays unset, so the dialog remains open with an empty box.
                TxtNomFichero.Text = String.Empty
            End If
        Else
            ExpertisApp.GenerateMessage("Debe escribir un nombre para el nuevo fichero.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

End Class
