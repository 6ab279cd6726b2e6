' Lets the user view, replace or remove the single photo stored for one resource. LoadImage runs
' when the form loads. It fetches the photo rows for entity "Recurso" and the key set through
' IDRecurso, and keeps that table in MDtSource so the save and remove handlers update the same
' rows. Choosing a file loads it into the picture box and enables saving, and the enabled state of
' the save button serves as the unsaved-changes flag that is checked on close. While no photo is
' shown, a docked "No Image" label covers the picture panel until a file is chosen.
Imports Cyrinex.Expertis.Engine.UI.ExpertisApp
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General

Public Class FrmSelImgRecurso
    Private MBlnCambio As Boolean = False
    Private MDtSource As DataTable
    Private MIDRecurso As String

    ''' <summary>
    ''' Must be set before the form loads, because LoadImage uses it as the photo key and the save
    ''' handler writes it into new rows.
    ''' </summary>
    Public WriteOnly Property IDRecurso() As String
        Set(ByVal value As String)
            MIDRecurso = value
        End Set
    End Property

    ''' <summary>
    ''' The label is named LblNoImage so BtnExaminar_Click can find and remove it by key, and
    ''' docking it to fill and bringing it to the front makes it cover the whole picture panel.
    ''' </summary>
    Private Sub LoadNoImage()
        Dim lblNoImage As New Cyrinex.Expertis.Engine.UI.Label
        Dim NewFont As Font
        With lblNoImage
            .Name = "LblNoImage"
            .Text = "No Image"
            .AutoSize = False
            FrmPic.Controls.Add(lblNoImage)
            NewFont = New Font("Verdana", 24, FontStyle.Italic)
            .Font = NewFont
            .ForeColor = Color.DodgerBlue
            .TextAlign = ContentAlignment.MiddleCenter
            .Dock = DockStyle.Fill
            .BringToFront()
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Only the first returned row is shown, and a missing or empty table counts as no photo, which
    ''' also disables the remove button.
    ''' </summary>
    Public Sub LoadImage()
        Dim oFoto As New EntidadFotoInfo
        oFoto.Entidad = "Recurso" : oFoto.Clave = MIDRecurso
        MDtSource = ExecuteTask(Of EntidadFotoInfo, DataTable)(AddressOf EntidadFoto.ObtenerFotosEntidad, oFoto)
        If MDtSource Is Nothing OrElse MDtSource.Rows.Count = 0 Then
            PicFondo.Image = Nothing
            LoadNoImage()
            BtnQuitar.Enabled = False
        Else
            ' The stream is left open because an image built by Image.FromStream needs its stream
            ' for as long as the image is in use.
            Dim st As New System.IO.MemoryStream(CType(MDtSource.Rows(0).Item("Foto"), Byte()))
            PicFondo.Image = Image.FromStream(st)
            BtnQuitar.Enabled = True
        End If
    End Sub

    Private Sub FrmSelImgRecurso_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadImage()
    End Sub

    Private Sub BtnCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCerrar.Click
        ' The save button is enabled only after a file is chosen and disabled again after saving
        ' or removing, so its state marks unsaved changes.
        If BtnGuardar.Enabled Then
            If GenerateMessage("No se han guardado los cambios. ¿Desea Salir sin guardar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub

    Private Sub BtnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGuardar.Click
        ' Chooses the verb passed to GenerateMessage along with the prompt, depending on whether a
        ' picture is currently shown.
        Dim StrPregunta As String = CStr(IIf(Not (PicFondo.Image Is Nothing), "guardar", "quitar"))
        If GenerateMessage("¿Desea | la imagen actual para el Recurso Actual?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, StrPregunta) = DialogResult.Yes Then
            Dim ms As New System.IO.MemoryStream()
            ' Whatever format the picture was loaded from, the stored bytes are always JPEG.
            PicFondo.Image.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
            Dim oRow As DataRow
            ' A resource that already has a photo gets it replaced; only one without gets a new row.
            If MDtSource.Rows.Count = 0 Then
                oRow = MDtSource.NewRow
                oRow("Entidad") = "Recurso"
                oRow("Clave") = MIDRecurso
                MDtSource.Rows.Add(oRow)
            Else
                oRow = MDtSource.Rows(0)
            End If
            oRow("Foto") = ms.ToArray()
            ms.Close()
            Dim bfoto As New EntidadFoto
            bfoto.Update(MDtSource)
            ' Marks the saved row Unchanged once Update has run.
            MDtSource.AcceptChanges()
            GenerateMessage("Imagen guardada con exito.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            MBlnCambio = True
            BtnGuardar.Enabled = False
            BtnQuitar.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The filter offers JPG, JPEG, BMP and all files, and Bitmap then loads whichever file is
    ''' picked.
    ''' </summary>
    Private Sub BtnExaminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExaminar.Click
        Dim openFD As New OpenFileDialog
        With openFD
            .Filter = "Archivos de Imagen JPG (*.jpg)|*.jpg|Archivos de Imagen JPEG (*.jpeg)|*.jpeg|Archivos de Imagen BMP(*.bmp)|*.bmp|Todos los Archivos (*.*)|*.*"
            If .ShowDialog() = DialogResult.OK Then
                Dim Bmp As New Bitmap(.FileName)
                PicFondo.Image = Bmp
                PicFondo.SizeMode = PictureBoxSizeMode.StretchImage
                ' The dialog is disposed only on the OK path.
                .Dispose()
                BtnGuardar.Enabled = True : BtnQuitar.Enabled = True
                If FrmPic.Controls.ContainsKey("LblNoImage") Then FrmPic.Controls.RemoveByKey("LblNoImage")
            End If
        End With
    End Sub

    Private Sub BtnQuitar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQuitar.Click
        If GenerateMessage("¿Desea quitar la imagen del recurso actual?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Dim MBeFoto As New EntidadFoto
            ' After the delete, clearing the rows and accepting changes leaves an empty table, so
            ' a later save takes the new-row branch.
            MBeFoto.Delete(MDtSource)
            MDtSource.Rows.Clear() : MDtSource.AcceptChanges()
            PicFondo.Image = Nothing
            BtnQuitar.Enabled = False : BtnGuardar.Enabled = False
            LoadNoImage()
        End If
    End Sub
End Class
