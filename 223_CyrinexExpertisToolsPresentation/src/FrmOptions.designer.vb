Partial Public Class FrmOptions
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOptions))
        Dim CmbImgModeBannerWel_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbImgModeWel_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbPosicionTitulo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbImgModeCont_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbImgModeTaskImpar_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbImgModeTaskPar_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbImgModePieSec_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbPosicionPie_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbImgModePiePrin_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbImageModeNoCitas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.FrmCabecera = New Cyrinex.Expertis.Engine.UI.Frame
        Me.BtnDelImgBannerWel = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnImgBannerWelPreview = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmbImgModeBannerWel = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblImgBannerWelMode = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblImgBannerWelcome = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtImgBannerWelcome = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.BtnImgBannerWelcome = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmTextCab = New Cyrinex.Expertis.Engine.UI.Frame
        Me.BtnWelBackColor = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblWelBColor = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblWelBackColor = New Cyrinex.Expertis.Engine.UI.Label
        Me.BtnDelImgWel = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnImgWelcomePreview = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblImgWel = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtImgWelcome = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.BtnImgWelcome = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmbImgModeWel = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblImgWelMode = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblColor = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbPosicionTitulo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblPosicionTitulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtTitulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblTitulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblFontTitleSize = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ULblFontTitleName = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.BtnTitleFont = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnRefrescar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnPreview = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FntSelect = New System.Windows.Forms.FontDialog
        Me.OpenImages = New System.Windows.Forms.OpenFileDialog
        Me.FrmCitas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FrmContTasks = New Cyrinex.Expertis.Engine.UI.Frame
        Me.BtnDelImgCont = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnImgContPreview = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblImgCont = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtImgSrcCont = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.BtnImgCont = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmbImgModeCont = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblImgModeCont = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblBackColorCont = New Cyrinex.Expertis.Engine.UI.Label
        Me.BtnContColor = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblContColor = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.LblTimeBetweenPages = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblSecsPages = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblNumberOfMeetings = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbNumberOfMeetings = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ChkFilterFromNow = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.NtbTimePages = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FrmFontMeeting = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FrmCitasImpares = New Cyrinex.Expertis.Engine.UI.Frame
        Me.BtnDelImgTaskImpar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnImgTaskImparPreview = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblImgTaskImpar = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtImgTaskImpar = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.BtnImgTaskImpar = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmbImgModeTaskImpar = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblImgModeTaskImpar = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTaskImpar = New Cyrinex.Expertis.Engine.UI.Label
        Me.BtnTaskImparColor = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblTaskImparColor = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmCitasPares = New Cyrinex.Expertis.Engine.UI.Frame
        Me.BtnDelImgTaskPar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnImgTaskParPreview = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblImgTaskPar = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtImgTaskPar = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.BtnImgTaskPar = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmbImgModeTaskPar = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblImgModeTaskpar = New Cyrinex.Expertis.Engine.UI.Label
        Me.LbLTaskPar = New Cyrinex.Expertis.Engine.UI.Label
        Me.BtnTaskParColor = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblTaskParColor = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlFuenteCitas = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnMeetingFont = New Cyrinex.Expertis.Engine.UI.Button
        Me.UlblFontMeetingName = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.UlblFontMeetingSize = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblMeetingColor = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmTextPie = New Cyrinex.Expertis.Engine.UI.Frame
        Me.BtnPieBackColor = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblPieBColor = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblPieBackColor = New Cyrinex.Expertis.Engine.UI.Label
        Me.BtnDelImgPieSec = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnImgPieSecPreview = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblImgPieSec = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtImgPieSec = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.BtnImgPieSec = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmbImgModePieSec = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblImgModePieSec = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbPosicionPie = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblPosicionPie = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblPieColor = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtTituloPie = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblTituloPie = New Cyrinex.Expertis.Engine.UI.Label
        Me.UlblFontPieSize = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ULblFontPieName = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.BtnPieFont = New Cyrinex.Expertis.Engine.UI.Button
        Me.ColorDiag = New System.Windows.Forms.ColorDialog
        Me.TbcOptions = New Cyrinex.Expertis.Engine.UI.Tab
        Me.UITbPageCabecera = New Janus.Windows.UI.Tab.UITabPage
        Me.UITbPageCita = New Janus.Windows.UI.Tab.UITabPage
        Me.UITbPagePie = New Janus.Windows.UI.Tab.UITabPage
        Me.FrmPie = New Cyrinex.Expertis.Engine.UI.Frame
        Me.BtnDelImgPiePrin = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnImgPiePrinPreview = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmbImgModePiePrin = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblImgModePiePrin = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblImgPiePrin = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtImgPiePrin = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.BtnImgPiePrin = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnDelImgNoCitas = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnImgNoCitasPreview = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblImgNoCitas = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtImgSrcNoCitas = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.BtnImgNoCitas = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmbImageModeNoCitas = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblImgModoNoCitas = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.CmbImgModeBannerWel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbImgModeWel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbPosicionTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlButtons.SuspendLayout()
        CType(Me.CmbImgModeCont, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.CmbImgModeTaskImpar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbImgModeTaskPar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlFuenteCitas.SuspendLayout()
        CType(Me.CmbImgModePieSec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbPosicionPie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbcOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbcOptions.SuspendLayout()
        Me.UITbPageCabecera.SuspendLayout()
        Me.UITbPageCita.SuspendLayout()
        Me.UITbPagePie.SuspendLayout()
        CType(Me.CmbImgModePiePrin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbImageModeNoCitas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrmCabecera
        '
        Me.FrmCabecera.Controls.Add(Me.BtnDelImgBannerWel)
        Me.FrmCabecera.Controls.Add(Me.BtnImgBannerWelPreview)
        Me.FrmCabecera.Controls.Add(Me.CmbImgModeBannerWel)
        Me.FrmCabecera.Controls.Add(Me.LblImgBannerWelMode)
        Me.FrmCabecera.Controls.Add(Me.LblImgBannerWelcome)
        Me.FrmCabecera.Controls.Add(Me.TxtImgBannerWelcome)
        Me.FrmCabecera.Controls.Add(Me.BtnImgBannerWelcome)
        Me.FrmCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCabecera.Location = New System.Drawing.Point(0, 0)
        Me.FrmCabecera.Name = "FrmCabecera"
        Me.FrmCabecera.Size = New System.Drawing.Size(440, 80)
        Me.FrmCabecera.TabIndex = 0
        Me.FrmCabecera.TabStop = False
        Me.FrmCabecera.Text = "Cabecera Principal"
        '
        'BtnDelImgBannerWel
        '
        Me.BtnDelImgBannerWel.Icon = CType(resources.GetObject("BtnDelImgBannerWel.Icon"), System.Drawing.Icon)
        Me.BtnDelImgBannerWel.Location = New System.Drawing.Point(372, 19)
        Me.BtnDelImgBannerWel.Name = "BtnDelImgBannerWel"
        Me.BtnDelImgBannerWel.Size = New System.Drawing.Size(30, 23)
        Me.BtnDelImgBannerWel.TabIndex = 3
        '
        'BtnImgBannerWelPreview
        '
        Me.BtnImgBannerWelPreview.Icon = CType(resources.GetObject("BtnImgBannerWelPreview.Icon"), System.Drawing.Icon)
        Me.BtnImgBannerWelPreview.Location = New System.Drawing.Point(407, 19)
        Me.BtnImgBannerWelPreview.Name = "BtnImgBannerWelPreview"
        Me.BtnImgBannerWelPreview.Size = New System.Drawing.Size(30, 23)
        Me.BtnImgBannerWelPreview.TabIndex = 4
        '
        'CmbImgModeBannerWel
        '
        Me.CmbImgModeBannerWel.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbImgModeBannerWel_DesignTimeLayout.LayoutString = resources.GetString("CmbImgModeBannerWel_DesignTimeLayout.LayoutString")
        Me.CmbImgModeBannerWel.DesignTimeLayout = CmbImgModeBannerWel_DesignTimeLayout
        Me.CmbImgModeBannerWel.DisabledBackColor = System.Drawing.Color.White
        Me.CmbImgModeBannerWel.DisplayMember = "DescMode"
        Me.CmbImgModeBannerWel.Location = New System.Drawing.Point(108, 46)
        Me.CmbImgModeBannerWel.Name = "CmbImgModeBannerWel"
        Me.CmbImgModeBannerWel.SelectedIndex = -1
        Me.CmbImgModeBannerWel.SelectedItem = Nothing
        Me.CmbImgModeBannerWel.Size = New System.Drawing.Size(329, 21)
        Me.CmbImgModeBannerWel.TabIndex = 5
        Me.CmbImgModeBannerWel.ValueMember = "Mode"
        '
        'LblImgBannerWelMode
        '
        Me.LblImgBannerWelMode.Location = New System.Drawing.Point(8, 50)
        Me.LblImgBannerWelMode.Name = "LblImgBannerWelMode"
        Me.LblImgBannerWelMode.Size = New System.Drawing.Size(85, 13)
        Me.LblImgBannerWelMode.TabIndex = 6
        Me.LblImgBannerWelMode.Text = "Modo Imagen"
        '
        'LblImgBannerWelcome
        '
        Me.LblImgBannerWelcome.Location = New System.Drawing.Point(8, 25)
        Me.LblImgBannerWelcome.Name = "LblImgBannerWelcome"
        Me.LblImgBannerWelcome.Size = New System.Drawing.Size(51, 13)
        Me.LblImgBannerWelcome.TabIndex = 5
        Me.LblImgBannerWelcome.Text = "Imagen"
        '
        'TxtImgBannerWelcome
        '
        Me.TxtImgBannerWelcome.DisabledBackColor = System.Drawing.Color.White
        Me.TxtImgBannerWelcome.Location = New System.Drawing.Point(108, 21)
        Me.TxtImgBannerWelcome.Name = "TxtImgBannerWelcome"
        Me.TxtImgBannerWelcome.ReadOnly = True
        Me.TxtImgBannerWelcome.Size = New System.Drawing.Size(224, 21)
        Me.TxtImgBannerWelcome.TabIndex = 1
        '
        'BtnImgBannerWelcome
        '
        Me.BtnImgBannerWelcome.Icon = CType(resources.GetObject("BtnImgBannerWelcome.Icon"), System.Drawing.Icon)
        Me.BtnImgBannerWelcome.Location = New System.Drawing.Point(338, 19)
        Me.BtnImgBannerWelcome.Name = "BtnImgBannerWelcome"
        Me.BtnImgBannerWelcome.Size = New System.Drawing.Size(30, 23)
        Me.BtnImgBannerWelcome.TabIndex = 2
        '
        'FrmTextCab
        '
        Me.FrmTextCab.Controls.Add(Me.BtnWelBackColor)
        Me.FrmTextCab.Controls.Add(Me.LblWelBColor)
        Me.FrmTextCab.Controls.Add(Me.LblWelBackColor)
        Me.FrmTextCab.Controls.Add(Me.BtnDelImgWel)
        Me.FrmTextCab.Controls.Add(Me.BtnImgWelcomePreview)
        Me.FrmTextCab.Controls.Add(Me.LblImgWel)
        Me.FrmTextCab.Controls.Add(Me.TxtImgWelcome)
        Me.FrmTextCab.Controls.Add(Me.BtnImgWelcome)
        Me.FrmTextCab.Controls.Add(Me.CmbImgModeWel)
        Me.FrmTextCab.Controls.Add(Me.LblImgWelMode)
        Me.FrmTextCab.Controls.Add(Me.LblColor)
        Me.FrmTextCab.Controls.Add(Me.CmbPosicionTitulo)
        Me.FrmTextCab.Controls.Add(Me.LblPosicionTitulo)
        Me.FrmTextCab.Controls.Add(Me.TxtTitulo)
        Me.FrmTextCab.Controls.Add(Me.LblTitulo)
        Me.FrmTextCab.Controls.Add(Me.ULblFontTitleSize)
        Me.FrmTextCab.Controls.Add(Me.ULblFontTitleName)
        Me.FrmTextCab.Controls.Add(Me.BtnTitleFont)
        Me.FrmTextCab.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmTextCab.Location = New System.Drawing.Point(0, 80)
        Me.FrmTextCab.Name = "FrmTextCab"
        Me.FrmTextCab.Size = New System.Drawing.Size(440, 188)
        Me.FrmTextCab.TabIndex = 6
        Me.FrmTextCab.TabStop = False
        Me.FrmTextCab.Text = "Cabecera Secundaria"
        '
        'BtnWelBackColor
        '
        Me.BtnWelBackColor.Icon = CType(resources.GetObject("BtnWelBackColor.Icon"), System.Drawing.Icon)
        Me.BtnWelBackColor.Location = New System.Drawing.Point(108, 78)
        Me.BtnWelBackColor.Name = "BtnWelBackColor"
        Me.BtnWelBackColor.Size = New System.Drawing.Size(30, 23)
        Me.BtnWelBackColor.TabIndex = 9
        '
        'LblWelBColor
        '
        Me.LblWelBColor.AutoSize = False
        Me.LblWelBColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblWelBColor.Location = New System.Drawing.Point(147, 78)
        Me.LblWelBColor.Name = "LblWelBColor"
        Me.LblWelBColor.Size = New System.Drawing.Size(30, 23)
        Me.LblWelBColor.TabIndex = 42
        '
        'LblWelBackColor
        '
        Me.LblWelBackColor.Location = New System.Drawing.Point(8, 84)
        Me.LblWelBackColor.Name = "LblWelBackColor"
        Me.LblWelBackColor.Size = New System.Drawing.Size(94, 13)
        Me.LblWelBackColor.TabIndex = 40
        Me.LblWelBackColor.Text = "Color de Fondo"
        '
        'BtnDelImgWel
        '
        Me.BtnDelImgWel.Icon = CType(resources.GetObject("BtnDelImgWel.Icon"), System.Drawing.Icon)
        Me.BtnDelImgWel.Location = New System.Drawing.Point(372, 131)
        Me.BtnDelImgWel.Name = "BtnDelImgWel"
        Me.BtnDelImgWel.Size = New System.Drawing.Size(30, 23)
        Me.BtnDelImgWel.TabIndex = 13
        '
        'BtnImgWelcomePreview
        '
        Me.BtnImgWelcomePreview.Icon = CType(resources.GetObject("BtnImgWelcomePreview.Icon"), System.Drawing.Icon)
        Me.BtnImgWelcomePreview.Location = New System.Drawing.Point(407, 131)
        Me.BtnImgWelcomePreview.Name = "BtnImgWelcomePreview"
        Me.BtnImgWelcomePreview.Size = New System.Drawing.Size(30, 23)
        Me.BtnImgWelcomePreview.TabIndex = 14
        '
        'LblImgWel
        '
        Me.LblImgWel.Location = New System.Drawing.Point(8, 136)
        Me.LblImgWel.Name = "LblImgWel"
        Me.LblImgWel.Size = New System.Drawing.Size(51, 13)
        Me.LblImgWel.TabIndex = 26
        Me.LblImgWel.Text = "Imagen"
        '
        'TxtImgWelcome
        '
        Me.TxtImgWelcome.DisabledBackColor = System.Drawing.Color.White
        Me.TxtImgWelcome.Location = New System.Drawing.Point(108, 132)
        Me.TxtImgWelcome.Name = "TxtImgWelcome"
        Me.TxtImgWelcome.ReadOnly = True
        Me.TxtImgWelcome.Size = New System.Drawing.Size(224, 21)
        Me.TxtImgWelcome.TabIndex = 11
        '
        'BtnImgWelcome
        '
        Me.BtnImgWelcome.Icon = CType(resources.GetObject("BtnImgWelcome.Icon"), System.Drawing.Icon)
        Me.BtnImgWelcome.Location = New System.Drawing.Point(338, 131)
        Me.BtnImgWelcome.Name = "BtnImgWelcome"
        Me.BtnImgWelcome.Size = New System.Drawing.Size(30, 23)
        Me.BtnImgWelcome.TabIndex = 12
        '
        'CmbImgModeWel
        '
        Me.CmbImgModeWel.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbImgModeWel_DesignTimeLayout.LayoutString = resources.GetString("CmbImgModeWel_DesignTimeLayout.LayoutString")
        Me.CmbImgModeWel.DesignTimeLayout = CmbImgModeWel_DesignTimeLayout
        Me.CmbImgModeWel.DisabledBackColor = System.Drawing.Color.White
        Me.CmbImgModeWel.DisplayMember = "DescMode"
        Me.CmbImgModeWel.Location = New System.Drawing.Point(108, 161)
        Me.CmbImgModeWel.Name = "CmbImgModeWel"
        Me.CmbImgModeWel.SelectedIndex = -1
        Me.CmbImgModeWel.SelectedItem = Nothing
        Me.CmbImgModeWel.Size = New System.Drawing.Size(329, 21)
        Me.CmbImgModeWel.TabIndex = 15
        Me.CmbImgModeWel.ValueMember = "Mode"
        '
        'LblImgWelMode
        '
        Me.LblImgWelMode.Location = New System.Drawing.Point(8, 165)
        Me.LblImgWelMode.Name = "LblImgWelMode"
        Me.LblImgWelMode.Size = New System.Drawing.Size(85, 13)
        Me.LblImgWelMode.TabIndex = 22
        Me.LblImgWelMode.Text = "Modo Imagen"
        '
        'LblColor
        '
        Me.LblColor.AutoSize = False
        Me.LblColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblColor.Location = New System.Drawing.Point(407, 52)
        Me.LblColor.Name = "LblColor"
        Me.LblColor.Size = New System.Drawing.Size(30, 23)
        Me.LblColor.TabIndex = 21
        '
        'CmbPosicionTitulo
        '
        Me.CmbPosicionTitulo.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbPosicionTitulo_DesignTimeLayout.LayoutString = resources.GetString("CmbPosicionTitulo_DesignTimeLayout.LayoutString")
        Me.CmbPosicionTitulo.DesignTimeLayout = CmbPosicionTitulo_DesignTimeLayout
        Me.CmbPosicionTitulo.DisabledBackColor = System.Drawing.Color.White
        Me.CmbPosicionTitulo.DisplayMember = "DescPosition"
        Me.CmbPosicionTitulo.Location = New System.Drawing.Point(108, 104)
        Me.CmbPosicionTitulo.Name = "CmbPosicionTitulo"
        Me.CmbPosicionTitulo.SelectedIndex = -1
        Me.CmbPosicionTitulo.SelectedItem = Nothing
        Me.CmbPosicionTitulo.Size = New System.Drawing.Size(329, 21)
        Me.CmbPosicionTitulo.TabIndex = 10
        Me.CmbPosicionTitulo.ValueMember = "Position"
        '
        'LblPosicionTitulo
        '
        Me.LblPosicionTitulo.Location = New System.Drawing.Point(8, 108)
        Me.LblPosicionTitulo.Name = "LblPosicionTitulo"
        Me.LblPosicionTitulo.Size = New System.Drawing.Size(89, 13)
        Me.LblPosicionTitulo.TabIndex = 18
        Me.LblPosicionTitulo.Text = "Posición Texto"
        '
        'TxtTitulo
        '
        Me.TxtTitulo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTitulo.Location = New System.Drawing.Point(108, 22)
        Me.TxtTitulo.Name = "TxtTitulo"
        Me.TxtTitulo.Size = New System.Drawing.Size(329, 21)
        Me.TxtTitulo.TabIndex = 7
        '
        'LblTitulo
        '
        Me.LblTitulo.Location = New System.Drawing.Point(8, 26)
        Me.LblTitulo.Name = "LblTitulo"
        Me.LblTitulo.Size = New System.Drawing.Size(38, 13)
        Me.LblTitulo.TabIndex = 15
        Me.LblTitulo.Text = "Título"
        '
        'ULblFontTitleSize
        '
        Me.ULblFontTitleSize.Location = New System.Drawing.Point(354, 52)
        Me.ULblFontTitleSize.Name = "ULblFontTitleSize"
        Me.ULblFontTitleSize.Size = New System.Drawing.Size(48, 22)
        Me.ULblFontTitleSize.TabIndex = 2
        '
        'ULblFontTitleName
        '
        Me.ULblFontTitleName.Location = New System.Drawing.Point(144, 52)
        Me.ULblFontTitleName.Name = "ULblFontTitleName"
        Me.ULblFontTitleName.Size = New System.Drawing.Size(204, 22)
        Me.ULblFontTitleName.TabIndex = 1
        '
        'BtnTitleFont
        '
        Me.BtnTitleFont.Icon = CType(resources.GetObject("BtnTitleFont.Icon"), System.Drawing.Icon)
        Me.BtnTitleFont.Location = New System.Drawing.Point(108, 52)
        Me.BtnTitleFont.Name = "BtnTitleFont"
        Me.BtnTitleFont.Size = New System.Drawing.Size(30, 23)
        Me.BtnTitleFont.TabIndex = 8
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnRefrescar)
        Me.PnlButtons.Controls.Add(Me.BtnPreview)
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 524)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(442, 52)
        Me.PnlButtons.TabIndex = 1
        '
        'BtnRefrescar
        '
        Me.BtnRefrescar.Icon = CType(resources.GetObject("BtnRefrescar.Icon"), System.Drawing.Icon)
        Me.BtnRefrescar.Location = New System.Drawing.Point(110, 9)
        Me.BtnRefrescar.Name = "BtnRefrescar"
        Me.BtnRefrescar.Size = New System.Drawing.Size(40, 35)
        Me.BtnRefrescar.TabIndex = 3
        Me.BtnRefrescar.Visible = False
        '
        'BtnPreview
        '
        Me.BtnPreview.Icon = CType(resources.GetObject("BtnPreview.Icon"), System.Drawing.Icon)
        Me.BtnPreview.Location = New System.Drawing.Point(3, 9)
        Me.BtnPreview.Name = "BtnPreview"
        Me.BtnPreview.Size = New System.Drawing.Size(101, 35)
        Me.BtnPreview.TabIndex = 2
        Me.BtnPreview.Text = "&Vista Preliminar"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Icon = CType(resources.GetObject("BtnCancelar.Icon"), System.Drawing.Icon)
        Me.BtnCancelar.Location = New System.Drawing.Point(334, 9)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(101, 35)
        Me.BtnCancelar.TabIndex = 5
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Icon = CType(resources.GetObject("BtnAceptar.Icon"), System.Drawing.Icon)
        Me.BtnAceptar.Location = New System.Drawing.Point(227, 9)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(101, 35)
        Me.BtnAceptar.TabIndex = 4
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'FntSelect
        '
        Me.FntSelect.ShowColor = True
        '
        'OpenImages
        '
        Me.OpenImages.AutoUpgradeEnabled = False
        Me.OpenImages.InitialDirectory = "Desktop"
        Me.OpenImages.Title = "Seleccione Imagen"
        '
        'FrmCitas
        '
        Me.FrmCitas.Controls.Add(Me.FrmContTasks)
        Me.FrmCitas.Controls.Add(Me.Panel1)
        Me.FrmCitas.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCitas.Location = New System.Drawing.Point(0, 0)
        Me.FrmCitas.Name = "FrmCitas"
        Me.FrmCitas.Size = New System.Drawing.Size(440, 259)
        Me.FrmCitas.TabIndex = 0
        Me.FrmCitas.TabStop = False
        Me.FrmCitas.Text = "Configuración Citas"
        '
        'FrmContTasks
        '
        Me.FrmContTasks.Controls.Add(Me.BtnDelImgCont)
        Me.FrmContTasks.Controls.Add(Me.BtnImgContPreview)
        Me.FrmContTasks.Controls.Add(Me.LblImgCont)
        Me.FrmContTasks.Controls.Add(Me.TxtImgSrcCont)
        Me.FrmContTasks.Controls.Add(Me.BtnImgCont)
        Me.FrmContTasks.Controls.Add(Me.CmbImgModeCont)
        Me.FrmContTasks.Controls.Add(Me.LblImgModeCont)
        Me.FrmContTasks.Controls.Add(Me.LblBackColorCont)
        Me.FrmContTasks.Controls.Add(Me.BtnContColor)
        Me.FrmContTasks.Controls.Add(Me.LblContColor)
        Me.FrmContTasks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmContTasks.Location = New System.Drawing.Point(3, 160)
        Me.FrmContTasks.Name = "FrmContTasks"
        Me.FrmContTasks.Size = New System.Drawing.Size(434, 96)
        Me.FrmContTasks.TabIndex = 4
        Me.FrmContTasks.TabStop = False
        Me.FrmContTasks.Text = "Contenedor de Citas"
        '
        'BtnDelImgCont
        '
        Me.BtnDelImgCont.Icon = CType(resources.GetObject("BtnDelImgCont.Icon"), System.Drawing.Icon)
        Me.BtnDelImgCont.Location = New System.Drawing.Point(366, 40)
        Me.BtnDelImgCont.Name = "BtnDelImgCont"
        Me.BtnDelImgCont.Size = New System.Drawing.Size(30, 23)
        Me.BtnDelImgCont.TabIndex = 8
        '
        'BtnImgContPreview
        '
        Me.BtnImgContPreview.Icon = CType(resources.GetObject("BtnImgContPreview.Icon"), System.Drawing.Icon)
        Me.BtnImgContPreview.Location = New System.Drawing.Point(402, 40)
        Me.BtnImgContPreview.Name = "BtnImgContPreview"
        Me.BtnImgContPreview.Size = New System.Drawing.Size(30, 23)
        Me.BtnImgContPreview.TabIndex = 9
        '
        'LblImgCont
        '
        Me.LblImgCont.Location = New System.Drawing.Point(4, 47)
        Me.LblImgCont.Name = "LblImgCont"
        Me.LblImgCont.Size = New System.Drawing.Size(51, 13)
        Me.LblImgCont.TabIndex = 45
        Me.LblImgCont.Text = "Imagen"
        '
        'TxtImgSrcCont
        '
        Me.TxtImgSrcCont.DisabledBackColor = System.Drawing.Color.White
        Me.TxtImgSrcCont.Location = New System.Drawing.Point(99, 43)
        Me.TxtImgSrcCont.Name = "TxtImgSrcCont"
        Me.TxtImgSrcCont.ReadOnly = True
        Me.TxtImgSrcCont.Size = New System.Drawing.Size(224, 21)
        Me.TxtImgSrcCont.TabIndex = 6
        '
        'BtnImgCont
        '
        Me.BtnImgCont.Icon = CType(resources.GetObject("BtnImgCont.Icon"), System.Drawing.Icon)
        Me.BtnImgCont.Location = New System.Drawing.Point(331, 40)
        Me.BtnImgCont.Name = "BtnImgCont"
        Me.BtnImgCont.Size = New System.Drawing.Size(30, 24)
        Me.BtnImgCont.TabIndex = 7
        '
        'CmbImgModeCont
        '
        Me.CmbImgModeCont.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbImgModeCont_DesignTimeLayout.LayoutString = resources.GetString("CmbImgModeCont_DesignTimeLayout.LayoutString")
        Me.CmbImgModeCont.DesignTimeLayout = CmbImgModeCont_DesignTimeLayout
        Me.CmbImgModeCont.DisabledBackColor = System.Drawing.Color.White
        Me.CmbImgModeCont.DisplayMember = "DescMode"
        Me.CmbImgModeCont.Location = New System.Drawing.Point(99, 70)
        Me.CmbImgModeCont.Name = "CmbImgModeCont"
        Me.CmbImgModeCont.SelectedIndex = -1
        Me.CmbImgModeCont.SelectedItem = Nothing
        Me.CmbImgModeCont.Size = New System.Drawing.Size(332, 21)
        Me.CmbImgModeCont.TabIndex = 10
        Me.CmbImgModeCont.ValueMember = "Mode"
        '
        'LblImgModeCont
        '
        Me.LblImgModeCont.Location = New System.Drawing.Point(4, 74)
        Me.LblImgModeCont.Name = "LblImgModeCont"
        Me.LblImgModeCont.Size = New System.Drawing.Size(85, 13)
        Me.LblImgModeCont.TabIndex = 44
        Me.LblImgModeCont.Text = "Modo Imagen"
        '
        'LblBackColorCont
        '
        Me.LblBackColorCont.Location = New System.Drawing.Point(4, 20)
        Me.LblBackColorCont.Name = "LblBackColorCont"
        Me.LblBackColorCont.Size = New System.Drawing.Size(94, 13)
        Me.LblBackColorCont.TabIndex = 42
        Me.LblBackColorCont.Text = "Color de Fondo"
        '
        'BtnContColor
        '
        Me.BtnContColor.Icon = CType(resources.GetObject("BtnContColor.Icon"), System.Drawing.Icon)
        Me.BtnContColor.Location = New System.Drawing.Point(99, 14)
        Me.BtnContColor.Name = "BtnContColor"
        Me.BtnContColor.Size = New System.Drawing.Size(30, 23)
        Me.BtnContColor.TabIndex = 5
        '
        'LblContColor
        '
        Me.LblContColor.AutoSize = False
        Me.LblContColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblContColor.Location = New System.Drawing.Point(135, 14)
        Me.LblContColor.Name = "LblContColor"
        Me.LblContColor.Size = New System.Drawing.Size(30, 23)
        Me.LblContColor.TabIndex = 43
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BtnDelImgNoCitas)
        Me.Panel1.Controls.Add(Me.BtnImgNoCitasPreview)
        Me.Panel1.Controls.Add(Me.LblImgNoCitas)
        Me.Panel1.Controls.Add(Me.TxtImgSrcNoCitas)
        Me.Panel1.Controls.Add(Me.BtnImgNoCitas)
        Me.Panel1.Controls.Add(Me.CmbImageModeNoCitas)
        Me.Panel1.Controls.Add(Me.LblImgModoNoCitas)
        Me.Panel1.Controls.Add(Me.LblTimeBetweenPages)
        Me.Panel1.Controls.Add(Me.LblSecsPages)
        Me.Panel1.Controls.Add(Me.LblNumberOfMeetings)
        Me.Panel1.Controls.Add(Me.NtbNumberOfMeetings)
        Me.Panel1.Controls.Add(Me.ChkFilterFromNow)
        Me.Panel1.Controls.Add(Me.NtbTimePages)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 17)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(434, 143)
        Me.Panel1.TabIndex = 16
        '
        'LblTimeBetweenPages
        '
        Me.LblTimeBetweenPages.Location = New System.Drawing.Point(5, 8)
        Me.LblTimeBetweenPages.Name = "LblTimeBetweenPages"
        Me.LblTimeBetweenPages.Size = New System.Drawing.Size(212, 13)
        Me.LblTimeBetweenPages.TabIndex = 0
        Me.LblTimeBetweenPages.Text = "Tiempo de transación entre páginas"
        '
        'LblSecsPages
        '
        Me.LblSecsPages.Location = New System.Drawing.Point(356, 8)
        Me.LblSecsPages.Name = "LblSecsPages"
        Me.LblSecsPages.Size = New System.Drawing.Size(38, 13)
        Me.LblSecsPages.TabIndex = 7
        Me.LblSecsPages.Text = "Secs."
        '
        'LblNumberOfMeetings
        '
        Me.LblNumberOfMeetings.Location = New System.Drawing.Point(5, 63)
        Me.LblNumberOfMeetings.Name = "LblNumberOfMeetings"
        Me.LblNumberOfMeetings.Size = New System.Drawing.Size(168, 13)
        Me.LblNumberOfMeetings.TabIndex = 14
        Me.LblNumberOfMeetings.Text = "Número de Citas por Página"
        '
        'NtbNumberOfMeetings
        '
        Me.NtbNumberOfMeetings.DisabledBackColor = System.Drawing.Color.White
        Me.NtbNumberOfMeetings.Location = New System.Drawing.Point(270, 59)
        Me.NtbNumberOfMeetings.Name = "NtbNumberOfMeetings"
        Me.NtbNumberOfMeetings.Size = New System.Drawing.Size(80, 21)
        Me.NtbNumberOfMeetings.TabIndex = 3
        Me.NtbNumberOfMeetings.ValueType = Janus.Windows.GridEX.NumericEditValueType.UByte
        '
        'ChkFilterFromNow
        '
        Me.ChkFilterFromNow.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkFilterFromNow.Location = New System.Drawing.Point(8, 31)
        Me.ChkFilterFromNow.Name = "ChkFilterFromNow"
        Me.ChkFilterFromNow.Size = New System.Drawing.Size(278, 23)
        Me.ChkFilterFromNow.TabIndex = 2
        Me.ChkFilterFromNow.Text = "Mostrar Citas a partir de la hora actual"
        '
        'NtbTimePages
        '
        Me.NtbTimePages.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTimePages.Location = New System.Drawing.Point(270, 4)
        Me.NtbTimePages.Name = "NtbTimePages"
        Me.NtbTimePages.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.ValidateZeroForValidValues
        Me.NtbTimePages.Size = New System.Drawing.Size(80, 21)
        Me.NtbTimePages.TabIndex = 1
        Me.NtbTimePages.ValueType = Janus.Windows.GridEX.NumericEditValueType.UByte
        '
        'FrmFontMeeting
        '
        Me.FrmFontMeeting.Controls.Add(Me.FrmCitasImpares)
        Me.FrmFontMeeting.Controls.Add(Me.FrmCitasPares)
        Me.FrmFontMeeting.Controls.Add(Me.PnlFuenteCitas)
        Me.FrmFontMeeting.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmFontMeeting.Location = New System.Drawing.Point(0, 259)
        Me.FrmFontMeeting.Name = "FrmFontMeeting"
        Me.FrmFontMeeting.Size = New System.Drawing.Size(440, 243)
        Me.FrmFontMeeting.TabIndex = 11
        Me.FrmFontMeeting.TabStop = False
        Me.FrmFontMeeting.Text = "Fuentes y Imágenes"
        '
        'FrmCitasImpares
        '
        Me.FrmCitasImpares.Controls.Add(Me.BtnDelImgTaskImpar)
        Me.FrmCitasImpares.Controls.Add(Me.BtnImgTaskImparPreview)
        Me.FrmCitasImpares.Controls.Add(Me.LblImgTaskImpar)
        Me.FrmCitasImpares.Controls.Add(Me.TxtImgTaskImpar)
        Me.FrmCitasImpares.Controls.Add(Me.BtnImgTaskImpar)
        Me.FrmCitasImpares.Controls.Add(Me.CmbImgModeTaskImpar)
        Me.FrmCitasImpares.Controls.Add(Me.LblImgModeTaskImpar)
        Me.FrmCitasImpares.Controls.Add(Me.LblTaskImpar)
        Me.FrmCitasImpares.Controls.Add(Me.BtnTaskImparColor)
        Me.FrmCitasImpares.Controls.Add(Me.LblTaskImparColor)
        Me.FrmCitasImpares.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCitasImpares.Location = New System.Drawing.Point(3, 140)
        Me.FrmCitasImpares.Name = "FrmCitasImpares"
        Me.FrmCitasImpares.Size = New System.Drawing.Size(434, 100)
        Me.FrmCitasImpares.TabIndex = 19
        Me.FrmCitasImpares.TabStop = False
        Me.FrmCitasImpares.Text = "Citas Impares"
        '
        'BtnDelImgTaskImpar
        '
        Me.BtnDelImgTaskImpar.Icon = CType(resources.GetObject("BtnDelImgTaskImpar.Icon"), System.Drawing.Icon)
        Me.BtnDelImgTaskImpar.Location = New System.Drawing.Point(366, 43)
        Me.BtnDelImgTaskImpar.Name = "BtnDelImgTaskImpar"
        Me.BtnDelImgTaskImpar.Size = New System.Drawing.Size(30, 23)
        Me.BtnDelImgTaskImpar.TabIndex = 23
        '
        'BtnImgTaskImparPreview
        '
        Me.BtnImgTaskImparPreview.Icon = CType(resources.GetObject("BtnImgTaskImparPreview.Icon"), System.Drawing.Icon)
        Me.BtnImgTaskImparPreview.Location = New System.Drawing.Point(402, 43)
        Me.BtnImgTaskImparPreview.Name = "BtnImgTaskImparPreview"
        Me.BtnImgTaskImparPreview.Size = New System.Drawing.Size(30, 23)
        Me.BtnImgTaskImparPreview.TabIndex = 24
        '
        'LblImgTaskImpar
        '
        Me.LblImgTaskImpar.Location = New System.Drawing.Point(5, 49)
        Me.LblImgTaskImpar.Name = "LblImgTaskImpar"
        Me.LblImgTaskImpar.Size = New System.Drawing.Size(51, 13)
        Me.LblImgTaskImpar.TabIndex = 35
        Me.LblImgTaskImpar.Text = "Imagen"
        '
        'TxtImgTaskImpar
        '
        Me.TxtImgTaskImpar.DisabledBackColor = System.Drawing.Color.White
        Me.TxtImgTaskImpar.Location = New System.Drawing.Point(99, 45)
        Me.TxtImgTaskImpar.Name = "TxtImgTaskImpar"
        Me.TxtImgTaskImpar.ReadOnly = True
        Me.TxtImgTaskImpar.Size = New System.Drawing.Size(225, 21)
        Me.TxtImgTaskImpar.TabIndex = 21
        '
        'BtnImgTaskImpar
        '
        Me.BtnImgTaskImpar.Icon = CType(resources.GetObject("BtnImgTaskImpar.Icon"), System.Drawing.Icon)
        Me.BtnImgTaskImpar.Location = New System.Drawing.Point(331, 43)
        Me.BtnImgTaskImpar.Name = "BtnImgTaskImpar"
        Me.BtnImgTaskImpar.Size = New System.Drawing.Size(30, 23)
        Me.BtnImgTaskImpar.TabIndex = 22
        '
        'CmbImgModeTaskImpar
        '
        Me.CmbImgModeTaskImpar.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbImgModeTaskImpar_DesignTimeLayout.LayoutString = resources.GetString("CmbImgModeTaskImpar_DesignTimeLayout.LayoutString")
        Me.CmbImgModeTaskImpar.DesignTimeLayout = CmbImgModeTaskImpar_DesignTimeLayout
        Me.CmbImgModeTaskImpar.DisabledBackColor = System.Drawing.Color.White
        Me.CmbImgModeTaskImpar.DisplayMember = "DescMode"
        Me.CmbImgModeTaskImpar.Location = New System.Drawing.Point(99, 72)
        Me.CmbImgModeTaskImpar.Name = "CmbImgModeTaskImpar"
        Me.CmbImgModeTaskImpar.SelectedIndex = -1
        Me.CmbImgModeTaskImpar.SelectedItem = Nothing
        Me.CmbImgModeTaskImpar.Size = New System.Drawing.Size(333, 21)
        Me.CmbImgModeTaskImpar.TabIndex = 25
        Me.CmbImgModeTaskImpar.ValueMember = "Mode"
        '
        'LblImgModeTaskImpar
        '
        Me.LblImgModeTaskImpar.Location = New System.Drawing.Point(5, 76)
        Me.LblImgModeTaskImpar.Name = "LblImgModeTaskImpar"
        Me.LblImgModeTaskImpar.Size = New System.Drawing.Size(85, 13)
        Me.LblImgModeTaskImpar.TabIndex = 34
        Me.LblImgModeTaskImpar.Text = "Modo Imagen"
        '
        'LblTaskImpar
        '
        Me.LblTaskImpar.Location = New System.Drawing.Point(5, 22)
        Me.LblTaskImpar.Name = "LblTaskImpar"
        Me.LblTaskImpar.Size = New System.Drawing.Size(94, 13)
        Me.LblTaskImpar.TabIndex = 26
        Me.LblTaskImpar.Text = "Color de Fondo"
        '
        'BtnTaskImparColor
        '
        Me.BtnTaskImparColor.Icon = CType(resources.GetObject("BtnTaskImparColor.Icon"), System.Drawing.Icon)
        Me.BtnTaskImparColor.Location = New System.Drawing.Point(99, 16)
        Me.BtnTaskImparColor.Name = "BtnTaskImparColor"
        Me.BtnTaskImparColor.Size = New System.Drawing.Size(30, 23)
        Me.BtnTaskImparColor.TabIndex = 20
        '
        'LblTaskImparColor
        '
        Me.LblTaskImparColor.AutoSize = False
        Me.LblTaskImparColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTaskImparColor.Location = New System.Drawing.Point(135, 16)
        Me.LblTaskImparColor.Name = "LblTaskImparColor"
        Me.LblTaskImparColor.Size = New System.Drawing.Size(30, 23)
        Me.LblTaskImparColor.TabIndex = 30
        '
        'FrmCitasPares
        '
        Me.FrmCitasPares.Controls.Add(Me.BtnDelImgTaskPar)
        Me.FrmCitasPares.Controls.Add(Me.BtnImgTaskParPreview)
        Me.FrmCitasPares.Controls.Add(Me.LblImgTaskPar)
        Me.FrmCitasPares.Controls.Add(Me.TxtImgTaskPar)
        Me.FrmCitasPares.Controls.Add(Me.BtnImgTaskPar)
        Me.FrmCitasPares.Controls.Add(Me.CmbImgModeTaskPar)
        Me.FrmCitasPares.Controls.Add(Me.LblImgModeTaskpar)
        Me.FrmCitasPares.Controls.Add(Me.LbLTaskPar)
        Me.FrmCitasPares.Controls.Add(Me.BtnTaskParColor)
        Me.FrmCitasPares.Controls.Add(Me.LblTaskParColor)
        Me.FrmCitasPares.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCitasPares.Location = New System.Drawing.Point(3, 48)
        Me.FrmCitasPares.Name = "FrmCitasPares"
        Me.FrmCitasPares.Size = New System.Drawing.Size(434, 92)
        Me.FrmCitasPares.TabIndex = 13
        Me.FrmCitasPares.TabStop = False
        Me.FrmCitasPares.Text = "Citas Pares"
        '
        'BtnDelImgTaskPar
        '
        Me.BtnDelImgTaskPar.Icon = CType(resources.GetObject("BtnDelImgTaskPar.Icon"), System.Drawing.Icon)
        Me.BtnDelImgTaskPar.Location = New System.Drawing.Point(366, 37)
        Me.BtnDelImgTaskPar.Name = "BtnDelImgTaskPar"
        Me.BtnDelImgTaskPar.Size = New System.Drawing.Size(30, 23)
        Me.BtnDelImgTaskPar.TabIndex = 17
        '
        'BtnImgTaskParPreview
        '
        Me.BtnImgTaskParPreview.Icon = CType(resources.GetObject("BtnImgTaskParPreview.Icon"), System.Drawing.Icon)
        Me.BtnImgTaskParPreview.Location = New System.Drawing.Point(402, 37)
        Me.BtnImgTaskParPreview.Name = "BtnImgTaskParPreview"
        Me.BtnImgTaskParPreview.Size = New System.Drawing.Size(30, 23)
        Me.BtnImgTaskParPreview.TabIndex = 18
        '
        'LblImgTaskPar
        '
        Me.LblImgTaskPar.Location = New System.Drawing.Point(5, 43)
        Me.LblImgTaskPar.Name = "LblImgTaskPar"
        Me.LblImgTaskPar.Size = New System.Drawing.Size(51, 13)
        Me.LblImgTaskPar.TabIndex = 34
        Me.LblImgTaskPar.Text = "Imagen"
        '
        'TxtImgTaskPar
        '
        Me.TxtImgTaskPar.DisabledBackColor = System.Drawing.Color.White
        Me.TxtImgTaskPar.Location = New System.Drawing.Point(99, 39)
        Me.TxtImgTaskPar.Name = "TxtImgTaskPar"
        Me.TxtImgTaskPar.ReadOnly = True
        Me.TxtImgTaskPar.Size = New System.Drawing.Size(225, 21)
        Me.TxtImgTaskPar.TabIndex = 15
        '
        'BtnImgTaskPar
        '
        Me.BtnImgTaskPar.Icon = CType(resources.GetObject("BtnImgTaskPar.Icon"), System.Drawing.Icon)
        Me.BtnImgTaskPar.Location = New System.Drawing.Point(331, 37)
        Me.BtnImgTaskPar.Name = "BtnImgTaskPar"
        Me.BtnImgTaskPar.Size = New System.Drawing.Size(30, 23)
        Me.BtnImgTaskPar.TabIndex = 16
        '
        'CmbImgModeTaskPar
        '
        Me.CmbImgModeTaskPar.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbImgModeTaskPar_DesignTimeLayout.LayoutString = resources.GetString("CmbImgModeTaskPar_DesignTimeLayout.LayoutString")
        Me.CmbImgModeTaskPar.DesignTimeLayout = CmbImgModeTaskPar_DesignTimeLayout
        Me.CmbImgModeTaskPar.DisabledBackColor = System.Drawing.Color.White
        Me.CmbImgModeTaskPar.DisplayMember = "DescMode"
        Me.CmbImgModeTaskPar.Location = New System.Drawing.Point(99, 64)
        Me.CmbImgModeTaskPar.Name = "CmbImgModeTaskPar"
        Me.CmbImgModeTaskPar.SelectedIndex = -1
        Me.CmbImgModeTaskPar.SelectedItem = Nothing
        Me.CmbImgModeTaskPar.Size = New System.Drawing.Size(333, 21)
        Me.CmbImgModeTaskPar.TabIndex = 18
        Me.CmbImgModeTaskPar.ValueMember = "Mode"
        '
        'LblImgModeTaskpar
        '
        Me.LblImgModeTaskpar.Location = New System.Drawing.Point(5, 68)
        Me.LblImgModeTaskpar.Name = "LblImgModeTaskpar"
        Me.LblImgModeTaskpar.Size = New System.Drawing.Size(85, 13)
        Me.LblImgModeTaskpar.TabIndex = 33
        Me.LblImgModeTaskpar.Text = "Modo Imagen"
        '
        'LbLTaskPar
        '
        Me.LbLTaskPar.Location = New System.Drawing.Point(5, 17)
        Me.LbLTaskPar.Name = "LbLTaskPar"
        Me.LbLTaskPar.Size = New System.Drawing.Size(94, 13)
        Me.LbLTaskPar.TabIndex = 25
        Me.LbLTaskPar.Text = "Color de Fondo"
        '
        'BtnTaskParColor
        '
        Me.BtnTaskParColor.Icon = CType(resources.GetObject("BtnTaskParColor.Icon"), System.Drawing.Icon)
        Me.BtnTaskParColor.Location = New System.Drawing.Point(99, 11)
        Me.BtnTaskParColor.Name = "BtnTaskParColor"
        Me.BtnTaskParColor.Size = New System.Drawing.Size(30, 23)
        Me.BtnTaskParColor.TabIndex = 14
        '
        'LblTaskParColor
        '
        Me.LblTaskParColor.AutoSize = False
        Me.LblTaskParColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTaskParColor.Location = New System.Drawing.Point(135, 11)
        Me.LblTaskParColor.Name = "LblTaskParColor"
        Me.LblTaskParColor.Size = New System.Drawing.Size(30, 23)
        Me.LblTaskParColor.TabIndex = 29
        '
        'PnlFuenteCitas
        '
        Me.PnlFuenteCitas.Controls.Add(Me.BtnMeetingFont)
        Me.PnlFuenteCitas.Controls.Add(Me.UlblFontMeetingName)
        Me.PnlFuenteCitas.Controls.Add(Me.UlblFontMeetingSize)
        Me.PnlFuenteCitas.Controls.Add(Me.LblMeetingColor)
        Me.PnlFuenteCitas.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlFuenteCitas.Location = New System.Drawing.Point(3, 17)
        Me.PnlFuenteCitas.Name = "PnlFuenteCitas"
        Me.PnlFuenteCitas.Size = New System.Drawing.Size(434, 31)
        Me.PnlFuenteCitas.TabIndex = 5
        '
        'BtnMeetingFont
        '
        Me.BtnMeetingFont.Icon = CType(resources.GetObject("BtnMeetingFont.Icon"), System.Drawing.Icon)
        Me.BtnMeetingFont.Location = New System.Drawing.Point(99, 3)
        Me.BtnMeetingFont.Name = "BtnMeetingFont"
        Me.BtnMeetingFont.Size = New System.Drawing.Size(30, 23)
        Me.BtnMeetingFont.TabIndex = 12
        '
        'UlblFontMeetingName
        '
        Me.UlblFontMeetingName.Location = New System.Drawing.Point(135, 4)
        Me.UlblFontMeetingName.Name = "UlblFontMeetingName"
        Me.UlblFontMeetingName.Size = New System.Drawing.Size(215, 22)
        Me.UlblFontMeetingName.TabIndex = 18
        '
        'UlblFontMeetingSize
        '
        Me.UlblFontMeetingSize.Location = New System.Drawing.Point(351, 4)
        Me.UlblFontMeetingSize.Name = "UlblFontMeetingSize"
        Me.UlblFontMeetingSize.Size = New System.Drawing.Size(45, 22)
        Me.UlblFontMeetingSize.TabIndex = 19
        '
        'LblMeetingColor
        '
        Me.LblMeetingColor.AutoSize = False
        Me.LblMeetingColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblMeetingColor.Location = New System.Drawing.Point(402, 4)
        Me.LblMeetingColor.Name = "LblMeetingColor"
        Me.LblMeetingColor.Size = New System.Drawing.Size(30, 23)
        Me.LblMeetingColor.TabIndex = 24
        '
        'FrmTextPie
        '
        Me.FrmTextPie.Controls.Add(Me.BtnPieBackColor)
        Me.FrmTextPie.Controls.Add(Me.LblPieBColor)
        Me.FrmTextPie.Controls.Add(Me.LblPieBackColor)
        Me.FrmTextPie.Controls.Add(Me.BtnDelImgPieSec)
        Me.FrmTextPie.Controls.Add(Me.BtnImgPieSecPreview)
        Me.FrmTextPie.Controls.Add(Me.LblImgPieSec)
        Me.FrmTextPie.Controls.Add(Me.TxtImgPieSec)
        Me.FrmTextPie.Controls.Add(Me.BtnImgPieSec)
        Me.FrmTextPie.Controls.Add(Me.CmbImgModePieSec)
        Me.FrmTextPie.Controls.Add(Me.LblImgModePieSec)
        Me.FrmTextPie.Controls.Add(Me.CmbPosicionPie)
        Me.FrmTextPie.Controls.Add(Me.LblPosicionPie)
        Me.FrmTextPie.Controls.Add(Me.LblPieColor)
        Me.FrmTextPie.Controls.Add(Me.TxtTituloPie)
        Me.FrmTextPie.Controls.Add(Me.LblTituloPie)
        Me.FrmTextPie.Controls.Add(Me.UlblFontPieSize)
        Me.FrmTextPie.Controls.Add(Me.ULblFontPieName)
        Me.FrmTextPie.Controls.Add(Me.BtnPieFont)
        Me.FrmTextPie.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmTextPie.Location = New System.Drawing.Point(0, 71)
        Me.FrmTextPie.Name = "FrmTextPie"
        Me.FrmTextPie.Size = New System.Drawing.Size(440, 191)
        Me.FrmTextPie.TabIndex = 6
        Me.FrmTextPie.TabStop = False
        Me.FrmTextPie.Text = "Pie Secundario"
        '
        'BtnPieBackColor
        '
        Me.BtnPieBackColor.Icon = CType(resources.GetObject("BtnPieBackColor.Icon"), System.Drawing.Icon)
        Me.BtnPieBackColor.Location = New System.Drawing.Point(106, 80)
        Me.BtnPieBackColor.Name = "BtnPieBackColor"
        Me.BtnPieBackColor.Size = New System.Drawing.Size(30, 23)
        Me.BtnPieBackColor.TabIndex = 9
        '
        'LblPieBColor
        '
        Me.LblPieBColor.AutoSize = False
        Me.LblPieBColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieBColor.Location = New System.Drawing.Point(145, 80)
        Me.LblPieBColor.Name = "LblPieBColor"
        Me.LblPieBColor.Size = New System.Drawing.Size(30, 23)
        Me.LblPieBColor.TabIndex = 45
        '
        'LblPieBackColor
        '
        Me.LblPieBackColor.Location = New System.Drawing.Point(6, 86)
        Me.LblPieBackColor.Name = "LblPieBackColor"
        Me.LblPieBackColor.Size = New System.Drawing.Size(94, 13)
        Me.LblPieBackColor.TabIndex = 43
        Me.LblPieBackColor.Text = "Color de Fondo"
        '
        'BtnDelImgPieSec
        '
        Me.BtnDelImgPieSec.Icon = CType(resources.GetObject("BtnDelImgPieSec.Icon"), System.Drawing.Icon)
        Me.BtnDelImgPieSec.Location = New System.Drawing.Point(370, 130)
        Me.BtnDelImgPieSec.Name = "BtnDelImgPieSec"
        Me.BtnDelImgPieSec.Size = New System.Drawing.Size(30, 23)
        Me.BtnDelImgPieSec.TabIndex = 13
        '
        'BtnImgPieSecPreview
        '
        Me.BtnImgPieSecPreview.Icon = CType(resources.GetObject("BtnImgPieSecPreview.Icon"), System.Drawing.Icon)
        Me.BtnImgPieSecPreview.Location = New System.Drawing.Point(405, 130)
        Me.BtnImgPieSecPreview.Name = "BtnImgPieSecPreview"
        Me.BtnImgPieSecPreview.Size = New System.Drawing.Size(30, 23)
        Me.BtnImgPieSecPreview.TabIndex = 14
        '
        'LblImgPieSec
        '
        Me.LblImgPieSec.Location = New System.Drawing.Point(6, 136)
        Me.LblImgPieSec.Name = "LblImgPieSec"
        Me.LblImgPieSec.Size = New System.Drawing.Size(51, 13)
        Me.LblImgPieSec.TabIndex = 31
        Me.LblImgPieSec.Text = "Imagen"
        '
        'TxtImgPieSec
        '
        Me.TxtImgPieSec.DisabledBackColor = System.Drawing.Color.White
        Me.TxtImgPieSec.Location = New System.Drawing.Point(106, 132)
        Me.TxtImgPieSec.Name = "TxtImgPieSec"
        Me.TxtImgPieSec.ReadOnly = True
        Me.TxtImgPieSec.Size = New System.Drawing.Size(222, 21)
        Me.TxtImgPieSec.TabIndex = 11
        '
        'BtnImgPieSec
        '
        Me.BtnImgPieSec.Icon = CType(resources.GetObject("BtnImgPieSec.Icon"), System.Drawing.Icon)
        Me.BtnImgPieSec.Location = New System.Drawing.Point(334, 130)
        Me.BtnImgPieSec.Name = "BtnImgPieSec"
        Me.BtnImgPieSec.Size = New System.Drawing.Size(30, 23)
        Me.BtnImgPieSec.TabIndex = 12
        '
        'CmbImgModePieSec
        '
        Me.CmbImgModePieSec.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbImgModePieSec_DesignTimeLayout.LayoutString = resources.GetString("CmbImgModePieSec_DesignTimeLayout.LayoutString")
        Me.CmbImgModePieSec.DesignTimeLayout = CmbImgModePieSec_DesignTimeLayout
        Me.CmbImgModePieSec.DisabledBackColor = System.Drawing.Color.White
        Me.CmbImgModePieSec.DisplayMember = "DescMode"
        Me.CmbImgModePieSec.Location = New System.Drawing.Point(106, 157)
        Me.CmbImgModePieSec.Name = "CmbImgModePieSec"
        Me.CmbImgModePieSec.SelectedIndex = -1
        Me.CmbImgModePieSec.SelectedItem = Nothing
        Me.CmbImgModePieSec.Size = New System.Drawing.Size(329, 21)
        Me.CmbImgModePieSec.TabIndex = 15
        Me.CmbImgModePieSec.ValueMember = "Mode"
        '
        'LblImgModePieSec
        '
        Me.LblImgModePieSec.Location = New System.Drawing.Point(6, 161)
        Me.LblImgModePieSec.Name = "LblImgModePieSec"
        Me.LblImgModePieSec.Size = New System.Drawing.Size(85, 13)
        Me.LblImgModePieSec.TabIndex = 30
        Me.LblImgModePieSec.Text = "Modo Imagen"
        '
        'CmbPosicionPie
        '
        Me.CmbPosicionPie.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbPosicionPie_DesignTimeLayout.LayoutString = resources.GetString("CmbPosicionPie_DesignTimeLayout.LayoutString")
        Me.CmbPosicionPie.DesignTimeLayout = CmbPosicionPie_DesignTimeLayout
        Me.CmbPosicionPie.DisabledBackColor = System.Drawing.Color.White
        Me.CmbPosicionPie.DisplayMember = "DescPosition"
        Me.CmbPosicionPie.Location = New System.Drawing.Point(106, 108)
        Me.CmbPosicionPie.Name = "CmbPosicionPie"
        Me.CmbPosicionPie.SelectedIndex = -1
        Me.CmbPosicionPie.SelectedItem = Nothing
        Me.CmbPosicionPie.Size = New System.Drawing.Size(329, 21)
        Me.CmbPosicionPie.TabIndex = 10
        Me.CmbPosicionPie.ValueMember = "Position"
        '
        'LblPosicionPie
        '
        Me.LblPosicionPie.Location = New System.Drawing.Point(6, 112)
        Me.LblPosicionPie.Name = "LblPosicionPie"
        Me.LblPosicionPie.Size = New System.Drawing.Size(89, 13)
        Me.LblPosicionPie.TabIndex = 24
        Me.LblPosicionPie.Text = "Posición Texto"
        '
        'LblPieColor
        '
        Me.LblPieColor.AutoSize = False
        Me.LblPieColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieColor.Location = New System.Drawing.Point(405, 52)
        Me.LblPieColor.Name = "LblPieColor"
        Me.LblPieColor.Size = New System.Drawing.Size(30, 23)
        Me.LblPieColor.TabIndex = 23
        '
        'TxtTituloPie
        '
        Me.TxtTituloPie.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTituloPie.Location = New System.Drawing.Point(106, 22)
        Me.TxtTituloPie.Name = "TxtTituloPie"
        Me.TxtTituloPie.Size = New System.Drawing.Size(329, 21)
        Me.TxtTituloPie.TabIndex = 7
        '
        'LblTituloPie
        '
        Me.LblTituloPie.Location = New System.Drawing.Point(6, 26)
        Me.LblTituloPie.Name = "LblTituloPie"
        Me.LblTituloPie.Size = New System.Drawing.Size(38, 13)
        Me.LblTituloPie.TabIndex = 15
        Me.LblTituloPie.Text = "Título"
        '
        'UlblFontPieSize
        '
        Me.UlblFontPieSize.Location = New System.Drawing.Point(352, 52)
        Me.UlblFontPieSize.Name = "UlblFontPieSize"
        Me.UlblFontPieSize.Size = New System.Drawing.Size(48, 22)
        Me.UlblFontPieSize.TabIndex = 2
        '
        'ULblFontPieName
        '
        Me.ULblFontPieName.Location = New System.Drawing.Point(142, 52)
        Me.ULblFontPieName.Name = "ULblFontPieName"
        Me.ULblFontPieName.Size = New System.Drawing.Size(204, 22)
        Me.ULblFontPieName.TabIndex = 1
        '
        'BtnPieFont
        '
        Me.BtnPieFont.Icon = CType(resources.GetObject("BtnPieFont.Icon"), System.Drawing.Icon)
        Me.BtnPieFont.Location = New System.Drawing.Point(106, 51)
        Me.BtnPieFont.Name = "BtnPieFont"
        Me.BtnPieFont.Size = New System.Drawing.Size(30, 23)
        Me.BtnPieFont.TabIndex = 8
        '
        'ColorDiag
        '
        Me.ColorDiag.SolidColorOnly = True
        '
        'TbcOptions
        '
        Me.TbcOptions.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TbcOptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbcOptions.Location = New System.Drawing.Point(0, 0)
        Me.TbcOptions.Name = "TbcOptions"
        Me.TbcOptions.Size = New System.Drawing.Size(442, 524)
        Me.TbcOptions.TabIndex = 21
        Me.TbcOptions.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UITbPageCabecera, Me.UITbPageCita, Me.UITbPagePie})
        Me.TbcOptions.UseThemes = True
        '
        'UITbPageCabecera
        '
        Me.UITbPageCabecera.Controls.Add(Me.FrmTextCab)
        Me.UITbPageCabecera.Controls.Add(Me.FrmCabecera)
        Me.UITbPageCabecera.Key = "TbPageCabecera"
        Me.UITbPageCabecera.Location = New System.Drawing.Point(1, 21)
        Me.UITbPageCabecera.Name = "UITbPageCabecera"
        Me.UITbPageCabecera.Size = New System.Drawing.Size(440, 447)
        Me.UITbPageCabecera.TabStop = True
        Me.UITbPageCabecera.Text = "Cabecera"
        '
        'UITbPageCita
        '
        Me.UITbPageCita.Controls.Add(Me.FrmFontMeeting)
        Me.UITbPageCita.Controls.Add(Me.FrmCitas)
        Me.UITbPageCita.Key = "TbPageCita"
        Me.UITbPageCita.Location = New System.Drawing.Point(1, 21)
        Me.UITbPageCita.Name = "UITbPageCita"
        Me.UITbPageCita.Size = New System.Drawing.Size(440, 502)
        Me.UITbPageCita.TabStop = True
        Me.UITbPageCita.Text = "Citas"
        '
        'UITbPagePie
        '
        Me.UITbPagePie.Controls.Add(Me.FrmTextPie)
        Me.UITbPagePie.Controls.Add(Me.FrmPie)
        Me.UITbPagePie.Key = "TbPagePie"
        Me.UITbPagePie.Location = New System.Drawing.Point(1, 21)
        Me.UITbPagePie.Name = "UITbPagePie"
        Me.UITbPagePie.Size = New System.Drawing.Size(440, 447)
        Me.UITbPagePie.TabStop = True
        Me.UITbPagePie.Text = "Pie"
        '
        'FrmPie
        '
        Me.FrmPie.Controls.Add(Me.BtnDelImgPiePrin)
        Me.FrmPie.Controls.Add(Me.BtnImgPiePrinPreview)
        Me.FrmPie.Controls.Add(Me.CmbImgModePiePrin)
        Me.FrmPie.Controls.Add(Me.LblImgModePiePrin)
        Me.FrmPie.Controls.Add(Me.LblImgPiePrin)
        Me.FrmPie.Controls.Add(Me.TxtImgPiePrin)
        Me.FrmPie.Controls.Add(Me.BtnImgPiePrin)
        Me.FrmPie.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmPie.Location = New System.Drawing.Point(0, 0)
        Me.FrmPie.Name = "FrmPie"
        Me.FrmPie.Size = New System.Drawing.Size(440, 71)
        Me.FrmPie.TabIndex = 0
        Me.FrmPie.TabStop = False
        Me.FrmPie.Text = "Pie Principal"
        '
        'BtnDelImgPiePrin
        '
        Me.BtnDelImgPiePrin.Icon = CType(resources.GetObject("BtnDelImgPiePrin.Icon"), System.Drawing.Icon)
        Me.BtnDelImgPiePrin.Location = New System.Drawing.Point(370, 11)
        Me.BtnDelImgPiePrin.Name = "BtnDelImgPiePrin"
        Me.BtnDelImgPiePrin.Size = New System.Drawing.Size(30, 23)
        Me.BtnDelImgPiePrin.TabIndex = 3
        '
        'BtnImgPiePrinPreview
        '
        Me.BtnImgPiePrinPreview.Icon = CType(resources.GetObject("BtnImgPiePrinPreview.Icon"), System.Drawing.Icon)
        Me.BtnImgPiePrinPreview.Location = New System.Drawing.Point(405, 11)
        Me.BtnImgPiePrinPreview.Name = "BtnImgPiePrinPreview"
        Me.BtnImgPiePrinPreview.Size = New System.Drawing.Size(30, 23)
        Me.BtnImgPiePrinPreview.TabIndex = 4
        '
        'CmbImgModePiePrin
        '
        Me.CmbImgModePiePrin.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbImgModePiePrin_DesignTimeLayout.LayoutString = resources.GetString("CmbImgModePiePrin_DesignTimeLayout.LayoutString")
        Me.CmbImgModePiePrin.DesignTimeLayout = CmbImgModePiePrin_DesignTimeLayout
        Me.CmbImgModePiePrin.DisabledBackColor = System.Drawing.Color.White
        Me.CmbImgModePiePrin.DisplayMember = "DescMode"
        Me.CmbImgModePiePrin.Location = New System.Drawing.Point(106, 38)
        Me.CmbImgModePiePrin.Name = "CmbImgModePiePrin"
        Me.CmbImgModePiePrin.SelectedIndex = -1
        Me.CmbImgModePiePrin.SelectedItem = Nothing
        Me.CmbImgModePiePrin.Size = New System.Drawing.Size(329, 21)
        Me.CmbImgModePiePrin.TabIndex = 5
        Me.CmbImgModePiePrin.ValueMember = "Mode"
        '
        'LblImgModePiePrin
        '
        Me.LblImgModePiePrin.Location = New System.Drawing.Point(6, 42)
        Me.LblImgModePiePrin.Name = "LblImgModePiePrin"
        Me.LblImgModePiePrin.Size = New System.Drawing.Size(85, 13)
        Me.LblImgModePiePrin.TabIndex = 11
        Me.LblImgModePiePrin.Text = "Modo Imagen"
        '
        'LblImgPiePrin
        '
        Me.LblImgPiePrin.Location = New System.Drawing.Point(6, 17)
        Me.LblImgPiePrin.Name = "LblImgPiePrin"
        Me.LblImgPiePrin.Size = New System.Drawing.Size(51, 13)
        Me.LblImgPiePrin.TabIndex = 10
        Me.LblImgPiePrin.Text = "Imagen"
        '
        'TxtImgPiePrin
        '
        Me.TxtImgPiePrin.DisabledBackColor = System.Drawing.Color.White
        Me.TxtImgPiePrin.Location = New System.Drawing.Point(106, 13)
        Me.TxtImgPiePrin.Name = "TxtImgPiePrin"
        Me.TxtImgPiePrin.ReadOnly = True
        Me.TxtImgPiePrin.Size = New System.Drawing.Size(222, 21)
        Me.TxtImgPiePrin.TabIndex = 1
        '
        'BtnImgPiePrin
        '
        Me.BtnImgPiePrin.Icon = CType(resources.GetObject("BtnImgPiePrin.Icon"), System.Drawing.Icon)
        Me.BtnImgPiePrin.Location = New System.Drawing.Point(334, 11)
        Me.BtnImgPiePrin.Name = "BtnImgPiePrin"
        Me.BtnImgPiePrin.Size = New System.Drawing.Size(30, 23)
        Me.BtnImgPiePrin.TabIndex = 2
        '
        'BtnDelImgNoCitas
        '
        Me.BtnDelImgNoCitas.Icon = CType(resources.GetObject("BtnDelImgNoCitas.Icon"), System.Drawing.Icon)
        Me.BtnDelImgNoCitas.Location = New System.Drawing.Point(366, 83)
        Me.BtnDelImgNoCitas.Name = "BtnDelImgNoCitas"
        Me.BtnDelImgNoCitas.Size = New System.Drawing.Size(30, 23)
        Me.BtnDelImgNoCitas.TabIndex = 6
        '
        'BtnImgNoCitasPreview
        '
        Me.BtnImgNoCitasPreview.Icon = CType(resources.GetObject("BtnImgNoCitasPreview.Icon"), System.Drawing.Icon)
        Me.BtnImgNoCitasPreview.Location = New System.Drawing.Point(402, 83)
        Me.BtnImgNoCitasPreview.Name = "BtnImgNoCitasPreview"
        Me.BtnImgNoCitasPreview.Size = New System.Drawing.Size(30, 23)
        Me.BtnImgNoCitasPreview.TabIndex = 7
        '
        'LblImgNoCitas
        '
        Me.LblImgNoCitas.Location = New System.Drawing.Point(4, 90)
        Me.LblImgNoCitas.Name = "LblImgNoCitas"
        Me.LblImgNoCitas.Size = New System.Drawing.Size(103, 13)
        Me.LblImgNoCitas.TabIndex = 52
        Me.LblImgNoCitas.Text = "Imagen No Citas"
        '
        'TxtImgSrcNoCitas
        '
        Me.TxtImgSrcNoCitas.DisabledBackColor = System.Drawing.Color.White
        Me.TxtImgSrcNoCitas.Location = New System.Drawing.Point(124, 86)
        Me.TxtImgSrcNoCitas.Name = "TxtImgSrcNoCitas"
        Me.TxtImgSrcNoCitas.ReadOnly = True
        Me.TxtImgSrcNoCitas.Size = New System.Drawing.Size(199, 21)
        Me.TxtImgSrcNoCitas.TabIndex = 4
        '
        'BtnImgNoCitas
        '
        Me.BtnImgNoCitas.Icon = CType(resources.GetObject("BtnImgNoCitas.Icon"), System.Drawing.Icon)
        Me.BtnImgNoCitas.Location = New System.Drawing.Point(331, 83)
        Me.BtnImgNoCitas.Name = "BtnImgNoCitas"
        Me.BtnImgNoCitas.Size = New System.Drawing.Size(30, 24)
        Me.BtnImgNoCitas.TabIndex = 5
        '
        'CmbImageModeNoCitas
        '
        Me.CmbImageModeNoCitas.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbImageModeNoCitas_DesignTimeLayout.LayoutString = resources.GetString("CmbImageModeNoCitas_DesignTimeLayout.LayoutString")
        Me.CmbImageModeNoCitas.DesignTimeLayout = CmbImageModeNoCitas_DesignTimeLayout
        Me.CmbImageModeNoCitas.DisabledBackColor = System.Drawing.Color.White
        Me.CmbImageModeNoCitas.DisplayMember = "DescMode"
        Me.CmbImageModeNoCitas.Location = New System.Drawing.Point(124, 113)
        Me.CmbImageModeNoCitas.Name = "CmbImageModeNoCitas"
        Me.CmbImageModeNoCitas.SelectedIndex = -1
        Me.CmbImageModeNoCitas.SelectedItem = Nothing
        Me.CmbImageModeNoCitas.Size = New System.Drawing.Size(307, 21)
        Me.CmbImageModeNoCitas.TabIndex = 8
        Me.CmbImageModeNoCitas.ValueMember = "Mode"
        '
        'LblImgModoNoCitas
        '
        Me.LblImgModoNoCitas.Location = New System.Drawing.Point(4, 117)
        Me.LblImgModoNoCitas.Name = "LblImgModoNoCitas"
        Me.LblImgModoNoCitas.Size = New System.Drawing.Size(85, 13)
        Me.LblImgModoNoCitas.TabIndex = 51
        Me.LblImgModoNoCitas.Text = "Modo Imagen"
        '
        'FrmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(442, 576)
        Me.Controls.Add(Me.TbcOptions)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Opciones Presentation Tasks"
        CType(Me.CmbImgModeBannerWel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbImgModeWel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbPosicionTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlButtons.ResumeLayout(False)
        CType(Me.CmbImgModeCont, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.CmbImgModeTaskImpar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbImgModeTaskPar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlFuenteCitas.ResumeLayout(False)
        CType(Me.CmbImgModePieSec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbPosicionPie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbcOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbcOptions.ResumeLayout(False)
        Me.UITbPageCabecera.ResumeLayout(False)
        Me.UITbPageCita.ResumeLayout(False)
        Me.UITbPagePie.ResumeLayout(False)
        CType(Me.CmbImgModePiePrin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbImageModeNoCitas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
