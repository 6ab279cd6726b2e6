Imports Cyrinex.Expertis.Application.ERP.Bodega
Namespace Global.Cyrinex.Lornezo.Application.ERP.Bodega
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDesgloseDeposito
    Inherits System.Windows.Forms.Form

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
        Dim grdVinos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDesgloseDeposito))
        Me.grdVinos = New Cyrinex.Expertis.Engine.UI.GridBase
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.PaintPanel = New Cyrinex.Expertis.Application.ERP.Bodega.PaintPanel
        CType(Me.grdVinos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdVinos
        '
        Me.grdVinos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdVinos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdVinos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdVinos.ColumnAutoResize = True
        grdVinos_DesignTimeLayout.LayoutString = resources.GetString("grdVinos_DesignTimeLayout.LayoutString")
        Me.grdVinos.DesignTimeLayout = grdVinos_DesignTimeLayout
        Me.grdVinos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdVinos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.grdVinos.FocusCellFormatStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grdVinos.FocusCellFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.grdVinos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grdVinos.Location = New System.Drawing.Point(0, 0)
        Me.grdVinos.Name = "grdVinos"
        Me.grdVinos.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdVinos.SelectedFormatStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grdVinos.SelectedFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.grdVinos.Size = New System.Drawing.Size(442, 411)
        Me.grdVinos.TabIndex = 2
        Me.grdVinos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.grdVinos)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.PaintPanel)
        Me.SplitContainer1.Size = New System.Drawing.Size(771, 411)
        Me.SplitContainer1.SplitterDistance = 442
        Me.SplitContainer1.TabIndex = 18
        '
        'PaintPanel
        '
        Me.PaintPanel.AutoScroll = True
        Me.PaintPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PaintPanel.HScroll = False
        Me.PaintPanel.Location = New System.Drawing.Point(0, 0)
        Me.PaintPanel.Name = "PaintPanel"
        Me.PaintPanel.Size = New System.Drawing.Size(325, 411)
        Me.PaintPanel.TabIndex = 17
        Me.PaintPanel.VScroll = False
        '
        'frmDesgloseDeposito
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(771, 411)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "frmDesgloseDeposito"
        Me.Text = "Desglose Orígenes Vino"
        CType(Me.grdVinos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdVinos As Cyrinex.Expertis.Engine.UI.GridBase
    Friend WithEvents PaintPanel As Cyrinex.Expertis.Application.ERP.Bodega.PaintPanel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
End Class
End Namespace
