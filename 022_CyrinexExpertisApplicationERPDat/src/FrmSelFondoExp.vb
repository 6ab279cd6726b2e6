' Lets the user preview, pick, remove and store a background image for the current database. On
' load it asks DatosEmpresa.ObtenerFondoExp for a file name and looks for that file under
' DefaultImagePath. It shows the image if found, otherwise a "No Image" label. BtnExaminar_Click
' stores the chosen file's folder and name in mPathSource and MStrNomImage, and BtnQuitar_Click
' clears them. BtnGuardar_Click copies the file into DefaultImagePath when it is not there and
' passes the name to GrabarFondoExp. Closing reads BtnGuardar.Enabled as the unsaved-changes flag
' and MBlnCambio as the completed-save flag.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI.ExpertisApp
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports System.IO
Imports Cyrinex.Expertis.Business.Negocio

Public Class FrmSelFondoExp

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() Call

    End Sub

    ''' <summary>
    ''' Bare file name of the pending selection, or empty after Quitar or a successful save; Guardar
    ''' sends this value to GrabarFondoExp.
    ''' </summary>
    Private MStrNomImage As String
    ''' <summary>
    ''' Set only after a successful save, so Cerrar shows the restart notice instead of closing
    ''' silently.
    ''' </summary>
    Private MBlnCambio As Boolean = False
    ''' <summary>
    ''' Folder of the chosen file with its trailing backslash, prefixed to MStrNomImage as the copy
    ''' source.
    ''' </summary>
    Private mPathSource As String

    ''' <summary>
    ''' The label is named LblNoImage so Examinar can find and remove it by key once a picture is
    ''' chosen.
    ''' </summary>
    Private Sub LoadNoImage()
        Dim lbl As New Cyrinex.Expertis.Engine.UI.Label
        Dim f As System.Drawing.Font
        lbl.Name = "LblNoImage"
        lbl.Text = "No Image"
        lbl.AutoSize = False
        Me.FrmPic.Controls.Add(lbl)
        f = New Font("Verdana", 24, FontStyle.Italic)
        lbl.Font = f
        lbl.ForeColor = Color.DodgerBlue
        lbl.TextAlign = ContentAlignment.MiddleCenter
        lbl.Dock = DockStyle.Fill
        lbl.BringToFront()
        lbl.Show()
    End Sub

    Private Sub FrmSelFondoExp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim StrNomFile As String
        Dim Path As String
        StrNomFile = ExecuteTask(Of Object, String)(AddressOf Cyrinex.Expertis.Business.Negocio.DatosEmpresa.ObtenerFondoExp, New Object)
        ' The stored name is relative to DefaultImagePath; a name whose file is missing is treated
        ' as no image.
        Path = DefaultImagePath & StrNomFile
        If Not System.IO.File.Exists(Path) Then
            Path = String.Empty
        End If
        If Length(Path) > 0 Then
            PicFondo.Image = New Bitmap(Path)
            Me.BtnQuitar.Enabled = True
        Else
            LoadNoImage()
            Me.BtnQuitar.Enabled = False
        End If
    End Sub

    Private Sub BtnCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCerrar.Click
        ' An enabled Guardar means a selection or removal is pending, so closing asks first; a
        ' save disables it and leaves MBlnCambio to trigger the restart notice.
        If Me.BtnGuardar.Enabled Then
            If GenerateMessage("No se han guardado los cambios. ¿Desea Salir sin guardar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Me.Close()
            End If
        ElseIf MBlnCambio Then
            GenerateMessage("Para visualizar el cambio de imagen deberá reiniciar la aplicación.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Else
            Me.Close()
        End If
    End Sub

    Private Sub BtnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGuardar.Click
        ' The extra argument is "guardar" while a picture is shown and "quitar" after removal.
        If GenerateMessage("¿Desea | la imagen actual para la Base de Datos Actual?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, CStr(IIf(PicFondo.Image IsNot Nothing, "guardar", "quitar"))) = DialogResult.Yes Then
            If Length(MStrNomImage) > 0 Then
                ' A file of the same name already in DefaultImagePath is kept rather than
                ' overwritten.
                If (Length(DefaultImagePath & MStrNomImage) > 0 AndAlso (Not System.IO.File.Exists(DefaultImagePath & MStrNomImage))) Then
                    System.IO.File.Copy(mPathSource & MStrNomImage, DefaultImagePath & MStrNomImage)
                End If
            End If
            ' After Quitar, MStrNomImage is empty and that empty name is what gets sent.
            If ExecuteTask(Of String, Boolean)(AddressOf Cyrinex.Expertis.Business.Negocio.DatosEmpresa.GrabarFondoExp, Me.MStrNomImage) Then
                GenerateMessage("Imagen guardada con exito.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                MStrNomImage = String.Empty
                MBlnCambio = True
                Me.BtnGuardar.Enabled = False
                Me.BtnQuitar.Enabled = PicFondo.Image IsNot Nothing
            Else
                GenerateMessage("Ocurrió un problema al intentar guardar la imagen. Inténtelo mas tarde.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub


    Private Sub BtnExaminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExaminar.Click
        Dim dlgImagen As New OpenFileDialog
        Dim MBmpAux As System.Drawing.Bitmap
        Dim Index As Integer
        Dim strNombInc As String

        dlgImagen.Filter = "Archivos de Imagen JPG (*.jpg)|*.jpg|Archivos de Imagen JPEG (*.jpeg)|*.jpeg|Archivos de Imagen BMP(*.bmp)|*.bmp|Todos los Archivos (*.*)|*.*"
        If dlgImagen.ShowDialog = DialogResult.OK Then
            ' Index is the 1-based position of the last backslash, so "C:\img\a.jpg" gives
            ' mPathSource "C:\img\" and name "a.jpg".
            Index = InStrRev(dlgImagen.FileName, "\")
            mPathSource = Microsoft.VisualBasic.Left(dlgImagen.FileName, Index)
            strNombInc = dlgImagen.FileName
            strNombInc = strNombInc.Substring(strNombInc.LastIndexOf("\") + 1)
            MStrNomImage = strNombInc
            dlgImagen.Dispose()
            MBmpAux = New Bitmap(dlgImagen.FileName)
            ' The old image is detached from the PictureBox before it is disposed.
            Dim imgAnterior As Image = PicFondo.Image
            PicFondo.Image = CType(MBmpAux, System.Drawing.Image)
            If imgAnterior IsNot Nothing Then imgAnterior.Dispose()
            PicFondo.SizeMode = PictureBoxSizeMode.StretchImage
            Me.BtnGuardar.Enabled = True
            Me.BtnQuitar.Enabled = True
            ' The label exists only if no picture was showing before this selection.
            If Me.FrmPic.Controls.ContainsKey("LblNoImage") Then
                Me.FrmPic.Controls.RemoveByKey("LblNoImage")
            End If
        End If
    End Sub

    Private Sub BtnQuitar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQuitar.Click
        ' Removal changes only the form; nothing is stored until Guardar is confirmed.
        MStrNomImage = String.Empty
        Dim imgAnterior As Image = PicFondo.Image
        PicFondo.Image = Nothing
        If imgAnterior IsNot Nothing Then imgAnterior.Dispose()
        Me.BtnQuitar.Enabled = False
        Me.BtnGuardar.Enabled = True
        LoadNoImage()
    End Sub
End Class
