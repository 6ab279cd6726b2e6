' Edits the sizing mode of an image action passed in through Options. On load, the mode combo is
' filled from a shared table, then the action's current mode and seconds are shown. Accept writes
' only the mode back, for the caller to read through Options. Options must be set before the form
' loads, because LoadData reads it.
#Region "Imports"

#End Region

Partial Public Class FrmOptionsImage
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region "Members"

    Private MStAction As StActions

#End Region

#Region "Properties"

    Public Property Options() As StActions
        Get
            Return MStAction
        End Get
        Set(ByVal value As StActions)
            MStAction = value
        End Set
    End Property

#End Region

#Region "Methods"

    Private Sub LoadModes()
        CmbSizeMode.DataSource = Tools.PresentationTasks.General.GetImageModePicDatatable
    End Sub

    Private Sub LoadData()
        CmbSizeMode.Value = MStAction.ImgSrcMode
        NtbTiempo.Value = MStAction.Secs
    End Sub

    Private Sub SaveData()
        ' The combo value is cast to Integer and stored in the held action; Cancel leaves it
        ' untouched.
        MStAction.ImgSrcMode = CInt(CmbSizeMode.Value)
    End Sub

#End Region

#Region "Form Events"

    Private Sub FrmOptionsImage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadModes()
        LoadData()
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        SaveData()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub BtnVistaPrevia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVistaPrevia.Click

        Dim MFrmPreviewImage As New Tools.PresentationTasks.FrmPreviewImage

        ' The preview uses the combo's current, unsaved mode, so the choice can be seen before
        ' accepting.
        MFrmPreviewImage.TipoImagen = True
        MFrmPreviewImage.Imagen = MStAction.Path
        MFrmPreviewImage.ModoImagen = CInt(CmbSizeMode.Value)

        ' The preview is shown modally and disposed as soon as it closes.
        Call MFrmPreviewImage.ShowDialog()
        MFrmPreviewImage.Dispose()

    End Sub

#End Region

End Class
