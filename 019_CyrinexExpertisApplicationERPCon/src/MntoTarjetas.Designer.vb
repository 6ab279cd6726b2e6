<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoTarjetas
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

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
        Me.components = New System.ComponentModel.Container
        Dim GrdHistorico_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoTarjetas))
        Me.FrmInformacionTarjetaVale = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblSaldoPendiente = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbSaldoPendiente = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblImporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaCaducidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblVale = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbImporte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ChkSaldado = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkSaldarTotal = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ClbFechaCaducidad = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.TxtVale = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TbInformacion = New Cyrinex.Expertis.Engine.UI.Tab
        Me.UITBHistorioc = New Janus.Windows.UI.Tab.UITabPage
        Me.GrdHistorico = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.FrmInformacionTarjetaVale.SuspendLayout()
        CType(Me.TbInformacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbInformacion.SuspendLayout()
        Me.UITBHistorioc.SuspendLayout()
        CType(Me.GrdHistorico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(716, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'Mainpanel
        '
        Me.MainPanel.Controls.Add(Me.TbInformacion)
        Me.MainPanel.Controls.Add(Me.FrmInformacionTarjetaVale)
        Me.MainPanel.Size = New System.Drawing.Size(708, 451)
        '
        'FrmInformacionTarjetaVale
        '
        Me.FrmInformacionTarjetaVale.Controls.Add(Me.LblSaldoPendiente)
        Me.FrmInformacionTarjetaVale.Controls.Add(Me.NtbSaldoPendiente)
        Me.FrmInformacionTarjetaVale.Controls.Add(Me.LblImporte)
        Me.FrmInformacionTarjetaVale.Controls.Add(Me.LblFechaCaducidad)
        Me.FrmInformacionTarjetaVale.Controls.Add(Me.LblVale)
        Me.FrmInformacionTarjetaVale.Controls.Add(Me.NtbImporte)
        Me.FrmInformacionTarjetaVale.Controls.Add(Me.ChkSaldado)
        Me.FrmInformacionTarjetaVale.Controls.Add(Me.ChkSaldarTotal)
        Me.FrmInformacionTarjetaVale.Controls.Add(Me.ClbFechaCaducidad)
        Me.FrmInformacionTarjetaVale.Controls.Add(Me.TxtVale)
        Me.FrmInformacionTarjetaVale.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmInformacionTarjetaVale.Enabled = False
        Me.FrmInformacionTarjetaVale.Location = New System.Drawing.Point(0, 0)
        Me.FrmInformacionTarjetaVale.Name = "FrmInformacionTarjetaVale"
        Me.FrmInformacionTarjetaVale.Size = New System.Drawing.Size(708, 82)
        Me.FrmInformacionTarjetaVale.TabIndex = 0
        Me.FrmInformacionTarjetaVale.TabStop = False
        Me.FrmInformacionTarjetaVale.Text = "Información Tarjeta / Vale"
        '
        'LblSaldoPendiente
        '
        Me.LblSaldoPendiente.Location = New System.Drawing.Point(284, 53)
        Me.LblSaldoPendiente.Name = "LblSaldoPendiente"
        Me.LblSaldoPendiente.Size = New System.Drawing.Size(99, 13)
        Me.LblSaldoPendiente.TabIndex = 9
        Me.LblSaldoPendiente.Text = "Saldo Pendiente"
        '
        'NtbSaldoPendiente
        '
        Me.NtbSaldoPendiente.DisabledBackColor = System.Drawing.Color.White
        Me.NtbSaldoPendiente.Location = New System.Drawing.Point(388, 49)
        Me.NtbSaldoPendiente.Name = "NtbSaldoPendiente"
        Me.NtbSaldoPendiente.Size = New System.Drawing.Size(130, 21)
        Me.NtbSaldoPendiente.TabIndex = 8
        '
        'LblImporte
        '
        Me.LblImporte.Location = New System.Drawing.Point(284, 26)
        Me.LblImporte.Name = "LblImporte"
        Me.LblImporte.Size = New System.Drawing.Size(53, 13)
        Me.LblImporte.TabIndex = 7
        Me.LblImporte.Text = "Importe"
        '
        'LblFechaCaducidad
        '
        Me.LblFechaCaducidad.Location = New System.Drawing.Point(11, 53)
        Me.LblFechaCaducidad.Name = "LblFechaCaducidad"
        Me.LblFechaCaducidad.Size = New System.Drawing.Size(104, 13)
        Me.LblFechaCaducidad.TabIndex = 6
        Me.LblFechaCaducidad.Text = "Fecha Caducidad"
        '
        'LblVale
        '
        Me.LblVale.Location = New System.Drawing.Point(11, 26)
        Me.LblVale.Name = "LblVale"
        Me.LblVale.Size = New System.Drawing.Size(86, 13)
        Me.LblVale.TabIndex = 5
        Me.LblVale.Text = "Tarjeta / Vale"
        '
        'NtbImporte
        '
        Me.NtbImporte.DisabledBackColor = System.Drawing.Color.White
        Me.NtbImporte.Location = New System.Drawing.Point(388, 22)
        Me.NtbImporte.Name = "NtbImporte"
        Me.NtbImporte.Size = New System.Drawing.Size(130, 21)
        Me.NtbImporte.TabIndex = 4
        '
        'ChkSaldado
        '
        Me.ChkSaldado.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkSaldado.Location = New System.Drawing.Point(541, 47)
        Me.ChkSaldado.Name = "ChkSaldado"
        Me.ChkSaldado.Size = New System.Drawing.Size(123, 23)
        Me.ChkSaldado.TabIndex = 3
        Me.ChkSaldado.Text = "Saldado"
        '
        'ChkSaldarTotal
        '
        Me.ChkSaldarTotal.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkSaldarTotal.Location = New System.Drawing.Point(541, 20)
        Me.ChkSaldarTotal.Name = "ChkSaldarTotal"
        Me.ChkSaldarTotal.Size = New System.Drawing.Size(123, 23)
        Me.ChkSaldarTotal.TabIndex = 2
        Me.ChkSaldarTotal.Text = "Saldar Total"
        '
        'ClbFechaCaducidad
        '
        Me.TryDataBinding(Me.ClbFechaCaducidad, New System.Windows.Forms.Binding("BindableValue", Me, "FechaCaducidad", True))
        Me.ClbFechaCaducidad.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaCaducidad.Location = New System.Drawing.Point(128, 49)
        Me.ClbFechaCaducidad.Name = "ClbFechaCaducidad"
        Me.ClbFechaCaducidad.ShowDropDown = False
        Me.ClbFechaCaducidad.Size = New System.Drawing.Size(130, 21)
        Me.ClbFechaCaducidad.TabIndex = 1
        '
        'TxtVale
        '
        Me.TryDataBinding(Me.TxtVale, New System.Windows.Forms.Binding("Text", Me, "IDVale", True))
        Me.TxtVale.DisabledBackColor = System.Drawing.Color.White
        Me.TxtVale.Location = New System.Drawing.Point(128, 22)
        Me.TxtVale.Name = "TxtVale"
        Me.TxtVale.Size = New System.Drawing.Size(130, 21)
        Me.TxtVale.TabIndex = 0
        '
        'TbInformacion
        '
        Me.TbInformacion.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TbInformacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbInformacion.Location = New System.Drawing.Point(0, 82)
        Me.TbInformacion.Name = "TbInformacion"
        Me.TbInformacion.Size = New System.Drawing.Size(708, 369)
        Me.TbInformacion.TabIndex = 1
        Me.TbInformacion.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UITBHistorioc})
        Me.TbInformacion.UseThemes = True
        '
        'UITBHistorioc
        '
        Me.UITBHistorioc.Controls.Add(Me.GrdHistorico)
        Me.UITBHistorioc.Key = "Historico"
        Me.UITBHistorioc.Location = New System.Drawing.Point(1, 21)
        Me.UITBHistorioc.Name = "UITBHistorioc"
        Me.UITBHistorioc.Size = New System.Drawing.Size(706, 347)
        Me.UITBHistorioc.TabStop = True
        Me.UITBHistorioc.Text = "Histórico Movimientos"
        '
        'GrdHistorico
        '
        Me.GrdHistorico.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdHistorico.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdHistorico.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GrdHistorico_DesignTimeLayout.LayoutString = resources.GetString("GrdHistorico_DesignTimeLayout.LayoutString")
        Me.GrdHistorico.DesignTimeLayout = GrdHistorico_DesignTimeLayout
        Me.GrdHistorico.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdHistorico.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdHistorico.EntityName = Nothing
        Me.GrdHistorico.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdHistorico.ImageList = Me.ImgList
        Me.GrdHistorico.KeyField = "IDAlbaran;IDVale"
        Me.GrdHistorico.Location = New System.Drawing.Point(0, 0)
        Me.GrdHistorico.Name = "GrdHistorico"
        Me.GrdHistorico.PrimaryDataFields = Nothing
        Me.GrdHistorico.RelationMode = Engine.RelationMode.None
        Me.GrdHistorico.SecondaryDataFields = Nothing
        Me.GrdHistorico.Size = New System.Drawing.Size(706, 347)
        Me.GrdHistorico.TabIndex = 0
        Me.GrdHistorico.ViewName = Nothing
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "document_edit.ico")
        '
        'MntoTarjetas
        '
        Me.AllowNewCommand = False
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(716, 524)
        Me.EntityName = "TPVVale"
        Me.FindTextField = "IDVale"
        Me.LastUsedDescFields = "IDVale"
        Me.Name = "MntoTarjetas"
        Me.NavigationFields = "IDVale"
        Me.Text = "MntoTarjetas"
        Me.ViewName = "frmMntoTPVVale"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.FrmInformacionTarjetaVale.ResumeLayout(False)
        Me.FrmInformacionTarjetaVale.PerformLayout()
        CType(Me.TbInformacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbInformacion.ResumeLayout(False)
        Me.UITBHistorioc.ResumeLayout(False)
        CType(Me.GrdHistorico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TbInformacion As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents FrmInformacionTarjetaVale As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents UITBHistorioc As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GrdHistorico As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents NtbImporte As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ChkSaldado As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkSaldarTotal As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ClbFechaCaducidad As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents TxtVale As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblVale As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaCaducidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblImporte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents LblSaldoPendiente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbSaldoPendiente As Cyrinex.Expertis.Engine.UI.NumericTextBox
End Class
