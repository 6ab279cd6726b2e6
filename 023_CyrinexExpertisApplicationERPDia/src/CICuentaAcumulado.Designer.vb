Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CICuentaAcumulado
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'UserControl overrides dispose to clean up the component list.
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

    Friend WithEvents FrmFechas As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents RadioFechaCierre As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents RadioFechaApunte As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents CmdPrimero As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmdAnterior As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmdSiguiente As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmdUltimo As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents PnlChecks As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ChkMayor1 As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkMayor2 As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkMayor3 As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkMayor4 As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkMayor5 As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkMayor6 As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkOmitirNoOficial As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkCuentasAuxiliares As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents LblCuenta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblCuenta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvCuenta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ULblEjercicio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDEjercicio As Cyrinex.Expertis.Engine.UI.AdvSearch

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CICuentaAcumulado))
        Me.FrmFechas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.RadioFechaCierre = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.RadioFechaApunte = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.CmdPrimero = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmdAnterior = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmdSiguiente = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmdUltimo = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlChecks = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ChkMayor1 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkMayor2 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkMayor3 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkMayor4 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkMayor5 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkMayor6 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkOmitirNoOficial = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkCuentasAuxiliares = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.LblCuenta = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblEjercicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblCuenta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvCuenta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblEjercicio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDEjercicio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.FrmFechas.SuspendLayout()
        Me.PnlChecks.suspendlayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.FrmFechas)
        Me.FilterPanel.Controls.Add(Me.CmdPrimero)
        Me.FilterPanel.Controls.Add(Me.CmdAnterior)
        Me.FilterPanel.Controls.Add(Me.CmdSiguiente)
        Me.FilterPanel.Controls.Add(Me.CmdUltimo)
        Me.FilterPanel.Controls.Add(Me.PnlChecks)
        Me.FilterPanel.Controls.Add(Me.LblCuenta)
        Me.FilterPanel.Controls.Add(Me.LblEjercicio)
        Me.FilterPanel.Controls.Add(Me.ULblCuenta)
        Me.FilterPanel.Controls.Add(Me.AdvCuenta)
        Me.FilterPanel.Controls.Add(Me.ULblEjercicio)
        Me.FilterPanel.Controls.Add(Me.AdvIDEjercicio)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 221)
        Me.FilterPanel.Size = New System.Drawing.Size(680, 120)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(680, 221)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = ""
        Me.Grid.Size = New System.Drawing.Size(680, 221)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(203, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(680, 341)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(680, 341)
        '
        'FrmFechas
        '
        Me.FrmFechas.Controls.Add(Me.RadioFechaCierre)
        Me.FrmFechas.Controls.Add(Me.RadioFechaApunte)
        Me.FrmFechas.Location = New System.Drawing.Point(200, 72)
        Me.FrmFechas.Name = "FrmFechas"
        Me.FrmFechas.Size = New System.Drawing.Size(224, 40)
        Me.FrmFechas.TabIndex = 37
        Me.FrmFechas.TabStop = False
        '
        'RadioFechaCierre
        '
        Me.RadioFechaCierre.Location = New System.Drawing.Point(118, 12)
        Me.RadioFechaCierre.Name = "RadioFechaCierre"
        Me.RadioFechaCierre.Size = New System.Drawing.Size(104, 21)
        Me.RadioFechaCierre.TabIndex = 9
        Me.RadioFechaCierre.Text = "Fecha Cierre"
        '
        'RadioFechaApunte
        '
        Me.RadioFechaApunte.Checked = True
        Me.RadioFechaApunte.Location = New System.Drawing.Point(9, 12)
        Me.RadioFechaApunte.Name = "RadioFechaApunte"
        Me.RadioFechaApunte.Size = New System.Drawing.Size(109, 21)
        Me.RadioFechaApunte.TabIndex = 8
        Me.RadioFechaApunte.TabStop = True
        Me.RadioFechaApunte.Text = "Fecha Apunte"
        '
        'CmdPrimero
        '
        Me.CmdPrimero.Image = CType(resources.GetObject("CmdPrimero.Image"), System.Drawing.Image)
        Me.CmdPrimero.Location = New System.Drawing.Point(8, 88)
        Me.CmdPrimero.Name = "CmdPrimero"
        Me.CmdPrimero.Size = New System.Drawing.Size(45, 23)
        Me.CmdPrimero.TabIndex = 33
        Me.CmdPrimero.TabStop = False
        '
        'CmdAnterior
        '
        Me.CmdAnterior.Image = CType(resources.GetObject("CmdAnterior.Image"), System.Drawing.Image)
        Me.CmdAnterior.Location = New System.Drawing.Point(56, 88)
        Me.CmdAnterior.Name = "CmdAnterior"
        Me.CmdAnterior.Size = New System.Drawing.Size(45, 23)
        Me.CmdAnterior.TabIndex = 34
        Me.CmdAnterior.TabStop = False
        '
        'CmdSiguiente
        '
        Me.CmdSiguiente.Image = CType(resources.GetObject("CmdSiguiente.Image"), System.Drawing.Image)
        Me.CmdSiguiente.Location = New System.Drawing.Point(104, 88)
        Me.CmdSiguiente.Name = "CmdSiguiente"
        Me.CmdSiguiente.Size = New System.Drawing.Size(45, 23)
        Me.CmdSiguiente.TabIndex = 35
        Me.CmdSiguiente.TabStop = False
        '
        'CmdUltimo
        '
        Me.CmdUltimo.Image = CType(resources.GetObject("CmdUltimo.Image"), System.Drawing.Image)
        Me.CmdUltimo.Location = New System.Drawing.Point(152, 88)
        Me.CmdUltimo.Name = "CmdUltimo"
        Me.CmdUltimo.Size = New System.Drawing.Size(45, 23)
        Me.CmdUltimo.TabIndex = 36
        Me.CmdUltimo.TabStop = False
        '
        'PnlChecks
        '
        Me.PnlChecks.Controls.Add(Me.ChkMayor1)
        Me.PnlChecks.Controls.Add(Me.ChkMayor2)
        Me.PnlChecks.Controls.Add(Me.ChkMayor3)
        Me.PnlChecks.Controls.Add(Me.ChkMayor4)
        Me.PnlChecks.Controls.Add(Me.ChkMayor5)
        Me.PnlChecks.Controls.Add(Me.chkMayor6)
        Me.PnlChecks.Controls.Add(Me.ChkOmitirNoOficial)
        Me.PnlChecks.Controls.Add(Me.ChkCuentasAuxiliares)
        Me.PnlChecks.Location = New System.Drawing.Point(424, 16)
        Me.PnlChecks.Name = "PnlChecks"
        Me.PnlChecks.Size = New System.Drawing.Size(250, 95)
        Me.PnlChecks.TabIndex = 32
        '
        'ChkMayor1
        '
        Me.ChkMayor1.Location = New System.Drawing.Point(13, 7)
        Me.ChkMayor1.Name = "ChkMayor1"
        Me.ChkMayor1.Size = New System.Drawing.Size(65, 19)
        Me.ChkMayor1.TabIndex = 20
        Me.ChkMayor1.Text = "Mayor 1"
        '
        'ChkMayor2
        '
        Me.ChkMayor2.Location = New System.Drawing.Point(93, 7)
        Me.ChkMayor2.Name = "ChkMayor2"
        Me.ChkMayor2.Size = New System.Drawing.Size(65, 19)
        Me.ChkMayor2.TabIndex = 21
        Me.ChkMayor2.Text = "Mayor 2"
        '
        'ChkMayor3
        '
        Me.ChkMayor3.Location = New System.Drawing.Point(173, 7)
        Me.ChkMayor3.Name = "ChkMayor3"
        Me.ChkMayor3.Size = New System.Drawing.Size(65, 19)
        Me.ChkMayor3.TabIndex = 22
        Me.ChkMayor3.Text = "Mayor 3"
        '
        'ChkMayor4
        '
        Me.ChkMayor4.Location = New System.Drawing.Point(13, 31)
        Me.ChkMayor4.Name = "ChkMayor4"
        Me.ChkMayor4.Size = New System.Drawing.Size(65, 19)
        Me.ChkMayor4.TabIndex = 23
        Me.ChkMayor4.Text = "Mayor 4"
        '
        'ChkMayor5
        '
        Me.ChkMayor5.Location = New System.Drawing.Point(93, 31)
        Me.ChkMayor5.Name = "ChkMayor5"
        Me.ChkMayor5.Size = New System.Drawing.Size(65, 19)
        Me.ChkMayor5.TabIndex = 24
        Me.ChkMayor5.Text = "Mayor 5"
        '
        'chkMayor6
        '
        Me.chkMayor6.Location = New System.Drawing.Point(173, 31)
        Me.chkMayor6.Name = "chkMayor6"
        Me.chkMayor6.Size = New System.Drawing.Size(65, 19)
        Me.chkMayor6.TabIndex = 25
        Me.chkMayor6.Text = "Mayor 6"
        '
        'ChkOmitirNoOficial
        '
        Me.ChkOmitirNoOficial.Location = New System.Drawing.Point(13, 74)
        Me.ChkOmitirNoOficial.Name = "ChkOmitirNoOficial"
        Me.ChkOmitirNoOficial.Size = New System.Drawing.Size(223, 19)
        Me.ChkOmitirNoOficial.TabIndex = 27
        Me.ChkOmitirNoOficial.Text = "Omitir Asientos No Oficiales"
        '
        'ChkCuentasAuxiliares
        '
        Me.ChkCuentasAuxiliares.Location = New System.Drawing.Point(13, 54)
        Me.ChkCuentasAuxiliares.Name = "ChkCuentasAuxiliares"
        Me.ChkCuentasAuxiliares.Size = New System.Drawing.Size(216, 19)
        Me.ChkCuentasAuxiliares.TabIndex = 26
        Me.ChkCuentasAuxiliares.Text = "Cuentas Auxiliares"
        '
        'LblCuenta
        '
        Me.LblCuenta.Location = New System.Drawing.Point(8, 48)
        Me.LblCuenta.Name = "LblCuenta"
        Me.LblCuenta.Size = New System.Drawing.Size(75, 13)
        Me.LblCuenta.TabIndex = 28
        Me.LblCuenta.Text = "C. Contable"
        Me.LblCuenta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblEjercicio
        '
        Me.LblEjercicio.Location = New System.Drawing.Point(8, 24)
        Me.LblEjercicio.Name = "LblEjercicio"
        Me.LblEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.LblEjercicio.TabIndex = 30
        Me.LblEjercicio.Text = "Ejercicio"
        Me.LblEjercicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblCuenta
        '
        Me.ULblCuenta.Location = New System.Drawing.Point(176, 48)
        Me.ULblCuenta.Name = "ULblCuenta"
        Me.ULblCuenta.Size = New System.Drawing.Size(246, 21)
        Me.ULblCuenta.TabIndex = 29
        Me.ULblCuenta.UseMnemonic = False
        '
        'AdvCuenta
        '
        Me.AdvCuenta.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCContable", Me.ULblCuenta)})
        Me.AdvCuenta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCuenta.EntityName = "PlanContable"
        Me.AdvCuenta.Location = New System.Drawing.Point(88, 48)
        Me.AdvCuenta.Name = "AdvCuenta"
        Me.AdvCuenta.SecondaryDataFields = "IDCContable"
        Me.AdvCuenta.Size = New System.Drawing.Size(84, 23)
        Me.AdvCuenta.TabIndex = 27
        Me.AdvCuenta.ViewName = "advPlanContableAcum"
        '
        'ULblEjercicio
        '
        Me.ULblEjercicio.Location = New System.Drawing.Point(176, 24)
        Me.ULblEjercicio.Name = "ULblEjercicio"
        Me.ULblEjercicio.Size = New System.Drawing.Size(246, 21)
        Me.ULblEjercicio.TabIndex = 31
        Me.ULblEjercicio.UseMnemonic = False
        '
        'AdvIDEjercicio
        '
        Me.AdvIDEjercicio.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEjercicio", Me.ULblEjercicio)})
        Me.AdvIDEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDEjercicio.EntityName = "EjercicioContable"
        Me.AdvIDEjercicio.Location = New System.Drawing.Point(88, 24)
        Me.AdvIDEjercicio.Name = "AdvIDEjercicio"
        Me.AdvIDEjercicio.SecondaryDataFields = "IDEjercicio"
        Me.AdvIDEjercicio.Size = New System.Drawing.Size(84, 23)
        Me.AdvIDEjercicio.TabIndex = 26
        '
        'CICuentaAcumulado
        '
        Me.AllowDynamicFilter = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(688, 429)
        Me.EntityName = ""
        Me.Name = "CICuentaAcumulado"
        Me.Text = "Acumulado Cuentas Contables"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.FrmFechas.ResumeLayout(False)
        Me.PnlChecks.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
