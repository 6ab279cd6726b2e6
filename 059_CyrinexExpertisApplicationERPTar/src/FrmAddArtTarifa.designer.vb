<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAddArtTarifa
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Cm As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAddArtTarifa))
        Dim CmbSubFamilia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbFamilia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.FrmTarifa = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtDescTarifa = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtTarifa = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblDescripcionNew = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTarifa = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmCriteriosApli = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ChkActivo = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.LblTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbTipo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblSubFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbSubFamilia = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbFamilia = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmTarifa.SuspendLayout()
        Me.FrmCriteriosApli.SuspendLayout()
        CType(Me.CmbTipo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbSubFamilia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbFamilia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlButtons.suspendlayout()
        Me.SuspendLayout()
        '
        'FrmTarifa
        '
        Me.FrmTarifa.Controls.Add(Me.TxtDescTarifa)
        Me.FrmTarifa.Controls.Add(Me.TxtTarifa)
        Me.FrmTarifa.Controls.Add(Me.LblDescripcionNew)
        Me.FrmTarifa.Controls.Add(Me.LblTarifa)
        Me.FrmTarifa.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmTarifa.Location = New System.Drawing.Point(0, 0)
        Me.FrmTarifa.Name = "FrmTarifa"
        Me.FrmTarifa.Size = New System.Drawing.Size(336, 74)
        Me.FrmTarifa.TabIndex = 7
        Me.FrmTarifa.TabStop = False
        Me.FrmTarifa.Text = "Tarifas"
        '
        'TxtDescTarifa
        '
        Me.TxtDescTarifa.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescTarifa.Enabled = False
        Me.TxtDescTarifa.Location = New System.Drawing.Point(89, 43)
        Me.TxtDescTarifa.Name = "TxtDescTarifa"
        Me.TxtDescTarifa.Size = New System.Drawing.Size(235, 21)
        Me.TxtDescTarifa.TabIndex = 4
        '
        'TxtTarifa
        '
        Me.TxtTarifa.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTarifa.Enabled = False
        Me.TxtTarifa.Location = New System.Drawing.Point(89, 16)
        Me.TxtTarifa.Name = "TxtTarifa"
        Me.TxtTarifa.Size = New System.Drawing.Size(136, 21)
        Me.TxtTarifa.TabIndex = 2
        '
        'LblDescripcionNew
        '
        Me.LblDescripcionNew.Location = New System.Drawing.Point(8, 47)
        Me.LblDescripcionNew.Name = "LblDescripcionNew"
        Me.LblDescripcionNew.Size = New System.Drawing.Size(73, 13)
        Me.LblDescripcionNew.TabIndex = 17
        Me.LblDescripcionNew.Text = "Descripción"
        '
        'LblTarifa
        '
        Me.LblTarifa.Location = New System.Drawing.Point(8, 20)
        Me.LblTarifa.Name = "LblTarifa"
        Me.LblTarifa.Size = New System.Drawing.Size(39, 13)
        Me.LblTarifa.TabIndex = 0
        Me.LblTarifa.Text = "Tarifa"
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
        Me.FrmCriteriosApli.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmCriteriosApli.Location = New System.Drawing.Point(0, 74)
        Me.FrmCriteriosApli.Name = "FrmCriteriosApli"
        Me.FrmCriteriosApli.Size = New System.Drawing.Size(336, 119)
        Me.FrmCriteriosApli.TabIndex = 8
        Me.FrmCriteriosApli.TabStop = False
        Me.FrmCriteriosApli.Text = "Criterios de Aplicación"
        '
        'ChkActivo
        '
        Me.ChkActivo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkActivo.Checked = True
        Me.ChkActivo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkActivo.Location = New System.Drawing.Point(11, 94)
        Me.ChkActivo.Name = "ChkActivo"
        Me.ChkActivo.Size = New System.Drawing.Size(91, 23)
        Me.ChkActivo.TabIndex = 36
        Me.ChkActivo.Text = "Activo"
        '
        'LblTipo
        '
        Me.LblTipo.Location = New System.Drawing.Point(8, 25)
        Me.LblTipo.Name = "LblTipo"
        Me.LblTipo.Size = New System.Drawing.Size(31, 13)
        Me.LblTipo.TabIndex = 29
        Me.LblTipo.Text = "Tipo"
        '
        'CmbTipo
        '
        Cm.LayoutString = resources.GetString("CmbTipo_DesignTimeLayout.LayoutString")
        Me.CmbTipo.DesignTimeLayout = Cm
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
        Me.LblSubFamilia.Location = New System.Drawing.Point(8, 71)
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
        Me.LblFamilia.Location = New System.Drawing.Point(8, 48)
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
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(72, 6)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(89, 32)
        Me.BtnAceptar.TabIndex = 18
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(176, 6)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(89, 32)
        Me.BtnCancelar.TabIndex = 19
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 193)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(336, 45)
        Me.PnlButtons.TabIndex = 20
        '
        'FrmAddArtTarifa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(336, 238)
        Me.Controls.Add(Me.FrmCriteriosApli)
        Me.Controls.Add(Me.PnlButtons)
        Me.Controls.Add(Me.FrmTarifa)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAddArtTarifa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Añadir Artículos a Tarifa Existente"
        Me.FrmTarifa.ResumeLayout(False)
        Me.FrmTarifa.PerformLayout()
        Me.FrmCriteriosApli.ResumeLayout(False)
        Me.FrmCriteriosApli.PerformLayout()
        CType(Me.CmbTipo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbSubFamilia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbFamilia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrmTarifa As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents TxtDescTarifa As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TxtTarifa As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblDescripcionNew As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTarifa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrmCriteriosApli As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbTipo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblSubFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbSubFamilia As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbFamilia As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ChkActivo As Cyrinex.Expertis.Engine.UI.CheckBox
End Class
