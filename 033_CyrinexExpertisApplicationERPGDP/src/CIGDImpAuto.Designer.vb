Partial Class CIGDImpAuto
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    Public WithEvents UsrPanelPpal1 As Cyrinex.Expertis.Application.ERP.GDProgramas.UsrPanelPpalAuto

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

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
        Me.UsrPanelPpal1 = New Cyrinex.Expertis.Application.ERP.GDProgramas.UsrPanelPpalAuto
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.MainPanelCIMntoContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(298, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.UsrPanelPpal1)
        Me.MainPanel.Size = New System.Drawing.Size(672, 368)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(672, 368)
        '
        'UsrPanelPpal1
        '
        Me.UsrPanelPpal1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.UsrPanelPpal1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UsrPanelPpal1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UsrPanelPpal1.Location = New System.Drawing.Point(0, 0)
        Me.UsrPanelPpal1.Name = "UsrPanelPpal1"
        Me.UsrPanelPpal1.Size = New System.Drawing.Size(672, 368)
        Me.UsrPanelPpal1.TabIndex = 0
        '
        'CIGDImpAuto
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(680, 456)
        Me.EntityName = "DcmDocumentoRelacion"
        Me.Name = "CIGDImpAuto"
        Me.Text = "CISearchDocu"
        Me.UseCheck = True
        Me.ViewName = "vFrmGDProgramasSearchDocus"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.MainPanelCIMntoContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
