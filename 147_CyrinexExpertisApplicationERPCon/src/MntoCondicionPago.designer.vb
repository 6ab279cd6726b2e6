<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoCondicionPago
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Código generado por el Diseñador de Windows Forms "

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim jngCondicionPagoLinea_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboMotivoNoAsegurado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoCondicionPago))
        Me.PicCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cboMotivoNoAsegurado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblMotivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwIIDCondicionPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwIIDCondicionPago = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwIDescuento = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwIDescuento = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FwiDescFPago = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiRecFinan = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiRecFinan = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.jngCondicionPagoLinea = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.PicCabecera.suspendlayout()
        CType(Me.cboMotivoNoAsegurado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jngCondicionPagoLinea, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.MainPanel.Controls.Add(Me.jngCondicionPagoLinea)
        Me.MainPanel.Controls.Add(Me.PicCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(688, 436)
        '
        'PicCabecera
        '
        Me.PicCabecera.Controls.Add(Me.cboMotivoNoAsegurado)
        Me.PicCabecera.Controls.Add(Me.lblMotivo)
        Me.PicCabecera.Controls.Add(Me.lblFwIIDCondicionPago)
        Me.PicCabecera.Controls.Add(Me.FwIIDCondicionPago)
        Me.PicCabecera.Controls.Add(Me.lblFwIDescuento)
        Me.PicCabecera.Controls.Add(Me.FwIDescuento)
        Me.PicCabecera.Controls.Add(Me.FwiDescFPago)
        Me.PicCabecera.Controls.Add(Me.lblFwiRecFinan)
        Me.PicCabecera.Controls.Add(Me.FwiRecFinan)
        Me.PicCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PicCabecera.Name = "PicCabecera"
        Me.PicCabecera.Size = New System.Drawing.Size(688, 95)
        Me.PicCabecera.TabIndex = 7
        '
        'cboMotivoNoAsegurado
        '
        Me.TryDataBinding(Me.cboMotivoNoAsegurado, New System.Windows.Forms.Binding("Value", Me, "IDMotivoNoAsegurado", True))
        cboMotivoNoAsegurado_DesignTimeLayout.LayoutString = resources.GetString("cboMotivoNoAsegurado_DesignTimeLayout.LayoutString")
        Me.cboMotivoNoAsegurado.DesignTimeLayout = cboMotivoNoAsegurado_DesignTimeLayout
        Me.cboMotivoNoAsegurado.DisabledBackColor = System.Drawing.Color.White
        Me.cboMotivoNoAsegurado.DisplayMember = "DescMotivo"
        Me.cboMotivoNoAsegurado.EntityName = "MotivoNoAsegurado"
        Me.cboMotivoNoAsegurado.Location = New System.Drawing.Point(347, 27)
        Me.cboMotivoNoAsegurado.Name = "cboMotivoNoAsegurado"
        Me.cboMotivoNoAsegurado.PrimaryDataFields = "IDMotivoNoAsegurado"
        Me.cboMotivoNoAsegurado.SecondaryDataFields = "IDMotivo"
        Me.cboMotivoNoAsegurado.SelectedIndex = -1
        Me.cboMotivoNoAsegurado.SelectedItem = Nothing
        Me.cboMotivoNoAsegurado.Size = New System.Drawing.Size(325, 21)
        Me.cboMotivoNoAsegurado.TabIndex = 191
        Me.cboMotivoNoAsegurado.ValueMember = "IDMotivo"
        Me.cboMotivoNoAsegurado.ViewName = "tbMaestroMotivoNoAsegurado"
        '
        'lblMotivo
        '
        Me.lblMotivo.Location = New System.Drawing.Point(216, 29)
        Me.lblMotivo.Name = "lblMotivo"
        Me.lblMotivo.Size = New System.Drawing.Size(128, 13)
        Me.lblMotivo.TabIndex = 190
        Me.lblMotivo.Text = "Motivo No Asegurado"
        '
        'lblFwIIDCondicionPago
        '
        Me.lblFwIIDCondicionPago.Location = New System.Drawing.Point(4, 6)
        Me.lblFwIIDCondicionPago.Name = "lblFwIIDCondicionPago"
        Me.lblFwIIDCondicionPago.Size = New System.Drawing.Size(113, 13)
        Me.lblFwIIDCondicionPago.TabIndex = 0
        Me.lblFwIIDCondicionPago.Text = "Condición de Pago"
        '
        'FwIIDCondicionPago
        '
        Me.TryDataBinding(Me.FwIIDCondicionPago, New System.Windows.Forms.Binding("Text", Me, "IDCondicionPago", True))
        Me.FwIIDCondicionPago.DisabledBackColor = System.Drawing.Color.White
        Me.FwIIDCondicionPago.Location = New System.Drawing.Point(128, 4)
        Me.FwIIDCondicionPago.MaxLength = 10
        Me.FwIIDCondicionPago.Name = "FwIIDCondicionPago"
        Me.FwIIDCondicionPago.Size = New System.Drawing.Size(76, 21)
        Me.FwIIDCondicionPago.TabIndex = 0
        '
        'lblFwIDescuento
        '
        Me.lblFwIDescuento.Location = New System.Drawing.Point(4, 29)
        Me.lblFwIDescuento.Name = "lblFwIDescuento"
        Me.lblFwIDescuento.Size = New System.Drawing.Size(67, 13)
        Me.lblFwIDescuento.TabIndex = 1
        Me.lblFwIDescuento.Text = "Descuento"
        '
        'FwIDescuento
        '
        Me.TryDataBinding(Me.FwIDescuento, New System.Windows.Forms.Binding("Value", Me, "DtoProntoPago", True))
        Me.FwIDescuento.DisabledBackColor = System.Drawing.Color.White
        Me.FwIDescuento.Location = New System.Drawing.Point(128, 27)
        Me.FwIDescuento.MaxLength = 24
        Me.FwIDescuento.Name = "FwIDescuento"
        Me.FwIDescuento.Size = New System.Drawing.Size(76, 21)
        Me.FwIDescuento.TabIndex = 2
        '
        'FwiDescFPago
        '
        Me.TryDataBinding(Me.FwiDescFPago, New System.Windows.Forms.Binding("Text", Me, "DescCondicionPago", True))
        Me.FwiDescFPago.DisabledBackColor = System.Drawing.Color.White
        Me.FwiDescFPago.Location = New System.Drawing.Point(216, 4)
        Me.FwiDescFPago.MaxLength = 100
        Me.FwiDescFPago.Name = "FwiDescFPago"
        Me.FwiDescFPago.Size = New System.Drawing.Size(456, 21)
        Me.FwiDescFPago.TabIndex = 1
        '
        'lblFwiRecFinan
        '
        Me.lblFwiRecFinan.Location = New System.Drawing.Point(4, 52)
        Me.lblFwiRecFinan.Name = "lblFwiRecFinan"
        Me.lblFwiRecFinan.Size = New System.Drawing.Size(116, 13)
        Me.lblFwiRecFinan.TabIndex = 3
        Me.lblFwiRecFinan.Text = "Recargo Financiero"
        '
        'FwiRecFinan
        '
        Me.TryDataBinding(Me.FwiRecFinan, New System.Windows.Forms.Binding("Value", Me, "RecFinan", True))
        Me.FwiRecFinan.DisabledBackColor = System.Drawing.Color.White
        Me.FwiRecFinan.Location = New System.Drawing.Point(128, 50)
        Me.FwiRecFinan.MaxLength = 24
        Me.FwiRecFinan.Name = "FwiRecFinan"
        Me.FwiRecFinan.Size = New System.Drawing.Size(76, 21)
        Me.FwiRecFinan.TabIndex = 3
        '
        'jngCondicionPagoLinea
        '
        jngCondicionPagoLinea_DesignTimeLayout.LayoutString = resources.GetString("jngCondicionPagoLinea_DesignTimeLayout.LayoutString")
        Me.jngCondicionPagoLinea.DesignTimeLayout = jngCondicionPagoLinea_DesignTimeLayout
        Me.jngCondicionPagoLinea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngCondicionPagoLinea.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jngCondicionPagoLinea.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngCondicionPagoLinea.EntityName = "CondicionPagoLinea"
        Me.jngCondicionPagoLinea.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jngCondicionPagoLinea.Location = New System.Drawing.Point(0, 95)
        Me.jngCondicionPagoLinea.Name = "jngCondicionPagoLinea"
        Me.jngCondicionPagoLinea.PrimaryDataFields = "IDCondicionPago"
        Me.jngCondicionPagoLinea.SecondaryDataFields = "IDCondicionPago"
        Me.jngCondicionPagoLinea.Size = New System.Drawing.Size(688, 341)
        Me.jngCondicionPagoLinea.TabIndex = 4
        Me.jngCondicionPagoLinea.ViewName = "VFrmMntoCondicionPagoLinea"
        '
        'MntoCondicionPago
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "CondicionPago"
        Me.Name = "MntoCondicionPago"
        Me.NavigationFields = "IDCondicionPago"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(Me.FwIIDCondicionPago)
        Me.ViewName = "tbMaestroCondicionPago"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.PicCabecera.ResumeLayout(False)
        Me.PicCabecera.PerformLayout()
        CType(Me.cboMotivoNoAsegurado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jngCondicionPagoLinea, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents PicCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblFwIIDCondicionPago As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwIIDCondicionPago As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFwIDescuento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwIDescuento As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwiDescFPago As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFwiRecFinan As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiRecFinan As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents cboMotivoNoAsegurado As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblMotivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents jngCondicionPagoLinea As Cyrinex.Expertis.Engine.UI.Grid

End Class
