''' <summary>
''' The files a model generated (MntoFicheros' "Ver Ficheros"): those of its folder, newest first;
''' a double click opens one.
''' </summary>
Public Class FrmVerFichero
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Friend WithEvents LstFicheros As New System.Windows.Forms.ListBox

    Public Property RutaFicheros As String

    Public Sub New()
        MyBase.New()
        Me.Text = "Ficheros del modelo "
        Me.Size = New Size(500, 400)
        LstFicheros.Dock = DockStyle.Fill
        Me.Controls.Add(LstFicheros)
    End Sub

    Private Sub FrmVerFichero_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        LstFicheros.Items.Clear()
        If IO.Directory.Exists(RutaFicheros) Then
            For Each f As IO.FileInfo In New IO.DirectoryInfo(RutaFicheros).GetFiles().OrderByDescending(Function(x) x.LastWriteTime)
                LstFicheros.Items.Add(f.Name)
            Next
        End If
    End Sub

    Private Sub LstFicheros_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles LstFicheros.DoubleClick
        If LstFicheros.SelectedItem IsNot Nothing Then Process.Start(IO.Path.Combine(RutaFicheros, CStr(LstFicheros.SelectedItem)))
    End Sub

End Class
