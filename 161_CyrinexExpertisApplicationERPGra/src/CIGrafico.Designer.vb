<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIGrafico
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Free the components object using Me.components.Dispose
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            ' Send the destroy to the base class
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.CtrlGrafico1 = New CtrlGrafico
        CType(UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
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
        Me.MainPanel.Controls.Add(Me.CtrlGrafico1)
        Me.MainPanel.Size = New System.Drawing.Size(896, 431)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(896, 431)
        '
        'CtrlGrafico1
        '
        Me.CtrlGrafico1.CtrlGraphicInfo = Nothing
        Me.CtrlGrafico1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlGrafico1.Location = New System.Drawing.Point(0, 0)
        Me.CtrlGrafico1.Name = "CtrlGrafico1"
        Me.CtrlGrafico1.Size = New System.Drawing.Size(896, 431)
        Me.CtrlGrafico1.TabIndex = 0
        Me.CtrlGrafico1.VerOpciones = True
        '
        'CIGrafico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(904, 519)
        Me.Name = "CIGrafico"
        Me.Text = "CIGrafico"
        CType(UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CtrlGrafico1 As CtrlGrafico

End Class
