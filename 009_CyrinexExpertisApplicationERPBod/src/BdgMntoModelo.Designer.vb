<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BdgMntoModelo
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
        Dim cboClaveDeclaracion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboDestinatario_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboClasificacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdTiposMovimientoModelo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgMntoModelo))
        Me.FrmDatosModelo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.pnlDatosModeloBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cboClaveDeclaracion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblClaveDeclaracion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblBlanco = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboDestinatario = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboClasificacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblDestinatario = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblClasificacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtDescModelo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtModelo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblIDModelo = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmTiposModelo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdTiposMovimientoModelo = New Cyrinex.Expertis.Engine.UI.Grid
        Me.SplitContainerModelo = New System.Windows.Forms.SplitContainer
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.FrmDatosModelo.SuspendLayout()
        Me.pnlDatosModeloBottom.suspendlayout()
        CType(Me.cboClaveDeclaracion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDestinatario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboClasificacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmTiposModelo.SuspendLayout()
        CType(Me.GrdTiposMovimientoModelo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerModelo.Panel1.SuspendLayout()
        Me.SplitContainerModelo.SuspendLayout()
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
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.SplitContainerModelo)
        Me.MainPanel.Controls.Add(Me.FrmDatosModelo)
        Me.MainPanel.Size = New System.Drawing.Size(708, 451)
        '
        'FrmDatosModelo
        '
        Me.FrmDatosModelo.Controls.Add(Me.pnlDatosModeloBottom)
        Me.FrmDatosModelo.Controls.Add(Me.cboDestinatario)
        Me.FrmDatosModelo.Controls.Add(Me.cboClasificacion)
        Me.FrmDatosModelo.Controls.Add(Me.lblDestinatario)
        Me.FrmDatosModelo.Controls.Add(Me.lblClasificacion)
        Me.FrmDatosModelo.Controls.Add(Me.TxtDescModelo)
        Me.FrmDatosModelo.Controls.Add(Me.TxtModelo)
        Me.FrmDatosModelo.Controls.Add(Me.LblIDModelo)
        Me.FrmDatosModelo.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmDatosModelo.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatosModelo.Name = "FrmDatosModelo"
        Me.FrmDatosModelo.Size = New System.Drawing.Size(708, 102)
        Me.FrmDatosModelo.TabIndex = 0
        Me.FrmDatosModelo.TabStop = False
        Me.FrmDatosModelo.Text = "Datos Modelo"
        '
        'pnlDatosModeloBottom
        '
        Me.pnlDatosModeloBottom.Controls.Add(Me.cboClaveDeclaracion)
        Me.pnlDatosModeloBottom.Controls.Add(Me.lblClaveDeclaracion)
        Me.pnlDatosModeloBottom.Controls.Add(Me.lblBlanco)
        Me.pnlDatosModeloBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDatosModeloBottom.Location = New System.Drawing.Point(3, 70)
        Me.pnlDatosModeloBottom.Name = "pnlDatosModeloBottom"
        Me.pnlDatosModeloBottom.Size = New System.Drawing.Size(702, 29)
        Me.pnlDatosModeloBottom.TabIndex = 5
        '
        'cboClaveDeclaracion
        '
        Me.TryDataBinding(Me.cboClaveDeclaracion, New System.Windows.Forms.Binding("Value", Me, "ClaveDeclaracion", True))
        cboClaveDeclaracion_DesignTimeLayout.LayoutString = resources.GetString("cboClaveDeclaracion_DesignTimeLayout.LayoutString")
        Me.cboClaveDeclaracion.DesignTimeLayout = cboClaveDeclaracion_DesignTimeLayout
        Me.cboClaveDeclaracion.DisabledBackColor = System.Drawing.Color.White
        Me.cboClaveDeclaracion.EntityName = "BdgClaveDeclaracion"
        Me.cboClaveDeclaracion.Location = New System.Drawing.Point(272, 3)
        Me.cboClaveDeclaracion.Name = "cboClaveDeclaracion"
        Me.cboClaveDeclaracion.PrimaryDataFields = "ClaveDeclaracion"
        Me.cboClaveDeclaracion.SecondaryDataFields = "ClaveDeclaracion"
        Me.cboClaveDeclaracion.SelectedIndex = -1
        Me.cboClaveDeclaracion.SelectedItem = Nothing
        Me.cboClaveDeclaracion.Size = New System.Drawing.Size(425, 21)
        Me.cboClaveDeclaracion.TabIndex = 9
        '
        'lblClaveDeclaracion
        '
        Me.lblClaveDeclaracion.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblClaveDeclaracion.Location = New System.Drawing.Point(192, 8)
        Me.lblClaveDeclaracion.Name = "lblClaveDeclaracion"
        Me.lblClaveDeclaracion.Size = New System.Drawing.Size(111, 13)
        Me.lblClaveDeclaracion.TabIndex = 8
        Me.lblClaveDeclaracion.Text = "Clave Declaración"
        '
        'lblBlanco
        '
        Me.lblBlanco.AutoSize = False
        Me.lblBlanco.Location = New System.Drawing.Point(7, 6)
        Me.lblBlanco.Name = "lblBlanco"
        Me.lblBlanco.Size = New System.Drawing.Size(179, 20)
        Me.lblBlanco.TabIndex = 6
        Me.lblBlanco.Text = "                                               "
        '
        'cboDestinatario
        '
        Me.TryDataBinding(Me.cboDestinatario, New System.Windows.Forms.Binding("Value", Me, "IDDestinatarioModelo", True))
        cboDestinatario_DesignTimeLayout.LayoutString = resources.GetString("cboDestinatario_DesignTimeLayout.LayoutString")
        Me.cboDestinatario.DesignTimeLayout = cboDestinatario_DesignTimeLayout
        Me.cboDestinatario.DisabledBackColor = System.Drawing.Color.White
        Me.cboDestinatario.DisplayMember = "DescDestinatarioModelo"
        Me.cboDestinatario.EntityName = "BdgDestinatarioModelo"
        Me.cboDestinatario.Location = New System.Drawing.Point(275, 47)
        Me.cboDestinatario.Name = "cboDestinatario"
        Me.cboDestinatario.PrimaryDataFields = "IDDestinatarioModelo"
        Me.cboDestinatario.SecondaryDataFields = "IDDestinatarioModelo"
        Me.cboDestinatario.SelectedIndex = -1
        Me.cboDestinatario.SelectedItem = Nothing
        Me.cboDestinatario.Size = New System.Drawing.Size(425, 21)
        Me.cboDestinatario.TabIndex = 3
        Me.cboDestinatario.ValueMember = "IDDestinatarioModelo"
        '
        'cboClasificacion
        '
        Me.TryDataBinding(Me.cboClasificacion, New System.Windows.Forms.Binding("Value", Me, "IDClasificacionModelo", True))
        cboClasificacion_DesignTimeLayout.LayoutString = resources.GetString("cboClasificacion_DesignTimeLayout.LayoutString")
        Me.cboClasificacion.DesignTimeLayout = cboClasificacion_DesignTimeLayout
        Me.cboClasificacion.DisabledBackColor = System.Drawing.Color.White
        Me.cboClasificacion.DisplayMember = "Text"
        Me.cboClasificacion.Location = New System.Drawing.Point(92, 47)
        Me.cboClasificacion.Name = "cboClasificacion"
        Me.cboClasificacion.SelectedIndex = -1
        Me.cboClasificacion.SelectedItem = Nothing
        Me.cboClasificacion.Size = New System.Drawing.Size(97, 21)
        Me.cboClasificacion.TabIndex = 2
        Me.cboClasificacion.ValueMember = "Value"
        '
        'lblDestinatario
        '
        Me.lblDestinatario.Location = New System.Drawing.Point(197, 51)
        Me.lblDestinatario.Name = "lblDestinatario"
        Me.lblDestinatario.Size = New System.Drawing.Size(76, 13)
        Me.lblDestinatario.TabIndex = 4
        Me.lblDestinatario.Text = "Destinatario"
        '
        'lblClasificacion
        '
        Me.lblClasificacion.Location = New System.Drawing.Point(9, 51)
        Me.lblClasificacion.Name = "lblClasificacion"
        Me.lblClasificacion.Size = New System.Drawing.Size(78, 13)
        Me.lblClasificacion.TabIndex = 3
        Me.lblClasificacion.Text = "Clasificación"
        '
        'TxtDescModelo
        '
        Me.TryDataBinding(Me.TxtDescModelo, New System.Windows.Forms.Binding("Text", Me, "DescModelo", True))
        Me.TxtDescModelo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescModelo.Location = New System.Drawing.Point(195, 20)
        Me.TxtDescModelo.Name = "TxtDescModelo"
        Me.TxtDescModelo.Size = New System.Drawing.Size(505, 21)
        Me.TxtDescModelo.TabIndex = 1
        '
        'TxtModelo
        '
        Me.TryDataBinding(Me.TxtModelo, New System.Windows.Forms.Binding("Text", Me, "IDModelo", True))
        Me.TxtModelo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtModelo.Location = New System.Drawing.Point(92, 20)
        Me.TxtModelo.Name = "TxtModelo"
        Me.TxtModelo.Size = New System.Drawing.Size(97, 21)
        Me.TxtModelo.TabIndex = 0
        '
        'LblIDModelo
        '
        Me.LblIDModelo.Location = New System.Drawing.Point(9, 24)
        Me.LblIDModelo.Name = "LblIDModelo"
        Me.LblIDModelo.Size = New System.Drawing.Size(47, 13)
        Me.LblIDModelo.TabIndex = 0
        Me.LblIDModelo.Text = "Modelo"
        '
        'FrmTiposModelo
        '
        Me.FrmTiposModelo.Controls.Add(Me.GrdTiposMovimientoModelo)
        Me.FrmTiposModelo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmTiposModelo.Location = New System.Drawing.Point(0, 0)
        Me.FrmTiposModelo.Name = "FrmTiposModelo"
        Me.FrmTiposModelo.Size = New System.Drawing.Size(708, 349)
        Me.FrmTiposModelo.TabIndex = 3
        Me.FrmTiposModelo.TabStop = False
        Me.FrmTiposModelo.Text = "Tipos Movimiento Modelo"
        '
        'GrdTiposMovimientoModelo
        '
        GrdTiposMovimientoModelo_DesignTimeLayout.LayoutString = resources.GetString("GrdTiposMovimientoModelo_DesignTimeLayout.LayoutString")
        Me.GrdTiposMovimientoModelo.DesignTimeLayout = GrdTiposMovimientoModelo_DesignTimeLayout
        Me.GrdTiposMovimientoModelo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdTiposMovimientoModelo.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdTiposMovimientoModelo.EntityName = "BdgModeloTipoMovimiento"
        Me.GrdTiposMovimientoModelo.KeyField = "IDModelo;IDModeloTipoMovimiento"
        Me.GrdTiposMovimientoModelo.Location = New System.Drawing.Point(3, 17)
        Me.GrdTiposMovimientoModelo.Name = "GrdTiposMovimientoModelo"
        Me.GrdTiposMovimientoModelo.PrimaryDataFields = "IDModelo"
        Me.GrdTiposMovimientoModelo.SecondaryDataFields = "IDModelo"
        Me.GrdTiposMovimientoModelo.Size = New System.Drawing.Size(702, 329)
        Me.GrdTiposMovimientoModelo.TabIndex = 4
        Me.GrdTiposMovimientoModelo.ViewName = Nothing
        '
        'SplitContainerModelo
        '
        Me.SplitContainerModelo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerModelo.Location = New System.Drawing.Point(0, 102)
        Me.SplitContainerModelo.Name = "SplitContainerModelo"
        '
        'SplitContainerModelo.Panel1
        '
        Me.SplitContainerModelo.Panel1.Controls.Add(Me.FrmTiposModelo)
        Me.SplitContainerModelo.Panel2Collapsed = True
        Me.SplitContainerModelo.Size = New System.Drawing.Size(708, 349)
        Me.SplitContainerModelo.SplitterDistance = 416
        Me.SplitContainerModelo.TabIndex = 3
        '
        'BdgMntoModelo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(716, 524)
        Me.EntityName = "BdgModelo"
        Me.FindTextField = "IDModelo"
        Me.LastUsedDescFields = "IDModelo"
        Me.Name = "BdgMntoModelo"
        Me.NavigationFields = "IDModelo"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.TxtModelo})
        Me.Text = "BdgMntoModelo"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.FrmDatosModelo.ResumeLayout(False)
        Me.FrmDatosModelo.PerformLayout()
        Me.pnlDatosModeloBottom.ResumeLayout(False)
        Me.pnlDatosModeloBottom.PerformLayout()
        CType(Me.cboClaveDeclaracion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDestinatario, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboClasificacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmTiposModelo.ResumeLayout(False)
        CType(Me.GrdTiposMovimientoModelo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerModelo.Panel1.ResumeLayout(False)
        Me.SplitContainerModelo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrmTiposModelo As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GrdTiposMovimientoModelo As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents FrmDatosModelo As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents TxtDescModelo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TxtModelo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblIDModelo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents SplitContainerModelo As System.Windows.Forms.SplitContainer
    Friend WithEvents cboDestinatario As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cboClasificacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblDestinatario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblClasificacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents pnlDatosModeloBottom As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents lblClaveDeclaracion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblBlanco As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboClaveDeclaracion As Cyrinex.Expertis.Engine.UI.ComboBox
End Class
