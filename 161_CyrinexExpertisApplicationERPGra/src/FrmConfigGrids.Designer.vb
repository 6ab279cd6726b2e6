<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmConfigGrids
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
        Dim CmbOrigen_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmConfigGrids))
        Dim GrdOrders_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbArea_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbEntidad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnBorrar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblOrigen = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbOrigen = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.ChkCampos = New System.Windows.Forms.CheckedListBox
        Me.LblCampos = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblOrders = New Cyrinex.Expertis.Engine.UI.Label
        Me.GrdOrders = New Janus.Windows.GridEX.GridEX
        Me.CmbArea = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblArea = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbEntidad = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblEntidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlButtons.SuspendLayout()
        CType(Me.CmbOrigen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrdOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbArea, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbEntidad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnBorrar)
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 377)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(437, 49)
        Me.PnlButtons.TabIndex = 5
        '
        'BtnBorrar
        '
        Me.BtnBorrar.Enabled = False
        Me.BtnBorrar.Location = New System.Drawing.Point(331, 3)
        Me.BtnBorrar.Name = "BtnBorrar"
        Me.BtnBorrar.Size = New System.Drawing.Size(98, 37)
        Me.BtnBorrar.TabIndex = 8
        Me.BtnBorrar.Text = "&Borrar"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(119, 3)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(98, 37)
        Me.BtnCancelar.TabIndex = 7
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(15, 3)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(98, 37)
        Me.BtnAceptar.TabIndex = 6
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'LblOrigen
        '
        Me.LblOrigen.Location = New System.Drawing.Point(12, 49)
        Me.LblOrigen.Name = "LblOrigen"
        Me.LblOrigen.Size = New System.Drawing.Size(100, 13)
        Me.LblOrigen.TabIndex = 2
        Me.LblOrigen.Text = "Origen de Datos"
        '
        'CmbOrigen
        '
        CmbOrigen_DesignTimeLayout.LayoutString = resources.GetString("CmbOrigen_DesignTimeLayout.LayoutString")
        Me.CmbOrigen.DesignTimeLayout = CmbOrigen_DesignTimeLayout
        Me.CmbOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.CmbOrigen.DisplayMember = "Descripcion"
        Me.CmbOrigen.Location = New System.Drawing.Point(15, 65)
        Me.CmbOrigen.Name = "CmbOrigen"
        Me.CmbOrigen.SelectedIndex = -1
        Me.CmbOrigen.SelectedItem = Nothing
        Me.CmbOrigen.Size = New System.Drawing.Size(414, 21)
        Me.CmbOrigen.TabIndex = 2
        Me.CmbOrigen.ValueMember = "IDGrafico"
        '
        'ChkCampos
        '
        Me.ChkCampos.CheckOnClick = True
        Me.ChkCampos.FormattingEnabled = True
        Me.ChkCampos.Location = New System.Drawing.Point(15, 105)
        Me.ChkCampos.Name = "ChkCampos"
        Me.ChkCampos.Size = New System.Drawing.Size(414, 132)
        Me.ChkCampos.TabIndex = 3
        '
        'LblCampos
        '
        Me.LblCampos.Location = New System.Drawing.Point(12, 89)
        Me.LblCampos.Name = "LblCampos"
        Me.LblCampos.Size = New System.Drawing.Size(151, 13)
        Me.LblCampos.TabIndex = 5
        Me.LblCampos.Text = "Campos Origen de Datos"
        '
        'LblOrders
        '
        Me.LblOrders.Location = New System.Drawing.Point(12, 240)
        Me.LblOrders.Name = "LblOrders"
        Me.LblOrders.Size = New System.Drawing.Size(123, 13)
        Me.LblOrders.TabIndex = 6
        Me.LblOrders.Text = "Campos Ordenación"
        '
        'GrdOrders
        '
        Me.GrdOrders.AllowCardSizing = False
        Me.GrdOrders.AllowColumnDrag = False
        Me.GrdOrders.ColumnAutoResize = True
        Me.GrdOrders.ColumnSetHeaders = Janus.Windows.GridEX.InheritableBoolean.True
        GrdOrders_DesignTimeLayout.LayoutString = resources.GetString("GrdOrders_DesignTimeLayout.LayoutString")
        Me.GrdOrders.DesignTimeLayout = GrdOrders_DesignTimeLayout
        Me.GrdOrders.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdOrders.ExpandableGroups = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GrdOrders.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdOrders.GroupByBoxVisible = False
        Me.GrdOrders.Location = New System.Drawing.Point(15, 256)
        Me.GrdOrders.Name = "GrdOrders"
        Me.GrdOrders.Size = New System.Drawing.Size(414, 116)
        Me.GrdOrders.TabIndex = 4
        Me.GrdOrders.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'CmbArea
        '
        Me.CmbArea.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbArea_DesignTimeLayout.LayoutString = resources.GetString("CmbArea_DesignTimeLayout.LayoutString")
        Me.CmbArea.DesignTimeLayout = CmbArea_DesignTimeLayout
        Me.CmbArea.DisabledBackColor = System.Drawing.Color.White
        Me.CmbArea.DisplayMember = "Text"
        Me.CmbArea.Location = New System.Drawing.Point(230, 25)
        Me.CmbArea.Name = "CmbArea"
        Me.CmbArea.SelectedIndex = -1
        Me.CmbArea.SelectedItem = Nothing
        Me.CmbArea.Size = New System.Drawing.Size(199, 21)
        Me.CmbArea.TabIndex = 1
        Me.CmbArea.ValueMember = "Value"
        '
        'LblArea
        '
        Me.LblArea.Location = New System.Drawing.Point(227, 9)
        Me.LblArea.Name = "LblArea"
        Me.LblArea.Size = New System.Drawing.Size(34, 13)
        Me.LblArea.TabIndex = 11
        Me.LblArea.Text = "Área"
        '
        'CmbEntidad
        '
        Me.CmbEntidad.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbEntidad_DesignTimeLayout.LayoutString = resources.GetString("CmbEntidad_DesignTimeLayout.LayoutString")
        Me.CmbEntidad.DesignTimeLayout = CmbEntidad_DesignTimeLayout
        Me.CmbEntidad.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEntidad.DisplayMember = "Entidad"
        Me.CmbEntidad.Location = New System.Drawing.Point(15, 25)
        Me.CmbEntidad.Name = "CmbEntidad"
        Me.CmbEntidad.SelectedIndex = -1
        Me.CmbEntidad.SelectedItem = Nothing
        Me.CmbEntidad.Size = New System.Drawing.Size(199, 21)
        Me.CmbEntidad.TabIndex = 0
        Me.CmbEntidad.ValueMember = "Entidad"
        '
        'LblEntidad
        '
        Me.LblEntidad.Location = New System.Drawing.Point(12, 9)
        Me.LblEntidad.Name = "LblEntidad"
        Me.LblEntidad.Size = New System.Drawing.Size(49, 13)
        Me.LblEntidad.TabIndex = 9
        Me.LblEntidad.Text = "Entidad"
        '
        'FrmConfigGrids
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(437, 426)
        Me.Controls.Add(Me.CmbArea)
        Me.Controls.Add(Me.LblArea)
        Me.Controls.Add(Me.CmbEntidad)
        Me.Controls.Add(Me.LblEntidad)
        Me.Controls.Add(Me.GrdOrders)
        Me.Controls.Add(Me.LblOrders)
        Me.Controls.Add(Me.ChkCampos)
        Me.Controls.Add(Me.CmbOrigen)
        Me.Controls.Add(Me.PnlButtons)
        Me.Controls.Add(Me.LblOrigen)
        Me.Controls.Add(Me.LblCampos)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmConfigGrids"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuración del Grid"
        Me.PnlButtons.ResumeLayout(False)
        CType(Me.CmbOrigen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrdOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbArea, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbEntidad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnBorrar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents LblOrigen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbOrigen As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents ChkCampos As System.Windows.Forms.CheckedListBox
    Friend WithEvents LblCampos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblOrders As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GrdOrders As Janus.Windows.GridEX.GridEX
    Friend WithEvents CmbArea As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblArea As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbEntidad As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblEntidad As Cyrinex.Expertis.Engine.UI.Label
End Class
