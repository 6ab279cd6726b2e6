Partial Class frmNuevo

#Region " Código generado por el Diseñador de Windows Forms "

    'required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblfwiRuta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PBotones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmbCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbOK As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblfwiContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTipo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents fwiDestino As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiEstructura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiEstructura As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents fwiRuta As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblcfwiArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents WLFrame2 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents WLFrame3 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents fwiOptPreSim As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiOptArticulo As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblArticuloDestino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents fwiContador As Cyrinex.Expertis.Engine.UI.AdvSearch

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
                Dim fwiTipo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
                Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNuevo))
                Dim fwiEstructura_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
                Dim fwiRuta_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
                Me.lblfwiRuta = New Cyrinex.Expertis.Engine.UI.Label()
                Me.PBotones = New Cyrinex.Expertis.Engine.UI.Panel()
                Me.cmbCancel = New Cyrinex.Expertis.Engine.UI.Button()
                Me.cmbOK = New Cyrinex.Expertis.Engine.UI.Button()
                Me.PCabecera = New Cyrinex.Expertis.Engine.UI.Panel()
                Me.lblfwiContador = New Cyrinex.Expertis.Engine.UI.Label()
                Me.fwiTipo = New Cyrinex.Expertis.Engine.UI.ComboBox()
                Me.fwiDestino = New Cyrinex.Expertis.Engine.UI.TextBox()
                Me.lblfwiEstructura = New Cyrinex.Expertis.Engine.UI.Label()
                Me.fwiEstructura = New Cyrinex.Expertis.Engine.UI.ComboBox()
                Me.fwiRuta = New Cyrinex.Expertis.Engine.UI.ComboBox()
                Me.lblcfwiArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
                Me.fwiArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
                Me.WLFrame2 = New Cyrinex.Expertis.Engine.UI.Frame()
                Me.lblArticuloDestino = New Cyrinex.Expertis.Engine.UI.Label()
                Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label()
                Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame()
                Me.fwiOptPreSim = New Cyrinex.Expertis.Engine.UI.RadioButton()
                Me.fwiOptArticulo = New Cyrinex.Expertis.Engine.UI.RadioButton()
                Me.WLFrame3 = New Cyrinex.Expertis.Engine.UI.Frame()
                Me.fwiContador = New Cyrinex.Expertis.Engine.UI.AdvSearch()
                Me.PBotones.SuspendLayout()
                Me.PCabecera.SuspendLayout()
                CType(Me.fwiTipo, System.ComponentModel.ISupportInitialize).BeginInit()
                CType(Me.fwiEstructura, System.ComponentModel.ISupportInitialize).BeginInit()
                CType(Me.fwiRuta, System.ComponentModel.ISupportInitialize).BeginInit()
                Me.WLFrame2.SuspendLayout()
                Me.WLFrame1.SuspendLayout()
                Me.WLFrame3.SuspendLayout()
                Me.SuspendLayout()
                '
                'lblfwiRuta
                '
                Me.lblfwiRuta.Location = New System.Drawing.Point(88, 80)
                Me.lblfwiRuta.Name = "lblfwiRuta"
                Me.lblfwiRuta.Size = New System.Drawing.Size(33, 13)
                Me.lblfwiRuta.TabIndex = 11
                Me.lblfwiRuta.Text = "Ruta"
                '
                'PBotones
                '
                Me.PBotones.Controls.Add(Me.cmbCancel)
                Me.PBotones.Controls.Add(Me.cmbOK)
                Me.PBotones.Dock = System.Windows.Forms.DockStyle.Bottom
                Me.PBotones.Location = New System.Drawing.Point(0, 253)
                Me.PBotones.Name = "PBotones"
                Me.PBotones.Size = New System.Drawing.Size(632, 48)
                Me.PBotones.TabIndex = 13
                '
                'cmbCancel
                '
                Me.cmbCancel.Location = New System.Drawing.Point(304, 8)
                Me.cmbCancel.Name = "cmbCancel"
                Me.cmbCancel.Size = New System.Drawing.Size(119, 30)
                Me.cmbCancel.TabIndex = 9
                Me.cmbCancel.Text = "Cancelar"
                '
                'cmbOK
                '
                Me.cmbOK.Location = New System.Drawing.Point(160, 8)
                Me.cmbOK.Name = "cmbOK"
                Me.cmbOK.Size = New System.Drawing.Size(119, 30)
                Me.cmbOK.TabIndex = 8
                Me.cmbOK.Text = "Aceptar"
                '
                'PCabecera
                '
                Me.PCabecera.Controls.Add(Me.lblfwiContador)
                Me.PCabecera.Controls.Add(Me.fwiTipo)
                Me.PCabecera.Controls.Add(Me.fwiDestino)
                Me.PCabecera.Controls.Add(Me.lblfwiEstructura)
                Me.PCabecera.Controls.Add(Me.fwiEstructura)
                Me.PCabecera.Controls.Add(Me.fwiRuta)
                Me.PCabecera.Controls.Add(Me.lblcfwiArticulo)
                Me.PCabecera.Controls.Add(Me.fwiArticulo)
                Me.PCabecera.Controls.Add(Me.WLFrame2)
                Me.PCabecera.Controls.Add(Me.WLFrame1)
                Me.PCabecera.Controls.Add(Me.WLFrame3)
                Me.PCabecera.Dock = System.Windows.Forms.DockStyle.Fill
                Me.PCabecera.Location = New System.Drawing.Point(0, 0)
                Me.PCabecera.Name = "PCabecera"
                Me.PCabecera.Size = New System.Drawing.Size(632, 253)
                Me.PCabecera.TabIndex = 14
                '
                'lblfwiContador
                '
                Me.lblfwiContador.Location = New System.Drawing.Point(368, 218)
                Me.lblfwiContador.Name = "lblfwiContador"
                Me.lblfwiContador.Size = New System.Drawing.Size(60, 13)
                Me.lblfwiContador.TabIndex = 19
                Me.lblfwiContador.Text = "Contador"
                '
                'fwiTipo
                '
                fwiTipo_DesignTimeLayout.LayoutString = resources.GetString("fwiTipo_DesignTimeLayout.LayoutString")
                Me.fwiTipo.DesignTimeLayout = fwiTipo_DesignTimeLayout
                Me.fwiTipo.DisabledBackColor = System.Drawing.Color.White
                Me.fwiTipo.Location = New System.Drawing.Point(136, 216)
                Me.fwiTipo.Name = "fwiTipo"
                Me.fwiTipo.SelectedIndex = -1
                Me.fwiTipo.SelectedItem = Nothing
                Me.fwiTipo.Size = New System.Drawing.Size(168, 21)
                Me.fwiTipo.TabIndex = 17
                '
                'fwiDestino
                '
                Me.fwiDestino.DisabledBackColor = System.Drawing.Color.White
                Me.fwiDestino.Location = New System.Drawing.Point(136, 101)
                Me.fwiDestino.Name = "fwiDestino"
                Me.fwiDestino.Size = New System.Drawing.Size(211, 21)
                Me.fwiDestino.TabIndex = 14
                '
                'lblfwiEstructura
                '
                Me.lblfwiEstructura.Location = New System.Drawing.Point(64, 161)
                Me.lblfwiEstructura.Name = "lblfwiEstructura"
                Me.lblfwiEstructura.Size = New System.Drawing.Size(65, 13)
                Me.lblfwiEstructura.TabIndex = 23
                Me.lblfwiEstructura.Text = "Estructura"
                '
                'fwiEstructura
                '
                fwiEstructura_DesignTimeLayout.LayoutString = resources.GetString("fwiEstructura_DesignTimeLayout.LayoutString")
                Me.fwiEstructura.DesignTimeLayout = fwiEstructura_DesignTimeLayout
                Me.fwiEstructura.DisabledBackColor = System.Drawing.Color.White
                Me.fwiEstructura.Enabled = False
                Me.fwiEstructura.Location = New System.Drawing.Point(136, 159)
                Me.fwiEstructura.Name = "fwiEstructura"
                Me.fwiEstructura.SelectedIndex = -1
                Me.fwiEstructura.SelectedItem = Nothing
                Me.fwiEstructura.Size = New System.Drawing.Size(100, 21)
                Me.fwiEstructura.TabIndex = 16
                '
                'fwiRuta
                '
                fwiRuta_DesignTimeLayout.LayoutString = resources.GetString("fwiRuta_DesignTimeLayout.LayoutString")
                Me.fwiRuta.DesignTimeLayout = fwiRuta_DesignTimeLayout
                Me.fwiRuta.DisabledBackColor = System.Drawing.Color.White
                Me.fwiRuta.Enabled = False
                Me.fwiRuta.Location = New System.Drawing.Point(136, 130)
                Me.fwiRuta.Name = "fwiRuta"
                Me.fwiRuta.SelectedIndex = -1
                Me.fwiRuta.SelectedItem = Nothing
                Me.fwiRuta.Size = New System.Drawing.Size(100, 21)
                Me.fwiRuta.TabIndex = 15
                '
                'lblcfwiArticulo
                '
                Me.lblcfwiArticulo.Location = New System.Drawing.Point(264, 72)
                Me.lblcfwiArticulo.Name = "lblcfwiArticulo"
                Me.lblcfwiArticulo.Size = New System.Drawing.Size(344, 21)
                Me.lblcfwiArticulo.TabIndex = 26
                '
                'fwiArticulo
                '
                Me.fwiArticulo.DisabledBackColor = System.Drawing.Color.White
                Me.fwiArticulo.Location = New System.Drawing.Point(136, 72)
                Me.fwiArticulo.Name = "fwiArticulo"
                Me.fwiArticulo.Size = New System.Drawing.Size(120, 23)
                Me.fwiArticulo.TabIndex = 13
                '
                'WLFrame2
                '
                Me.WLFrame2.Controls.Add(Me.lblArticuloDestino)
                Me.WLFrame2.Controls.Add(Me.lblArticulo)
                Me.WLFrame2.Controls.Add(Me.lblfwiRuta)
                Me.WLFrame2.Location = New System.Drawing.Point(8, 56)
                Me.WLFrame2.Name = "WLFrame2"
                Me.WLFrame2.Size = New System.Drawing.Size(616, 136)
                Me.WLFrame2.TabIndex = 24
                Me.WLFrame2.TabStop = False
                '
                'lblArticuloDestino
                '
                Me.lblArticuloDestino.Location = New System.Drawing.Point(24, 48)
                Me.lblArticuloDestino.Name = "lblArticuloDestino"
                Me.lblArticuloDestino.Size = New System.Drawing.Size(97, 13)
                Me.lblArticuloDestino.TabIndex = 13
                Me.lblArticuloDestino.Text = "Artículo Destino"
                '
                'lblArticulo
                '
                Me.lblArticulo.Location = New System.Drawing.Point(72, 16)
                Me.lblArticulo.Name = "lblArticulo"
                Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
                Me.lblArticulo.TabIndex = 12
                Me.lblArticulo.Text = "Artículo"
                '
                'WLFrame1
                '
                Me.WLFrame1.Controls.Add(Me.fwiOptPreSim)
                Me.WLFrame1.Controls.Add(Me.fwiOptArticulo)
                Me.WLFrame1.Location = New System.Drawing.Point(8, 8)
                Me.WLFrame1.Name = "WLFrame1"
                Me.WLFrame1.Size = New System.Drawing.Size(616, 48)
                Me.WLFrame1.TabIndex = 22
                Me.WLFrame1.TabStop = False
                Me.WLFrame1.Text = "Crear Nueva Versión a partir de ..."
                '
                'fwiOptPreSim
                '
                Me.fwiOptPreSim.Location = New System.Drawing.Point(331, 18)
                Me.fwiOptPreSim.Name = "fwiOptPreSim"
                Me.fwiOptPreSim.Size = New System.Drawing.Size(189, 19)
                Me.fwiOptPreSim.TabIndex = 23
                Me.fwiOptPreSim.Text = "Presupuestos o Simulaciones"
                '
                'fwiOptArticulo
                '
                Me.fwiOptArticulo.Location = New System.Drawing.Point(144, 18)
                Me.fwiOptArticulo.Name = "fwiOptArticulo"
                Me.fwiOptArticulo.Size = New System.Drawing.Size(136, 19)
                Me.fwiOptArticulo.TabIndex = 22
                Me.fwiOptArticulo.Text = "Artículos existentes"
                '
                'WLFrame3
                '
                Me.WLFrame3.Controls.Add(Me.fwiContador)
                Me.WLFrame3.Location = New System.Drawing.Point(8, 192)
                Me.WLFrame3.Name = "WLFrame3"
                Me.WLFrame3.Size = New System.Drawing.Size(616, 56)
                Me.WLFrame3.TabIndex = 25
                Me.WLFrame3.TabStop = False
                Me.WLFrame3.Text = "Crear como ..."
                '
                'fwiContador
                '
                Me.fwiContador.DisabledBackColor = System.Drawing.Color.White
                Me.fwiContador.EntityName = "EntidadContador"
                Me.fwiContador.Location = New System.Drawing.Point(424, 24)
                Me.fwiContador.Name = "fwiContador"
                Me.fwiContador.SecondaryDataFields = "IDContador"
                Me.fwiContador.Size = New System.Drawing.Size(120, 23)
                Me.fwiContador.TabIndex = 0
                Me.fwiContador.ViewName = "tbEntidadContador"
                '
                'frmNuevo
                '
                Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
                Me.ClientSize = New System.Drawing.Size(632, 301)
                Me.Controls.Add(Me.PCabecera)
                Me.Controls.Add(Me.PBotones)
                Me.Name = "frmNuevo"
                Me.Text = "Copia de artículos para simulación y presupuestos"
                Me.PBotones.ResumeLayout(False)
                Me.PCabecera.ResumeLayout(False)
                Me.PCabecera.PerformLayout()
                CType(Me.fwiTipo, System.ComponentModel.ISupportInitialize).EndInit()
                CType(Me.fwiEstructura, System.ComponentModel.ISupportInitialize).EndInit()
                CType(Me.fwiRuta, System.ComponentModel.ISupportInitialize).EndInit()
                Me.WLFrame2.ResumeLayout(False)
                Me.WLFrame2.PerformLayout()
                Me.WLFrame1.ResumeLayout(False)
                Me.WLFrame3.ResumeLayout(False)
                Me.WLFrame3.PerformLayout()
                Me.ResumeLayout(False)

        End Sub
#End Region

End Class
