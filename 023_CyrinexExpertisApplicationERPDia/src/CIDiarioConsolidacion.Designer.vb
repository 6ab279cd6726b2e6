Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.Bridge
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.Enumerations
Imports Cyrinex.Expertis.Engine.Printing
Imports Cyrinex.Expertis.Engine
Imports System.Data.Common
Imports DataDynamics.ActiveReports.Export.Pdf
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Export.Excel
Imports DataDynamics.ActiveReports.Export.Html
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Application.ERP.Common
Imports Cyrinex.Expertis.Application.ERP.Common.Repositorios
Imports Cyrinex.Expertis.Application.ERP.Common.Reporting
Imports Cyrinex.Expertis.Application.ERP.Common.Reporting.ReportsCtrl
Imports Cyrinex.Expertis.Application.ERP.Common.Reporting.PrintHelper

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Class CIDiarioConsolidacion
    Inherits Cyrinex.Expertis.Application.ERP.DiarioContable.CIDiarioContBase

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents PanelTotales As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblfwiTotalDescuadre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTotalDescuadre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotalDebe As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTotalDebe As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotalHaber As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTotalHaber As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents PanelEmpresaEjer As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents fwiEjercicioConsolidacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents FwiEmpresaConsolidacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiEjercicioConsolidacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiEmpresaConsolidacion As Cyrinex.Expertis.Engine.UI.Label

    'Required by the Windows Form Designer
    Dim components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIDiarioConsolidacion))
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayoutData6_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.ButtonImage")
        Dim GridEXLayoutData0_1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridEXLayout5 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout6 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.PanelTotales = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblfwiTotalDescuadre = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTotalDescuadre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiTotalDebe = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTotalDebe = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiTotalHaber = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTotalHaber = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.PanelEmpresaEjer = New Cyrinex.Expertis.Engine.UI.Panel
        Me.fwiEjercicioConsolidacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FwiEmpresaConsolidacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiEjercicioConsolidacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiEmpresaConsolidacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.PanelCuentaAsiento.suspendlayout()
        CType(Me.tbsEjercicio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTipoAutoMoneda.suspendlayout()
        CType(Me.fwiTipoGeneracion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiIDTipoApunte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiMoneda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDescApunte.suspendlayout()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.PanelTotales.suspendlayout()
        Me.PanelEmpresaEjer.suspendlayout()
        CType(Me.fwiEjercicioConsolidacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FwiEmpresaConsolidacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToggleDiario
        '
        Me.ToggleDiario.Icon = CType(resources.GetObject("ToggleDiario.Icon"), System.Drawing.Icon)
        '
        'fwiTipoGeneracion
        '
        GridEXLayout1.LayoutString = resources.GetString("fwiTipoGeneracion_DesignTimeLayout.LayoutString")
        Me.fwiTipoGeneracion.DesignTimeLayout = GridEXLayout1
        '
        'fwiIDTipoApunte
        '
        GridEXLayout2.LayoutString = resources.GetString("fwiIDTipoApunte_DesignTimeLayout.LayoutString")
        Me.fwiIDTipoApunte.DesignTimeLayout = GridEXLayout2
        '
        'fwiMoneda
        '
        GridEXLayout3.LayoutString = resources.GetString("fwiMoneda_DesignTimeLayout.LayoutString")
        Me.fwiMoneda.DesignTimeLayout = GridEXLayout3
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.PanelEmpresaEjer)
        Me.FilterPanel.Controls.Add(Me.PanelTotales)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 250)
        Me.FilterPanel.Controls.SetChildIndex(Me.PanelTotales, 0)
        Me.FilterPanel.Controls.SetChildIndex(Me.PanelEmpresaEjer, 0)
        Me.FilterPanel.Controls.SetChildIndex(Me.PanelCuentaAsiento, 0)
        Me.FilterPanel.Controls.SetChildIndex(Me.PanelTipoAutoMoneda, 0)
        Me.FilterPanel.Controls.SetChildIndex(Me.PanelDescApunte, 0)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 250)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        GridEXLayoutData6_0.Instance = resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance")
        GridEXLayoutData0_1.Instance = resources.GetObject("Grid_DesignTimeLayout_Reference_1.Instance")
        GridEXLayout4.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridEXLayoutData6_0, GridEXLayoutData0_1})
        GridEXLayout4.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout4
        Me.Grid.Size = New System.Drawing.Size(688, 212)
        Me.Grid.ViewName = "vCtlCIDiarioContConsolidacion"
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        '
        'ClearFilter
        '
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        '
        'Export
        '
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(356, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(688, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'PanelTotales
        '
        Me.PanelTotales.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelTotales.Controls.Add(Me.lblfwiTotalDescuadre)
        Me.PanelTotales.Controls.Add(Me.fwiTotalDescuadre)
        Me.PanelTotales.Controls.Add(Me.lblfwiTotalDebe)
        Me.PanelTotales.Controls.Add(Me.fwiTotalDebe)
        Me.PanelTotales.Controls.Add(Me.lblfwiTotalHaber)
        Me.PanelTotales.Controls.Add(Me.fwiTotalHaber)
        Me.PanelTotales.Location = New System.Drawing.Point(368, 16)
        Me.PanelTotales.Name = "PanelTotales"
        Me.PanelTotales.Size = New System.Drawing.Size(317, 50)
        Me.PanelTotales.TabIndex = 71
        '
        'lblfwiTotalDescuadre
        '
        Me.lblfwiTotalDescuadre.Location = New System.Drawing.Point(216, 2)
        Me.lblfwiTotalDescuadre.Name = "lblfwiTotalDescuadre"
        Me.lblfwiTotalDescuadre.Size = New System.Drawing.Size(68, 13)
        Me.lblfwiTotalDescuadre.TabIndex = 72
        Me.lblfwiTotalDescuadre.Text = "Descuadre"
        '
        'fwiTotalDescuadre
        '
        Me.fwiTotalDescuadre.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalDescuadre.Enabled = False
        Me.fwiTotalDescuadre.Location = New System.Drawing.Point(216, 25)
        Me.fwiTotalDescuadre.Name = "fwiTotalDescuadre"
        Me.fwiTotalDescuadre.ReadOnly = True
        Me.fwiTotalDescuadre.Size = New System.Drawing.Size(98, 21)
        Me.fwiTotalDescuadre.TabIndex = 71
        '
        'lblfwiTotalDebe
        '
        Me.lblfwiTotalDebe.Location = New System.Drawing.Point(8, 2)
        Me.lblfwiTotalDebe.Name = "lblfwiTotalDebe"
        Me.lblfwiTotalDebe.Size = New System.Drawing.Size(37, 13)
        Me.lblfwiTotalDebe.TabIndex = 69
        Me.lblfwiTotalDebe.Text = "Debe"
        '
        'fwiTotalDebe
        '
        Me.fwiTotalDebe.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalDebe.Enabled = False
        Me.fwiTotalDebe.Location = New System.Drawing.Point(8, 25)
        Me.fwiTotalDebe.Name = "fwiTotalDebe"
        Me.fwiTotalDebe.ReadOnly = True
        Me.fwiTotalDebe.Size = New System.Drawing.Size(98, 21)
        Me.fwiTotalDebe.TabIndex = 68
        '
        'lblfwiTotalHaber
        '
        Me.lblfwiTotalHaber.Location = New System.Drawing.Point(112, 2)
        Me.lblfwiTotalHaber.Name = "lblfwiTotalHaber"
        Me.lblfwiTotalHaber.Size = New System.Drawing.Size(41, 13)
        Me.lblfwiTotalHaber.TabIndex = 70
        Me.lblfwiTotalHaber.Text = "Haber"
        '
        'fwiTotalHaber
        '
        Me.fwiTotalHaber.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalHaber.Enabled = False
        Me.fwiTotalHaber.Location = New System.Drawing.Point(112, 25)
        Me.fwiTotalHaber.Name = "fwiTotalHaber"
        Me.fwiTotalHaber.ReadOnly = True
        Me.fwiTotalHaber.Size = New System.Drawing.Size(98, 21)
        Me.fwiTotalHaber.TabIndex = 67
        '
        'PanelEmpresaEjer
        '
        Me.PanelEmpresaEjer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelEmpresaEjer.Controls.Add(Me.fwiEjercicioConsolidacion)
        Me.PanelEmpresaEjer.Controls.Add(Me.FwiEmpresaConsolidacion)
        Me.PanelEmpresaEjer.Controls.Add(Me.lblfwiEjercicioConsolidacion)
        Me.PanelEmpresaEjer.Controls.Add(Me.lblFwiEmpresaConsolidacion)
        Me.PanelEmpresaEjer.Location = New System.Drawing.Point(469, 72)
        Me.PanelEmpresaEjer.Name = "PanelEmpresaEjer"
        Me.PanelEmpresaEjer.Size = New System.Drawing.Size(215, 49)
        Me.PanelEmpresaEjer.TabIndex = 72
        '
        'fwiEjercicioConsolidacion
        '
        GridEXLayout5.LayoutString = resources.GetString("fwiEjercicioConsolidacion_DesignTimeLayout.LayoutString")
        Me.fwiEjercicioConsolidacion.DesignTimeLayout = GridEXLayout5
        Me.fwiEjercicioConsolidacion.DisabledBackColor = System.Drawing.Color.White
        Me.fwiEjercicioConsolidacion.DisplayMember = "IDEjercicioConsolidacion"
        Me.fwiEjercicioConsolidacion.EntityName = "Consolidacion"
        Me.fwiEjercicioConsolidacion.Location = New System.Drawing.Point(71, 26)
        Me.fwiEjercicioConsolidacion.Name = "fwiEjercicioConsolidacion"
        Me.fwiEjercicioConsolidacion.SecondaryDataFields = "IDEjercicioConsolidacion"
        Me.fwiEjercicioConsolidacion.SelectedIndex = -1
        Me.fwiEjercicioConsolidacion.SelectedItem = Nothing
        Me.fwiEjercicioConsolidacion.Size = New System.Drawing.Size(138, 21)
        Me.fwiEjercicioConsolidacion.TabIndex = 49
        Me.fwiEjercicioConsolidacion.ValueMember = "IDEjercicioConsolidacion"
        Me.fwiEjercicioConsolidacion.ViewName = "frmDiarioConsEjerEmpresasConsolidacion"
        '
        'FwiEmpresaConsolidacion
        '
        GridEXLayout6.LayoutString = resources.GetString("FwiEmpresaConsolidacion_DesignTimeLayout.LayoutString")
        Me.FwiEmpresaConsolidacion.DesignTimeLayout = GridEXLayout6
        Me.FwiEmpresaConsolidacion.DisabledBackColor = System.Drawing.Color.White
        Me.FwiEmpresaConsolidacion.DisplayMember = "DescEmpresaConsolidacion"
        Me.FwiEmpresaConsolidacion.EntityName = "Consolidacion"
        Me.FwiEmpresaConsolidacion.Location = New System.Drawing.Point(71, 2)
        Me.FwiEmpresaConsolidacion.Name = "FwiEmpresaConsolidacion"
        Me.FwiEmpresaConsolidacion.SecondaryDataFields = "DescEmpresaConsolidacion"
        Me.FwiEmpresaConsolidacion.SelectedIndex = -1
        Me.FwiEmpresaConsolidacion.SelectedItem = Nothing
        Me.FwiEmpresaConsolidacion.Size = New System.Drawing.Size(138, 21)
        Me.FwiEmpresaConsolidacion.TabIndex = 48
        Me.FwiEmpresaConsolidacion.ValueMember = "IDEmpresaConsolidacion"
        Me.FwiEmpresaConsolidacion.ViewName = "frmDiarioConsEmpresasConsolidacion"
        '
        'lblfwiEjercicioConsolidacion
        '
        Me.lblfwiEjercicioConsolidacion.Location = New System.Drawing.Point(15, 26)
        Me.lblfwiEjercicioConsolidacion.Name = "lblfwiEjercicioConsolidacion"
        Me.lblfwiEjercicioConsolidacion.Size = New System.Drawing.Size(55, 13)
        Me.lblfwiEjercicioConsolidacion.TabIndex = 47
        Me.lblfwiEjercicioConsolidacion.Text = "Ejercicio"
        '
        'lblFwiEmpresaConsolidacion
        '
        Me.lblFwiEmpresaConsolidacion.Location = New System.Drawing.Point(15, 2)
        Me.lblFwiEmpresaConsolidacion.Name = "lblFwiEmpresaConsolidacion"
        Me.lblFwiEmpresaConsolidacion.Size = New System.Drawing.Size(57, 13)
        Me.lblFwiEmpresaConsolidacion.TabIndex = 37
        Me.lblFwiEmpresaConsolidacion.Text = "Empresa"
        '
        'CIDiarioConsolidacion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Name = "CIDiarioConsolidacion"
        Me.ViewName = "vCtlCIDiarioContConsolidacion"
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
        Me.FilterPanel.ResumeLayout(False)
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.PanelTotales.ResumeLayout(False)
        Me.PanelTotales.PerformLayout()
        Me.PanelEmpresaEjer.ResumeLayout(False)
        Me.PanelEmpresaEjer.PerformLayout()
        CType(Me.fwiEjercicioConsolidacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FwiEmpresaConsolidacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
