<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGenArticulosCaracts
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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
        Me.components = New System.ComponentModel.Container()
        Dim GrdGenArticulos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGenArticulosCaracts))
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.FrmInfoArticulo = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.NtbCaracteristicas = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.LblCaract = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtFamilia = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblFamilia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtTipo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblTipo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtArtículo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FrmGenArticulos = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.GrdGenArticulos = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.PnlButtonsGrid = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.BtnRegenerar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnBorrar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnMarcar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnDesMarcar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.FrmCaracteristicas = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.FlowPnlCaracteristicas = New System.Windows.Forms.FlowLayoutPanel()
        Me.CtrlCheckList1 = New CtrlCheckList()
        Me.CtrlCheckList2 = New CtrlCheckList()
        Me.CtrlCheckList3 = New CtrlCheckList()
        Me.CtrlCheckList4 = New CtrlCheckList()
        Me.CtrlCheckList5 = New CtrlCheckList()
        Me.PnlButtons.SuspendLayout()
        Me.FrmInfoArticulo.SuspendLayout()
        Me.FrmGenArticulos.SuspendLayout()
        CType(Me.GrdGenArticulos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlButtonsGrid.SuspendLayout()
        Me.FrmCaracteristicas.SuspendLayout()
        Me.FlowPnlCaracteristicas.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 538)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(697, 42)
        Me.PnlButtons.TabIndex = 18
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(356, 5)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(95, 33)
        Me.BtnCancelar.TabIndex = 20
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(246, 5)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(95, 33)
        Me.BtnAceptar.TabIndex = 19
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'FrmInfoArticulo
        '
        Me.FrmInfoArticulo.Controls.Add(Me.NtbCaracteristicas)
        Me.FrmInfoArticulo.Controls.Add(Me.LblCaract)
        Me.FrmInfoArticulo.Controls.Add(Me.TxtFamilia)
        Me.FrmInfoArticulo.Controls.Add(Me.LblFamilia)
        Me.FrmInfoArticulo.Controls.Add(Me.TxtTipo)
        Me.FrmInfoArticulo.Controls.Add(Me.LblTipo)
        Me.FrmInfoArticulo.Controls.Add(Me.TxtArtículo)
        Me.FrmInfoArticulo.Controls.Add(Me.LblArticulo)
        Me.FrmInfoArticulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmInfoArticulo.Location = New System.Drawing.Point(0, 0)
        Me.FrmInfoArticulo.Name = "FrmInfoArticulo"
        Me.FrmInfoArticulo.Size = New System.Drawing.Size(697, 65)
        Me.FrmInfoArticulo.TabIndex = 0
        Me.FrmInfoArticulo.TabStop = False
        Me.FrmInfoArticulo.Text = "Datos Artículo"
        '
        'NtbCaracteristicas
        '
        Me.NtbCaracteristicas.DecimalDigits = 0
        Me.NtbCaracteristicas.DisabledBackColor = System.Drawing.Color.White
        Me.NtbCaracteristicas.Location = New System.Drawing.Point(554, 38)
        Me.NtbCaracteristicas.Name = "NtbCaracteristicas"
        Me.NtbCaracteristicas.ReadOnly = True
        Me.NtbCaracteristicas.Size = New System.Drawing.Size(122, 21)
        Me.NtbCaracteristicas.TabIndex = 4
        '
        'LblCaract
        '
        Me.LblCaract.Location = New System.Drawing.Point(342, 42)
        Me.LblCaract.Name = "LblCaract"
        Me.LblCaract.Size = New System.Drawing.Size(206, 13)
        Me.LblCaract.TabIndex = 6
        Me.LblCaract.Text = "Características Totales Disponibles"
        '
        'TxtFamilia
        '
        Me.TxtFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.TxtFamilia.Location = New System.Drawing.Point(434, 13)
        Me.TxtFamilia.Name = "TxtFamilia"
        Me.TxtFamilia.ReadOnly = True
        Me.TxtFamilia.Size = New System.Drawing.Size(242, 21)
        Me.TxtFamilia.TabIndex = 3
        '
        'LblFamilia
        '
        Me.LblFamilia.Location = New System.Drawing.Point(342, 17)
        Me.LblFamilia.Name = "LblFamilia"
        Me.LblFamilia.Size = New System.Drawing.Size(47, 13)
        Me.LblFamilia.TabIndex = 4
        Me.LblFamilia.Text = "Familia"
        '
        'TxtTipo
        '
        Me.TxtTipo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTipo.Location = New System.Drawing.Point(91, 38)
        Me.TxtTipo.Name = "TxtTipo"
        Me.TxtTipo.ReadOnly = True
        Me.TxtTipo.Size = New System.Drawing.Size(242, 21)
        Me.TxtTipo.TabIndex = 2
        '
        'LblTipo
        '
        Me.LblTipo.Location = New System.Drawing.Point(6, 42)
        Me.LblTipo.Name = "LblTipo"
        Me.LblTipo.Size = New System.Drawing.Size(31, 13)
        Me.LblTipo.TabIndex = 2
        Me.LblTipo.Text = "Tipo"
        '
        'TxtArtículo
        '
        Me.TxtArtículo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtArtículo.Location = New System.Drawing.Point(91, 13)
        Me.TxtArtículo.Name = "TxtArtículo"
        Me.TxtArtículo.ReadOnly = True
        Me.TxtArtículo.Size = New System.Drawing.Size(242, 21)
        Me.TxtArtículo.TabIndex = 1
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(6, 17)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblArticulo.TabIndex = 0
        Me.LblArticulo.Text = "Artículo"
        '
        'FrmGenArticulos
        '
        Me.FrmGenArticulos.Controls.Add(Me.GrdGenArticulos)
        Me.FrmGenArticulos.Controls.Add(Me.PnlButtonsGrid)
        Me.FrmGenArticulos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmGenArticulos.Location = New System.Drawing.Point(0, 292)
        Me.FrmGenArticulos.Name = "FrmGenArticulos"
        Me.FrmGenArticulos.Size = New System.Drawing.Size(697, 246)
        Me.FrmGenArticulos.TabIndex = 11
        Me.FrmGenArticulos.TabStop = False
        Me.FrmGenArticulos.Text = "Artículos que se van a generar..."
        '
        'GrdGenArticulos
        '
        Me.GrdGenArticulos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GrdGenArticulos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GrdGenArticulos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        GrdGenArticulos_DesignTimeLayout.LayoutString = resources.GetString("GrdGenArticulos_DesignTimeLayout.LayoutString")
        Me.GrdGenArticulos.DesignTimeLayout = GrdGenArticulos_DesignTimeLayout
        Me.GrdGenArticulos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdGenArticulos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdGenArticulos.EntityName = Nothing
        Me.GrdGenArticulos.Location = New System.Drawing.Point(3, 62)
        Me.GrdGenArticulos.Name = "GrdGenArticulos"
        Me.GrdGenArticulos.PrimaryDataFields = Nothing
        Me.GrdGenArticulos.SecondaryDataFields = Nothing
        Me.GrdGenArticulos.Size = New System.Drawing.Size(691, 181)
        Me.GrdGenArticulos.TabIndex = 17
        Me.GrdGenArticulos.UseCheck = True
        Me.GrdGenArticulos.ViewName = Nothing
        '
        'PnlButtonsGrid
        '
        Me.PnlButtonsGrid.Controls.Add(Me.BtnRegenerar)
        Me.PnlButtonsGrid.Controls.Add(Me.BtnBorrar)
        Me.PnlButtonsGrid.Controls.Add(Me.BtnMarcar)
        Me.PnlButtonsGrid.Controls.Add(Me.BtnDesMarcar)
        Me.PnlButtonsGrid.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlButtonsGrid.Location = New System.Drawing.Point(3, 17)
        Me.PnlButtonsGrid.Name = "PnlButtonsGrid"
        Me.PnlButtonsGrid.Size = New System.Drawing.Size(691, 45)
        Me.PnlButtonsGrid.TabIndex = 12
        '
        'BtnRegenerar
        '
        Me.BtnRegenerar.ImageKey = "recycle.ico"
        Me.BtnRegenerar.ImageList = Me.ImgList
        Me.BtnRegenerar.Location = New System.Drawing.Point(6, 3)
        Me.BtnRegenerar.Name = "BtnRegenerar"
        Me.BtnRegenerar.Size = New System.Drawing.Size(165, 37)
        Me.BtnRegenerar.TabIndex = 13
        Me.BtnRegenerar.Text = "Re-Generar Artículos"
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "recycle.ico")
        Me.ImgList.Images.SetKeyName(1, "checks.ico")
        Me.ImgList.Images.SetKeyName(2, "undo.ico")
        Me.ImgList.Images.SetKeyName(3, "delete2.ico")
        '
        'BtnBorrar
        '
        Me.BtnBorrar.Enabled = False
        Me.BtnBorrar.ImageKey = "delete2.ico"
        Me.BtnBorrar.ImageList = Me.ImgList
        Me.BtnBorrar.Location = New System.Drawing.Point(177, 3)
        Me.BtnBorrar.Name = "BtnBorrar"
        Me.BtnBorrar.Size = New System.Drawing.Size(165, 37)
        Me.BtnBorrar.TabIndex = 14
        Me.BtnBorrar.Text = "Borrar Artículos"
        '
        'BtnMarcar
        '
        Me.BtnMarcar.Enabled = False
        Me.BtnMarcar.ImageKey = "checks.ico"
        Me.BtnMarcar.ImageList = Me.ImgList
        Me.BtnMarcar.Location = New System.Drawing.Point(372, 2)
        Me.BtnMarcar.Name = "BtnMarcar"
        Me.BtnMarcar.Size = New System.Drawing.Size(154, 37)
        Me.BtnMarcar.TabIndex = 15
        Me.BtnMarcar.Text = "Marcar Todos"
        '
        'BtnDesMarcar
        '
        Me.BtnDesMarcar.Enabled = False
        Me.BtnDesMarcar.ImageKey = "undo.ico"
        Me.BtnDesMarcar.ImageList = Me.ImgList
        Me.BtnDesMarcar.Location = New System.Drawing.Point(532, 2)
        Me.BtnDesMarcar.Name = "BtnDesMarcar"
        Me.BtnDesMarcar.Size = New System.Drawing.Size(154, 37)
        Me.BtnDesMarcar.TabIndex = 16
        Me.BtnDesMarcar.Text = "DesMarcar Todos"
        '
        'FrmCaracteristicas
        '
        Me.FrmCaracteristicas.Controls.Add(Me.FlowPnlCaracteristicas)
        Me.FrmCaracteristicas.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCaracteristicas.Location = New System.Drawing.Point(0, 65)
        Me.FrmCaracteristicas.Name = "FrmCaracteristicas"
        Me.FrmCaracteristicas.Size = New System.Drawing.Size(697, 227)
        Me.FrmCaracteristicas.TabIndex = 5
        Me.FrmCaracteristicas.TabStop = False
        Me.FrmCaracteristicas.Text = "Características"
        '
        'FlowPnlCaracteristicas
        '
        Me.FlowPnlCaracteristicas.AutoScroll = True
        Me.FlowPnlCaracteristicas.Controls.Add(Me.CtrlCheckList1)
        Me.FlowPnlCaracteristicas.Controls.Add(Me.CtrlCheckList2)
        Me.FlowPnlCaracteristicas.Controls.Add(Me.CtrlCheckList3)
        Me.FlowPnlCaracteristicas.Controls.Add(Me.CtrlCheckList4)
        Me.FlowPnlCaracteristicas.Controls.Add(Me.CtrlCheckList5)
        Me.FlowPnlCaracteristicas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowPnlCaracteristicas.Location = New System.Drawing.Point(3, 17)
        Me.FlowPnlCaracteristicas.Name = "FlowPnlCaracteristicas"
        Me.FlowPnlCaracteristicas.Size = New System.Drawing.Size(691, 207)
        Me.FlowPnlCaracteristicas.TabIndex = 5
        '
        'CtrlCheckList1
        '
        Me.CtrlCheckList1.DataSource = Nothing
        Me.CtrlCheckList1.Location = New System.Drawing.Point(3, 3)
        Me.CtrlCheckList1.Name = "CtrlCheckList1"
        Me.CtrlCheckList1.Size = New System.Drawing.Size(218, 200)
        Me.CtrlCheckList1.TabIndex = 0
        Me.CtrlCheckList1.Tag = "1"
        '
        'CtrlCheckList2
        '
        Me.CtrlCheckList2.DataSource = Nothing
        Me.CtrlCheckList2.Location = New System.Drawing.Point(227, 3)
        Me.CtrlCheckList2.Name = "CtrlCheckList2"
        Me.CtrlCheckList2.Size = New System.Drawing.Size(218, 200)
        Me.CtrlCheckList2.TabIndex = 1
        Me.CtrlCheckList2.Tag = "2"
        Me.CtrlCheckList2.Visible = False
        '
        'CtrlCheckList3
        '
        Me.CtrlCheckList3.DataSource = Nothing
        Me.CtrlCheckList3.Location = New System.Drawing.Point(451, 3)
        Me.CtrlCheckList3.Name = "CtrlCheckList3"
        Me.CtrlCheckList3.Size = New System.Drawing.Size(218, 200)
        Me.CtrlCheckList3.TabIndex = 2
        Me.CtrlCheckList3.Tag = "3"
        Me.CtrlCheckList3.Visible = False
        '
        'CtrlCheckList4
        '
        Me.CtrlCheckList4.DataSource = Nothing
        Me.CtrlCheckList4.Location = New System.Drawing.Point(3, 209)
        Me.CtrlCheckList4.Name = "CtrlCheckList4"
        Me.CtrlCheckList4.Size = New System.Drawing.Size(219, 200)
        Me.CtrlCheckList4.TabIndex = 3
        Me.CtrlCheckList4.Tag = "4"
        Me.CtrlCheckList4.Visible = False
        '
        'CtrlCheckList5
        '
        Me.CtrlCheckList5.DataSource = Nothing
        Me.CtrlCheckList5.Location = New System.Drawing.Point(228, 209)
        Me.CtrlCheckList5.Name = "CtrlCheckList5"
        Me.CtrlCheckList5.Size = New System.Drawing.Size(219, 200)
        Me.CtrlCheckList5.TabIndex = 4
        Me.CtrlCheckList5.Tag = "5"
        Me.CtrlCheckList5.Visible = False
        '
        'frmGenArticulosCaracts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(697, 580)
        Me.Controls.Add(Me.FrmGenArticulos)
        Me.Controls.Add(Me.FrmCaracteristicas)
        Me.Controls.Add(Me.FrmInfoArticulo)
        Me.Controls.Add(Me.PnlButtons)
        Me.HelpButton = False
        Me.MinimizeBox = False
        Me.Name = "frmGenArticulosCaracts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generación de Artículos Características"
        Me.PnlButtons.ResumeLayout(False)
        Me.FrmInfoArticulo.ResumeLayout(False)
        Me.FrmInfoArticulo.PerformLayout()
        Me.FrmGenArticulos.ResumeLayout(False)
        CType(Me.GrdGenArticulos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlButtonsGrid.ResumeLayout(False)
        Me.FrmCaracteristicas.ResumeLayout(False)
        Me.FlowPnlCaracteristicas.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmInfoArticulo As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmGenArticulos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmCaracteristicas As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GrdGenArticulos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents LblCaract As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtFamilia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtTipo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtArtículo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FlowPnlCaracteristicas As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents NtbCaracteristicas As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents BtnDesMarcar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnMarcar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnRegenerar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents PnlButtonsGrid As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnBorrar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CtrlCheckList1 As CtrlCheckList
    Friend WithEvents CtrlCheckList2 As CtrlCheckList
    Friend WithEvents CtrlCheckList3 As CtrlCheckList
    Friend WithEvents CtrlCheckList4 As CtrlCheckList
    Friend WithEvents CtrlCheckList5 As CtrlCheckList
End Class
