' Copies a stored StActions settings object into the controls of the options form so that each
' setting can be shown and edited. The Options property supplies the settings, and the write-only
' NoExisteConfig flag says whether a saved configuration exists. Both must be set before LoadData
' runs, because LoadData reads their backing fields, MStOptions and MBlnNoExisteConfig. LoadData
' binds each combo box to a lookup table and then selects the stored value. It fills the text
' boxes and labels from the settings and turns stored integer colours and positions into control
' values, with fixed defaults when they are zero or when no configuration exists.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI

Partial Public Class FrmOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gets or sets the settings that LoadData reads from, through the MStOptions field.
    ''' </summary>
    Public Property Options() As StActions
        Get
            Return MStOptions
        End Get
        Set(ByVal Value As StActions)
            MStOptions = Value
        End Set
    End Property
    ''' <summary>
    ''' When this flag is True, LoadData skips the stored colours and positions and applies only
    ''' hard-coded defaults.
    ''' </summary>
    Public WriteOnly Property NoExisteConfig() As Boolean
        Set(ByVal value As Boolean)
            MBlnNoExisteConfig = value
        End Set
    End Property

    ''' <summary>
    ''' Fills every control from MStOptions, so MStOptions must already be assigned when this runs.
    ''' </summary>
    Private Sub LoadData()

        ' Both position combos are bound to position tables from General so that the title and
        ' footer can each hold their own alignment.
        Me.CmbPosicionTitulo.DataSource = General.GetPositionTextDatatable
        Me.CmbPosicionPie.DataSource = General.GetPositionTextDatatable

        ' Each description|pattern pair becomes one choice in the open dialog, which gives three
        ' choices: JPG, JPEG and BMP.
        Me.OpenImages.Filter = "Ficheros JPG (*.jpg)|*.jpg|Ficheros JPEG (*.jpeg)|*.jpeg|Ficheros BMP (*.bmp)|*.bmp"

        'Cargamos elementos de Presentaciones y sus valores
        Me.TxtImgBannerWelcome.Text = MStOptions.ImgSrcBannerWelcome
        Me.CmbImgModeBannerWel.DataSource = General.GetImageModePicDatatable
        ' The Value is set after the DataSource so that the bound list already exists when the
        ' stored mode is selected.
        Me.CmbImgModeBannerWel.Value = MStOptions.ImgSrcBannerWelcomeMode

        Me.ULblFontTitleName.Text = MStOptions.FontTitleName
        ' Font sizes are numeric, so they are converted to text to show in the labels.
        Me.ULblFontTitleSize.Text = CStr(MStOptions.FontTitleSize)
        Me.CmbImgModeWel.DataSource = General.GetImageModeOtherDatatable
        Me.CmbImgModeWel.Value = MStOptions.ImgSrcCabeceraMode

        Me.TxtImgWelcome.Text = MStOptions.ImgSrcCabecera
        Me.NtbTimePages.Value = MStOptions.TimePages
        Me.TxtTitulo.Text = MStOptions.Title
        Me.ChkFilterFromNow.Checked = MStOptions.FilterFromNow
        Me.NtbNumberOfMeetings.Value = MStOptions.NumberOfMeetings

        Me.UlblFontMeetingName.Text = MStOptions.FontMeetingName
        Me.UlblFontMeetingSize.Text = CStr(MStOptions.FontMeetingSize)

        Me.TxtTituloPie.Text = MStOptions.Pie

        Me.ULblFontPieName.Text = MStOptions.FontPieName
        Me.UlblFontPieSize.Text = CStr(MStOptions.FontPieSize)

        Me.CmbImgModeTaskPar.DataSource = General.GetImageModeOtherDatatable
        Me.CmbImgModeTaskPar.Value = MStOptions.TaskParImageMode
        Me.CmbImgModeTaskImpar.DataSource = General.GetImageModeOtherDatatable
        Me.CmbImgModeTaskImpar.Value = MStOptions.TaskImparImageMode

        Me.CmbImgModePiePrin.DataSource = General.GetImageModePicDatatable
        Me.CmbImgModePiePrin.Value = MStOptions.ImgSrcBannerPieMode
        Me.CmbImgModePieSec.DataSource = General.GetImageModeOtherDatatable
        Me.CmbImgModePieSec.Value = MStOptions.ImgSrcPieMode

        Me.TxtImgTaskPar.Text = MStOptions.TaskParImage
        Me.TxtImgTaskImpar.Text = MStOptions.TaskImparImage
        Me.TxtImgPiePrin.Text = MStOptions.ImgSrcBannerPie
        Me.TxtImgPieSec.Text = MStOptions.ImgSrcPie

        Me.TxtImgSrcCont.Text = MStOptions.ImgSrcCont
        Me.CmbImgModeCont.DataSource = General.GetImageModeOtherDatatable
        Me.CmbImgModeCont.Value = MStOptions.ImgSrcContMode

        Me.TxtImgSrcNoCitas.Text = MStOptions.ImgNoTask
        Me.CmbImageModeNoCitas.DataSource = General.GetImageModeOtherDatatable
        Me.CmbImageModeNoCitas.Value = MStOptions.ImgNoTaskMode

        ' The bold, italic, underline and strikeout flags are not shown in any control, so they
        ' are kept in form fields and are not lost while the name and size are shown.
        MFontTitleBold = MStOptions.FontTitleBold
        MFontTitleItalic = MStOptions.FontTitleItalic
        MFontTitleUnderLine = MStOptions.FontTitleUnderLine
        MFontTitleStrikeout = MStOptions.FontTitleStrikeout

        MFontMeetingBold = MStOptions.FontMeetingBold
        MFontMeetingItalic = MStOptions.FontMeetingItalic
        MFontMeetingUnderLine = MStOptions.FontMeetingUnderLine
        MFontMeetingStrikeout = MStOptions.FontMeetingStrikeout

        MFontPieBold = MStOptions.FontPieBold
        MFontPieItalic = MStOptions.FontPieItalic
        MFontPieUnderLine = MStOptions.FontPieUnderLine
        MFontPieStrikeout = MStOptions.FontPieStrikeout

        If Not MBlnNoExisteConfig Then
            ' A stored colour of 0 is treated as unset. For example, a value of -65536 goes
            ' through Color.FromArgb and becomes opaque red, while 0 falls back to black instead
            ' of transparent black.
            If MStOptions.TitleColor <> 0 Then
                LblColor.BackColor = Color.FromArgb(MStOptions.TitleColor)
            Else
                LblColor.BackColor = Color.Black
            End If
            ' Background colours that are unset fall back to Transparent, whereas text colours
            ' fall back to Black.
            If MStOptions.TitleBackColor <> 0 Then
                LblWelBColor.BackColor = Color.FromArgb(MStOptions.TitleBackColor)
            Else
                LblWelBColor.BackColor = Color.Transparent
            End If
            If MStOptions.PieColor <> 0 Then
                LblPieColor.BackColor = Color.FromArgb(MStOptions.PieColor)
            Else
                LblPieColor.BackColor = Color.Black
            End If
            If MStOptions.PieBackColor <> 0 Then
                LblPieBColor.BackColor = Color.FromArgb(MStOptions.PieBackColor)
            Else
                LblPieBColor.BackColor = Color.Transparent
            End If


            ' A position of 0 is treated as unset, so the combo selects
            ' ContentAlignment.MiddleLeft.
            If MStOptions.TitlePosition <> 0 Then
                Me.CmbPosicionTitulo.Value = MStOptions.TitlePosition
            Else
                CmbPosicionTitulo.Value = ContentAlignment.MiddleLeft
            End If

            If MStOptions.PiePosition <> 0 Then
                Me.CmbPosicionPie.Value = MStOptions.PiePosition
            Else
                CmbPosicionPie.Value = ContentAlignment.MiddleLeft
            End If

            If MStOptions.MeetingColor <> 0 Then
                LblMeetingColor.BackColor = Color.FromArgb(MStOptions.MeetingColor)
            Else
                LblMeetingColor.BackColor = Color.Black
            End If

            ' The alternating task rows default to White and Gold when their stored colours are
            ' zero.
            If MStOptions.TaskParColor <> 0 Then
                LblTaskParColor.BackColor = Color.FromArgb(MStOptions.TaskParColor)
            Else
                LblTaskParColor.BackColor = Color.White
            End If

            If MStOptions.TaskImparColor <> 0 Then
                LblTaskImparColor.BackColor = Color.FromArgb(MStOptions.TaskImparColor)
            Else
                LblTaskImparColor.BackColor = Color.Gold
            End If
            If MStOptions.ContBackColor <> 0 Then
                Me.LblContColor.BackColor = Color.FromArgb(MStOptions.ContBackColor)
            Else
                Me.LblContColor.BackColor = Color.Gold
            End If
        Else
            ' With no configuration, only the text colours, the positions and the task row colours
            ' get defaults, and the three background colour labels keep whatever BackColor they
            ' already have.
            LblColor.BackColor = Color.Black
            LblPieColor.BackColor = Color.Black
            Me.CmbPosicionTitulo.Value = ContentAlignment.MiddleLeft
            CmbPosicionPie.Value = ContentAlignment.MiddleLeft
            LblMeetingColor.BackColor = Color.Black
            LblTaskParColor.BackColor = Color.White
            LblTaskImparColor.BackColor = Color.Gold

        End If


    End Sub

End Class
