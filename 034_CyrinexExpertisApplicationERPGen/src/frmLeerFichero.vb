''' <summary>
''' Dialog for choosing an import file. The browse button copies the picked path into the text box.
''' Accept needs a non-empty path and a Yes confirmation before it stores the path and closes with
''' OK. Fichero then opens that path.
''' </summary>
Public Class frmLeerFichero
    Dim MStrFichero As String

    Private Sub BtnExaminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExaminar.Click
        If OpenDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.TxtFichero.Text = Me.OpenDlg.FileName
        End If
    End Sub

    Public ReadOnly Property Fichero() As IO.StreamReader
        Get

            ' Each read of the property opens a new reader that the caller must dispose. The path
            ' is set only on a confirmed accept.
            Return New IO.StreamReader(MStrFichero)
        End Get
    End Property

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click


        If Engine.Global.Length(Me.TxtFichero.Text) > 0 Then
            If Engine.UI.ExpertisApp.GenerateMessage("¿Está seguro que desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' Answering No leaves the dialog open and the stored path unchanged.
                MStrFichero = Me.TxtFichero.Text
                Me.DialogResult = DialogResult.OK
            End If
        Else
            Engine.UI.ExpertisApp.GenerateMessage("Seleccione un fichero para comenzar la importación.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

End Class
