<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNuevaTarifaArt
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    '''<summary>
    '''Método usado por el Diseñador para el explorador; no puede modificarse con el editor de código.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim CmbTipo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmNuevaTarifaArt))
        Dim CmbSubFamilia_DesignTimeLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbFamilia_DesignTimeLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.TxtTarifaNew = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblTarifaNew = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtDescripcionNew = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmCriteriosApli = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ChkActivo = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.LblTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbTipo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblSubFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbSubFamilia = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbFamilia = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FrmCalculos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblDto1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDto2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDto3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbDto1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbDto2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbDto3 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FrmCriteriosApli.SuspendLayout()
        CType(Me.CmbTipo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbSubFamilia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbFamilia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmCalculos.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtTarifaNew
        '
        Me.TxtTarifaNew.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTarifaNew.Location = New System.Drawing.Point(106, 12)
        Me.TxtTarifaNew.Name = "TxtTarifaNew"
        Me.TxtTarifaNew.Size = New System.Drawing.Size(100, 21)
        Me.TxtTarifaNew.TabIndex = 1
        '
        'LblTarifaNew
        '
        Me.LblTarifaNew.Location = New System.Drawing.Point(18, 12)
        Me.LblTarifaNew.Name = "LblTarifaNew"
        Me.LblTarifaNew.Size = New System.Drawing.Size(79, 13)
        Me.LblTarifaNew.TabIndex = 0
        Me.LblTarifaNew.Text = "Nueva Tarifa"
        '
        'TxtDescripcionNew
        '
        Me.TxtDescripcionNew.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescripcionNew.Location = New System.Drawing.Point(218, 12)
        Me.TxtDescripcionNew.Name = "TxtDescripcionNew"
        Me.TxtDescripcionNew.Size = New System.Drawing.Size(236, 21)
        Me.TxtDescripcionNew.TabIndex = 2
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(274, 165)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(89, 27)
        Me.BtnAceptar.TabIndex = 11
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(370, 165)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(89, 27)
        Me.BtnCancelar.TabIndex = 12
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
        Me.FrmCriteriosApli.Location = New System.Drawing.Point(12, 35)
        Me.FrmCriteriosApli.Name = "FrmCriteriosApli"
        Me.FrmCriteriosApli.Size = New System.Drawing.Size(246, 124)
        Me.FrmCriteriosApli.TabIndex = 3
        Me.FrmCriteriosApli.TabStop = False
        Me.FrmCriteriosApli.Text = "Criterios de Aplicación"
        '
        'ChkActivo
        '
        Me.ChkActivo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkActivo.Checked = True
        Me.ChkActivo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkActivo.Location = New System.Drawing.Point(13, 93)
        Me.ChkActivo.Name = "ChkActivo"
        Me.ChkActivo.Size = New System.Drawing.Size(85, 23)
        Me.ChkActivo.TabIndex = 36
        Me.ChkActivo.Text = "Activo"
        '
        'LblTipo
        '
        Me.LblTipo.Location = New System.Drawing.Point(10, 19)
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
        Me.CmbTipo.Location = New System.Drawing.Point(85, 20)
        Me.CmbTipo.Name = "CmbTipo"
        Me.CmbTipo.SecondaryDataFields = "IDTipo"
        Me.CmbTipo.SelectedIndex = -1
        Me.CmbTipo.SelectedItem = Nothing
        Me.CmbTipo.Size = New System.Drawing.Size(136, 21)
        Me.CmbTipo.TabIndex = 4
        Me.CmbTipo.ValueMember = "IDTipo"
        '
        'LblSubFamilia
        '
        Me.LblSubFamilia.Location = New System.Drawing.Point(10, 66)
        Me.LblSubFamilia.Name = "LblSubFamilia"
        Me.LblSubFamilia.Size = New System.Drawing.Size(68, 13)
        Me.LblSubFamilia.TabIndex = 33
        Me.LblSubFamilia.Text = "SubFamilia"
        '
        'CmbSubFamilia
        '
        CmbSubFamilia_DesignTimeLayout1.LayoutString = resources.GetString("CmbSubFamilia_DesignTimeLayout.LayoutString")
        Me.CmbSubFamilia.DesignTimeLayout = CmbSubFamilia_DesignTimeLayout1
        Me.CmbSubFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.CmbSubFamilia.DisplayMember = "IDSubFamilia"
        Me.CmbSubFamilia.EntityName = "Subfamilia"
        Me.CmbSubFamilia.Location = New System.Drawing.Point(85, 66)
        Me.CmbSubFamilia.Name = "CmbSubFamilia"
        Me.CmbSubFamilia.SecondaryDataFields = "IDTipo"
        Me.CmbSubFamilia.SelectedIndex = -1
        Me.CmbSubFamilia.SelectedItem = Nothing
        Me.CmbSubFamilia.Size = New System.Drawing.Size(136, 21)
        Me.CmbSubFamilia.TabIndex = 6
        Me.CmbSubFamilia.ValueMember = "IDSubfamilia"
        '
        'LblFamilia
        '
        Me.LblFamilia.Location = New System.Drawing.Point(10, 42)
        Me.LblFamilia.Name = "LblFamilia"
        Me.LblFamilia.Size = New System.Drawing.Size(46, 13)
        Me.LblFamilia.TabIndex = 34
        Me.LblFamilia.Text = "Familia"
        '
        'CmbFamilia
        '
        CmbFamilia_DesignTimeLayout1.LayoutString = resources.GetString("CmbFamilia_DesignTimeLayout.LayoutString")
        Me.CmbFamilia.DesignTimeLayout = CmbFamilia_DesignTimeLayout1
        Me.CmbFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.CmbFamilia.DisplayMember = "IDFamilia"
        Me.CmbFamilia.EntityName = "Familia"
        Me.CmbFamilia.Location = New System.Drawing.Point(85, 43)
        Me.CmbFamilia.Name = "CmbFamilia"
        Me.CmbFamilia.SecondaryDataFields = "IDTipo"
        Me.CmbFamilia.SelectedIndex = -1
        Me.CmbFamilia.SelectedItem = Nothing
        Me.CmbFamilia.Size = New System.Drawing.Size(136, 21)
        Me.CmbFamilia.TabIndex = 5
        Me.CmbFamilia.ValueMember = "IDFamilia"
        '
        'FrmCalculos
        '
        Me.FrmCalculos.Controls.Add(Me.LblDto1)
        Me.FrmCalculos.Controls.Add(Me.LblDto2)
        Me.FrmCalculos.Controls.Add(Me.LblDto3)
        Me.FrmCalculos.Controls.Add(Me.NtbDto1)
        Me.FrmCalculos.Controls.Add(Me.NtbDto2)
        Me.FrmCalculos.Controls.Add(Me.NtbDto3)
        Me.FrmCalculos.Location = New System.Drawing.Point(274, 36)
        Me.FrmCalculos.Name = "FrmCalculos"
        Me.FrmCalculos.Size = New System.Drawing.Size(181, 123)
        Me.FrmCalculos.TabIndex = 7
        Me.FrmCalculos.TabStop = False
        Me.FrmCalculos.Text = "Criterios de Cálculo"
        '
        'LblDto1
        '
        Me.LblDto1.Location = New System.Drawing.Point(23, 24)
        Me.LblDto1.Name = "LblDto1"
        Me.LblDto1.Size = New System.Drawing.Size(81, 13)
        Me.LblDto1.TabIndex = 17
        Me.LblDto1.Text = "Aplicar Dto1."
        '
        'LblDto2
        '
        Me.LblDto2.Location = New System.Drawing.Point(23, 47)
        Me.LblDto2.Name = "LblDto2"
        Me.LblDto2.Size = New System.Drawing.Size(81, 13)
        Me.LblDto2.TabIndex = 18
        Me.LblDto2.Text = "Aplicar Dto2."
        '
        'LblDto3
        '
        Me.LblDto3.Location = New System.Drawing.Point(23, 70)
        Me.LblDto3.Name = "LblDto3"
        Me.LblDto3.Size = New System.Drawing.Size(81, 13)
        Me.LblDto3.TabIndex = 19
        Me.LblDto3.Text = "Aplicar Dto3."
        '
        'NtbDto1
        '
        Me.NtbDto1.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDto1.Location = New System.Drawing.Point(104, 22)
        Me.NtbDto1.Name = "NtbDto1"
        Me.NtbDto1.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbDto1.Size = New System.Drawing.Size(54, 21)
        Me.NtbDto1.TabIndex = 8
        '
        'NtbDto2
        '
        Me.NtbDto2.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDto2.Location = New System.Drawing.Point(104, 45)
        Me.NtbDto2.Name = "NtbDto2"
        Me.NtbDto2.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbDto2.Size = New System.Drawing.Size(54, 21)
        Me.NtbDto2.TabIndex = 9
        '
        'NtbDto3
        '
        Me.NtbDto3.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDto3.Location = New System.Drawing.Point(104, 68)
        Me.NtbDto3.Name = "NtbDto3"
        Me.NtbDto3.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbDto3.Size = New System.Drawing.Size(54, 21)
        Me.NtbDto3.TabIndex = 10
        '
        'FrmNuevaTarifaArt
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(472, 200)
        Me.Controls.Add(Me.LblTarifaNew)
        Me.Controls.Add(Me.TxtTarifaNew)
        Me.Controls.Add(Me.TxtDescripcionNew)
        Me.Controls.Add(Me.BtnAceptar)
        Me.Controls.Add(Me.BtnCancelar)
        Me.Controls.Add(Me.FrmCriteriosApli)
        Me.Controls.Add(Me.FrmCalculos)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmNuevaTarifaArt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nueva Tarifa a partir del Maestro de artículos."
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
    Friend WithEvents TxtTarifaNew As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblTarifaNew As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtDescripcionNew As Cyrinex.Expertis.Engine.UI.TextBox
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
    Friend WithEvents LblDto1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDto2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDto3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbDto1 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbDto2 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ChkActivo As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents NtbDto3 As Cyrinex.Expertis.Engine.UI.NumericTextBox
End Class
