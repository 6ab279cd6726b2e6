Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoLecturaMasivaCSB43
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboProcesados_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoLecturaMasivaCSB43))
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraUbicacionFicheros = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cmdSelPathDestino = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdSelPathOrigen = New Cyrinex.Expertis.Engine.UI.Button
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPathDestino = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPathFicheros = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPathOrigen = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cbxFechaIDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaIHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.AdvIDBanco = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblBanco = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraFechaInicial = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblFIHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFIDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraFechaFinal = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblFFHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFFDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaFDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaFHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblProcesado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboProcesados = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.pnlTop.suspendlayout()
        Me.FraUbicacionFicheros.SuspendLayout()
        Me.FraFechaInicial.SuspendLayout()
        Me.FraFechaFinal.SuspendLayout()
        CType(Me.cboProcesados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cboProcesados)
        Me.FilterPanel.Controls.Add(Me.lblProcesado)
        Me.FilterPanel.Controls.Add(Me.FraFechaFinal)
        Me.FilterPanel.Controls.Add(Me.FraFechaInicial)
        Me.FilterPanel.Controls.Add(Me.AdvIDBanco)
        Me.FilterPanel.Controls.Add(Me.lblBanco)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 374)
        Me.FilterPanel.Size = New System.Drawing.Size(840, 80)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.pnlTop)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(840, 374)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlTop, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "CSB43Cabecera"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Location = New System.Drawing.Point(0, 74)
        Me.Grid.Size = New System.Drawing.Size(840, 300)
        Me.Grid.ViewName = "CILecturaMasivaFicheroCSB43"
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(840, 454)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(840, 454)
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.FraUbicacionFicheros)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(840, 74)
        Me.pnlTop.TabIndex = 0
        '
        'FraUbicacionFicheros
        '
        Me.FraUbicacionFicheros.Controls.Add(Me.cmdSelPathDestino)
        Me.FraUbicacionFicheros.Controls.Add(Me.cmdSelPathOrigen)
        Me.FraUbicacionFicheros.Controls.Add(Me.Label1)
        Me.FraUbicacionFicheros.Controls.Add(Me.txtPathDestino)
        Me.FraUbicacionFicheros.Controls.Add(Me.lblPathFicheros)
        Me.FraUbicacionFicheros.Controls.Add(Me.txtPathOrigen)
        Me.FraUbicacionFicheros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraUbicacionFicheros.Location = New System.Drawing.Point(0, 0)
        Me.FraUbicacionFicheros.Name = "FraUbicacionFicheros"
        Me.FraUbicacionFicheros.Size = New System.Drawing.Size(840, 74)
        Me.FraUbicacionFicheros.TabIndex = 1
        Me.FraUbicacionFicheros.TabStop = False
        Me.FraUbicacionFicheros.Text = "Ubicación Ficheros"
        '
        'cmdSelPathDestino
        '
        Me.cmdSelPathDestino.Location = New System.Drawing.Point(802, 42)
        Me.cmdSelPathDestino.Name = "cmdSelPathDestino"
        Me.cmdSelPathDestino.Size = New System.Drawing.Size(25, 21)
        Me.cmdSelPathDestino.TabIndex = 5
        Me.cmdSelPathDestino.Text = "..."
        '
        'cmdSelPathOrigen
        '
        Me.cmdSelPathOrigen.Location = New System.Drawing.Point(802, 17)
        Me.cmdSelPathOrigen.Name = "cmdSelPathOrigen"
        Me.cmdSelPathOrigen.Size = New System.Drawing.Size(25, 21)
        Me.cmdSelPathOrigen.TabIndex = 4
        Me.cmdSelPathOrigen.Text = "..."
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(183, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Directorio Ficheros Procesados"
        '
        'txtPathDestino
        '
        Me.txtPathDestino.DisabledBackColor = System.Drawing.Color.White
        Me.txtPathDestino.Enabled = False
        Me.txtPathDestino.Location = New System.Drawing.Point(199, 42)
        Me.txtPathDestino.Name = "txtPathDestino"
        Me.txtPathDestino.Size = New System.Drawing.Size(597, 21)
        Me.txtPathDestino.TabIndex = 2
        '
        'lblPathFicheros
        '
        Me.lblPathFicheros.Location = New System.Drawing.Point(12, 21)
        Me.lblPathFicheros.Name = "lblPathFicheros"
        Me.lblPathFicheros.Size = New System.Drawing.Size(160, 13)
        Me.lblPathFicheros.TabIndex = 1
        Me.lblPathFicheros.Text = "Directorio Lectura Ficheros"
        '
        'txtPathOrigen
        '
        Me.txtPathOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.txtPathOrigen.Enabled = False
        Me.txtPathOrigen.Location = New System.Drawing.Point(199, 17)
        Me.txtPathOrigen.Name = "txtPathOrigen"
        Me.txtPathOrigen.Size = New System.Drawing.Size(597, 21)
        Me.txtPathOrigen.TabIndex = 0
        '
        'cbxFechaIDesde
        '
        Me.cbxFechaIDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaIDesde.Location = New System.Drawing.Point(61, 17)
        Me.cbxFechaIDesde.Name = "cbxFechaIDesde"
        Me.cbxFechaIDesde.Size = New System.Drawing.Size(80, 21)
        Me.cbxFechaIDesde.TabIndex = 77
        '
        'cbxFechaIHasta
        '
        Me.cbxFechaIHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaIHasta.Location = New System.Drawing.Point(61, 44)
        Me.cbxFechaIHasta.Name = "cbxFechaIHasta"
        Me.cbxFechaIHasta.Size = New System.Drawing.Size(80, 21)
        Me.cbxFechaIHasta.TabIndex = 78
        '
        'AdvIDBanco
        '
        Me.AdvIDBanco.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDBanco.EntityName = "Banco"
        Me.AdvIDBanco.Location = New System.Drawing.Point(85, 23)
        Me.AdvIDBanco.Name = "AdvIDBanco"
        Me.AdvIDBanco.SecondaryDataFields = "IDBanco"
        Me.AdvIDBanco.Size = New System.Drawing.Size(100, 23)
        Me.AdvIDBanco.TabIndex = 82
        '
        'lblBanco
        '
        Me.lblBanco.Location = New System.Drawing.Point(12, 28)
        Me.lblBanco.Name = "lblBanco"
        Me.lblBanco.Size = New System.Drawing.Size(42, 13)
        Me.lblBanco.TabIndex = 81
        Me.lblBanco.Text = "Banco"
        '
        'FraFechaInicial
        '
        Me.FraFechaInicial.Controls.Add(Me.lblFIHasta)
        Me.FraFechaInicial.Controls.Add(Me.lblFIDesde)
        Me.FraFechaInicial.Controls.Add(Me.cbxFechaIDesde)
        Me.FraFechaInicial.Controls.Add(Me.cbxFechaIHasta)
        Me.FraFechaInicial.Location = New System.Drawing.Point(511, 8)
        Me.FraFechaInicial.Name = "FraFechaInicial"
        Me.FraFechaInicial.Size = New System.Drawing.Size(158, 68)
        Me.FraFechaInicial.TabIndex = 83
        Me.FraFechaInicial.TabStop = False
        Me.FraFechaInicial.Text = "Fecha Inicial"
        '
        'lblFIHasta
        '
        Me.lblFIHasta.Location = New System.Drawing.Point(15, 46)
        Me.lblFIHasta.Name = "lblFIHasta"
        Me.lblFIHasta.Size = New System.Drawing.Size(39, 13)
        Me.lblFIHasta.TabIndex = 80
        Me.lblFIHasta.Text = "Hasta"
        '
        'lblFIDesde
        '
        Me.lblFIDesde.Location = New System.Drawing.Point(15, 21)
        Me.lblFIDesde.Name = "lblFIDesde"
        Me.lblFIDesde.Size = New System.Drawing.Size(43, 13)
        Me.lblFIDesde.TabIndex = 79
        Me.lblFIDesde.Text = "Desde"
        '
        'FraFechaFinal
        '
        Me.FraFechaFinal.Controls.Add(Me.lblFFHasta)
        Me.FraFechaFinal.Controls.Add(Me.lblFFDesde)
        Me.FraFechaFinal.Controls.Add(Me.cbxFechaFDesde)
        Me.FraFechaFinal.Controls.Add(Me.cbxFechaFHasta)
        Me.FraFechaFinal.Location = New System.Drawing.Point(675, 8)
        Me.FraFechaFinal.Name = "FraFechaFinal"
        Me.FraFechaFinal.Size = New System.Drawing.Size(158, 68)
        Me.FraFechaFinal.TabIndex = 84
        Me.FraFechaFinal.TabStop = False
        Me.FraFechaFinal.Text = "Fecha Final"
        '
        'lblFFHasta
        '
        Me.lblFFHasta.Location = New System.Drawing.Point(18, 46)
        Me.lblFFHasta.Name = "lblFFHasta"
        Me.lblFFHasta.Size = New System.Drawing.Size(39, 13)
        Me.lblFFHasta.TabIndex = 84
        Me.lblFFHasta.Text = "Hasta"
        '
        'lblFFDesde
        '
        Me.lblFFDesde.Location = New System.Drawing.Point(18, 21)
        Me.lblFFDesde.Name = "lblFFDesde"
        Me.lblFFDesde.Size = New System.Drawing.Size(43, 13)
        Me.lblFFDesde.TabIndex = 83
        Me.lblFFDesde.Text = "Desde"
        '
        'cbxFechaFDesde
        '
        Me.cbxFechaFDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaFDesde.Location = New System.Drawing.Point(64, 17)
        Me.cbxFechaFDesde.Name = "cbxFechaFDesde"
        Me.cbxFechaFDesde.Size = New System.Drawing.Size(80, 21)
        Me.cbxFechaFDesde.TabIndex = 81
        '
        'cbxFechaFHasta
        '
        Me.cbxFechaFHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaFHasta.Location = New System.Drawing.Point(64, 44)
        Me.cbxFechaFHasta.Name = "cbxFechaFHasta"
        Me.cbxFechaFHasta.Size = New System.Drawing.Size(80, 21)
        Me.cbxFechaFHasta.TabIndex = 82
        '
        'lblProcesado
        '
        Me.lblProcesado.Location = New System.Drawing.Point(12, 58)
        Me.lblProcesado.Name = "lblProcesado"
        Me.lblProcesado.Size = New System.Drawing.Size(66, 13)
        Me.lblProcesado.TabIndex = 85
        Me.lblProcesado.Text = "Procesado"
        '
        'cboProcesados
        '
        cboProcesados_DesignTimeLayout.LayoutString = resources.GetString("cboProcesados_DesignTimeLayout.LayoutString")
        Me.cboProcesados.DesignTimeLayout = cboProcesados_DesignTimeLayout
        Me.cboProcesados.DisabledBackColor = System.Drawing.Color.White
        Me.cboProcesados.DisplayMember = "Text"
        Me.cboProcesados.Location = New System.Drawing.Point(84, 54)
        Me.cboProcesados.Name = "cboProcesados"
        Me.cboProcesados.SelectedIndex = -1
        Me.cboProcesados.SelectedItem = Nothing
        Me.cboProcesados.Size = New System.Drawing.Size(100, 21)
        Me.cboProcesados.TabIndex = 86
        Me.cboProcesados.ValueMember = "Value"
        '
        'MntoLecturaMasivaCSB43
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(848, 542)
        Me.EntityName = "CSB43Cabecera"
        Me.Name = "MntoLecturaMasivaCSB43"
        Me.RightToLeftLayout = True
        Me.Text = "Lectura Masiva Ficheros CSB43"
        Me.ViewName = "CILecturaMasivaFicheroCSB43"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.FraUbicacionFicheros.ResumeLayout(False)
        Me.FraUbicacionFicheros.PerformLayout()
        Me.FraFechaInicial.ResumeLayout(False)
        Me.FraFechaInicial.PerformLayout()
        Me.FraFechaFinal.ResumeLayout(False)
        Me.FraFechaFinal.PerformLayout()
        CType(Me.cboProcesados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FraUbicacionFicheros As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPathDestino As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblPathFicheros As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPathOrigen As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cmdSelPathDestino As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdSelPathOrigen As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents cbxFechaIDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents cbxFechaIHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents AdvIDBanco As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblBanco As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FraFechaFinal As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraFechaInicial As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblFFHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFFDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxFechaFDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents cbxFechaFHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFIHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFIDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboProcesados As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblProcesado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
End Namespace
