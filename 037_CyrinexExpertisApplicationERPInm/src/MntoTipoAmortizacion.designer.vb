<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoTipoAmortizacion
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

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
    Friend WithEvents PnlMain As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FrmDatosVida As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblVidaUtil As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblMeses As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtVidaUtil As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbPorcentaje As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblPorcentaje As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblPorcen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrmPorcentajes As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GridPorcentajes As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents PnlPorcen As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents LblTotalPorc As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbTotalPorc As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblPorc As Cyrinex.Expertis.Engine.UI.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents FrmTipoAmort As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblIDTipoAmort As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtDescAmort As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TxtIDTipoAmort As Cyrinex.Expertis.Engine.UI.TextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridPorcentajes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoTipoAmortizacion))
        Me.FrmTipoAmort = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblIDTipoAmort = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtDescAmort = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtIDTipoAmort = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FrmDatosVida = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblVidaUtil = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblMeses = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtVidaUtil = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbPorcentaje = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblPorcentaje = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblPorcen = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmPorcentajes = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GridPorcentajes = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlPorcen = New Cyrinex.Expertis.Engine.UI.Panel
        Me.LblTotalPorc = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbTotalPorc = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblPorc = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlMain = New Cyrinex.Expertis.Engine.UI.Panel
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.FrmTipoAmort.SuspendLayout()
        Me.FrmDatosVida.SuspendLayout()
        Me.FrmPorcentajes.SuspendLayout()
        CType(Me.GridPorcentajes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlPorcen.suspendlayout()
        Me.PnlMain.suspendlayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(696, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.PnlMain)
        Me.MainPanel.Controls.Add(Me.FrmTipoAmort)
        Me.MainPanel.Size = New System.Drawing.Size(688, 436)
        '
        'FrmTipoAmort
        '
        Me.FrmTipoAmort.Controls.Add(Me.LblIDTipoAmort)
        Me.FrmTipoAmort.Controls.Add(Me.TxtDescAmort)
        Me.FrmTipoAmort.Controls.Add(Me.TxtIDTipoAmort)
        Me.FrmTipoAmort.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmTipoAmort.Location = New System.Drawing.Point(0, 0)
        Me.FrmTipoAmort.Name = "FrmTipoAmort"
        Me.FrmTipoAmort.Size = New System.Drawing.Size(688, 43)
        Me.FrmTipoAmort.TabIndex = 0
        Me.FrmTipoAmort.TabStop = False
        Me.FrmTipoAmort.Text = "Tipo Amortización"
        '
        'LblIDTipoAmort
        '
        Me.LblIDTipoAmort.Location = New System.Drawing.Point(15, 17)
        Me.LblIDTipoAmort.Name = "LblIDTipoAmort"
        Me.LblIDTipoAmort.Size = New System.Drawing.Size(109, 13)
        Me.LblIDTipoAmort.TabIndex = 8
        Me.LblIDTipoAmort.Tag = "IdRec=5145;"
        Me.LblIDTipoAmort.Text = "Tipo Amortización"
        '
        'TxtDescAmort
        '
        Me.TryDataBinding(Me.TxtDescAmort, New System.Windows.Forms.Binding("Text", Me, "DescTipoAmortizacion", True))
        Me.TxtDescAmort.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescAmort.Location = New System.Drawing.Point(272, 15)
        Me.TxtDescAmort.MaxLength = 100
        Me.TxtDescAmort.Name = "TxtDescAmort"
        Me.TxtDescAmort.Size = New System.Drawing.Size(400, 21)
        Me.TxtDescAmort.TabIndex = 2
        '
        'TxtIDTipoAmort
        '
        Me.TryDataBinding(Me.TxtIDTipoAmort, New System.Windows.Forms.Binding("Text", Me, "IDTipoAmortizacion", True))
        Me.TxtIDTipoAmort.DisabledBackColor = System.Drawing.Color.White
        Me.TxtIDTipoAmort.Location = New System.Drawing.Point(152, 15)
        Me.TxtIDTipoAmort.MaxLength = 10
        Me.TxtIDTipoAmort.Name = "TxtIDTipoAmort"
        Me.TxtIDTipoAmort.Size = New System.Drawing.Size(112, 21)
        Me.TxtIDTipoAmort.TabIndex = 1
        '
        'FrmDatosVida
        '
        Me.FrmDatosVida.Controls.Add(Me.LblVidaUtil)
        Me.FrmDatosVida.Controls.Add(Me.LblMeses)
        Me.FrmDatosVida.Controls.Add(Me.TxtVidaUtil)
        Me.FrmDatosVida.Controls.Add(Me.NtbPorcentaje)
        Me.FrmDatosVida.Controls.Add(Me.LblPorcentaje)
        Me.FrmDatosVida.Controls.Add(Me.LblPorcen)
        Me.FrmDatosVida.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDatosVida.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatosVida.Name = "FrmDatosVida"
        Me.FrmDatosVida.Size = New System.Drawing.Size(374, 393)
        Me.FrmDatosVida.TabIndex = 3
        Me.FrmDatosVida.TabStop = False
        Me.FrmDatosVida.Text = "Datos Vida"
        '
        'LblVidaUtil
        '
        Me.LblVidaUtil.Location = New System.Drawing.Point(16, 32)
        Me.LblVidaUtil.Name = "LblVidaUtil"
        Me.LblVidaUtil.Size = New System.Drawing.Size(54, 13)
        Me.LblVidaUtil.TabIndex = 9
        Me.LblVidaUtil.Tag = "IdRec=5144;"
        Me.LblVidaUtil.Text = "Vida Util"
        '
        'LblMeses
        '
        Me.LblMeses.Location = New System.Drawing.Point(218, 31)
        Me.LblMeses.Name = "LblMeses"
        Me.LblMeses.Size = New System.Drawing.Size(44, 13)
        Me.LblMeses.TabIndex = 5
        Me.LblMeses.Tag = "IdRec=5149;"
        Me.LblMeses.Text = "meses"
        '
        'TxtVidaUtil
        '
        Me.TryDataBinding(Me.TxtVidaUtil, New System.Windows.Forms.Binding("Value", Me, "VidaUtil", True))
        Me.TxtVidaUtil.DecimalDigits = 0
        Me.TxtVidaUtil.DisabledBackColor = System.Drawing.Color.White
        Me.TxtVidaUtil.Location = New System.Drawing.Point(152, 28)
        Me.TxtVidaUtil.MaxLength = 10
        Me.TxtVidaUtil.Name = "TxtVidaUtil"
        Me.TxtVidaUtil.ReadOnly = True
        Me.TxtVidaUtil.Size = New System.Drawing.Size(64, 21)
        Me.TxtVidaUtil.TabIndex = 4
        '
        'NtbPorcentaje
        '
        Me.TryDataBinding(Me.NtbPorcentaje, New System.Windows.Forms.Binding("Value", Me, "PorcentajeReposicion", True))
        Me.NtbPorcentaje.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPorcentaje.Location = New System.Drawing.Point(152, 56)
        Me.NtbPorcentaje.MaxLength = 15
        Me.NtbPorcentaje.Name = "NtbPorcentaje"
        Me.NtbPorcentaje.Size = New System.Drawing.Size(64, 21)
        Me.NtbPorcentaje.TabIndex = 5
        '
        'LblPorcentaje
        '
        Me.LblPorcentaje.Location = New System.Drawing.Point(15, 56)
        Me.LblPorcentaje.Name = "LblPorcentaje"
        Me.LblPorcentaje.Size = New System.Drawing.Size(133, 13)
        Me.LblPorcentaje.TabIndex = 16
        Me.LblPorcentaje.Tag = "IdRec=5143;"
        Me.LblPorcentaje.Text = "Porcentaje Reposición"
        '
        'LblPorcen
        '
        Me.LblPorcen.Location = New System.Drawing.Point(224, 56)
        Me.LblPorcen.Name = "LblPorcen"
        Me.LblPorcen.Size = New System.Drawing.Size(19, 13)
        Me.LblPorcen.TabIndex = 15
        Me.LblPorcen.Tag = "IdRec=4445;"
        Me.LblPorcen.Text = "%"
        '
        'FrmPorcentajes
        '
        Me.FrmPorcentajes.Controls.Add(Me.GridPorcentajes)
        Me.FrmPorcentajes.Controls.Add(Me.PnlPorcen)
        Me.FrmPorcentajes.Dock = System.Windows.Forms.DockStyle.Right
        Me.FrmPorcentajes.Location = New System.Drawing.Point(374, 0)
        Me.FrmPorcentajes.Name = "FrmPorcentajes"
        Me.FrmPorcentajes.Size = New System.Drawing.Size(314, 393)
        Me.FrmPorcentajes.TabIndex = 6
        Me.FrmPorcentajes.TabStop = False
        Me.FrmPorcentajes.Text = "Desglose Porcentajes"
        '
        'GridPorcentajes
        '
        GridPorcentajes_DesignTimeLayout.LayoutString = resources.GetString("GridPorcentajes_DesignTimeLayout.LayoutString")
        Me.GridPorcentajes.DesignTimeLayout = GridPorcentajes_DesignTimeLayout
        Me.GridPorcentajes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPorcentajes.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridPorcentajes.EntityName = "TipoAmortizacionLinea"
        Me.GridPorcentajes.Location = New System.Drawing.Point(3, 17)
        Me.GridPorcentajes.Name = "GridPorcentajes"
        Me.GridPorcentajes.PrimaryDataFields = "IDTipoAmortizacion"
        Me.GridPorcentajes.SecondaryDataFields = "IDTipoAmortizacion"
        Me.GridPorcentajes.Size = New System.Drawing.Size(308, 337)
        Me.GridPorcentajes.TabIndex = 7
        Me.GridPorcentajes.Tag = "IdRec=5146:5145:5147:5148:;"
        Me.GridPorcentajes.ViewName = "vfrmMntoTipoAmortizacion"
        '
        'PnlPorcen
        '
        Me.PnlPorcen.Controls.Add(Me.LblTotalPorc)
        Me.PnlPorcen.Controls.Add(Me.NtbTotalPorc)
        Me.PnlPorcen.Controls.Add(Me.LblPorc)
        Me.PnlPorcen.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlPorcen.Location = New System.Drawing.Point(3, 354)
        Me.PnlPorcen.Name = "PnlPorcen"
        Me.PnlPorcen.Size = New System.Drawing.Size(308, 36)
        Me.PnlPorcen.TabIndex = 14
        '
        'LblTotalPorc
        '
        Me.LblTotalPorc.Location = New System.Drawing.Point(106, 13)
        Me.LblTotalPorc.Name = "LblTotalPorc"
        Me.LblTotalPorc.Size = New System.Drawing.Size(100, 13)
        Me.LblTotalPorc.TabIndex = 11
        Me.LblTotalPorc.Tag = "IdRec=1445;"
        Me.LblTotalPorc.Text = "Total Porcentaje"
        '
        'NtbTotalPorc
        '
        Me.NtbTotalPorc.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalPorc.Location = New System.Drawing.Point(212, 9)
        Me.NtbTotalPorc.MaxLength = 10
        Me.NtbTotalPorc.Name = "NtbTotalPorc"
        Me.NtbTotalPorc.Size = New System.Drawing.Size(64, 21)
        Me.NtbTotalPorc.TabIndex = 8
        '
        'LblPorc
        '
        Me.LblPorc.Location = New System.Drawing.Point(278, 13)
        Me.LblPorc.Name = "LblPorc"
        Me.LblPorc.Size = New System.Drawing.Size(19, 13)
        Me.LblPorc.TabIndex = 7
        Me.LblPorc.Tag = "IdRec=4445;"
        Me.LblPorc.Text = "%"
        '
        'PnlMain
        '
        Me.PnlMain.Controls.Add(Me.FrmDatosVida)
        Me.PnlMain.Controls.Add(Me.FrmPorcentajes)
        Me.PnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlMain.Location = New System.Drawing.Point(0, 43)
        Me.PnlMain.Name = "PnlMain"
        Me.PnlMain.Size = New System.Drawing.Size(688, 393)
        Me.PnlMain.TabIndex = 23
        '
        'MntoTipoAmortizacion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "TipoAmortizacionCabecera"
        Me.Name = "MntoTipoAmortizacion"
        Me.NavigationFields = "IDTipoAmortizacion"
        Me.ViewName = "tbTipoAmortizacionCabecera"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.FrmTipoAmort.ResumeLayout(False)
        Me.FrmTipoAmort.PerformLayout()
        Me.FrmDatosVida.ResumeLayout(False)
        Me.FrmDatosVida.PerformLayout()
        Me.FrmPorcentajes.ResumeLayout(False)
        CType(Me.GridPorcentajes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlPorcen.ResumeLayout(False)
        Me.PnlPorcen.PerformLayout()
        Me.PnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
