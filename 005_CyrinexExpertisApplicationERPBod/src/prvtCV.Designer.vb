Partial Class prvtCV

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents UITbFincas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GrdFincas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ChkBloqueoDatos As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents UiTabPage1 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GrdMunicipios As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents fraCartilla As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtHaT As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtHaB As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtMaxT As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtDclrdT As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtMaxB As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtDclrdB As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtEntrgdT As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtEntrgdB As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtExtT As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtExtB As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtDispT As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtDispB As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiNCartilla As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiNCartilla As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtHaTot As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtMaxTot As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtDclrdTot As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtEntrgdTot As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtExtTot As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtDispTot As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblTT As System.Windows.Forms.Label
    Friend WithEvents lblB As System.Windows.Forms.Label
    Friend WithEvents lblT As System.Windows.Forms.Label
    Friend WithEvents grxVariedades As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Tab1 As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents tbpTotales As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents tbpVariedades As Janus.Windows.UI.Tab.UITabPage

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GrdMunicipios_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim grxVariedades_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(prvtCV))
        Dim GrdFincas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        GrdFincas_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        GrdMunicipios_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.fraCartilla = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ChkBloqueoDatos = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.txtHaTot = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTT = New System.Windows.Forms.Label
        Me.txtDispTot = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtExtTot = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtEntrgdTot = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtDclrdTot = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtMaxTot = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiNCartilla = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiNCartilla = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDispB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtDispT = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtExtB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtExtT = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtEntrgdB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtEntrgdT = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtDclrdB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtMaxB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtDclrdT = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtMaxT = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtHaB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtHaT = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblB = New System.Windows.Forms.Label
        Me.lblT = New System.Windows.Forms.Label
        Me.grxVariedades = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Tab1 = New Cyrinex.Expertis.Engine.UI.Tab
        Me.tbpTotales = New Janus.Windows.UI.Tab.UITabPage
        Me.tbpVariedades = New Janus.Windows.UI.Tab.UITabPage
        Me.UITbFincas = New Janus.Windows.UI.Tab.UITabPage
        Me.GrdFincas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage
        Me.GrdMunicipios = New Cyrinex.Expertis.Engine.UI.Grid
        Me.fraCartilla.SuspendLayout()
        CType(Me.grxVariedades, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab1.SuspendLayout()
        Me.tbpTotales.SuspendLayout()
        Me.tbpVariedades.SuspendLayout()
        Me.UITbFincas.SuspendLayout()
        CType(Me.GrdFincas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage1.SuspendLayout()
        CType(Me.GrdMunicipios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fraCartilla
        '
        Me.fraCartilla.Controls.Add(Me.ChkBloqueoDatos)
        Me.fraCartilla.Controls.Add(Me.txtHaTot)
        Me.fraCartilla.Controls.Add(Me.lblTT)
        Me.fraCartilla.Controls.Add(Me.txtDispTot)
        Me.fraCartilla.Controls.Add(Me.txtExtTot)
        Me.fraCartilla.Controls.Add(Me.txtEntrgdTot)
        Me.fraCartilla.Controls.Add(Me.txtDclrdTot)
        Me.fraCartilla.Controls.Add(Me.txtMaxTot)
        Me.fraCartilla.Controls.Add(Me.lblfwiNCartilla)
        Me.fraCartilla.Controls.Add(Me.fwiNCartilla)
        Me.fraCartilla.Controls.Add(Me.txtDispB)
        Me.fraCartilla.Controls.Add(Me.txtDispT)
        Me.fraCartilla.Controls.Add(Me.txtExtB)
        Me.fraCartilla.Controls.Add(Me.txtExtT)
        Me.fraCartilla.Controls.Add(Me.txtEntrgdB)
        Me.fraCartilla.Controls.Add(Me.txtEntrgdT)
        Me.fraCartilla.Controls.Add(Me.txtDclrdB)
        Me.fraCartilla.Controls.Add(Me.txtMaxB)
        Me.fraCartilla.Controls.Add(Me.txtDclrdT)
        Me.fraCartilla.Controls.Add(Me.txtMaxT)
        Me.fraCartilla.Controls.Add(Me.txtHaB)
        Me.fraCartilla.Controls.Add(Me.txtHaT)
        Me.fraCartilla.Controls.Add(Me.Label8)
        Me.fraCartilla.Controls.Add(Me.Label7)
        Me.fraCartilla.Controls.Add(Me.Label6)
        Me.fraCartilla.Controls.Add(Me.Label5)
        Me.fraCartilla.Controls.Add(Me.Label4)
        Me.fraCartilla.Controls.Add(Me.Label3)
        Me.fraCartilla.Controls.Add(Me.lblB)
        Me.fraCartilla.Controls.Add(Me.lblT)
        Me.fraCartilla.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fraCartilla.Location = New System.Drawing.Point(0, 0)
        Me.fraCartilla.Name = "fraCartilla"
        Me.fraCartilla.Size = New System.Drawing.Size(274, 241)
        Me.fraCartilla.TabIndex = 6
        Me.fraCartilla.TabStop = False
        '
        'ChkBloqueoDatos
        '
        Me.ChkBloqueoDatos.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkBloqueoDatos.Location = New System.Drawing.Point(8, 215)
        Me.ChkBloqueoDatos.Name = "ChkBloqueoDatos"
        Me.ChkBloqueoDatos.Size = New System.Drawing.Size(104, 23)
        Me.ChkBloqueoDatos.TabIndex = 26
        Me.ChkBloqueoDatos.Text = "Bloqueado"
        '
        'txtHaTot
        '
        Me.txtHaTot.DecimalDigits = 4
        Me.txtHaTot.DisabledBackColor = System.Drawing.Color.White
        Me.txtHaTot.Location = New System.Drawing.Point(187, 56)
        Me.txtHaTot.Name = "txtHaTot"
        Me.txtHaTot.Size = New System.Drawing.Size(76, 21)
        Me.txtHaTot.TabIndex = 19
        '
        'lblTT
        '
        Me.lblTT.Location = New System.Drawing.Point(187, 40)
        Me.lblTT.Name = "lblTT"
        Me.lblTT.Size = New System.Drawing.Size(76, 21)
        Me.lblTT.TabIndex = 25
        Me.lblTT.Text = "Total"
        Me.lblTT.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtDispTot
        '
        Me.txtDispTot.DecimalDigits = 4
        Me.txtDispTot.DisabledBackColor = System.Drawing.Color.White
        Me.txtDispTot.Enabled = False
        Me.txtDispTot.Location = New System.Drawing.Point(187, 192)
        Me.txtDispTot.Name = "txtDispTot"
        Me.txtDispTot.Size = New System.Drawing.Size(76, 21)
        Me.txtDispTot.TabIndex = 24
        '
        'txtExtTot
        '
        Me.txtExtTot.DecimalDigits = 4
        Me.txtExtTot.DisabledBackColor = System.Drawing.Color.White
        Me.txtExtTot.Location = New System.Drawing.Point(187, 168)
        Me.txtExtTot.Name = "txtExtTot"
        Me.txtExtTot.Size = New System.Drawing.Size(76, 21)
        Me.txtExtTot.TabIndex = 23
        '
        'txtEntrgdTot
        '
        Me.txtEntrgdTot.DecimalDigits = 4
        Me.txtEntrgdTot.DisabledBackColor = System.Drawing.Color.White
        Me.txtEntrgdTot.Enabled = False
        Me.txtEntrgdTot.Location = New System.Drawing.Point(187, 136)
        Me.txtEntrgdTot.Name = "txtEntrgdTot"
        Me.txtEntrgdTot.Size = New System.Drawing.Size(76, 21)
        Me.txtEntrgdTot.TabIndex = 22
        Me.txtEntrgdTot.Visible = False
        '
        'txtDclrdTot
        '
        Me.txtDclrdTot.DecimalDigits = 4
        Me.txtDclrdTot.DisabledBackColor = System.Drawing.Color.White
        Me.txtDclrdTot.Enabled = False
        Me.txtDclrdTot.Location = New System.Drawing.Point(187, 112)
        Me.txtDclrdTot.Name = "txtDclrdTot"
        Me.txtDclrdTot.Size = New System.Drawing.Size(76, 21)
        Me.txtDclrdTot.TabIndex = 21
        '
        'txtMaxTot
        '
        Me.txtMaxTot.DecimalDigits = 4
        Me.txtMaxTot.DisabledBackColor = System.Drawing.Color.White
        Me.txtMaxTot.Location = New System.Drawing.Point(187, 80)
        Me.txtMaxTot.Name = "txtMaxTot"
        Me.txtMaxTot.Size = New System.Drawing.Size(76, 21)
        Me.txtMaxTot.TabIndex = 20
        '
        'lblfwiNCartilla
        '
        Me.lblfwiNCartilla.Location = New System.Drawing.Point(5, 16)
        Me.lblfwiNCartilla.Name = "lblfwiNCartilla"
        Me.lblfwiNCartilla.Size = New System.Drawing.Size(66, 13)
        Me.lblfwiNCartilla.TabIndex = 17
        Me.lblfwiNCartilla.Text = "Nº Cartilla"
        '
        'fwiNCartilla
        '
        Me.fwiNCartilla.DisabledBackColor = System.Drawing.Color.White
        Me.fwiNCartilla.Location = New System.Drawing.Point(79, 16)
        Me.fwiNCartilla.Name = "fwiNCartilla"
        Me.fwiNCartilla.Size = New System.Drawing.Size(184, 21)
        Me.fwiNCartilla.TabIndex = 18
        '
        'txtDispB
        '
        Me.txtDispB.DecimalDigits = 4
        Me.txtDispB.DisabledBackColor = System.Drawing.Color.White
        Me.txtDispB.Enabled = False
        Me.txtDispB.Location = New System.Drawing.Point(112, 192)
        Me.txtDispB.Name = "txtDispB"
        Me.txtDispB.Size = New System.Drawing.Size(72, 21)
        Me.txtDispB.TabIndex = 11
        '
        'txtDispT
        '
        Me.txtDispT.DecimalDigits = 4
        Me.txtDispT.DisabledBackColor = System.Drawing.Color.White
        Me.txtDispT.Enabled = False
        Me.txtDispT.Location = New System.Drawing.Point(37, 192)
        Me.txtDispT.Name = "txtDispT"
        Me.txtDispT.Size = New System.Drawing.Size(72, 21)
        Me.txtDispT.TabIndex = 10
        '
        'txtExtB
        '
        Me.txtExtB.DecimalDigits = 4
        Me.txtExtB.DisabledBackColor = System.Drawing.Color.White
        Me.txtExtB.Location = New System.Drawing.Point(112, 168)
        Me.txtExtB.Name = "txtExtB"
        Me.txtExtB.Size = New System.Drawing.Size(72, 21)
        Me.txtExtB.TabIndex = 9
        '
        'txtExtT
        '
        Me.txtExtT.DecimalDigits = 4
        Me.txtExtT.DisabledBackColor = System.Drawing.Color.White
        Me.txtExtT.Location = New System.Drawing.Point(37, 168)
        Me.txtExtT.Name = "txtExtT"
        Me.txtExtT.Size = New System.Drawing.Size(72, 21)
        Me.txtExtT.TabIndex = 8
        '
        'txtEntrgdB
        '
        Me.txtEntrgdB.DecimalDigits = 4
        Me.txtEntrgdB.DisabledBackColor = System.Drawing.Color.White
        Me.txtEntrgdB.Enabled = False
        Me.txtEntrgdB.Location = New System.Drawing.Point(112, 136)
        Me.txtEntrgdB.Name = "txtEntrgdB"
        Me.txtEntrgdB.Size = New System.Drawing.Size(72, 21)
        Me.txtEntrgdB.TabIndex = 7
        Me.txtEntrgdB.Visible = False
        '
        'txtEntrgdT
        '
        Me.txtEntrgdT.DecimalDigits = 4
        Me.txtEntrgdT.DisabledBackColor = System.Drawing.Color.White
        Me.txtEntrgdT.Enabled = False
        Me.txtEntrgdT.Location = New System.Drawing.Point(37, 136)
        Me.txtEntrgdT.Name = "txtEntrgdT"
        Me.txtEntrgdT.Size = New System.Drawing.Size(72, 21)
        Me.txtEntrgdT.TabIndex = 6
        Me.txtEntrgdT.Visible = False
        '
        'txtDclrdB
        '
        Me.txtDclrdB.DecimalDigits = 4
        Me.txtDclrdB.DisabledBackColor = System.Drawing.Color.White
        Me.txtDclrdB.Enabled = False
        Me.txtDclrdB.Location = New System.Drawing.Point(112, 112)
        Me.txtDclrdB.Name = "txtDclrdB"
        Me.txtDclrdB.Size = New System.Drawing.Size(72, 21)
        Me.txtDclrdB.TabIndex = 5
        '
        'txtMaxB
        '
        Me.txtMaxB.DecimalDigits = 4
        Me.txtMaxB.DisabledBackColor = System.Drawing.Color.White
        Me.txtMaxB.Location = New System.Drawing.Point(112, 80)
        Me.txtMaxB.Name = "txtMaxB"
        Me.txtMaxB.Size = New System.Drawing.Size(72, 21)
        Me.txtMaxB.TabIndex = 3
        '
        'txtDclrdT
        '
        Me.txtDclrdT.DecimalDigits = 4
        Me.txtDclrdT.DisabledBackColor = System.Drawing.Color.White
        Me.txtDclrdT.Enabled = False
        Me.txtDclrdT.Location = New System.Drawing.Point(37, 112)
        Me.txtDclrdT.Name = "txtDclrdT"
        Me.txtDclrdT.Size = New System.Drawing.Size(72, 21)
        Me.txtDclrdT.TabIndex = 4
        '
        'txtMaxT
        '
        Me.txtMaxT.DecimalDigits = 4
        Me.txtMaxT.DisabledBackColor = System.Drawing.Color.White
        Me.txtMaxT.Location = New System.Drawing.Point(37, 80)
        Me.txtMaxT.Name = "txtMaxT"
        Me.txtMaxT.Size = New System.Drawing.Size(72, 21)
        Me.txtMaxT.TabIndex = 2
        '
        'txtHaB
        '
        Me.txtHaB.DecimalDigits = 4
        Me.txtHaB.DisabledBackColor = System.Drawing.Color.White
        Me.txtHaB.Location = New System.Drawing.Point(112, 56)
        Me.txtHaB.Name = "txtHaB"
        Me.txtHaB.Size = New System.Drawing.Size(72, 21)
        Me.txtHaB.TabIndex = 1
        '
        'txtHaT
        '
        Me.txtHaT.DecimalDigits = 4
        Me.txtHaT.DisabledBackColor = System.Drawing.Color.White
        Me.txtHaT.Location = New System.Drawing.Point(37, 56)
        Me.txtHaT.Name = "txtHaT"
        Me.txtHaT.Size = New System.Drawing.Size(72, 21)
        Me.txtHaT.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(5, 192)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 21)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Disp"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(5, 168)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 21)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Ext"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(5, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 21)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Prev"
        Me.Label6.Visible = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(5, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 21)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Dclr"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(5, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 21)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Máx"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(5, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 21)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Has"
        '
        'lblB
        '
        Me.lblB.Location = New System.Drawing.Point(112, 40)
        Me.lblB.Name = "lblB"
        Me.lblB.Size = New System.Drawing.Size(72, 21)
        Me.lblB.TabIndex = 6
        Me.lblB.Text = "Blanca"
        Me.lblB.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblT
        '
        Me.lblT.Location = New System.Drawing.Point(37, 40)
        Me.lblT.Name = "lblT"
        Me.lblT.Size = New System.Drawing.Size(72, 21)
        Me.lblT.TabIndex = 7
        Me.lblT.Text = "Tinta"
        Me.lblT.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'grxVariedades
        '
        Me.grxVariedades.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.grxVariedades.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.grxVariedades.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Me.grxVariedades.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        Me.grxVariedades.ColumnAutoResize = True
        grxVariedades_DesignTimeLayout.LayoutString = resources.GetString("grxVariedades_DesignTimeLayout.LayoutString")
        Me.grxVariedades.DesignTimeLayout = grxVariedades_DesignTimeLayout
        Me.grxVariedades.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxVariedades.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextColumn
        Me.grxVariedades.EntityName = Nothing
        Me.grxVariedades.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grxVariedades.Location = New System.Drawing.Point(0, 0)
        Me.grxVariedades.Name = "grxVariedades"
        Me.grxVariedades.PrimaryDataFields = Nothing
        Me.grxVariedades.SecondaryDataFields = Nothing
        Me.grxVariedades.Size = New System.Drawing.Size(274, 241)
        Me.grxVariedades.TabIndex = 0
        Me.grxVariedades.ViewName = Nothing
        '
        'Tab1
        '
        Me.Tab1.BackColor = System.Drawing.SystemColors.Control
        Me.Tab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab1.Location = New System.Drawing.Point(0, 0)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.Size = New System.Drawing.Size(276, 263)
        Me.Tab1.TabIndex = 8
        Me.Tab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.tbpTotales, Me.tbpVariedades, Me.UITbFincas, Me.UiTabPage1})
        Me.Tab1.UseThemes = True
        '
        'tbpTotales
        '
        Me.tbpTotales.Controls.Add(Me.fraCartilla)
        Me.tbpTotales.Key = "Tot"
        Me.tbpTotales.Location = New System.Drawing.Point(1, 21)
        Me.tbpTotales.Name = "tbpTotales"
        Me.tbpTotales.Size = New System.Drawing.Size(274, 241)
        Me.tbpTotales.TabStop = True
        Me.tbpTotales.Text = "Totales"
        '
        'tbpVariedades
        '
        Me.tbpVariedades.Controls.Add(Me.grxVariedades)
        Me.tbpVariedades.Key = "Var"
        Me.tbpVariedades.Location = New System.Drawing.Point(1, 21)
        Me.tbpVariedades.Name = "tbpVariedades"
        Me.tbpVariedades.Size = New System.Drawing.Size(274, 241)
        Me.tbpVariedades.TabStop = True
        Me.tbpVariedades.Text = "Variedades"
        '
        'UITbFincas
        '
        Me.UITbFincas.Controls.Add(Me.GrdFincas)
        Me.UITbFincas.Key = "Finca"
        Me.UITbFincas.Location = New System.Drawing.Point(1, 21)
        Me.UITbFincas.Name = "UITbFincas"
        Me.UITbFincas.Size = New System.Drawing.Size(274, 241)
        Me.UITbFincas.TabStop = True
        Me.UITbFincas.Text = "Fincas"
        Me.UITbFincas.Visible = False
        '
        'GrdFincas
        '
        Me.GrdFincas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GrdFincas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GrdFincas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GrdFincas.ColumnAutoResize = True
        GrdFincas_DesignTimeLayout.LayoutString = resources.GetString("GrdFincas_DesignTimeLayout.LayoutString")
        Me.GrdFincas.DesignTimeLayout = GrdFincas_DesignTimeLayout
        Me.GrdFincas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdFincas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextColumn
        Me.GrdFincas.EntityName = Nothing
        Me.GrdFincas.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdFincas.Location = New System.Drawing.Point(0, 0)
        Me.GrdFincas.Name = "GrdFincas"
        Me.GrdFincas.PrimaryDataFields = Nothing
        Me.GrdFincas.SecondaryDataFields = Nothing
        Me.GrdFincas.Size = New System.Drawing.Size(274, 241)
        Me.GrdFincas.TabIndex = 0
        Me.GrdFincas.ViewName = Nothing
        '
        'UiTabPage1
        '
        Me.UiTabPage1.Controls.Add(Me.GrdMunicipios)
        Me.UiTabPage1.Key = "Municipio"
        Me.UiTabPage1.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.Size = New System.Drawing.Size(274, 241)
        Me.UiTabPage1.TabStop = True
        Me.UiTabPage1.Text = "Municipio"
        '
        'GrdMunicipios
        '
        Me.GrdMunicipios.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GrdMunicipios.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GrdMunicipios.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        GrdMunicipios_DesignTimeLayout.LayoutString = resources.GetString("GrdMunicipios_DesignTimeLayout.LayoutString")
        Me.GrdMunicipios.DesignTimeLayout = GrdMunicipios_DesignTimeLayout
        Me.GrdMunicipios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdMunicipios.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextColumn
        Me.GrdMunicipios.EntityName = Nothing
        Me.GrdMunicipios.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdMunicipios.Location = New System.Drawing.Point(0, 0)
        Me.GrdMunicipios.Name = "GrdMunicipios"
        Me.GrdMunicipios.PrimaryDataFields = Nothing
        Me.GrdMunicipios.SecondaryDataFields = Nothing
        Me.GrdMunicipios.Size = New System.Drawing.Size(274, 241)
        Me.GrdMunicipios.TabIndex = 1
        Me.GrdMunicipios.ViewName = Nothing
        '
        'prvtCV
        '
        Me.Controls.Add(Me.Tab1)
        Me.Name = "prvtCV"
        Me.Size = New System.Drawing.Size(276, 263)
        Me.fraCartilla.ResumeLayout(False)
        Me.fraCartilla.PerformLayout()
        CType(Me.grxVariedades, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab1.ResumeLayout(False)
        Me.tbpTotales.ResumeLayout(False)
        Me.tbpVariedades.ResumeLayout(False)
        Me.UITbFincas.ResumeLayout(False)
        CType(Me.GrdFincas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage1.ResumeLayout(False)
        CType(Me.GrdMunicipios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
