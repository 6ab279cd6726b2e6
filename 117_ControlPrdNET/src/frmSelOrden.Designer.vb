Option Compare Text
Partial Public Class frmSelOrden
    Inherits ControlPrdNET.frmActionBase

#Region "Windows Form Designer generated code "
    Friend WithEvents txtNOrden As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents gridOrden As Cyrinex.Expertis.Engine.UI.Grid

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim gridOrden_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelOrden))
        Me.txtNOrden = New Janus.Windows.GridEX.EditControls.EditBox
        Me.gridOrden = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlBody.suspendlayout()
        Me.pnlCabecera.suspendlayout()
        CType(Me.gridOrden, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBody
        '
        Me.pnlBody.Controls.Add(Me.gridOrden)
        Me.pnlBody.Size = New System.Drawing.Size(504, 80)
        '
        'pnlCabecera
        '
        Me.pnlCabecera.Size = New System.Drawing.Size(504, 104)
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(329, 40)
        '
        'txtNOrden
        '
        Me.txtNOrden.ButtonFont = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNOrden.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNOrden.Location = New System.Drawing.Point(8, 48)
        Me.txtNOrden.Name = "txtNOrden"
        Me.txtNOrden.Size = New System.Drawing.Size(80, 31)
        Me.txtNOrden.TabIndex = 6
        Me.txtNOrden.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        '
        'gridOrden
        '
        Me.gridOrden.AllowCardSizing = False
        Me.gridOrden.AllowColumnDrag = False
        Me.gridOrden.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.gridOrden.ColumnAutoResize = True
        Me.gridOrden.ColumnSetHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        gridOrden_DesignTimeLayout.LayoutString = resources.GetString("gridOrden_DesignTimeLayout.LayoutString")
        Me.gridOrden.DesignTimeLayout = gridOrden_DesignTimeLayout
        Me.gridOrden.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridOrden.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.gridOrden.GroupByBoxVisible = False
        Me.gridOrden.HeaderFormatStyle.Font = New System.Drawing.Font("Verdana", 15.75!)
        Me.gridOrden.Location = New System.Drawing.Point(0, 0)
        Me.gridOrden.Name = "gridOrden"
        Me.gridOrden.RowFormatStyle.Font = New System.Drawing.Font("Verdana", 25.0!)
        Me.gridOrden.Size = New System.Drawing.Size(504, 80)
        Me.gridOrden.TabIndex = 1
        '
        'frmSelOrden
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(504, 184)
        Me.Controls.Add(Me.txtNOrden)
        Me.KeyPreview = True
        Me.Name = "frmSelOrden"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
        Me.Text = "Selección de Orden de Fabricación"
        Me.Controls.SetChildIndex(Me.pnlCabecera, 0)
        Me.Controls.SetChildIndex(Me.pnlBody, 0)
        Me.Controls.SetChildIndex(Me.txtNOrden, 0)
        Me.pnlBody.ResumeLayout(False)
        Me.pnlCabecera.ResumeLayout(False)
        CType(Me.gridOrden, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
