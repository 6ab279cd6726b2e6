Partial Public Class Calendar
    Inherits System.Windows.Forms.UserControl

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents PnlMonth As Janus.Windows.UI.Dock.UIPanelGroup
    Public WithEvents PnlOptions As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents PnlAttributes As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents PnlWrite As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents PnlWriteContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents PnlDayType As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents PnlWrite2 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents PnlWrite2Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents PnlMonthWrite As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents PnlMonthWriteContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents gridDayTypes As Janus.Windows.GridEX.GridEX
    Friend WithEvents usrAttributes As Cyrinex.Expertis.Application.ERP.XCalendar.Attributes
    Friend WithEvents XCalendarBase As Cyrinex.Expertis.Application.ERP.XCalendar.xCalendarBase

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Calendar))
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.PnlOptions = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.PnlAttributes = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.PnlWrite = New Janus.Windows.UI.Dock.UIPanel()
        Me.PnlWriteContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.usrAttributes = New Cyrinex.Expertis.Application.ERP.XCalendar.Attributes()
        Me.PnlDayType = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.PnlWrite2 = New Janus.Windows.UI.Dock.UIPanel()
        Me.PnlWrite2Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.gridDayTypes = New Janus.Windows.GridEX.GridEX()
        Me.PnlMonth = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.PnlMonthWrite = New Janus.Windows.UI.Dock.UIPanel()
        Me.PnlMonthWriteContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.XCalendarBase = New Cyrinex.Expertis.Application.ERP.XCalendar.xCalendarBase()
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PnlOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlOptions.SuspendLayout()
        CType(Me.PnlAttributes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlAttributes.SuspendLayout()
        CType(Me.PnlWrite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlWrite.SuspendLayout()
        Me.PnlWriteContainer.SuspendLayout()
        CType(Me.PnlDayType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDayType.SuspendLayout()
        CType(Me.PnlWrite2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlWrite2.SuspendLayout()
        Me.PnlWrite2Container.SuspendLayout()
        CType(Me.gridDayTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PnlMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlMonth.SuspendLayout()
        CType(Me.PnlMonthWrite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlMonthWrite.SuspendLayout()
        Me.PnlMonthWriteContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.PnlOptions.Id = New System.Guid("5595245d-e355-4027-afec-608bd0839a85")
        Me.PnlOptions.StaticGroup = True
        Me.PnlAttributes.Id = New System.Guid("544591b1-06a0-43c5-882b-31b32fcc3dfc")
        Me.PnlAttributes.StaticGroup = True
        Me.PnlWrite.Id = New System.Guid("c0368b7b-9d87-4564-913d-7c2aab26d525")
        Me.PnlAttributes.Panels.Add(Me.PnlWrite)
        Me.PnlOptions.Panels.Add(Me.PnlAttributes)
        Me.PnlDayType.Id = New System.Guid("671da0a7-b707-4bde-9a4a-9ece4a94f652")
        Me.PnlDayType.StaticGroup = True
        Me.PnlWrite2.Id = New System.Guid("310fb67c-1db6-41d7-8456-1dc402a8aa7a")
        Me.PnlDayType.Panels.Add(Me.PnlWrite2)
        Me.PnlOptions.Panels.Add(Me.PnlDayType)
        Me.UiPanelManager1.Panels.Add(Me.PnlOptions)
        Me.PnlMonth.Id = New System.Guid("b0a5a75a-faa1-4f95-81a5-db5a7351c62e")
        Me.PnlMonth.StaticGroup = True
        Me.PnlMonthWrite.Id = New System.Guid("146f9fa5-b8c7-4bdf-9afa-7a5eae0c1ba6")
        Me.PnlMonth.Panels.Add(Me.PnlMonthWrite)
        Me.UiPanelManager1.Panels.Add(Me.PnlMonth)
        '
        'Design Time Panel Info:
        '
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("5595245d-e355-4027-afec-608bd0839a85"), CType(4, Janus.Windows.UI.Dock.PanelGroupStyle), CType(3, Janus.Windows.UI.Dock.PanelDockStyle), True, New System.Drawing.Size(200, 458), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("544591b1-06a0-43c5-882b-31b32fcc3dfc"), New System.Guid("5595245d-e355-4027-afec-608bd0839a85"), CType(0, Janus.Windows.UI.Dock.PanelGroupStyle), True, -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("c0368b7b-9d87-4564-913d-7c2aab26d525"), New System.Guid("544591b1-06a0-43c5-882b-31b32fcc3dfc"), 366, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("671da0a7-b707-4bde-9a4a-9ece4a94f652"), New System.Guid("5595245d-e355-4027-afec-608bd0839a85"), CType(0, Janus.Windows.UI.Dock.PanelGroupStyle), True, -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("310fb67c-1db6-41d7-8456-1dc402a8aa7a"), New System.Guid("671da0a7-b707-4bde-9a4a-9ece4a94f652"), 334, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("b0a5a75a-faa1-4f95-81a5-db5a7351c62e"), CType(0, Janus.Windows.UI.Dock.PanelGroupStyle), CType(4, Janus.Windows.UI.Dock.PanelDockStyle), True, New System.Drawing.Size(562, 458), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("146f9fa5-b8c7-4bdf-9afa-7a5eae0c1ba6"), New System.Guid("b0a5a75a-faa1-4f95-81a5-db5a7351c62e"), 458, True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("5595245d-e355-4027-afec-608bd0839a85"), CType(4, Janus.Windows.UI.Dock.PanelGroupStyle), True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("544591b1-06a0-43c5-882b-31b32fcc3dfc"), CType(0, Janus.Windows.UI.Dock.PanelGroupStyle), True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("c0368b7b-9d87-4564-913d-7c2aab26d525"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("b0a5a75a-faa1-4f95-81a5-db5a7351c62e"), CType(0, Janus.Windows.UI.Dock.PanelGroupStyle), True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("671da0a7-b707-4bde-9a4a-9ece4a94f652"), CType(0, Janus.Windows.UI.Dock.PanelGroupStyle), True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("310fb67c-1db6-41d7-8456-1dc402a8aa7a"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("146f9fa5-b8c7-4bdf-9afa-7a5eae0c1ba6"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'PnlOptions
        '
        Me.PnlOptions.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.PnlOptions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PnlOptions.GroupStyle = Janus.Windows.UI.Dock.PanelGroupStyle.Tab
        Me.PnlOptions.Location = New System.Drawing.Point(565, 3)
        Me.PnlOptions.Name = "PnlOptions"
        Me.PnlOptions.SelectedPanel = Me.PnlAttributes
        Me.PnlOptions.Size = New System.Drawing.Size(200, 458)
        Me.PnlOptions.TabIndex = 4
        Me.PnlOptions.Text = "Panel 0"
        '
        'PnlAttributes
        '
        Me.PnlAttributes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PnlAttributes.Location = New System.Drawing.Point(4, 0)
        Me.PnlAttributes.Name = "PnlAttributes"
        Me.PnlAttributes.Size = New System.Drawing.Size(196, 356)
        Me.PnlAttributes.TabIndex = 4
        Me.PnlAttributes.Text = Cyrinex.Expertis.Engine.UI.ExpertisApp.Traslate("Tipo de Turnos")
        '
        'PnlWrite
        '
        Me.PnlWrite.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.PnlWrite.InnerContainer = Me.PnlWriteContainer
        Me.PnlWrite.Location = New System.Drawing.Point(0, 23)
        Me.PnlWrite.Name = "PnlWrite"
        Me.PnlWrite.Size = New System.Drawing.Size(196, 333)
        Me.PnlWrite.TabIndex = 4
        Me.PnlWrite.Text = "fdsdfdsfsdfs"
        '
        'PnlWriteContainer
        '
        Me.PnlWriteContainer.Controls.Add(Me.usrAttributes)
        Me.PnlWriteContainer.Location = New System.Drawing.Point(1, 1)
        Me.PnlWriteContainer.Name = "PnlWriteContainer"
        Me.PnlWriteContainer.Size = New System.Drawing.Size(194, 331)
        Me.PnlWriteContainer.TabIndex = 0
        '
        'usrAttributes
        '
        Me.usrAttributes.AttributesTable = Nothing
        Me.usrAttributes.ColorName = Nothing
        Me.usrAttributes.DescName = Nothing
        Me.usrAttributes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.usrAttributes.IDName = Nothing
        Me.usrAttributes.Location = New System.Drawing.Point(0, 0)
        Me.usrAttributes.Name = "usrAttributes"
        Me.usrAttributes.Size = New System.Drawing.Size(194, 331)
        Me.usrAttributes.TabIndex = 0
        '
        'PnlDayType
        '
        Me.PnlDayType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PnlDayType.Location = New System.Drawing.Point(4, 0)
        Me.PnlDayType.Name = "PnlDayType"
        Me.PnlDayType.Size = New System.Drawing.Size(196, 356)
        Me.PnlDayType.TabIndex = 4
        Me.PnlDayType.Text = "Tipos de Día"
        '
        'PnlWrite2
        '
        Me.PnlWrite2.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.PnlWrite2.InnerContainer = Me.PnlWrite2Container
        Me.PnlWrite2.Location = New System.Drawing.Point(0, 23)
        Me.PnlWrite2.Name = "PnlWrite2"
        Me.PnlWrite2.Size = New System.Drawing.Size(196, 333)
        Me.PnlWrite2.TabIndex = 4
        '
        'PnlWrite2Container
        '
        Me.PnlWrite2Container.Controls.Add(Me.gridDayTypes)
        Me.PnlWrite2Container.Location = New System.Drawing.Point(1, 1)
        Me.PnlWrite2Container.Name = "PnlWrite2Container"
        Me.PnlWrite2Container.Size = New System.Drawing.Size(194, 331)
        Me.PnlWrite2Container.TabIndex = 0
        '
        'gridDayTypes
        '
        Me.gridDayTypes.AllowColumnDrag = False
        Me.gridDayTypes.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.gridDayTypes.ColumnAutoResize = True
        Me.gridDayTypes.ColumnHeaders = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.gridDayTypes.ColumnSetHeaders = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEXLayout1.LayoutString = resources.GetString("gridDayTypes_DesignTimeLayout.LayoutString")
        Me.gridDayTypes.DesignTimeLayout = GridEXLayout1
        Me.gridDayTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridDayTypes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.gridDayTypes.GridLines = Janus.Windows.GridEX.GridLines.None
        Me.gridDayTypes.GroupByBoxVisible = False
        Me.gridDayTypes.Location = New System.Drawing.Point(0, 0)
        Me.gridDayTypes.Name = "gridDayTypes"
        Me.gridDayTypes.SelectedFormatStyle.BackColor = System.Drawing.Color.Empty
        Me.gridDayTypes.Size = New System.Drawing.Size(194, 331)
        Me.gridDayTypes.TabIndex = 0
        Me.gridDayTypes.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'PnlMonth
        '
        Me.PnlMonth.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.PnlMonth.Location = New System.Drawing.Point(3, 3)
        Me.PnlMonth.Name = "PnlMonth"
        Me.PnlMonth.Size = New System.Drawing.Size(562, 458)
        Me.PnlMonth.TabIndex = 4
        Me.PnlMonth.Text = "PnlMonth"
        '
        'PnlMonthWrite
        '
        Me.PnlMonthWrite.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.PnlMonthWrite.InnerContainer = Me.PnlMonthWriteContainer
        Me.PnlMonthWrite.Location = New System.Drawing.Point(0, 0)
        Me.PnlMonthWrite.Name = "PnlMonthWrite"
        Me.PnlMonthWrite.Size = New System.Drawing.Size(562, 458)
        Me.PnlMonthWrite.TabIndex = 4
        '
        'PnlMonthWriteContainer
        '
        Me.PnlMonthWriteContainer.Controls.Add(Me.XCalendarBase)
        Me.PnlMonthWriteContainer.Location = New System.Drawing.Point(1, 1)
        Me.PnlMonthWriteContainer.Name = "PnlMonthWriteContainer"
        Me.PnlMonthWriteContainer.Size = New System.Drawing.Size(560, 456)
        Me.PnlMonthWriteContainer.TabIndex = 0
        '
        'XCalendarBase
        '
        Me.XCalendarBase.AttributeTypeFieldName = "IDTipoTurno"
        Me.XCalendarBase.Cursor = System.Windows.Forms.Cursors.Default
        Me.XCalendarBase.DateFieldName = "Fecha"
        Me.XCalendarBase.DayBorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.XCalendarBase.DayColor = System.Drawing.Color.White
        Me.XCalendarBase.DayTextForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.XCalendarBase.DayTypeFieldName = "TipoDia"
        Me.XCalendarBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XCalendarBase.dsAttributes = Nothing
        Me.XCalendarBase.dsCalendar = Nothing
        Me.XCalendarBase.KeyFieldName = Nothing
        Me.XCalendarBase.Location = New System.Drawing.Point(0, 0)
        Me.XCalendarBase.MonthHeaderTextForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.XCalendarBase.Name = "XCalendarBase"
        Me.XCalendarBase.NormalAttributeColor = System.Drawing.Color.White
        Me.XCalendarBase.ParentDesingMode = False
        Me.XCalendarBase.SelectedDayColor = System.Drawing.Color.Gold
        Me.XCalendarBase.Size = New System.Drawing.Size(560, 456)
        Me.XCalendarBase.TabIndex = 0
        Me.XCalendarBase.usrAttributesText = "Turnos"
        '
        'Calendar
        '
        Me.Controls.Add(Me.PnlMonth)
        Me.Controls.Add(Me.PnlOptions)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Name = "Calendar"
        Me.Size = New System.Drawing.Size(768, 464)
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PnlOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlOptions.ResumeLayout(False)
        CType(Me.PnlAttributes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlAttributes.ResumeLayout(False)
        CType(Me.PnlWrite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlWrite.ResumeLayout(False)
        Me.PnlWriteContainer.ResumeLayout(False)
        CType(Me.PnlDayType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDayType.ResumeLayout(False)
        CType(Me.PnlWrite2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlWrite2.ResumeLayout(False)
        Me.PnlWrite2Container.ResumeLayout(False)
        CType(Me.gridDayTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PnlMonth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlMonth.ResumeLayout(False)
        CType(Me.PnlMonthWrite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlMonthWrite.ResumeLayout(False)
        Me.PnlMonthWriteContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
