' Builds and toggles a live preview of the presentation settings, confirms or cancels the options
' dialog, and moves focus when a tab is chosen. The Preview button works as a switch. When no
' window named "FrmTask" is open, it asks for a size through FrmSizePreview, copies every option
' control into a new StActions and opens a FrmTask in preview mode beside this form. When that
' window is already open, it closes it instead. The chosen size is kept in MIntAltoPrev and
' MIntAnchoPrev so that Refresh can rebuild the preview at the same size without asking again.
' Option Compare Text makes the form-name and tab-key string comparisons case-insensitive.
Option Compare Text

Partial Public Class FrmOptions
    Inherits System.Windows.Forms.Form

#Region "Form Events"

    ''' <summary>
    ''' BlnCerrado records whether a preview was found and closed, which decides between the open
    ''' branch and the reset branch below.
    ''' </summary>
    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        Dim BlnCerrado As Boolean = False

        ' Leaving the loop right after Dispose keeps it from enumerating further through a form
        ' collection that the disposal has just changed.
        For Each MFrm As Form In Application.OpenForms
            If MFrm.Name = "FrmTask" Then
                MFrm.Dispose()
                BlnCerrado = True
                Exit For
            End If
        Next

        If Not BlnCerrado Then
            ' Dropping TopMost lets the modal size dialog appear above this form; it is restored
            ' after the dialog closes, whatever the result.
            Me.TopMost = False

            Dim MFrmSizePreview As New FrmSizePreview
            ' The size dialog starts from the last size used, which is 0 after a preview has been
            ' closed.
            MFrmSizePreview.Alto = MIntAltoPrev
            MFrmSizePreview.Ancho = MIntAnchoPrev

            If MFrmSizePreview.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim MFrmTask As FrmTask
                Dim MInfo As New StActions

                ' Each setting is read straight from its control, so the preview shows unsaved
                ' edits; CDbl on the font-size label texts throws if a label holds no number.
                MInfo.ImgSrcBannerWelcome = TxtImgBannerWelcome.Text
                MInfo.ImgSrcBannerWelcomeMode = CInt(CmbImgModeBannerWel.Value)
                MInfo.ImgSrcCabecera = TxtImgWelcome.Text
                MInfo.ImgSrcCabeceraMode = CInt(CmbImgModeWel.Value)
                MInfo.FontTitleSize = CDbl(ULblFontTitleSize.Text)
                MInfo.FontTitleName = ULblFontTitleName.Text
                MInfo.TimePages = CInt(NtbTimePages.Value)
                MInfo.Title = TxtTitulo.Text
                MInfo.FilterFromNow = ChkFilterFromNow.Checked
                MInfo.NumberOfMeetings = CInt(NtbNumberOfMeetings.Value)
                MInfo.FontMeetingName = UlblFontMeetingName.Text
                MInfo.FontMeetingSize = CDbl(UlblFontMeetingSize.Text)
                MInfo.FontPieName = ULblFontPieName.Text
                MInfo.FontPieSize = CDbl(UlblFontPieSize.Text)
                ' Colours are taken from the labels' BackColor and stored as packed ARGB integers.
                MInfo.TitleColor = LblColor.BackColor.ToArgb
                MInfo.TitleBackColor = LblWelBColor.BackColor.ToArgb
                MInfo.Pie = TxtTituloPie.Text
                MInfo.PieColor = LblPieColor.BackColor.ToArgb
                MInfo.PieBackColor = LblPieBColor.BackColor.ToArgb
                MInfo.TitlePosition = CInt(CmbPosicionTitulo.Value)
                MInfo.PiePosition = CInt(CmbPosicionPie.Value)
                MInfo.TaskParColor = LblTaskParColor.BackColor.ToArgb
                MInfo.TaskImparColor = LblTaskImparColor.BackColor.ToArgb
                MInfo.MeetingColor = LblMeetingColor.BackColor.ToArgb
                MInfo.TaskParImage = TxtImgTaskPar.Text
                MInfo.TaskParImageMode = CInt(CmbImgModeTaskPar.Value)
                MInfo.TaskImparImage = TxtImgTaskImpar.Text
                MInfo.TaskImparImageMode = CInt(CmbImgModeTaskImpar.Value)
                MInfo.ImgSrcPie = TxtImgPieSec.Text
                MInfo.ImgSrcPieMode = CInt(CmbImgModePieSec.Value)
                MInfo.ImgSrcBannerPie = TxtImgPiePrin.Text
                MInfo.ImgSrcBannerPieMode = CInt(CmbImgModePiePrin.Value)
                MInfo.ImgSrcCont = TxtImgSrcCont.Text
                MInfo.ImgSrcContMode = CInt(CmbImgModeCont.Value)
                MInfo.ContBackColor = LblContColor.BackColor.ToArgb

                MFrmTask = New FrmTask
                MFrmTask.ModoVistaPrevia = True
                MFrmTask.InfoActions = MInfo
                MFrmTask.Cursor = Cursors.SizeAll
                ' The accepted size is remembered here so that BtnRefrescar_Click can reuse it.
                MIntAltoPrev = MFrmSizePreview.Alto
                MIntAnchoPrev = MFrmSizePreview.Ancho
                MFrmTask.Width = MFrmSizePreview.Ancho
                MFrmTask.Height = MFrmSizePreview.Alto
                ' The preview is placed 6 px right of this form and 4 px above its top; for
                ' example, Right = 800 and Top = 100 give Left = 806 and Top = 96.
                MFrmTask.Left = Me.Right + 6
                MFrmTask.Top = Me.Top - 4
                MFrmTask.WindowState = FormWindowState.Normal
                MFrmTask.TopMost = True
                MFrmTask.Show()
                ' Changing the caption signals that the next click closes the preview; Refresh is
                ' only offered while a preview is open.
                BtnPreview.Text = "Cerrar Vista Pre."
                BtnRefrescar.Visible = True
            End If
            ' The size dialog is disposed whether it returned OK or not.
            MFrmSizePreview.Dispose()

            Me.TopMost = True
        Else
            ' Clearing the stored size means the next preview starts its size dialog from 0.
            MIntAltoPrev = 0
            MIntAnchoPrev = 0
            BtnPreview.Text = "Vista Preliminar"
            BtnRefrescar.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the preview from the current control values by closing any open FrmTask and showing
    ''' a new one at the stored size, without asking for a size; if no preview is found, a new one
    ''' is opened anyway.
    ''' </summary>
    Private Sub BtnRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefrescar.Click
        Dim MFrmTask As FrmTask
        Dim MInfo As StActions

        For Each MFrm As Form In Application.OpenForms
            If MFrm.Name = "FrmTask" Then
                MFrm.Dispose()
                Exit For
            End If
        Next

        MInfo = New StActions
        MInfo.ImgSrcBannerWelcome = TxtImgBannerWelcome.Text
        MInfo.ImgSrcBannerWelcomeMode = CInt(CmbImgModeBannerWel.Value)
        MInfo.ImgSrcCabecera = TxtImgWelcome.Text
        MInfo.ImgSrcCabeceraMode = CInt(CmbImgModeWel.Value)
        MInfo.FontTitleSize = CDbl(ULblFontTitleSize.Text)
        MInfo.FontTitleName = ULblFontTitleName.Text
        MInfo.TimePages = CInt(NtbTimePages.Value)
        MInfo.Title = TxtTitulo.Text
        MInfo.FilterFromNow = ChkFilterFromNow.Checked
        MInfo.NumberOfMeetings = CInt(NtbNumberOfMeetings.Value)
        MInfo.FontMeetingName = UlblFontMeetingName.Text
        MInfo.FontMeetingSize = CDbl(UlblFontMeetingSize.Text)
        MInfo.FontPieName = ULblFontPieName.Text
        MInfo.FontPieSize = CDbl(UlblFontPieSize.Text)
        MInfo.TitleColor = LblColor.BackColor.ToArgb
        MInfo.TitleBackColor = LblWelBColor.BackColor.ToArgb
        MInfo.Pie = TxtTituloPie.Text
        MInfo.PieColor = LblPieColor.BackColor.ToArgb
        MInfo.PieBackColor = LblPieBColor.BackColor.ToArgb
        MInfo.TitlePosition = CInt(CmbPosicionTitulo.Value)
        MInfo.PiePosition = CInt(CmbPosicionPie.Value)
        MInfo.TaskParColor = LblTaskParColor.BackColor.ToArgb
        MInfo.TaskImparColor = LblTaskImparColor.BackColor.ToArgb
        MInfo.MeetingColor = LblMeetingColor.BackColor.ToArgb
        MInfo.TaskParImage = TxtImgTaskPar.Text
        MInfo.TaskParImageMode = CInt(CmbImgModeTaskPar.Value)
        MInfo.TaskImparImage = TxtImgTaskImpar.Text
        MInfo.TaskImparImageMode = CInt(CmbImgModeTaskImpar.Value)
        MInfo.ImgSrcPie = TxtImgPieSec.Text
        MInfo.ImgSrcPieMode = CInt(CmbImgModePieSec.Value)
        MInfo.ImgSrcBannerPie = TxtImgPiePrin.Text
        MInfo.ImgSrcBannerPieMode = CInt(CmbImgModePiePrin.Value)
        MInfo.ImgSrcCont = TxtImgSrcCont.Text
        MInfo.ImgSrcContMode = CInt(CmbImgModeCont.Value)
        MInfo.ContBackColor = LblContColor.BackColor.ToArgb

        MFrmTask = New FrmTask
        MFrmTask.ModoVistaPrevia = True
        MFrmTask.InfoActions = MInfo
        ' Width and height come from the last accepted size dialog, not from the closed window.
        MFrmTask.Width = MIntAnchoPrev
        MFrmTask.Height = MIntAltoPrev
        MFrmTask.Left = Me.Right + 6
        MFrmTask.Top = Me.Top - 4
        MFrmTask.WindowState = FormWindowState.Normal
        MFrmTask.TopMost = True
        MFrmTask.Show()
    End Sub

    ''' <summary>
    ''' The dialog only closes and saves when CheckData accepts the input; otherwise it stays open.
    ''' </summary>
    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If CheckData() Then
            SaveData()
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        ' While no configuration exists, cancelling is refused so that the user must complete and
        ' accept the settings.
        If MBlnNoExisteConfig Then
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("No es posible cancelar la configuración. Por favor, proceda a rellenar toda la configuración.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Else
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    ''' <summary>
    ''' Focus moves to the first input of the chosen tab; any other tab key leaves focus unchanged.
    ''' </summary>
    Private Sub TbcOptions_SelectedTabChanged(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles TbcOptions.SelectedTabChanged
        Select Case e.Page.Key
            Case "TbPageCabecera"
                TxtImgBannerWelcome.Focus()
            Case "TbPageCita"
                NtbTimePages.Focus()
            Case "TbPagePie"
                TxtImgPiePrin.Focus()
        End Select
    End Sub

#End Region

End Class
