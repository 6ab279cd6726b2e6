Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIDiarioEliminacion
    Inherits CIDiarioContBase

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim fwiTipoGeneracion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim fwiIDTipoApunte_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim fwiMoneda_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboEjercicioConsolidacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboEmpresaConsolidacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIDiarioEliminacion))
        Me.PanelEmpresaEjer = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cboEjercicioConsolidacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboEmpresaConsolidacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblcboEjercicioConsolidacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcboEmpresaConsolidacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.PanelTotales = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblnbxTotalDescuadre = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxTotalDescuadre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblnbxTotalDebe = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxTotalDebe = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblnbxTotalHaber = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxTotalHaber = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.chkVerSoloEliminacion = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.PanelCuentaAsiento.suspendlayout()
        CType(Me.tbsEjercicio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTipoAutoMoneda.suspendlayout()
        CType(Me.fwiTipoGeneracion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiIDTipoApunte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiMoneda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDescApunte.suspendlayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.PanelEmpresaEjer.suspendlayout()
        CType(Me.cboEjercicioConsolidacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEmpresaConsolidacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTotales.suspendlayout()
        Me.SuspendLayout()
        '
        'fwiTipoGeneracion
        '
        fwiTipoGeneracion_DesignTimeLayout.LayoutString = resources.GetString("fwiTipoGeneracion_DesignTimeLayout.LayoutString")
        Me.fwiTipoGeneracion.DesignTimeLayout = fwiTipoGeneracion_DesignTimeLayout
        '
        'fwiIDTipoApunte
        '
        fwiIDTipoApunte_DesignTimeLayout.LayoutString = resources.GetString("fwiIDTipoApunte_DesignTimeLayout.LayoutString")
        Me.fwiIDTipoApunte.DesignTimeLayout = fwiIDTipoApunte_DesignTimeLayout
        '
        'fwiMoneda
        '
        fwiMoneda_DesignTimeLayout.LayoutString = resources.GetString("fwiMoneda_DesignTimeLayout.LayoutString")
        Me.fwiMoneda.DesignTimeLayout = fwiMoneda_DesignTimeLayout
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.chkVerSoloEliminacion)
        Me.FilterPanel.Controls.Add(Me.PanelEmpresaEjer)
        Me.FilterPanel.Controls.Add(Me.PanelTotales)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.ViewName = "vCtlCIDiarioContEliminacion"
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(356, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'PanelEmpresaEjer
        '
        Me.PanelEmpresaEjer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelEmpresaEjer.Controls.Add(Me.cboEjercicioConsolidacion)
        Me.PanelEmpresaEjer.Controls.Add(Me.cboEmpresaConsolidacion)
        Me.PanelEmpresaEjer.Controls.Add(Me.lblcboEjercicioConsolidacion)
        Me.PanelEmpresaEjer.Controls.Add(Me.lblcboEmpresaConsolidacion)
        Me.PanelEmpresaEjer.Location = New System.Drawing.Point(472, 86)
        Me.PanelEmpresaEjer.Name = "PanelEmpresaEjer"
        Me.PanelEmpresaEjer.Size = New System.Drawing.Size(211, 49)
        Me.PanelEmpresaEjer.TabIndex = 81
        '
        'cboEjercicioConsolidacion
        '
        cboEjercicioConsolidacion_DesignTimeLayout.LayoutString = resources.GetString("cboEjercicioConsolidacion_DesignTimeLayout.LayoutString")
        Me.cboEjercicioConsolidacion.DesignTimeLayout = cboEjercicioConsolidacion_DesignTimeLayout
        Me.cboEjercicioConsolidacion.DisabledBackColor = System.Drawing.Color.White
        Me.cboEjercicioConsolidacion.DisplayMember = "IDEjercicioConsolidacion"
        Me.cboEjercicioConsolidacion.EntityName = "Consolidacion"
        Me.cboEjercicioConsolidacion.Location = New System.Drawing.Point(71, 26)
        Me.cboEjercicioConsolidacion.Name = "cboEjercicioConsolidacion"
        Me.cboEjercicioConsolidacion.SecondaryDataFields = "IDEjercicioConsolidacion"
        Me.cboEjercicioConsolidacion.SelectedIndex = -1
        Me.cboEjercicioConsolidacion.SelectedItem = Nothing
        Me.cboEjercicioConsolidacion.Size = New System.Drawing.Size(135, 21)
        Me.cboEjercicioConsolidacion.TabIndex = 49
        Me.cboEjercicioConsolidacion.ValueMember = "IDEjercicioConsolidacion"
        Me.cboEjercicioConsolidacion.ViewName = "frmDiarioConsEjerEmpresasConsolidacion"
        '
        'cboEmpresaConsolidacion
        '
        cboEmpresaConsolidacion_DesignTimeLayout.LayoutString = resources.GetString("cboEmpresaConsolidacion_DesignTimeLayout.LayoutString")
        Me.cboEmpresaConsolidacion.DesignTimeLayout = cboEmpresaConsolidacion_DesignTimeLayout
        Me.cboEmpresaConsolidacion.DisabledBackColor = System.Drawing.Color.White
        Me.cboEmpresaConsolidacion.DisplayMember = "DescEmpresaConsolidacion"
        Me.cboEmpresaConsolidacion.EntityName = "Consolidacion"
        Me.cboEmpresaConsolidacion.Location = New System.Drawing.Point(71, 2)
        Me.cboEmpresaConsolidacion.Name = "cboEmpresaConsolidacion"
        Me.cboEmpresaConsolidacion.SecondaryDataFields = "IDEmpresaConsolidacion"
        Me.cboEmpresaConsolidacion.SelectedIndex = -1
        Me.cboEmpresaConsolidacion.SelectedItem = Nothing
        Me.cboEmpresaConsolidacion.Size = New System.Drawing.Size(135, 21)
        Me.cboEmpresaConsolidacion.TabIndex = 48
        Me.cboEmpresaConsolidacion.ValueMember = "IDEmpresaConsolidacion"
        Me.cboEmpresaConsolidacion.ViewName = "frmDiarioConsEmpresasConsolidacion"
        '
        'lblcboEjercicioConsolidacion
        '
        Me.lblcboEjercicioConsolidacion.Location = New System.Drawing.Point(15, 26)
        Me.lblcboEjercicioConsolidacion.Name = "lblcboEjercicioConsolidacion"
        Me.lblcboEjercicioConsolidacion.Size = New System.Drawing.Size(55, 13)
        Me.lblcboEjercicioConsolidacion.TabIndex = 47
        Me.lblcboEjercicioConsolidacion.Text = "Ejercicio"
        '
        'lblcboEmpresaConsolidacion
        '
        Me.lblcboEmpresaConsolidacion.Location = New System.Drawing.Point(15, 2)
        Me.lblcboEmpresaConsolidacion.Name = "lblcboEmpresaConsolidacion"
        Me.lblcboEmpresaConsolidacion.Size = New System.Drawing.Size(57, 13)
        Me.lblcboEmpresaConsolidacion.TabIndex = 37
        Me.lblcboEmpresaConsolidacion.Text = "Empresa"
        '
        'PanelTotales
        '
        Me.PanelTotales.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelTotales.Controls.Add(Me.lblnbxTotalDescuadre)
        Me.PanelTotales.Controls.Add(Me.nbxTotalDescuadre)
        Me.PanelTotales.Controls.Add(Me.lblnbxTotalDebe)
        Me.PanelTotales.Controls.Add(Me.nbxTotalDebe)
        Me.PanelTotales.Controls.Add(Me.lblnbxTotalHaber)
        Me.PanelTotales.Controls.Add(Me.nbxTotalHaber)
        Me.PanelTotales.Location = New System.Drawing.Point(366, 14)
        Me.PanelTotales.Name = "PanelTotales"
        Me.PanelTotales.Size = New System.Drawing.Size(317, 47)
        Me.PanelTotales.TabIndex = 80
        '
        'lblnbxTotalDescuadre
        '
        Me.lblnbxTotalDescuadre.Location = New System.Drawing.Point(216, 6)
        Me.lblnbxTotalDescuadre.Name = "lblnbxTotalDescuadre"
        Me.lblnbxTotalDescuadre.Size = New System.Drawing.Size(68, 13)
        Me.lblnbxTotalDescuadre.TabIndex = 72
        Me.lblnbxTotalDescuadre.Text = "Descuadre"
        '
        'nbxTotalDescuadre
        '
        Me.nbxTotalDescuadre.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalDescuadre.Enabled = False
        Me.nbxTotalDescuadre.Location = New System.Drawing.Point(216, 21)
        Me.nbxTotalDescuadre.Name = "nbxTotalDescuadre"
        Me.nbxTotalDescuadre.ReadOnly = True
        Me.nbxTotalDescuadre.Size = New System.Drawing.Size(98, 21)
        Me.nbxTotalDescuadre.TabIndex = 71
        '
        'lblnbxTotalDebe
        '
        Me.lblnbxTotalDebe.Location = New System.Drawing.Point(8, 6)
        Me.lblnbxTotalDebe.Name = "lblnbxTotalDebe"
        Me.lblnbxTotalDebe.Size = New System.Drawing.Size(37, 13)
        Me.lblnbxTotalDebe.TabIndex = 69
        Me.lblnbxTotalDebe.Text = "Debe"
        '
        'nbxTotalDebe
        '
        Me.nbxTotalDebe.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalDebe.Enabled = False
        Me.nbxTotalDebe.Location = New System.Drawing.Point(8, 21)
        Me.nbxTotalDebe.Name = "nbxTotalDebe"
        Me.nbxTotalDebe.ReadOnly = True
        Me.nbxTotalDebe.Size = New System.Drawing.Size(98, 21)
        Me.nbxTotalDebe.TabIndex = 68
        '
        'lblnbxTotalHaber
        '
        Me.lblnbxTotalHaber.Location = New System.Drawing.Point(112, 6)
        Me.lblnbxTotalHaber.Name = "lblnbxTotalHaber"
        Me.lblnbxTotalHaber.Size = New System.Drawing.Size(41, 13)
        Me.lblnbxTotalHaber.TabIndex = 70
        Me.lblnbxTotalHaber.Text = "Haber"
        '
        'nbxTotalHaber
        '
        Me.nbxTotalHaber.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalHaber.Enabled = False
        Me.nbxTotalHaber.Location = New System.Drawing.Point(112, 21)
        Me.nbxTotalHaber.Name = "nbxTotalHaber"
        Me.nbxTotalHaber.ReadOnly = True
        Me.nbxTotalHaber.Size = New System.Drawing.Size(98, 21)
        Me.nbxTotalHaber.TabIndex = 67
        '
        'chkVerSoloEliminacion
        '
        Me.chkVerSoloEliminacion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkVerSoloEliminacion.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVerSoloEliminacion.Location = New System.Drawing.Point(542, 61)
        Me.chkVerSoloEliminacion.Name = "chkVerSoloEliminacion"
        Me.chkVerSoloEliminacion.Size = New System.Drawing.Size(139, 23)
        Me.chkVerSoloEliminacion.TabIndex = 82
        Me.chkVerSoloEliminacion.Text = "Sólo Eliminación"
        '
        'CIDiarioEliminacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(696, 525)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Name = "CIDiarioEliminacion"
        Me.Text = "CIDiarioEliminacion"
        Me.ViewName = "vCtlCIDiarioContEliminacion"
        Me.PanelCuentaAsiento.ResumeLayout(False)
        Me.PanelCuentaAsiento.PerformLayout()
        CType(Me.tbsEjercicio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTipoAutoMoneda.ResumeLayout(False)
        Me.PanelTipoAutoMoneda.PerformLayout()
        CType(Me.fwiTipoGeneracion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiIDTipoApunte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiMoneda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDescApunte.ResumeLayout(False)
        Me.PanelDescApunte.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.PanelEmpresaEjer.ResumeLayout(False)
        Me.PanelEmpresaEjer.PerformLayout()
        CType(Me.cboEjercicioConsolidacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEmpresaConsolidacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTotales.ResumeLayout(False)
        Me.PanelTotales.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEmpresaEjer As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cboEjercicioConsolidacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cboEmpresaConsolidacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblcboEjercicioConsolidacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcboEmpresaConsolidacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PanelTotales As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblnbxTotalDescuadre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents nbxTotalDescuadre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblnbxTotalDebe As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents nbxTotalDebe As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblnbxTotalHaber As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents nbxTotalHaber As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents chkVerSoloEliminacion As Cyrinex.Expertis.Engine.UI.CheckBox

End Class
End Namespace
