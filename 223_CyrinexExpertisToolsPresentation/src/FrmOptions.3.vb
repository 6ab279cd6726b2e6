' Lets the user edit display options: header and footer banners, images, fonts, colours, the
' interval between pages of meetings and the number of meetings per page. CheckData validates the
' controls and SaveData copies them into MStOptions. The font buttons fill the MFont* style
' fields, and SaveData reads them back, because the labels hold only the font name and size.
' CheckOpenFrmPreview acts as a lock: every picker, clear and preview button does nothing while a
' form named "FrmTask" is open. MBlnNoExisteConfig prevents cancelling the dialog. Option Compare
' Text makes the "FrmTask" name comparisons case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine

Partial Public Class FrmOptions
    Inherits System.Windows.Forms.Form

#Region " Funciones Privadas "

    ''' <summary>
    ''' Checks the controls in a fixed order: the title block, then the page time, the meetings per
    ''' page and the meeting font, then the footer block. It shows one warning and returns False at
    ''' the first failure, so the user fixes one problem at a time. Color.Transparent on a colour
    ''' label counts as "no colour chosen".
    ''' </summary>
    Private Function CheckData() As Boolean


        '*** 01-08-2007
        '*** VERIFICACIONES:
        If Length(TxtTitulo.Text) > 0 Then
            '* Fuente Titulo
            If Length(ULblFontTitleName.Text) = 0 Then
                ' The title font and colour are required only when title text exists. With an
                ' empty TxtTitulo, both checks are skipped, even if no font was ever picked.
                ExpertisApp.GenerateMessage("Debe seleccionar una fuente para el título.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            ElseIf LblColor.BackColor = Color.Transparent Then
                '* Colores Titulo
                ExpertisApp.GenerateMessage("Debe seleccionar un color para el Título.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
        End If

        ' OrElse short-circuits: when Length reports zero, the Value = 0 comparison is never
        ' evaluated. A page time of 0 is rejected the same way as an empty one.
        If Length(NtbTimePages.Value) = 0 OrElse NtbTimePages.Value = 0 Then
            '*Tiempo entre pagina de citas
            ExpertisApp.GenerateMessage("Debe establecer un tiempo de transación entre páginas de citas.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        ElseIf Length(NtbNumberOfMeetings.Value) = 0 OrElse NtbNumberOfMeetings.Value = 0 Then
            '* Nro. de Citas por Pagina
            ExpertisApp.GenerateMessage("Debe establecer un valor Mínimo de 1 para el número de citas por página.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
            '* Fuente Citas 
        ElseIf Length(UlblFontMeetingName.Text) = 0 Then
            ' The meeting font is required whether or not a title or footer is set. Only its name
            ' label is tested here.
            ExpertisApp.GenerateMessage("Debe seleccionar una fuente para las citas.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        ' The footer block mirrors the title block. With TxtTituloPie empty, neither
        ' ULblFontPieName nor LblPieColor is tested.
        If Length(TxtTituloPie.Text) > 0 Then
            '* Fuente Pie 
            If Length(ULblFontPieName.Text) = 0 Then
                ExpertisApp.GenerateMessage("Debe seleccionar una fuente para el pie.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            ElseIf LblPieColor.BackColor = Color.Transparent Then
                '* Colores Pie
                ExpertisApp.GenerateMessage("Debe seleccionar un color para el Pie.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
        End If

        ' Reached only when every active check above has passed.
        Return True

    End Function

    ''' <summary>
    ''' Copies every control into MStOptions, field by field, without checking anything itself.
    ''' Values that CheckData would reject are stored as they stand if this runs first. Each image
    ''' path is stored next to its mode combo value, so a cleared path keeps its old mode.
    ''' </summary>
    Private Sub SaveData()

        '*** 13/08/2007

        '* IMAGEN BANNER CABECERA
        MStOptions.ImgSrcBannerWelcome = TxtImgBannerWelcome.Text
        ' The mode is stored even when the path beside it is empty.
        MStOptions.ImgSrcBannerWelcomeMode = CmbImgModeBannerWel.Value
        '* IMAGEN CABECERA
        MStOptions.ImgSrcCabecera = TxtImgWelcome.Text
        MStOptions.ImgSrcCabeceraMode = CmbImgModeWel.Value

        '* DATOS FUENTES
        MStOptions.FontTitleSize = ULblFontTitleSize.Text
        MStOptions.FontTitleName = ULblFontTitleName.Text
        ' The style flags come from fields, not controls. In this file they are set only in the OK
        ' branch of BtnTitleFont_Click.
        MStOptions.FontTitleBold = MFontTitleBold
        MStOptions.FontTitleItalic = MFontTitleItalic
        MStOptions.FontTitleUnderLine = MFontTitleUnderLine
        MStOptions.FontTitleStrikeout = MFontTitleStrikeout

        ' These are the two numbers CheckData requires to be non-zero.
        MStOptions.TimePages = NtbTimePages.Value
        MStOptions.Title = TxtTitulo.Text
        MStOptions.FilterFromNow = ChkFilterFromNow.Checked
        MStOptions.NumberOfMeetings = NtbNumberOfMeetings.Value
        ' The meeting font name, size and style flags follow the same label-plus-field split as
        ' the title font.
        MStOptions.FontMeetingName = UlblFontMeetingName.Text
        MStOptions.FontMeetingSize = UlblFontMeetingSize.Text
        MStOptions.FontMeetingBold = MFontMeetingBold
        MStOptions.FontMeetingItalic = MFontMeetingItalic
        MStOptions.FontMeetingUnderLine = MFontMeetingUnderLine
        MStOptions.FontMeetingStrikeout = MFontMeetingStrikeout
        ' The footer font follows the same label-plus-field split, filled by BtnPieFont_Click.
        MStOptions.FontPieName = ULblFontPieName.Text
        MStOptions.FontPieSize = UlblFontPieSize.Text
        MStOptions.FontPieBold = MFontPieBold
        MStOptions.FontPieItalic = MFontPieItalic
        MStOptions.FontPieUnderLine = MFontPieUnderLine
        MStOptions.FontPieStrikeout = MFontPieStrikeout

        ' Colours are stored as packed ARGB integers from ToArgb. For example, opaque pure red
        ' packs to &HFFFF0000. The title and footer text colours are the ones the font dialogs
        ' wrote into LblColor and LblPieColor.
        MStOptions.TitleColor = LblColor.BackColor.ToArgb
        MStOptions.PieColor = LblPieColor.BackColor.ToArgb
        MStOptions.TitleBackColor = LblWelBColor.BackColor.ToArgb
        MStOptions.PieBackColor = LblPieBColor.BackColor.ToArgb
        MStOptions.Pie = TxtTituloPie.Text
        MStOptions.TitlePosition = CmbPosicionTitulo.Value
        MStOptions.PiePosition = CmbPosicionPie.Value

        ' The two task colours come from the two labels filled by BtnTaskParColor_Click and
        ' BtnTaskImparColor_Click. MeetingColor is the colour chosen in the meeting font dialog.
        MStOptions.TaskParColor = LblTaskParColor.BackColor.ToArgb
        MStOptions.TaskImparColor = LblTaskImparColor.BackColor.ToArgb
        MStOptions.MeetingColor = LblMeetingColor.BackColor.ToArgb

        MStOptions.TaskParImage = TxtImgTaskPar.Text
        MStOptions.TaskParImageMode = CmbImgModeTaskPar.Value

        MStOptions.TaskImparImage = TxtImgTaskImpar.Text
        MStOptions.TaskImparImageMode = CmbImgModeTaskImpar.Value

        ' The footer has two image slots, each with its own mode. The "Prin" pair is stored as
        ' ImgSrcBannerPie and the "Sec" pair as ImgSrcPie.
        MStOptions.ImgSrcBannerPie = TxtImgPiePrin.Text
        MStOptions.ImgSrcBannerPieMode = CmbImgModePiePrin.Value

        MStOptions.ImgSrcPie = TxtImgPieSec.Text
        MStOptions.ImgSrcPieMode = CmbImgModePieSec.Value

        MStOptions.ImgSrcCont = TxtImgSrcCont.Text
        MStOptions.ImgSrcContMode = CmbImgModeCont.Value

        MStOptions.ContBackColor = LblContColor.BackColor.ToArgb
        ' The image path from the "NoCitas" controls is stored under ImgNoTask.
        MStOptions.ImgNoTask = TxtImgSrcNoCitas.Text
        MStOptions.ImgNoTaskMode = (CmbImageModeNoCitas.Value)

    End Sub

    ''' <summary>
    ''' Scans Application.OpenForms and returns True at the first form whose Name matches "FrmTask".
    ''' It returns False when no form matches, including when the collection is empty. Every picker,
    ''' clear and preview handler below calls this first and exits silently on True.
    ''' </summary>
    Private Function CheckOpenFrmPreview() As Boolean

        '*** 08-10-2007
        For Each FrmTask As Form In Application.OpenForms

            If FrmTask.Name = "FrmTask" Then
                Return True
            End If

        Next

        Return False

    End Function

#End Region


#Region " Eventos Principales "

    ''' <summary>
    ''' Runs on every activation, not once; the Font is built on the first and kept for the next.
    ''' </summary>
    Private Sub FrmOptions_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        '*** 08-10-2007
        Static Font As Font

        ' The Static local keeps the Font across calls, so only the first activation creates it.
        ' All nine controls below receive the same Font instance.
        If Font Is Nothing Then Font = New Font("Verdana", 8.25, FontStyle.Bold)

        FrmCabecera.Font = Font
        FrmCitas.Font = Font
        FrmCitasPares.Font = Font
        FrmCitasImpares.Font = Font
        FrmContTasks.Font = Font
        FrmFontMeeting.Font = Font
        FrmPie.Font = Font
        FrmTextCab.Font = Font
        FrmTextPie.Font = Font

    End Sub


    ''' <summary>
    ''' If MBlnNoExisteConfig is set, only a close with DialogResult OK is allowed; anything else is
    ''' cancelled with a message. The FrmTask loop below runs whether or not the close was
    ''' cancelled.
    ''' </summary>
    Private Sub FrmOptions_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        '*** 08-10-2007

        Dim FrmTask As Form

        ' For example, with the flag set, closing from the title bar leaves DialogResult as
        ' Cancel, which is not OK, so e.Cancel stops the close. An OK result passes through.
        If MBlnNoExisteConfig AndAlso DialogResult <> Windows.Forms.DialogResult.OK Then
            ExpertisApp.GenerateMessage("No es posible cancelar la configuración. Por favor, proceda a rellenar toda la configuración.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            e.Cancel = True
        End If

        ' Exit For right after Dispose stops the enumeration. Disposing the form removes it from
        ' OpenForms, so the loop must not keep walking the changed collection.
        For Each FrmTask In Application.OpenForms

            If FrmTask.Name = "FrmTask" Then
                FrmTask.Dispose()
                Exit For
            End If

        Next

    End Sub


    ''' <summary>
    ''' Escape maps to DialogResult Cancel. On a modal form, that closes the dialog and raises
    ''' FormClosing.
    ''' </summary>
    Private Sub FrmOptions_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        '*** 08-10-2007

        If e.KeyCode = Keys.Escape Then
            ' With no existing configuration, Escape only shows the message and leaves
            ' DialogResult unchanged, so the form stays open.
            If MBlnNoExisteConfig Then
                ExpertisApp.GenerateMessage("No es posible cancelar la configuración. Por favor, proceda a rellenar toda la configuración.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' MBlnNoExisteConfig is False on this branch, so the FormClosing check that
                ' follows does not cancel the close.
                DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        End If

    End Sub


#End Region

#Region " Eventos Formulario "

    Private Sub FrmOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Load runs before the first Activated, so the controls are filled before the shared font
        ' is applied.
        LoadData()

    End Sub

    ''' <summary>
    ''' Keeps the first open FrmTask docked to the right of this form. For example, with Me.Right =
    ''' 500 and Me.Top = 100, FrmTask moves to Left 506 and Top 96.
    ''' </summary>
    Private Sub FrmOptions_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move

        Dim FrmTask As Form

        For Each FrmTask In Application.OpenForms

            If FrmTask.Name = "FrmTask" Then
                FrmTask.Left = Me.Right + 6
                FrmTask.Top = Me.Top - 4
                Exit For
            End If

        Next

    End Sub

    ' ****************************************************************************
    ' *** EVENTOS COMPLEMENTARIOS DE IMÁGENES
    ' ****************************************************************************

#Region " Eventos O Botones De Imágenes "

    ''' <summary>
    ''' Image pickers share one pattern. Check the lock, remember the process working directory,
    ''' seed InitialDirectory with the current path text, and write the chosen file only on OK. The
    ''' working directory is restored afterwards because the file dialog can change
    ''' Environment.CurrentDirectory, which would shift how any relative path is resolved. Cancel
    ''' leaves the text box as it was. This button fills the path that SaveData stores as
    ''' ImgSrcBannerWelcome.
    ''' </summary>
    Private Sub BtnImgBannerWelcome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImgBannerWelcome.Click

        '*** 08-10-2007

        If CheckOpenFrmPreview() Then Exit Sub

        MCurrentDirectory = Environment.CurrentDirectory

        If Length(TxtImgBannerWelcome.Text) > 0 Then OpenImages.InitialDirectory = TxtImgBannerWelcome.Text

        If OpenImages.ShowDialog() = Windows.Forms.DialogResult.OK Then _
            TxtImgBannerWelcome.Text = OpenImages.FileName

        Environment.CurrentDirectory = MCurrentDirectory

    End Sub

    ''' <summary>
    ''' Same pattern as above, for the path saved as ImgSrcCabecera.
    ''' </summary>
    Private Sub BtnImgWelcome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImgWelcome.Click

        '*** 08-10-2007

        If CheckOpenFrmPreview() Then Exit Sub

        MCurrentDirectory = Environment.CurrentDirectory

        If Length(TxtImgWelcome.Text) > 0 Then OpenImages.InitialDirectory = TxtImgWelcome.Text

        If OpenImages.ShowDialog() = Windows.Forms.DialogResult.OK Then _
            TxtImgWelcome.Text = OpenImages.FileName

        Environment.CurrentDirectory = MCurrentDirectory

    End Sub

    ''' <summary>
    ''' Same pattern as above, for the path saved as TaskParImage.
    ''' </summary>
    Private Sub BtnImgTaskPar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImgTaskPar.Click

        '*** 08-10-2007

        If CheckOpenFrmPreview() Then Exit Sub

        MCurrentDirectory = Environment.CurrentDirectory

        If Length(TxtImgTaskPar.Text) > 0 Then OpenImages.InitialDirectory = TxtImgTaskPar.Text

        If OpenImages.ShowDialog() = Windows.Forms.DialogResult.OK Then _
            TxtImgTaskPar.Text = OpenImages.FileName

        Environment.CurrentDirectory = MCurrentDirectory

    End Sub

    ''' <summary>
    ''' Same pattern as above, for the path saved as TaskImparImage.
    ''' </summary>
    Private Sub BtnImgTaskImpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImgTaskImpar.Click

        '*** 08-10-2007

        If CheckOpenFrmPreview() Then Exit Sub

        MCurrentDirectory = Environment.CurrentDirectory

        If Length(TxtImgTaskImpar.Text) > 0 Then OpenImages.InitialDirectory = TxtImgTaskImpar.Text

        If OpenImages.ShowDialog() = Windows.Forms.DialogResult.OK Then _
            TxtImgTaskImpar.Text = OpenImages.FileName

        Environment.CurrentDirectory = MCurrentDirectory

    End Sub

    ''' <summary>
    ''' Same pattern as above, for the path saved as ImgSrcBannerPie.
    ''' </summary>
    Private Sub BtnImgPiePrin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImgPiePrin.Click

        '*** 08-10-2007

        If CheckOpenFrmPreview() Then Exit Sub

        MCurrentDirectory = Environment.CurrentDirectory

        If Length(TxtImgPiePrin.Text) > 0 Then OpenImages.InitialDirectory = TxtImgPiePrin.Text

        If OpenImages.ShowDialog() = Windows.Forms.DialogResult.OK Then _
            TxtImgPiePrin.Text = OpenImages.FileName

        Environment.CurrentDirectory = MCurrentDirectory

    End Sub

    ''' <summary>
    ''' Same pattern as above, for the path saved as ImgSrcPie.
    ''' </summary>
    Private Sub BtnImgPieSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImgPieSec.Click

        '*** 08-10-2007

        If CheckOpenFrmPreview() Then Exit Sub

        MCurrentDirectory = Environment.CurrentDirectory

        If Length(TxtImgPieSec.Text) > 0 Then OpenImages.InitialDirectory = TxtImgPieSec.Text

        If OpenImages.ShowDialog() = Windows.Forms.DialogResult.OK Then _
            TxtImgPieSec.Text = OpenImages.FileName

        Environment.CurrentDirectory = MCurrentDirectory

    End Sub

    ''' <summary>
    ''' Same pattern as above, for the path saved as ImgSrcCont.
    ''' </summary>
    Private Sub BtnImgCont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImgCont.Click

        '*** 08-10-2007

        If CheckOpenFrmPreview() Then Exit Sub

        MCurrentDirectory = Environment.CurrentDirectory

        If Length(TxtImgSrcCont.Text) > 0 Then OpenImages.InitialDirectory = TxtImgSrcCont.Text

        If OpenImages.ShowDialog() = Windows.Forms.DialogResult.OK Then _
            TxtImgSrcCont.Text = OpenImages.FileName

        Environment.CurrentDirectory = MCurrentDirectory

    End Sub

    ''' <summary>
    ''' Same pattern as above, for the path saved as ImgNoTask.
    ''' </summary>
    Private Sub BtnImgNoCitas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImgNoCitas.Click

        '*** 08-10-2007

        If CheckOpenFrmPreview() Then Exit Sub

        MCurrentDirectory = Environment.CurrentDirectory

        If Length(TxtImgSrcNoCitas.Text) > 0 Then OpenImages.InitialDirectory = TxtImgSrcNoCitas.Text

        If OpenImages.ShowDialog() = Windows.Forms.DialogResult.OK Then _
            TxtImgSrcNoCitas.Text = OpenImages.FileName

        Environment.CurrentDirectory = MCurrentDirectory

    End Sub

#End Region

    ' ****************************************************************************
    ' *** EVENTOS COMPLEMENTARIOS DE COLORES
    ' ****************************************************************************

#Region " Eventos O Botones De Colores "

    ''' <summary>
    ''' ColorDiag is shared by all colour buttons. When the label is still Transparent, it is not
    ''' seeded, so the dialog opens on whatever colour was last picked by any button. Cancel keeps
    ''' the label unchanged.
    ''' </summary>
    Private Sub BtnTaskParColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTaskParColor.Click

        '*** 08-10-2007

        If CheckOpenFrmPreview() Then Exit Sub

        If LblTaskParColor.BackColor <> Color.Transparent Then _
        ColorDiag.Color = LblTaskParColor.BackColor

        If ColorDiag.ShowDialog() = Windows.Forms.DialogResult.OK Then _
            LblTaskParColor.BackColor = ColorDiag.Color

    End Sub

    ''' <summary>
    ''' Same as the button above, for the colour saved as TaskImparColor.
    ''' </summary>
    Private Sub BtnTaskImparColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTaskImparColor.Click

        '*** 08-10-2007

        If CheckOpenFrmPreview() Then Exit Sub

        If LblTaskImparColor.BackColor <> Color.Transparent Then _
       ColorDiag.Color = LblTaskImparColor.BackColor

        If ColorDiag.ShowDialog() = Windows.Forms.DialogResult.OK Then _
            LblTaskImparColor.BackColor = ColorDiag.Color

    End Sub

    ''' <summary>
    ''' The background colour buttons seed the dialog unconditionally, even with Transparent.
    ''' CheckData never tests these background labels.
    ''' </summary>
    Private Sub BtnPieBackColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPieBackColor.Click

        '*** 08-10-2007

        If CheckOpenFrmPreview() Then Exit Sub

        ColorDiag.Color = LblPieBColor.BackColor

        If ColorDiag.ShowDialog() = Windows.Forms.DialogResult.OK Then _
            LblPieBColor.BackColor = ColorDiag.Color

    End Sub

    ''' <summary>
    ''' Same as the button above, for the colour saved as TitleBackColor.
    ''' </summary>
    Private Sub BtnWelBackColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWelBackColor.Click

        '*** 08-10-2007

        If CheckOpenFrmPreview() Then Exit Sub

        ColorDiag.Color = LblWelBColor.BackColor

        If ColorDiag.ShowDialog() = Windows.Forms.DialogResult.OK Then _
            LblWelBColor.BackColor = ColorDiag.Color

    End Sub

    ''' <summary>
    ''' Same as the button above, for the colour saved as ContBackColor.
    ''' </summary>
    Private Sub BtnContColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnContColor.Click

        '*** 08-10-2007

        If CheckOpenFrmPreview() Then Exit Sub

        ColorDiag.Color = LblContColor.BackColor

        If ColorDiag.ShowDialog() = Windows.Forms.DialogResult.OK Then _
            LblContColor.BackColor = ColorDiag.Color

    End Sub


#End Region

    ' ****************************************************************************
    ' *** EVENTOS COMPLEMENTARIOS DE FUENTES
    ' ****************************************************************************

#Region " Eventos O Botones De Fuentes "

    ''' <summary>
    ''' FntSelect is shared by the three font buttons. It is seeded only when both the name and size
    ''' labels are filled; otherwise it shows the font left by the previous use. On OK, the dialog's
    ''' colour also becomes LblColor, the title colour that CheckData requires.
    ''' </summary>
    Private Sub BtnTitleFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTitleFont.Click

        '*** 08-10-2007

        If CheckOpenFrmPreview() Then Exit Sub

        If Length(ULblFontTitleName.Text) > 0 AndAlso Length(ULblFontTitleSize.Text) > 0 Then
            FntSelect.Font = GetFont(MFontTitleBold, MFontTitleItalic, MFontTitleUnderLine, MFontTitleStrikeout, ULblFontTitleName.Text, ULblFontTitleSize.Text)
            If LblColor.BackColor <> Color.Transparent Then _
                FntSelect.Color = LblColor.BackColor
        End If

        If FntSelect.ShowDialog = Windows.Forms.DialogResult.OK Then
            ULblFontTitleName.Text = FntSelect.Font.Name
            ' The font size goes into the label text. SaveData later reads FontTitleSize from this
            ' label.
            ULblFontTitleSize.Text = FntSelect.Font.Size
            LblColor.BackColor = (FntSelect.Color)
            MFontTitleBold = FntSelect.Font.Bold
            MFontTitleItalic = FntSelect.Font.Italic
            MFontTitleUnderLine = FntSelect.Font.Underline
            MFontTitleStrikeout = FntSelect.Font.Strikeout
        End If

    End Sub


    ''' <summary>
    ''' Same flow as the title font. The chosen colour lands in LblMeetingColor, which SaveData
    ''' stores as MeetingColor.
    ''' </summary>
    Private Sub BtnMeetingFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMeetingFont.Click

        '*** 08-10-2007

        If CheckOpenFrmPreview() Then Exit Sub

        If Length(UlblFontMeetingName.Text) > 0 AndAlso Length(UlblFontMeetingSize.Text) > 0 Then
            FntSelect.Font = GetFont(MFontMeetingBold, MFontMeetingItalic, MFontMeetingUnderLine, MFontMeetingStrikeout, UlblFontMeetingName.Text, UlblFontMeetingSize.Text)
            If LblMeetingColor.BackColor <> Color.Transparent Then _
            FntSelect.Color = LblMeetingColor.BackColor
        End If

        If FntSelect.ShowDialog = Windows.Forms.DialogResult.OK Then
            UlblFontMeetingName.Text = FntSelect.Font.Name
            UlblFontMeetingSize.Text = FntSelect.Font.Size
            LblMeetingColor.BackColor = (FntSelect.Color)
            MFontMeetingBold = FntSelect.Font.Bold
            MFontMeetingItalic = FntSelect.Font.Italic
            MFontMeetingUnderLine = FntSelect.Font.Underline
            MFontMeetingStrikeout = FntSelect.Font.Strikeout
        End If

    End Sub

    ''' <summary>
    ''' Same flow as the title font. The chosen colour lands in LblPieColor, the footer colour that
    ''' CheckData requires when footer text exists.
    ''' </summary>
    Private Sub BtnPieFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPieFont.Click

        '*** 08-10-2007

        If CheckOpenFrmPreview() Then Exit Sub

        If Length(ULblFontPieName.Text) > 0 AndAlso Length(UlblFontPieSize.Text) > 0 Then
            FntSelect.Font = GetFont(MFontPieBold, MFontPieItalic, MFontPieUnderLine, MFontPieStrikeout, ULblFontPieName.Text, UlblFontPieSize.Text)
            If LblPieColor.BackColor <> Color.Transparent Then _
            FntSelect.Color = LblPieColor.BackColor
        End If

        If FntSelect.ShowDialog = Windows.Forms.DialogResult.OK Then
            ULblFontPieName.Text = FntSelect.Font.Name
            UlblFontPieSize.Text = FntSelect.Font.Size
            LblPieColor.BackColor = (FntSelect.Color)
            MFontPieBold = FntSelect.Font.Bold
            MFontPieItalic = FntSelect.Font.Italic
            MFontPieUnderLine = FntSelect.Font.Underline
            MFontPieStrikeout = FntSelect.Font.Strikeout
        End If

    End Sub

#End Region


    ' ****************************************************************************
    ' *** EVENTOS DE BORRADO DE IMAGENES
    ' ****************************************************************************

#Region " Eventos Botones De Borrado A Imágenes "

    ''' <summary>
    ''' The clear buttons blank the path only; the matching mode combo keeps its value. After
    ''' clearing, the matching preview button does nothing, because it requires a non-empty path.
    ''' </summary>
    Private Sub BtnDelImgBannerWel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelImgBannerWel.Click

        '*** 08-10-2007

        If CheckOpenFrmPreview() Then Exit Sub

        TxtImgBannerWelcome.Text = String.Empty

    End Sub

    ''' <summary>
    ''' Clears the path saved as ImgSrcCabecera.
    ''' </summary>
    Private Sub BtnDelImgWel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelImgWel.Click

        '*** 08-10-2007

        If CheckOpenFrmPreview() Then Exit Sub

        TxtImgWelcome.Text = String.Empty

    End Sub

    Private Sub BtnDelImgTaskPar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelImgTaskPar.Click

        '*** 08-10-2007

        If CheckOpenFrmPreview() Then Exit Sub

        TxtImgTaskPar.Text = String.Empty

    End Sub

    Private Sub BtnDelImgTaskImpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelImgTaskImpar.Click

        '*** 08-10-2007

        If CheckOpenFrmPreview() Then Exit Sub

        TxtImgTaskImpar.Text = String.Empty

    End Sub

    Private Sub BtnDelImgPiePrin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelImgPiePrin.Click

        '*** 08-10-2007

        If CheckOpenFrmPreview() Then Exit Sub

        TxtImgPiePrin.Text = String.Empty

    End Sub

    Private Sub BtnDelImgPieSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelImgPieSec.Click

        '*** 08-10-2007

        If CheckOpenFrmPreview() Then Exit Sub

        TxtImgPieSec.Text = String.Empty

    End Sub

    Private Sub BtnDelImgCont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelImgCont.Click

        '*** 08-10-2007

        If CheckOpenFrmPreview() Then Exit Sub

        TxtImgSrcCont.Text = String.Empty

    End Sub

    ''' <summary>
    ''' Clears the path saved as ImgNoTask. The lock still applies, so nothing is cleared while
    ''' FrmTask is open.
    ''' </summary>
    Private Sub BtnDelImgNoCitas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelImgNoCitas.Click

        '*** 08-10-2007

        If CheckOpenFrmPreview() Then Exit Sub

        TxtImgSrcNoCitas.Text = String.Empty

    End Sub


#End Region

    '*** 10/08/2007
    ' ****************************************************************************
    ' *** EVENTOS DE VISUALIZACIÓN DE IMÁGENES
    ' ****************************************************************************

    Private Sub BtnImgBannerWelPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImgBannerWelPreview.Click

        '*** 08-10-2007

        Dim FrmPreviewImage As FrmPreviewImage

        ' Previews are blocked while FrmTask is open, like the other buttons.
        If CheckOpenFrmPreview() Then Exit Sub

        ' Each preview opens a new modal FrmPreviewImage with the path and mode exactly as typed,
        ' not as saved. It is disposed explicitly because a form shown with ShowDialog is not
        ' disposed when it closes. This banner preview passes TipoImagen True.
        If Length(TxtImgBannerWelcome.Text) > 0 Then
            FrmPreviewImage = New FrmPreviewImage
            FrmPreviewImage.TipoImagen = True
            FrmPreviewImage.Imagen = TxtImgBannerWelcome.Text
            FrmPreviewImage.ModoImagen = CmbImgModeBannerWel.Value
            FrmPreviewImage.ShowDialog()
            FrmPreviewImage.Dispose()
        End If

    End Sub

    Private Sub BtnImgWelcomePreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImgWelcomePreview.Click

        '*** 08-10-2007

        Dim FrmPreviewImage As FrmPreviewImage

        ' Same preview flow, with TipoImagen False.
        If CheckOpenFrmPreview() Then Exit Sub

        If Length(TxtImgWelcome.Text) > 0 Then
            FrmPreviewImage = New FrmPreviewImage
            FrmPreviewImage.TipoImagen = False
            FrmPreviewImage.Imagen = TxtImgWelcome.Text
            FrmPreviewImage.ModoImagen = CmbImgModeWel.Value
            FrmPreviewImage.ShowDialog()
            FrmPreviewImage.Dispose()
        End If

    End Sub

    Private Sub BtnImgTaskParPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImgTaskParPreview.Click

        '*** 08-10-2007

        Dim FrmPreviewImage As FrmPreviewImage

        ' Same preview flow, with TipoImagen False.
        If CheckOpenFrmPreview() Then Exit Sub

        If Length(TxtImgTaskPar.Text) > 0 Then
            FrmPreviewImage = New FrmPreviewImage
            FrmPreviewImage.TipoImagen = False
            FrmPreviewImage.Imagen = TxtImgTaskPar.Text
            FrmPreviewImage.ModoImagen = CmbImgModeTaskPar.Value
            FrmPreviewImage.ShowDialog()
            FrmPreviewImage.Dispose()
        End If

    End Sub

    Private Sub BtnImgTaskImparPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImgTaskImparPreview.Click

        '*** 08-10-2007

        Dim FrmPreviewImage As FrmPreviewImage

        ' Same preview flow, with TipoImagen False.
        If CheckOpenFrmPreview() Then Exit Sub

        If Length(TxtImgTaskImpar.Text) > 0 Then
            FrmPreviewImage = New FrmPreviewImage
            FrmPreviewImage.TipoImagen = False
            FrmPreviewImage.Imagen = TxtImgTaskImpar.Text
            FrmPreviewImage.ModoImagen = CmbImgModeTaskImpar.Value
            FrmPreviewImage.ShowDialog()
            FrmPreviewImage.Dispose()
        End If

    End Sub

    Private Sub BtnImgPiePrinPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImgPiePrinPreview.Click

        '*** 08-10-2007

        Dim FrmPreviewImage As FrmPreviewImage

        ' The footer "Prin" preview is the only other one that passes TipoImagen True, matching
        ' the banner preview above.
        If CheckOpenFrmPreview() Then Exit Sub

        If Length(TxtImgPiePrin.Text) > 0 Then
            FrmPreviewImage = New FrmPreviewImage
            FrmPreviewImage.TipoImagen = True
            FrmPreviewImage.Imagen = TxtImgPiePrin.Text
            FrmPreviewImage.ModoImagen = CmbImgModePiePrin.Value
            FrmPreviewImage.ShowDialog()
            FrmPreviewImage.Dispose()
        End If

    End Sub

    Private Sub BtnImgPieSecPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImgPieSecPreview.Click

        '*** 08-10-2007

        Dim FrmPreviewImage As FrmPreviewImage

        ' Same preview flow, with TipoImagen False.
        If CheckOpenFrmPreview() Then Exit Sub

        If Length(TxtImgPieSec.Text) > 0 Then
            FrmPreviewImage = New FrmPreviewImage
            FrmPreviewImage.TipoImagen = False
            FrmPreviewImage.Imagen = TxtImgPieSec.Text
            FrmPreviewImage.ModoImagen = CmbImgModePieSec.Value
            FrmPreviewImage.ShowDialog()
            FrmPreviewImage.Dispose()
        End If

    End Sub

    Private Sub BtnImgContPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImgContPreview.Click

        '*** 08-10-2007

        Dim FrmPreviewImage As FrmPreviewImage

        ' Same preview flow, with TipoImagen False.
        If CheckOpenFrmPreview() Then Exit Sub

        If Length(TxtImgSrcCont.Text) > 0 Then
            FrmPreviewImage = New FrmPreviewImage
            FrmPreviewImage.TipoImagen = False
            FrmPreviewImage.Imagen = TxtImgSrcCont.Text
            FrmPreviewImage.ModoImagen = CmbImgModeCont.Value
            FrmPreviewImage.ShowDialog()
            FrmPreviewImage.Dispose()
        End If

    End Sub

    Private Sub BtnImgNoCitasPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImgNoCitasPreview.Click

        '*** 08-10-2007

        Dim FrmPreviewImage As FrmPreviewImage

        ' Same preview flow, with TipoImagen False. It reads CmbImageModeNoCitas, the combo
        ' SaveData stores as ImgNoTaskMode.
        If CheckOpenFrmPreview() Then Exit Sub

        If Length(TxtImgSrcNoCitas.Text) > 0 Then
            FrmPreviewImage = New FrmPreviewImage
            FrmPreviewImage.TipoImagen = False
            FrmPreviewImage.Imagen = TxtImgSrcNoCitas.Text
            FrmPreviewImage.ModoImagen = CmbImageModeNoCitas.Value
            FrmPreviewImage.ShowDialog()
            FrmPreviewImage.Dispose()
        End If

    End Sub

#End Region

End Class
