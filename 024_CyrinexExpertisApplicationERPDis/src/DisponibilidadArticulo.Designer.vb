<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DisponibilidadArticulo
    Inherits Cyrinex.Expertis.Application.ERP.Disponibilidad.DisponibilidadBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPendiente As Cyrinex.Expertis.Engine.UI.TextBox
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ColumnLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DisponibilidadArticulo))
        Me.txtPendiente = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.BottomPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'BottomPanel
        '
        Me.BottomPanel.Controls.Add(Me.Label5)
        Me.BottomPanel.Controls.Add(Me.txtPendiente)
        Me.BottomPanel.Location = New System.Drawing.Point(0, 255)
        Me.BottomPanel.Controls.SetChildIndex(Me.advFamilia, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.advSubfamilia, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.advTipo, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.Label1, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.Label2, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.Label3, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.Label4, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.txtDisponible, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.Label6, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.txtPendiente, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.Label5, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.advArticulo, 0)
        '
        'Grid
        '
        ColumnLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = ColumnLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Size = New System.Drawing.Size(704, 215)
        Me.Grid.TabIndex = 0
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
        '
        'advArticulo
        '
        Me.advArticulo.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 103)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 76)
        '
        'advSubfamilia
        '
        Me.advSubfamilia.Location = New System.Drawing.Point(79, 103)
        Me.advSubfamilia.TabIndex = 3
        '
        'advFamilia
        '
        Me.advFamilia.Location = New System.Drawing.Point(79, 76)
        Me.advFamilia.TabIndex = 2
        '
        'txtDisponible
        '
        Me.txtDisponible.TabIndex = 4
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(704, 395)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(704, 395)
        '
        'txtPendiente
        '
        Me.txtPendiente.DisabledBackColor = System.Drawing.Color.White
        Me.txtPendiente.Location = New System.Drawing.Point(571, 48)
        Me.txtPendiente.Name = "txtPendiente"
        Me.txtPendiente.Size = New System.Drawing.Size(120, 21)
        Me.txtPendiente.TabIndex = 51
        Me.txtPendiente.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(459, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Pdte. Servir >"
        '
        'DisponibilidadArticulo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(712, 483)
        Me.Name = "DisponibilidadArticulo"
        Me.Text = "Disponibilidad por artículo"
        Me.BottomPanel.ResumeLayout(False)
        Me.BottomPanel.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


End Class
