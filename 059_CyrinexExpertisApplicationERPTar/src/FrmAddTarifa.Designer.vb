Option Strict Off
Option Explicit On
Partial Class FrmAddTarifa
    Inherits Cyrinex.Expertis.Engine.UI.FormBase
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents ChkSobreescribirTar As Cyrinex.Expertis.Engine.UI.CheckBox
	Friend WithEvents TxtTarifa As Cyrinex.Expertis.Engine.UI.TextBox
	Friend WithEvents LblTarifa As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents AdvTarifaOld As Cyrinex.Expertis.Engine.UI.AdvSearch
	Friend WithEvents LblTarifaOld As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents TxtDescripcionNew As Cyrinex.Expertis.Engine.UI.TextBox
	Friend WithEvents LblDescripcionNew As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrmTarifa As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
	Friend WithEvents FrmCriteriosApli As Cyrinex.Expertis.Engine.UI.Frame
	Friend WithEvents LblTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbTipo As Cyrinex.Expertis.Engine.UI.ComboBox
	Friend WithEvents LblSubFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbSubFamilia As Cyrinex.Expertis.Engine.UI.ComboBox
	Friend WithEvents LblFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbFamilia As Cyrinex.Expertis.Engine.UI.ComboBox
	Friend WithEvents FrmCalculos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents NtbPrecio As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblPrecio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblPVP As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDto1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDto2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDto3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbDto1 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbPVP As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbDto2 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ChkActivo As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents NtbDto3 As Cyrinex.Expertis.Engine.UI.NumericTextBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim CmbTipo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAddTarifa))
        Dim CmbSubFamilia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbFamilia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.TxtTarifa = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblTarifa = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvTarifaOld = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblTarifaOld = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtDescripcionNew = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblDescripcionNew = New Cyrinex.Expertis.Engine.UI.Label()
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.FrmCriteriosApli = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.LblTipo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbTipo = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblSubFamilia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbSubFamilia = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblFamilia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbFamilia = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.FrmCalculos = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.NtbPrecio = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.LblPrecio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblDto1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblDto2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblDto3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbDto1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.NtbPVP = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.NtbDto2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.NtbDto3 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FrmTarifa = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.ChkSobreescribirTar = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.ChkActivo = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.FrmCriteriosApli.SuspendLayout()
        CType(Me.CmbTipo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbSubFamilia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbFamilia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmCalculos.SuspendLayout()
        Me.FrmTarifa.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtTarifa
        '
        Me.TxtTarifa.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTarifa.Enabled = False
        Me.TxtTarifa.Location = New System.Drawing.Point(104, 16)
        Me.TxtTarifa.Name = "TxtTarifa"
        Me.TxtTarifa.Size = New System.Drawing.Size(136, 21)
        Me.TxtTarifa.TabIndex = 2
        '
        'LblTarifa
        '
        Me.LblTarifa.Location = New System.Drawing.Point(8, 16)
        Me.LblTarifa.Name = "LblTarifa"
        Me.LblTarifa.Size = New System.Drawing.Size(39, 13)
        Me.LblTarifa.TabIndex = 0
        Me.LblTarifa.Text = "Tarifa"
        '
        'AdvTarifaOld
        '
        Me.AdvTarifaOld.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTarifaOld.EntityName = "Tarifa"
        Me.AdvTarifaOld.Location = New System.Drawing.Point(104, 40)
        Me.AdvTarifaOld.Name = "AdvTarifaOld"
        Me.AdvTarifaOld.SecondaryDataFields = "IDTarifa"
        Me.AdvTarifaOld.Size = New System.Drawing.Size(136, 23)
        Me.AdvTarifaOld.TabIndex = 3
        Me.AdvTarifaOld.ViewName = "tbMaestroTarifa"
        '
        'LblTarifaOld
        '
        Me.LblTarifaOld.Location = New System.Drawing.Point(8, 40)
        Me.LblTarifaOld.Name = "LblTarifaOld"
        Me.LblTarifaOld.Size = New System.Drawing.Size(81, 13)
        Me.LblTarifaOld.TabIndex = 15
        Me.LblTarifaOld.Text = "Tarifa Origen"
        '
        'TxtDescripcionNew
        '
        Me.TxtDescripcionNew.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescripcionNew.Location = New System.Drawing.Point(8, 80)
        Me.TxtDescripcionNew.Name = "TxtDescripcionNew"
        Me.TxtDescripcionNew.Size = New System.Drawing.Size(235, 21)
        Me.TxtDescripcionNew.TabIndex = 4
        '
        'LblDescripcionNew
        '
        Me.LblDescripcionNew.Location = New System.Drawing.Point(8, 64)
        Me.LblDescripcionNew.Name = "LblDescripcionNew"
        Me.LblDescripcionNew.Size = New System.Drawing.Size(73, 13)
        Me.LblDescripcionNew.TabIndex = 17
        Me.LblDescripcionNew.Text = "Descripción"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(305, 226)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(89, 32)
        Me.BtnAceptar.TabIndex = 16
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(414, 226)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(89, 32)
        Me.BtnCancelar.TabIndex = 17
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'FrmCriteriosApli
        '
        Me.FrmCriteriosApli.Controls.Add(Me.ChkActivo)
        Me.FrmCriteriosApli.Controls.Add(Me.LblTipo)
        Me.FrmCriteriosApli.Controls.Add(Me.CmbTipo)
        Me.FrmCriteriosApli.Controls.Add(Me.LblSubFamilia)
        Me.FrmCriteriosApli.Controls.Add(Me.CmbSubFamilia)
        Me.FrmCriteriosApli.Controls.Add(Me.LblFamilia)
        Me.FrmCriteriosApli.Controls.Add(Me.CmbFamilia)
        Me.FrmCriteriosApli.Location = New System.Drawing.Point(8, 136)
        Me.FrmCriteriosApli.Name = "FrmCriteriosApli"
        Me.FrmCriteriosApli.Size = New System.Drawing.Size(248, 122)
        Me.FrmCriteriosApli.TabIndex = 6
        Me.FrmCriteriosApli.TabStop = False
        Me.FrmCriteriosApli.Text = "Criterios de Aplicación"
        '
        'LblTipo
        '
        Me.LblTipo.Location = New System.Drawing.Point(14, 20)
        Me.LblTipo.Name = "LblTipo"
        Me.LblTipo.Size = New System.Drawing.Size(31, 13)
        Me.LblTipo.TabIndex = 29
        Me.LblTipo.Text = "Tipo"
        '
        'CmbTipo
        '
        CmbTipo_DesignTimeLayout.LayoutString = resources.GetString("CmbTipo_DesignTimeLayout.LayoutString")
        Me.CmbTipo.DesignTimeLayout = CmbTipo_DesignTimeLayout
        Me.CmbTipo.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipo.DisplayMember = "IDTipo"
        Me.CmbTipo.EntityName = "TipoArticulo"
        Me.CmbTipo.Location = New System.Drawing.Point(89, 21)
        Me.CmbTipo.Name = "CmbTipo"
        Me.CmbTipo.SecondaryDataFields = "IDTipo"
        Me.CmbTipo.SelectedIndex = -1
        Me.CmbTipo.SelectedItem = Nothing
        Me.CmbTipo.Size = New System.Drawing.Size(136, 21)
        Me.CmbTipo.TabIndex = 7
        Me.CmbTipo.ValueMember = "IDTipo"
        '
        'LblSubFamilia
        '
        Me.LblSubFamilia.Location = New System.Drawing.Point(14, 67)
        Me.LblSubFamilia.Name = "LblSubFamilia"
        Me.LblSubFamilia.Size = New System.Drawing.Size(68, 13)
        Me.LblSubFamilia.TabIndex = 33
        Me.LblSubFamilia.Text = "SubFamilia"
        '
        'CmbSubFamilia
        '
        CmbSubFamilia_DesignTimeLayout.LayoutString = resources.GetString("CmbSubFamilia_DesignTimeLayout.LayoutString")
        Me.CmbSubFamilia.DesignTimeLayout = CmbSubFamilia_DesignTimeLayout
        Me.CmbSubFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.CmbSubFamilia.DisplayMember = "IDSubFamilia"
        Me.CmbSubFamilia.EntityName = "Subfamilia"
        Me.CmbSubFamilia.Location = New System.Drawing.Point(89, 67)
        Me.CmbSubFamilia.Name = "CmbSubFamilia"
        Me.CmbSubFamilia.SecondaryDataFields = "IDTipo"
        Me.CmbSubFamilia.SelectedIndex = -1
        Me.CmbSubFamilia.SelectedItem = Nothing
        Me.CmbSubFamilia.Size = New System.Drawing.Size(136, 21)
        Me.CmbSubFamilia.TabIndex = 9
        Me.CmbSubFamilia.ValueMember = "IDSubfamilia"
        '
        'LblFamilia
        '
        Me.LblFamilia.Location = New System.Drawing.Point(14, 43)
        Me.LblFamilia.Name = "LblFamilia"
        Me.LblFamilia.Size = New System.Drawing.Size(46, 13)
        Me.LblFamilia.TabIndex = 34
        Me.LblFamilia.Text = "Familia"
        '
        'CmbFamilia
        '
        CmbFamilia_DesignTimeLayout.LayoutString = resources.GetString("CmbFamilia_DesignTimeLayout.LayoutString")
        Me.CmbFamilia.DesignTimeLayout = CmbFamilia_DesignTimeLayout
        Me.CmbFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.CmbFamilia.DisplayMember = "IDFamilia"
        Me.CmbFamilia.EntityName = "Familia"
        Me.CmbFamilia.Location = New System.Drawing.Point(89, 44)
        Me.CmbFamilia.Name = "CmbFamilia"
        Me.CmbFamilia.SecondaryDataFields = "IDTipo"
        Me.CmbFamilia.SelectedIndex = -1
        Me.CmbFamilia.SelectedItem = Nothing
        Me.CmbFamilia.Size = New System.Drawing.Size(136, 21)
        Me.CmbFamilia.TabIndex = 8
        Me.CmbFamilia.ValueMember = "IDFamilia"
        '
        'FrmCalculos
        '
        Me.FrmCalculos.Controls.Add(Me.NtbPrecio)
        Me.FrmCalculos.Controls.Add(Me.LblPrecio)
        Me.FrmCalculos.Controls.Add(Me.LblDto1)
        Me.FrmCalculos.Controls.Add(Me.LblDto2)
        Me.FrmCalculos.Controls.Add(Me.LblDto3)
        Me.FrmCalculos.Controls.Add(Me.NtbDto1)
        Me.FrmCalculos.Controls.Add(Me.NtbPVP)
        Me.FrmCalculos.Controls.Add(Me.NtbDto2)
        Me.FrmCalculos.Controls.Add(Me.NtbDto3)
        Me.FrmCalculos.Location = New System.Drawing.Point(264, 32)
        Me.FrmCalculos.Name = "FrmCalculos"
        Me.FrmCalculos.Size = New System.Drawing.Size(264, 184)
        Me.FrmCalculos.TabIndex = 10
        Me.FrmCalculos.TabStop = False
        Me.FrmCalculos.Text = "Criterios de Cálculo"
        '
        'NtbPrecio
        '
        Me.NtbPrecio.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPrecio.Location = New System.Drawing.Point(192, 24)
        Me.NtbPrecio.Name = "NtbPrecio"
        Me.NtbPrecio.Size = New System.Drawing.Size(54, 21)
        Me.NtbPrecio.TabIndex = 11
        '
        'LblPrecio
        '
        Me.LblPrecio.Location = New System.Drawing.Point(16, 24)
        Me.LblPrecio.Name = "LblPrecio"
        Me.LblPrecio.Size = New System.Drawing.Size(159, 13)
        Me.LblPrecio.TabIndex = 28
        Me.LblPrecio.Text = "Incremento/Dec. Precio %"
        '
        'LblDto1
        '
        Me.LblDto1.Location = New System.Drawing.Point(16, 80)
        Me.LblDto1.Name = "LblDto1"
        Me.LblDto1.Size = New System.Drawing.Size(81, 13)
        Me.LblDto1.TabIndex = 30
        Me.LblDto1.Text = "Aplicar Dto1."
        '
        'LblDto2
        '
        Me.LblDto2.Location = New System.Drawing.Point(16, 104)
        Me.LblDto2.Name = "LblDto2"
        Me.LblDto2.Size = New System.Drawing.Size(81, 13)
        Me.LblDto2.TabIndex = 31
        Me.LblDto2.Text = "Aplicar Dto2."
        '
        'LblDto3
        '
        Me.LblDto3.Location = New System.Drawing.Point(16, 128)
        Me.LblDto3.Name = "LblDto3"
        Me.LblDto3.Size = New System.Drawing.Size(81, 13)
        Me.LblDto3.TabIndex = 32
        Me.LblDto3.Text = "Aplicar Dto3."
        '
        'NtbDto1
        '
        Me.NtbDto1.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDto1.Location = New System.Drawing.Point(104, 80)
        Me.NtbDto1.Name = "NtbDto1"
        Me.NtbDto1.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbDto1.Size = New System.Drawing.Size(63, 21)
        Me.NtbDto1.TabIndex = 13
        '
        'NtbPVP
        '
        Me.NtbPVP.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPVP.Location = New System.Drawing.Point(192, 48)
        Me.NtbPVP.Name = "NtbPVP"
        Me.NtbPVP.Size = New System.Drawing.Size(54, 21)
        Me.NtbPVP.TabIndex = 12
        Me.NtbPVP.Visible = False
        '
        'NtbDto2
        '
        Me.NtbDto2.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDto2.Location = New System.Drawing.Point(104, 104)
        Me.NtbDto2.Name = "NtbDto2"
        Me.NtbDto2.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbDto2.Size = New System.Drawing.Size(63, 21)
        Me.NtbDto2.TabIndex = 14
        '
        'NtbDto3
        '
        Me.NtbDto3.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDto3.Location = New System.Drawing.Point(104, 128)
        Me.NtbDto3.Name = "NtbDto3"
        Me.NtbDto3.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbDto3.Size = New System.Drawing.Size(63, 21)
        Me.NtbDto3.TabIndex = 15
        '
        'FrmTarifa
        '
        Me.FrmTarifa.Controls.Add(Me.ChkSobreescribirTar)
        Me.FrmTarifa.Controls.Add(Me.TxtDescripcionNew)
        Me.FrmTarifa.Controls.Add(Me.AdvTarifaOld)
        Me.FrmTarifa.Controls.Add(Me.LblTarifaOld)
        Me.FrmTarifa.Controls.Add(Me.TxtTarifa)
        Me.FrmTarifa.Controls.Add(Me.LblDescripcionNew)
        Me.FrmTarifa.Controls.Add(Me.LblTarifa)
        Me.FrmTarifa.Location = New System.Drawing.Point(8, 0)
        Me.FrmTarifa.Name = "FrmTarifa"
        Me.FrmTarifa.Size = New System.Drawing.Size(248, 136)
        Me.FrmTarifa.TabIndex = 1
        Me.FrmTarifa.TabStop = False
        Me.FrmTarifa.Text = "Tarifas"
        '
        'ChkSobreescribirTar
        '
        Me.ChkSobreescribirTar.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkSobreescribirTar.Location = New System.Drawing.Point(8, 104)
        Me.ChkSobreescribirTar.Name = "ChkSobreescribirTar"
        Me.ChkSobreescribirTar.Size = New System.Drawing.Size(160, 24)
        Me.ChkSobreescribirTar.TabIndex = 5
        Me.ChkSobreescribirTar.Text = "Sobreescribir Tarifas"
        '
        'ChkActivo
        '
        Me.ChkActivo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkActivo.Checked = True
        Me.ChkActivo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkActivo.Location = New System.Drawing.Point(17, 93)
        Me.ChkActivo.Name = "ChkActivo"
        Me.ChkActivo.Size = New System.Drawing.Size(85, 23)
        Me.ChkActivo.TabIndex = 36
        Me.ChkActivo.Text = "Activo"
        '
        'FrmAddTarifa
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(536, 263)
        Me.Controls.Add(Me.FrmTarifa)
        Me.Controls.Add(Me.BtnAceptar)
        Me.Controls.Add(Me.BtnCancelar)
        Me.Controls.Add(Me.FrmCriteriosApli)
        Me.Controls.Add(Me.FrmCalculos)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAddTarifa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Modifica una tarifa a partir de una existente."
        Me.FrmCriteriosApli.ResumeLayout(False)
        Me.FrmCriteriosApli.PerformLayout()
        CType(Me.CmbTipo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbSubFamilia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbFamilia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmCalculos.ResumeLayout(False)
        Me.FrmCalculos.PerformLayout()
        Me.FrmTarifa.ResumeLayout(False)
        Me.FrmTarifa.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
