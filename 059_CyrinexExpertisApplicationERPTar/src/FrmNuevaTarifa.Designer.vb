Option Compare Text

Partial Class FrmNuevaTarifa
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    ' Designer part of the dialog of MntoTarifa's action "Nueva Tarifa a partir de una existente"
    ' (written for the join: the screen opens it, its file was not among the part's).

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim CmbTipo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmNuevaTarifa))
        Dim CmbSubFamilia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbFamilia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.TxtTarifa = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblTarifa = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtTarifaNew = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblTarifaNew = New Cyrinex.Expertis.Engine.UI.Label()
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
        Me.LblPrecio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblPVP = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblDto1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblDto2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblDto3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbPrecio = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.NtbPVP = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.NtbDto1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.NtbDto2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.NtbDto3 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.ChkActivo = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.FrmCriteriosApli.SuspendLayout()
        CType(Me.CmbTipo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbSubFamilia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbFamilia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmCalculos.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtTarifa
        '
        Me.TxtTarifa.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTarifa.Enabled = False
        Me.TxtTarifa.Location = New System.Drawing.Point(92, 18)
        Me.TxtTarifa.Name = "TxtTarifa"
        Me.TxtTarifa.Size = New System.Drawing.Size(168, 21)
        Me.TxtTarifa.TabIndex = 1
        '
        'LblTarifa
        '
        Me.LblTarifa.Location = New System.Drawing.Point(7, 18)
        Me.LblTarifa.Name = "LblTarifa"
        Me.LblTarifa.Size = New System.Drawing.Size(39, 13)
        Me.LblTarifa.TabIndex = 0
        Me.LblTarifa.Text = "Tarifa Origen"
        '
        'TxtTarifaNew
        '
        Me.TxtTarifaNew.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTarifaNew.Location = New System.Drawing.Point(92, 43)
        Me.TxtTarifaNew.MaxLength = 10
        Me.TxtTarifaNew.Name = "TxtTarifaNew"
        Me.TxtTarifaNew.Size = New System.Drawing.Size(168, 21)
        Me.TxtTarifaNew.TabIndex = 2
        '
        'LblTarifaNew
        '
        Me.LblTarifaNew.Location = New System.Drawing.Point(7, 43)
        Me.LblTarifaNew.Name = "LblTarifaNew"
        Me.LblTarifaNew.Size = New System.Drawing.Size(80, 13)
        Me.LblTarifaNew.TabIndex = 30
        Me.LblTarifaNew.Text = "Nueva Tarifa"
        '
        'TxtDescripcionNew
        '
        Me.TxtDescripcionNew.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescripcionNew.Location = New System.Drawing.Point(92, 68)
        Me.TxtDescripcionNew.Name = "TxtDescripcionNew"
        Me.TxtDescripcionNew.Size = New System.Drawing.Size(168, 21)
        Me.TxtDescripcionNew.TabIndex = 3
        '
        'LblDescripcionNew
        '
        Me.LblDescripcionNew.Location = New System.Drawing.Point(7, 68)
        Me.LblDescripcionNew.Name = "LblDescripcionNew"
        Me.LblDescripcionNew.Size = New System.Drawing.Size(73, 13)
        Me.LblDescripcionNew.TabIndex = 12
        Me.LblDescripcionNew.Text = "Descripción"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(325, 215)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(89, 27)
        Me.BtnAceptar.TabIndex = 13
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(421, 215)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(89, 27)
        Me.BtnCancelar.TabIndex = 14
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
        Me.FrmCriteriosApli.Location = New System.Drawing.Point(3, 89)
        Me.FrmCriteriosApli.Name = "FrmCriteriosApli"
        Me.FrmCriteriosApli.Size = New System.Drawing.Size(257, 120)
        Me.FrmCriteriosApli.TabIndex = 3
        Me.FrmCriteriosApli.TabStop = False
        Me.FrmCriteriosApli.Text = "Criterios de Aplicación"
        '
        'LblTipo
        '
        Me.LblTipo.Location = New System.Drawing.Point(4, 21)
        Me.LblTipo.Name = "LblTipo"
        Me.LblTipo.Size = New System.Drawing.Size(31, 13)
        Me.LblTipo.TabIndex = 23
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
        Me.CmbTipo.Size = New System.Drawing.Size(162, 21)
        Me.CmbTipo.TabIndex = 4
        Me.CmbTipo.ValueMember = "IDTipo"
        '
        'LblSubFamilia
        '
        Me.LblSubFamilia.Location = New System.Drawing.Point(4, 68)
        Me.LblSubFamilia.Name = "LblSubFamilia"
        Me.LblSubFamilia.Size = New System.Drawing.Size(68, 13)
        Me.LblSubFamilia.TabIndex = 27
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
        Me.CmbSubFamilia.Size = New System.Drawing.Size(162, 21)
        Me.CmbSubFamilia.TabIndex = 6
        Me.CmbSubFamilia.ValueMember = "IDSubfamilia"
        '
        'LblFamilia
        '
        Me.LblFamilia.Location = New System.Drawing.Point(4, 44)
        Me.LblFamilia.Name = "LblFamilia"
        Me.LblFamilia.Size = New System.Drawing.Size(46, 13)
        Me.LblFamilia.TabIndex = 28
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
        Me.CmbFamilia.Size = New System.Drawing.Size(162, 21)
        Me.CmbFamilia.TabIndex = 5
        Me.CmbFamilia.ValueMember = "IDFamilia"
        '
        'FrmCalculos
        '
        Me.FrmCalculos.Controls.Add(Me.LblPrecio)
        Me.FrmCalculos.Controls.Add(Me.LblPVP)
        Me.FrmCalculos.Controls.Add(Me.LblDto1)
        Me.FrmCalculos.Controls.Add(Me.LblDto2)
        Me.FrmCalculos.Controls.Add(Me.LblDto3)
        Me.FrmCalculos.Controls.Add(Me.NtbPrecio)
        Me.FrmCalculos.Controls.Add(Me.NtbPVP)
        Me.FrmCalculos.Controls.Add(Me.NtbDto1)
        Me.FrmCalculos.Controls.Add(Me.NtbDto2)
        Me.FrmCalculos.Controls.Add(Me.NtbDto3)
        Me.FrmCalculos.Location = New System.Drawing.Point(267, 7)
        Me.FrmCalculos.Name = "FrmCalculos"
        Me.FrmCalculos.Size = New System.Drawing.Size(253, 202)
        Me.FrmCalculos.TabIndex = 7
        Me.FrmCalculos.TabStop = False
        Me.FrmCalculos.Text = "Criterios de Cálculo"
        '
        'LblPrecio
        '
        Me.LblPrecio.Location = New System.Drawing.Point(16, 22)
        Me.LblPrecio.Name = "LblPrecio"
        Me.LblPrecio.Size = New System.Drawing.Size(159, 13)
        Me.LblPrecio.TabIndex = 24
        Me.LblPrecio.Text = "Incremento/Dec. Precio %"
        '
        'LblPVP
        '
        Me.LblPVP.Location = New System.Drawing.Point(16, 46)
        Me.LblPVP.Name = "LblPVP"
        Me.LblPVP.Size = New System.Drawing.Size(152, 13)
        Me.LblPVP.TabIndex = 25
        Me.LblPVP.Text = "Incremento/Dec. P.V.P. %"
        Me.LblPVP.Visible = False
        '
        'LblDto1
        '
        Me.LblDto1.Location = New System.Drawing.Point(16, 70)
        Me.LblDto1.Name = "LblDto1"
        Me.LblDto1.Size = New System.Drawing.Size(81, 13)
        Me.LblDto1.TabIndex = 26
        Me.LblDto1.Text = "Aplicar Dto1."
        '
        'LblDto2
        '
        Me.LblDto2.Location = New System.Drawing.Point(16, 94)
        Me.LblDto2.Name = "LblDto2"
        Me.LblDto2.Size = New System.Drawing.Size(81, 13)
        Me.LblDto2.TabIndex = 27
        Me.LblDto2.Text = "Aplicar Dto2."
        '
        'LblDto3
        '
        Me.LblDto3.Location = New System.Drawing.Point(16, 118)
        Me.LblDto3.Name = "LblDto3"
        Me.LblDto3.Size = New System.Drawing.Size(81, 13)
        Me.LblDto3.TabIndex = 28
        Me.LblDto3.Text = "Aplicar Dto3."
        '
        'NtbPrecio
        '
        Me.NtbPrecio.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPrecio.Location = New System.Drawing.Point(183, 20)
        Me.NtbPrecio.Name = "NtbPrecio"
        Me.NtbPrecio.Size = New System.Drawing.Size(54, 21)
        Me.NtbPrecio.TabIndex = 8
        '
        'NtbPVP
        '
        Me.NtbPVP.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPVP.Location = New System.Drawing.Point(183, 44)
        Me.NtbPVP.Name = "NtbPVP"
        Me.NtbPVP.Size = New System.Drawing.Size(54, 21)
        Me.NtbPVP.TabIndex = 9
        Me.NtbPVP.Visible = False
        '
        'NtbDto1
        '
        Me.NtbDto1.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDto1.Location = New System.Drawing.Point(121, 70)
        Me.NtbDto1.Name = "NtbDto1"
        Me.NtbDto1.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbDto1.Size = New System.Drawing.Size(54, 21)
        Me.NtbDto1.TabIndex = 10
        '
        'NtbDto2
        '
        Me.NtbDto2.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDto2.Location = New System.Drawing.Point(121, 94)
        Me.NtbDto2.Name = "NtbDto2"
        Me.NtbDto2.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbDto2.Size = New System.Drawing.Size(54, 21)
        Me.NtbDto2.TabIndex = 11
        '
        'NtbDto3
        '
        Me.NtbDto3.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDto3.Location = New System.Drawing.Point(121, 118)
        Me.NtbDto3.Name = "NtbDto3"
        Me.NtbDto3.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbDto3.Size = New System.Drawing.Size(54, 21)
        Me.NtbDto3.TabIndex = 12
        '
        'ChkActivo
        '
        Me.ChkActivo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkActivo.Checked = True
        Me.ChkActivo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkActivo.Location = New System.Drawing.Point(7, 94)
        Me.ChkActivo.Name = "ChkActivo"
        Me.ChkActivo.Size = New System.Drawing.Size(99, 23)
        Me.ChkActivo.TabIndex = 36
        Me.ChkActivo.Text = "Activo"
        '
        'FrmNuevaTarifa
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(528, 248)
        Me.Controls.Add(Me.LblTarifa)
        Me.Controls.Add(Me.LblDescripcionNew)
        Me.Controls.Add(Me.TxtTarifa)
        Me.Controls.Add(Me.LblTarifaNew)
        Me.Controls.Add(Me.TxtTarifaNew)
        Me.Controls.Add(Me.TxtDescripcionNew)
        Me.Controls.Add(Me.BtnAceptar)
        Me.Controls.Add(Me.BtnCancelar)
        Me.Controls.Add(Me.FrmCriteriosApli)
        Me.Controls.Add(Me.FrmCalculos)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmNuevaTarifa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nueva Tarifa a partir de una existente."
        Me.FrmCriteriosApli.ResumeLayout(False)
        Me.FrmCriteriosApli.PerformLayout()
        CType(Me.CmbTipo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbSubFamilia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbFamilia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmCalculos.ResumeLayout(False)
        Me.FrmCalculos.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected Friend WithEvents TxtTarifa As Cyrinex.Expertis.Engine.UI.TextBox
    Protected Friend WithEvents LblTarifa As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents TxtTarifaNew As Cyrinex.Expertis.Engine.UI.TextBox
    Protected Friend WithEvents LblTarifaNew As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents TxtDescripcionNew As Cyrinex.Expertis.Engine.UI.TextBox
    Protected Friend WithEvents LblDescripcionNew As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Protected Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Protected Friend WithEvents FrmCriteriosApli As Cyrinex.Expertis.Engine.UI.Frame
    Protected Friend WithEvents LblTipo As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents CmbTipo As Cyrinex.Expertis.Engine.UI.ComboBox
    Protected Friend WithEvents LblSubFamilia As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents CmbSubFamilia As Cyrinex.Expertis.Engine.UI.ComboBox
    Protected Friend WithEvents LblFamilia As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents CmbFamilia As Cyrinex.Expertis.Engine.UI.ComboBox
    Protected Friend WithEvents FrmCalculos As Cyrinex.Expertis.Engine.UI.Frame
    Protected Friend WithEvents LblPrecio As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents LblPVP As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents LblDto1 As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents LblDto2 As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents LblDto3 As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents NtbPrecio As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Protected Friend WithEvents NtbPVP As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Protected Friend WithEvents NtbDto1 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Protected Friend WithEvents NtbDto2 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ChkActivo As Cyrinex.Expertis.Engine.UI.CheckBox
    Protected Friend WithEvents NtbDto3 As Cyrinex.Expertis.Engine.UI.NumericTextBox
End Class
