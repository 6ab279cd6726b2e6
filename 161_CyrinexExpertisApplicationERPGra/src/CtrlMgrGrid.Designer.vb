<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CtrlMgrGrid
    Inherits System.Windows.Forms.UserControl

    'UserControl invalida a las erefnir el método de eliminación para limpiar la lista de componentes.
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
        Dim GridEXLayout1 As New Janus.Windows.GridEX.GridEXLayout
        Me.Grid1 = New Janus.Windows.GridEX.GridEX
        Me.Tips = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grid1
        '
        Me.Grid1.AllowCardSizing = False
        Me.Grid1.AllowColumnDrag = False
        Me.Grid1.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.Grid1.AlternatingColors = True
        Me.Grid1.ColumnAutoResize = True
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition /></RootTable></GridEXLayoutData>"
        Me.Grid1.DesignTimeLayout = GridEXLayout1
        Me.Grid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid1.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.Grid1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid1.GridLines = Janus.Windows.GridEX.GridLines.Both
        Me.Grid1.GroupByBoxVisible = False
        Me.Grid1.Location = New System.Drawing.Point(0, 0)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.Size = New System.Drawing.Size(441, 333)
        Me.Grid1.TabIndex = 0
        Me.Grid1.TableHeaders = Janus.Windows.GridEX.InheritableBoolean.True
        Me.Grid1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Tips
        '
        Me.Tips.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'CtrlMgrGrid
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Grid1)
        Me.Name = "CtrlMgrGrid"
        Me.Size = New System.Drawing.Size(441, 333)
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Grid1 As Janus.Windows.GridEX.GridEX
    Friend WithEvents Tips As System.Windows.Forms.ToolTip

End Class
