<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHistoricoDocumentGAIA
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
        Dim GrdHistorial_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHistoricoDocumentGAIA))
        Me.FrmHistorial = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdHistorial = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.PnlInfo = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TxtReceptor = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblReceptor = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtEmisor = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblEmisor = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtDocumento = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblDocumento = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCerrar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmHistorial.SuspendLayout()
        CType(Me.GrdHistorial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlInfo.suspendlayout()
        Me.PnlButtons.suspendlayout()
        Me.SuspendLayout()
        '
        'FrmHistorial
        '
        Me.FrmHistorial.Controls.Add(Me.GrdHistorial)
        Me.FrmHistorial.Controls.Add(Me.PnlInfo)
        Me.FrmHistorial.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmHistorial.Location = New System.Drawing.Point(0, 0)
        Me.FrmHistorial.Name = "FrmHistorial"
        Me.FrmHistorial.Size = New System.Drawing.Size(666, 266)
        Me.FrmHistorial.TabIndex = 0
        Me.FrmHistorial.TabStop = False
        Me.FrmHistorial.Text = "Historial"
        '
        'GrdHistorial
        '
        Me.GrdHistorial.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdHistorial.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdHistorial.AllowDrop = True
        Me.GrdHistorial.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdHistorial.AlternatingColors = True
        GrdHistorial_DesignTimeLayout.LayoutString = resources.GetString("GrdHistorial_DesignTimeLayout.LayoutString")
        Me.GrdHistorial.DesignTimeLayout = GrdHistorial_DesignTimeLayout
        Me.GrdHistorial.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdHistorial.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdHistorial.EntityName = Nothing
        Me.GrdHistorial.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdHistorial.ImageList = Me.ImgList
        Me.GrdHistorial.Location = New System.Drawing.Point(3, 79)
        Me.GrdHistorial.Name = "GrdHistorial"
        Me.GrdHistorial.PrimaryDataFields = Nothing
        Me.GrdHistorial.SecondaryDataFields = Nothing
        Me.GrdHistorial.Size = New System.Drawing.Size(660, 184)
        Me.GrdHistorial.TabIndex = 5
        Me.GrdHistorial.ViewName = Nothing
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "delete.ico")
        Me.ImgList.Images.SetKeyName(1, "Add.ico")
        Me.ImgList.Images.SetKeyName(2, "arrow_right_blue.ico")
        Me.ImgList.Images.SetKeyName(3, "arrow_down_green.ico")
        Me.ImgList.Images.SetKeyName(4, "check2.ico")
        Me.ImgList.Images.SetKeyName(5, "forbidden.ico")
        Me.ImgList.Images.SetKeyName(6, "brush1.ico")
        Me.ImgList.Images.SetKeyName(7, "breakpoints_delete.ico")
        '
        'PnlInfo
        '
        Me.PnlInfo.Controls.Add(Me.TxtReceptor)
        Me.PnlInfo.Controls.Add(Me.LblReceptor)
        Me.PnlInfo.Controls.Add(Me.TxtEmisor)
        Me.PnlInfo.Controls.Add(Me.LblEmisor)
        Me.PnlInfo.Controls.Add(Me.TxtDocumento)
        Me.PnlInfo.Controls.Add(Me.LblDocumento)
        Me.PnlInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlInfo.Location = New System.Drawing.Point(3, 17)
        Me.PnlInfo.Name = "PnlInfo"
        Me.PnlInfo.Size = New System.Drawing.Size(660, 62)
        Me.PnlInfo.TabIndex = 1
        '
        'TxtReceptor
        '
        Me.TxtReceptor.DisabledBackColor = System.Drawing.Color.White
        Me.TxtReceptor.Enabled = False
        Me.TxtReceptor.Location = New System.Drawing.Point(327, 32)
        Me.TxtReceptor.Name = "TxtReceptor"
        Me.TxtReceptor.Size = New System.Drawing.Size(151, 21)
        Me.TxtReceptor.TabIndex = 4
        '
        'LblReceptor
        '
        Me.LblReceptor.Location = New System.Drawing.Point(263, 36)
        Me.LblReceptor.Name = "LblReceptor"
        Me.LblReceptor.Size = New System.Drawing.Size(58, 13)
        Me.LblReceptor.TabIndex = 4
        Me.LblReceptor.Text = "Receptor"
        '
        'TxtEmisor
        '
        Me.TxtEmisor.DisabledBackColor = System.Drawing.Color.White
        Me.TxtEmisor.Enabled = False
        Me.TxtEmisor.Location = New System.Drawing.Point(95, 32)
        Me.TxtEmisor.Name = "TxtEmisor"
        Me.TxtEmisor.Size = New System.Drawing.Size(151, 21)
        Me.TxtEmisor.TabIndex = 3
        '
        'LblEmisor
        '
        Me.LblEmisor.Location = New System.Drawing.Point(7, 36)
        Me.LblEmisor.Name = "LblEmisor"
        Me.LblEmisor.Size = New System.Drawing.Size(46, 13)
        Me.LblEmisor.TabIndex = 2
        Me.LblEmisor.Text = "Emisor"
        '
        'TxtDocumento
        '
        Me.TxtDocumento.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDocumento.Enabled = False
        Me.TxtDocumento.Location = New System.Drawing.Point(95, 5)
        Me.TxtDocumento.Name = "TxtDocumento"
        Me.TxtDocumento.Size = New System.Drawing.Size(151, 21)
        Me.TxtDocumento.TabIndex = 2
        '
        'LblDocumento
        '
        Me.LblDocumento.Location = New System.Drawing.Point(7, 9)
        Me.LblDocumento.Name = "LblDocumento"
        Me.LblDocumento.Size = New System.Drawing.Size(72, 13)
        Me.LblDocumento.TabIndex = 0
        Me.LblDocumento.Text = "Documento"
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCerrar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 266)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(666, 47)
        Me.PnlButtons.TabIndex = 6
        '
        'BtnCerrar
        '
        Me.BtnCerrar.Location = New System.Drawing.Point(285, 7)
        Me.BtnCerrar.Name = "BtnCerrar"
        Me.BtnCerrar.Size = New System.Drawing.Size(97, 32)
        Me.BtnCerrar.TabIndex = 7
        Me.BtnCerrar.Text = "&Cerrar"
        '
        'frmHistoricoDocumentGAIA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(666, 313)
        Me.Controls.Add(Me.FrmHistorial)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHistoricoDocumentGAIA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Histórico Documento GAIA"
        Me.FrmHistorial.ResumeLayout(False)
        CType(Me.GrdHistorial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlInfo.ResumeLayout(False)
        Me.PnlInfo.PerformLayout()
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrmHistorial As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GrdHistorial As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCerrar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents PnlInfo As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents TxtReceptor As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblReceptor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtEmisor As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblEmisor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtDocumento As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblDocumento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
End Class
