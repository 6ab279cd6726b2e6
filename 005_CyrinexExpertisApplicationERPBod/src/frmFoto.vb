' Shows one photo kept as bytes in the "Foto" column of a finca-photo record, and lets the user
' replace or clear it. Load fetches the row through BdgFincaFoto.SelOnPrimaryKey and decodes the
' bytes into a Bitmap. If the column is null, it offers to pick a file through OpenPhotoDialog and
' closes the form if the user declines. mFoto is loaded once in Load and reused by every button
' handler, which edit its first row in place before passing the table to Update. OpenPhotoDialog
' wraps an OpenFileDialog and keeps the bitmap from the last file picked.
Imports System.IO

Public Class frmFoto

    ''' <summary>
    ''' Set only when the displayed image came from OpenPhotoDialog; cmdOk writes back only when it
    ''' is True, so viewing and pressing OK leaves the record untouched.
    ''' </summary>
    Dim mHasChanged As Boolean
    Dim mIDFoto As Guid
    Dim mIDFinca As Guid
    Dim mDescFoto As String
    ''' <summary>
    ''' Result of SelOnPrimaryKey; row 0 is the only row read or written.
    ''' </summary>
    Dim mFoto As DataTable

    Public Sub New(ByVal IDFoto As Guid, ByVal IDFinca As Guid, ByVal DescFoto As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        mIDFoto = IDFoto
        mIDFinca = IDFinca
        mDescFoto = DescFoto
    End Sub

    Private Sub frmFoto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'cargar la foto
        Dim mBytes() As Byte
        Dim mMemoryStream As MemoryStream
        Dim mBitmap As Bitmap

        'cargar los datos
        mFoto = New Cyrinex.Expertis.Business.Bodega.BdgFincaFoto().SelOnPrimaryKey(mIDFoto, mIDFinca)
        ' With zero rows nothing is shown and the caption stays unset; cmdOk and cmdDelete then
        ' skip their updates.
        If mFoto.Rows.Count > 0 Then
            If Not mFoto.Rows(0).IsNull("Foto") Then
                mBytes = CType(mFoto.Rows(0).Item("Foto"), Byte())
                ' GDI+ needs the source stream to stay open for as long as the Bitmap is used, so
                ' the stream is not closed here.
                mMemoryStream = New MemoryStream(mBytes)
                mBitmap = New Bitmap(mMemoryStream)
                foto.Image = mBitmap
            Else
                If Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("El registro actual no tiene ninguna imagen. ¿Desea asignar una imagen ahora?", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                    Dim openPhotoDialog As New OpenPhotoDialog()

                    If openPhotoDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        foto.Image = openPhotoDialog.Image
                        mHasChanged = True
                        ' Delete is disabled because nothing is stored yet that could be removed.
                        cmdDelete.Enabled = False
                    Else
                        Me.Close()
                    End If
                Else
                    Me.Close()
                End If
            End If
            Me.Text = mDescFoto
        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        If mFoto.Rows.Count > 0 Then
            If mHasChanged Then
                Dim mMemoryStream As New MemoryStream()
                Dim foto As System.Drawing.Bitmap = Me.foto.Image
                ' The image is always re-encoded as BMP, whatever the source file's format; for
                ' example, a chosen JPG is stored as bitmap bytes.
                foto.Save(mMemoryStream, System.Drawing.Imaging.ImageFormat.Bmp)
                mFoto.Rows(0).Item("Foto") = mMemoryStream.ToArray()

                Dim mBusiness As New Cyrinex.Expertis.Business.Bodega.BdgFincaFoto
                mBusiness.Update(mFoto)
                ' OK is returned only when a save happened; otherwise Close leaves the default
                ' result.
                Me.DialogResult = DialogResult.OK
            End If
        End If
        Me.Close()
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim openPhotoDialog As New OpenPhotoDialog()

        If openPhotoDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim oldImage As System.Drawing.Image = foto.Image
            foto.Image = openPhotoDialog.Image
            ' The old image is disposed only after the PictureBox holds the new one, so the
            ' control never shows a disposed image.
            If oldImage IsNot Nothing Then oldImage.Dispose()
            mHasChanged = True
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("¿Desea eliminar la foto actual?", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
            Me.DialogResult = DialogResult.OK
            If mFoto.Rows.Count > 0 Then
                ' Writing DBNull clears the photo, so the next Load goes down the no-image prompt
                ' path.
                mFoto.Rows(0).Item("Foto") = DBNull.Value

                Dim mBusiness As New Cyrinex.Expertis.Business.Bodega.BdgFincaFoto
                mBusiness.Update(mFoto)
            End If
            Me.Close()
        End If
    End Sub
End Class

Public Class OpenPhotoDialog
    Inherits System.Object
    Private dlg As OpenFileDialog
    Public fileName As String
    ''' <summary>
    ''' Bitmap from the latest successful selection; frmFoto assigns it to the PictureBox, so it
    ''' stays in use after ShowDialog returns.
    ''' </summary>
    Public Image As Bitmap

    Public Sub New()
        dlg = New OpenFileDialog()

        dlg.Filter = "Imagen de mapa de bits (*.bmp)|*.bmp|Archivos de imagen JPG (*.jpg)|*.jpg|Archivos de imagen JPEG (*.jpeg)|*.jpeg|Todos los Archivos (*.*)|*.*"
        dlg.RestoreDirectory = True
    End Sub

    Public Function ShowDialog() As DialogResult
        ' Cleared so that a cancelled dialog leaves Nothing rather than the previous path.
        fileName = Nothing

        ' Disposes the bitmap from an earlier call on this instance before a new file is picked.
        If Microsoft.VisualBasic.IsNothing(Image) = False Then
            Image.Dispose()
        End If

        Dim RetVal As DialogResult = dlg.ShowDialog()
        If RetVal = Windows.Forms.DialogResult.OK Then
            fileName = dlg.FileName
            ' A Bitmap built from a file path keeps that file locked while the bitmap lives.
            Image = New System.Drawing.Bitmap(fileName)
        End If

        Return RetVal
    End Function
End Class
