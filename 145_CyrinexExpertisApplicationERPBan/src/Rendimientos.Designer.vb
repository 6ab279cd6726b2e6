Option Strict Off
Option Explicit On 

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Rendimientos
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ulbDescBancoPropio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents Panel2 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Tab1 As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents UiTabPage1 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Panel3 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents btnCalcular As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents clbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel4 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents grxRendimiento As Cyrinex.Expertis.Engine.UI.Grid

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim grxRendimientoLayout_Reference_0 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ulbDescBancoPropio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Tab1 = New Cyrinex.Expertis.Engine.UI.Tab
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage
        Me.Panel4 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.grxRendimiento = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Panel3 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.btnCalcular = New Cyrinex.Expertis.Engine.UI.Button
        Me.clbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.MainPanel.SuspendLayout()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.Tab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab1.SuspendLayout()
        Me.UiTabPage1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.grxRendimiento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Ok.Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.Cancel.Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.Duplicate.Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.Delete.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Panel2)
        Me.MainPanel.Controls.Add(Me.Panel1)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(632, 369)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(640, 24)
        '
        'NewRow
        '
        Me.NewRow.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'ToolBar
        '
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.Size = New System.Drawing.Size(563, 42)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ulbDescBancoPropio)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(632, 56)
        Me.Panel1.TabIndex = 2
        '
        'ulbDescBancoPropio
        '
        Me.ulbDescBancoPropio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TryDataBinding(Me.ulbDescBancoPropio, New System.Windows.Forms.Binding("Text", Me, "DescBancoPropio"))
        Me.ulbDescBancoPropio.Location = New System.Drawing.Point(20, 17)
        Me.ulbDescBancoPropio.Name = "ulbDescBancoPropio"
        Me.ulbDescBancoPropio.Size = New System.Drawing.Size(592, 23)
        Me.ulbDescBancoPropio.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Tab1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 56)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(632, 313)
        Me.Panel2.TabIndex = 3
        '
        'Tab1
        '
        Me.Tab1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Tab1.Controls.Add(Me.UiTabPage1)
        Me.Tab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab1.Location = New System.Drawing.Point(0, 0)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.Size = New System.Drawing.Size(632, 313)
        Me.Tab1.TabIndex = 4
        Me.Tab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPage1})
        Me.Tab1.UseThemes = True
        '
        'UiTabPage1
        '
        Me.UiTabPage1.Controls.Add(Me.Panel4)
        Me.UiTabPage1.Controls.Add(Me.Panel3)
        Me.UiTabPage1.Key = "tpgRendimientos"
        Me.UiTabPage1.Location = New System.Drawing.Point(1, 22)
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.Size = New System.Drawing.Size(630, 290)
        Me.UiTabPage1.TabIndex = 0
        Me.UiTabPage1.Text = "Rendimientos"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.grxRendimiento)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 48)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(630, 242)
        Me.Panel4.TabIndex = 7
        '
        'grxRendimiento
        '
        Me.grxRendimiento.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxRendimiento.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxRendimiento.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxRendimiento.ColumnAutoResize = True
        grxRendimientoLayout_Reference_0.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Fecha""><Ca" & _
            "ption>Fecha Desde</Caption><DataMember>Fecha</DataMember><Key>Fecha</Key><Positio" & _
            "n>0</Position><Width>83</Width></Column0><Column1 ID=""FechaHAsta""><Caption>Fech" & _
            "a Hasta</Caption><DataMember>FechaHAsta</DataMember><Key>FechaHAsta</Key><Positio" & _
            "n>1</Position><Width>80</Width></Column1><Column2 ID=""Dias""><Caption>Dias</Capt" & _
            "ion><DataMember>Dias</DataMember><Key>Dias</Key><Position>2</Position><Width>32</" & _
            "Width></Column2><Column3 ID=""Saldo""><Caption>Saldo</Caption><DataMember>Saldo</D" & _
            "ataMember><Key>Saldo</Key><Position>3</Position><Width>203</Width></Column3><Colu" & _
            "mn4 ID=""Interes""><Caption>Interés</Caption><DataMember>Interes</DataMember><Key" & _
            ">Interes</Key><Position>4</Position><Width>54</Width></Column4><Column5 ID=""Rend" & _
            "imiento""><AggregateFunction>Sum</AggregateFunction><Caption>Rendimiento</Caption" & _
            "><DataMember>Rendimiento</DataMember><Key>Rendimiento</Key><Position>5</Position>" & _
            "<Width>158</Width></Column5></Columns><GroupCondition ID="""" /><SortKeys Collecti" & _
            "on=""true""><SortKey0 ID=""SortKey0""><ColIndex>0</ColIndex></SortKey0></SortKeys" & _
            "></RootTable></GridEXLayoutData>"
        Me.grxRendimiento.DesignTimeLayout = grxRendimientoLayout_Reference_0
        Me.grxRendimiento.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxRendimiento.EntityName = Nothing
        Me.grxRendimiento.Location = New System.Drawing.Point(0, 0)
        Me.grxRendimiento.Name = "grxRendimiento"
        Me.grxRendimiento.PrimaryDataFields = Nothing
        Me.grxRendimiento.SecondaryDataFields = Nothing
        Me.grxRendimiento.Size = New System.Drawing.Size(630, 242)
        Me.grxRendimiento.TabIndex = 1
        Me.grxRendimiento.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        Me.grxRendimiento.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grxRendimiento.ViewName = Nothing
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnCalcular)
        Me.Panel3.Controls.Add(Me.clbFechaHasta)
        Me.Panel3.Controls.Add(Me.lblFechaHasta)
        Me.Panel3.Controls.Add(Me.clbFechaDesde)
        Me.Panel3.Controls.Add(Me.lblFechaDesde)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(630, 48)
        Me.Panel3.TabIndex = 6
        '
        'btnCalcular
        '
        Me.btnCalcular.Location = New System.Drawing.Point(535, 8)
        Me.btnCalcular.Name = "btnCalcular"
        Me.btnCalcular.Size = New System.Drawing.Size(88, 32)
        Me.btnCalcular.TabIndex = 10
        Me.btnCalcular.Text = "Calcular"
        '
        'clbFechaHasta
        '
        Me.clbFechaHasta.Location = New System.Drawing.Point(319, 16)
        Me.clbFechaHasta.Name = "clbFechaHasta"
        Me.clbFechaHasta.Size = New System.Drawing.Size(121, 21)
        Me.clbFechaHasta.TabIndex = 9
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(231, 16)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(74, 17)
        Me.lblFechaHasta.TabIndex = 8
        Me.lblFechaHasta.Text = "Fecha Hasta"
        '
        'clbFechaDesde
        '
        Me.clbFechaDesde.Location = New System.Drawing.Point(93, 16)
        Me.clbFechaDesde.Name = "clbFechaDesde"
        Me.clbFechaDesde.Size = New System.Drawing.Size(121, 21)
        Me.clbFechaDesde.TabIndex = 7
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(8, 16)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(76, 17)
        Me.lblFechaDesde.TabIndex = 6
        Me.lblFechaDesde.Text = "Fecha Desde"
        '
        'Rendimientos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(640, 469)
        Me.EntityName = "BancoPropio"
        Me.Name = "Rendimientos"
        Me.NavigationFields = "IDBancoPropio"
        Me.Text = "Rendimientos"
        Me.ViewName = "tbMaestroBancoPropio"
        Me.MainPanel.ResumeLayout(False)
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.Tab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab1.ResumeLayout(False)
        Me.UiTabPage1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.grxRendimiento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)

    End Sub

End Class
