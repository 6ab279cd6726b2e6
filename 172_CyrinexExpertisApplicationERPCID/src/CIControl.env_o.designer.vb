Partial Class CIControl
    Inherits System.Windows.Forms.UserControl

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents DetailPanel As PaintPanel
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents TopPanel As PaintPanel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents LeftPanel As PaintPanel
    Friend WithEvents LeftShadowPanel As System.Windows.Forms.Panel
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIControl))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.DetailPanel = New PaintPanel()
        Me.PanelCentrosSat = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label7 = New Expertis.Engine.UI.Label()
        Me.Label6 = New Expertis.Engine.UI.Label()
        Me.ImgListSat = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label4 = New Expertis.Engine.UI.Label()
        Me.Label5 = New Expertis.Engine.UI.Label()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.TopPanel = New PaintPanel()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.PanelCentrosTip = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label3 = New Expertis.Engine.UI.Label()
        Me.Label8 = New Expertis.Engine.UI.Label()
        Me.ImgListCent = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label2 = New Expertis.Engine.UI.Label()
        Me.Label9 = New Expertis.Engine.UI.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label1 = New Expertis.Engine.UI.Label()
        Me.Label10 = New Expertis.Engine.UI.Label()
        Me.LeftShadowPanel = New System.Windows.Forms.Panel()
        Me.Label11 = New Expertis.Engine.UI.Label()
        Me.Label12 = New Expertis.Engine.UI.Label()
        Me.LeftPanel = New PaintPanel()
        Me.Panel1.SuspendLayout()
        Me.PanelCentrosSat.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.PanelCentrosTip.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.LeftShadowPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.DetailPanel)
        Me.Panel1.Controls.Add(Me.PanelCentrosSat)
        Me.Panel1.Controls.Add(Me.Splitter2)
        Me.Panel1.Controls.Add(Me.TopPanel)
        Me.Panel1.Controls.Add(Me.Splitter1)
        Me.Panel1.Controls.Add(Me.Panel8)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(848, 368)
        Me.Panel1.TabIndex = 0
        '
        'DetailPanel
        '
        Me.DetailPanel.AutoScroll = True
        Me.DetailPanel.BackColor = System.Drawing.Color.White
        Me.DetailPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DetailPanel.Location = New System.Drawing.Point(165, 45)
        Me.DetailPanel.Name = "DetailPanel"
        Me.DetailPanel.Size = New System.Drawing.Size(683, 299)
        Me.DetailPanel.TabIndex = 9
        '
        'PanelCentrosSat
        '
        Me.PanelCentrosSat.BackColor = System.Drawing.Color.White
        Me.PanelCentrosSat.Controls.Add(Me.Panel4)
        Me.PanelCentrosSat.Controls.Add(Me.Panel3)
        Me.PanelCentrosSat.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelCentrosSat.Location = New System.Drawing.Point(165, 344)
        Me.PanelCentrosSat.Name = "PanelCentrosSat"
        Me.PanelCentrosSat.Size = New System.Drawing.Size(683, 24)
        Me.PanelCentrosSat.TabIndex = 10
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(136, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(547, 24)
        Me.Panel4.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Location = New System.Drawing.Point(2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(123, 15)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Centro No Saturado"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label6.ImageIndex = 1
        Me.Label6.ImageList = Me.ImgListSat
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(2, 15)
        Me.Label6.TabIndex = 0
        '
        'ImgListSat
        '
        Me.ImgListSat.ImageStream = CType(resources.GetObject("ImgListSat.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgListSat.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgListSat.Images.SetKeyName(0, "")
        Me.ImgListSat.Images.SetKeyName(1, "")
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(136, 24)
        Me.Panel3.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 15)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Centro Saturado"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.ImageIndex = 0
        Me.Label5.ImageList = Me.ImgListSat
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(2, 15)
        Me.Label5.TabIndex = 1
        '
        'Splitter2
        '
        Me.Splitter2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Location = New System.Drawing.Point(165, 40)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(683, 5)
        Me.Splitter2.TabIndex = 8
        Me.Splitter2.TabStop = False
        '
        'TopPanel
        '
        Me.TopPanel.BackColor = System.Drawing.Color.White
        Me.TopPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopPanel.Location = New System.Drawing.Point(165, 0)
        Me.TopPanel.Name = "TopPanel"
        Me.TopPanel.Size = New System.Drawing.Size(683, 40)
        Me.TopPanel.TabIndex = 7
        '
        'Splitter1
        '
        Me.Splitter1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Splitter1.Location = New System.Drawing.Point(160, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(5, 368)
        Me.Splitter1.TabIndex = 6
        Me.Splitter1.TabStop = False
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.PanelCentrosTip)
        Me.Panel8.Controls.Add(Me.LeftShadowPanel)
        Me.Panel8.Controls.Add(Me.LeftPanel)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(160, 368)
        Me.Panel8.TabIndex = 5
        '
        'PanelCentrosTip
        '
        Me.PanelCentrosTip.BackColor = System.Drawing.Color.White
        Me.PanelCentrosTip.Controls.Add(Me.Panel5)
        Me.PanelCentrosTip.Controls.Add(Me.Panel6)
        Me.PanelCentrosTip.Controls.Add(Me.Panel7)
        Me.PanelCentrosTip.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelCentrosTip.Location = New System.Drawing.Point(0, 296)
        Me.PanelCentrosTip.Name = "PanelCentrosTip"
        Me.PanelCentrosTip.Size = New System.Drawing.Size(160, 72)
        Me.PanelCentrosTip.TabIndex = 6
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Controls.Add(Me.Label8)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(160, 24)
        Me.Panel5.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Location = New System.Drawing.Point(2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 15)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Centro Crítico"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.ImageIndex = 0
        Me.Label8.ImageList = Me.ImgListCent
        Me.Label8.Location = New System.Drawing.Point(0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(2, 15)
        Me.Label8.TabIndex = 5
        '
        'ImgListCent
        '
        Me.ImgListCent.ImageStream = CType(resources.GetObject("ImgListCent.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgListCent.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgListCent.Images.SetKeyName(0, "")
        Me.ImgListCent.Images.SetKeyName(1, "")
        Me.ImgListCent.Images.SetKeyName(2, "")
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label2)
        Me.Panel6.Controls.Add(Me.Label9)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 24)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(160, 24)
        Me.Panel6.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 15)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Centro Programable"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label9.ImageIndex = 1
        Me.Label9.ImageList = Me.ImgListCent
        Me.Label9.Location = New System.Drawing.Point(0, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(2, 15)
        Me.Label9.TabIndex = 5
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Label1)
        Me.Panel7.Controls.Add(Me.Label10)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel7.Location = New System.Drawing.Point(0, 48)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(160, 24)
        Me.Panel7.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Centro No Programable"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label10.ImageIndex = 2
        Me.Label10.ImageList = Me.ImgListCent
        Me.Label10.Location = New System.Drawing.Point(0, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(2, 15)
        Me.Label10.TabIndex = 5
        '
        'LeftShadowPanel
        '
        Me.LeftShadowPanel.BackColor = System.Drawing.Color.White
        Me.LeftShadowPanel.Controls.Add(Me.Label11)
        Me.LeftShadowPanel.Controls.Add(Me.Label12)
        Me.LeftShadowPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.LeftShadowPanel.Location = New System.Drawing.Point(0, 0)
        Me.LeftShadowPanel.Name = "LeftShadowPanel"
        Me.LeftShadowPanel.Size = New System.Drawing.Size(160, 40)
        Me.LeftShadowPanel.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label11.Location = New System.Drawing.Point(0, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(66, 13)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "CENTROS"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label12.Location = New System.Drawing.Point(105, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 13)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "FECHAS"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LeftPanel
        '
        Me.LeftPanel.BackColor = System.Drawing.Color.White
        Me.LeftPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LeftPanel.Location = New System.Drawing.Point(0, 0)
        Me.LeftPanel.Name = "LeftPanel"
        Me.LeftPanel.Size = New System.Drawing.Size(160, 368)
        Me.LeftPanel.TabIndex = 5
        '
        'CIControl
        '
        Me.Controls.Add(Me.Panel1)
        Me.Name = "CIControl"
        Me.Size = New System.Drawing.Size(848, 368)
        Me.Panel1.ResumeLayout(False)
        Me.PanelCentrosSat.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.PanelCentrosTip.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.LeftShadowPanel.ResumeLayout(False)
        Me.LeftShadowPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImgListCent As System.Windows.Forms.ImageList
    Friend WithEvents ImgListSat As System.Windows.Forms.ImageList
    Friend WithEvents Label11 As Expertis.Engine.UI.Label
    Friend WithEvents Label12 As Expertis.Engine.UI.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents PanelCentrosTip As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As Expertis.Engine.UI.Label
    Friend WithEvents Label8 As Expertis.Engine.UI.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As Expertis.Engine.UI.Label
    Friend WithEvents Label9 As Expertis.Engine.UI.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As Expertis.Engine.UI.Label
    Friend WithEvents Label10 As Expertis.Engine.UI.Label
    Friend WithEvents PanelCentrosSat As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As Expertis.Engine.UI.Label
    Friend WithEvents Label6 As Expertis.Engine.UI.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As Expertis.Engine.UI.Label
    Friend WithEvents Label5 As Expertis.Engine.UI.Label

End Class
