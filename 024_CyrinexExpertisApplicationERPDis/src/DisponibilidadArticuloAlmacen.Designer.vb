Partial Public Class DisponibilidadArticuloAlmacen
    Inherits Cyrinex.Expertis.Application.ERP.Disponibilidad.DisponibilidadBase

    'Form invalida a Dispose para limpiar la lista de componentes.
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
    'Se puede modificar utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Protected Friend WithEvents advAlmacen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label8 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPendiente As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDifPtoPedido As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDifStockSeg As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDifPtoPedido As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtDifStockSeg As Cyrinex.Expertis.Engine.UI.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DisponibilidadArticuloAlmacen))
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.advAlmacen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label8 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPendiente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDifPtoPedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDifStockSeg = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDifPtoPedido = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDifStockSeg = New Cyrinex.Expertis.Engine.UI.TextBox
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
        Me.BottomPanel.Controls.Add(Me.txtDifStockSeg)
        Me.BottomPanel.Controls.Add(Me.txtDifPtoPedido)
        Me.BottomPanel.Controls.Add(Me.lblDifStockSeg)
        Me.BottomPanel.Controls.Add(Me.lblDifPtoPedido)
        Me.BottomPanel.Controls.Add(Me.Label8)
        Me.BottomPanel.Controls.Add(Me.txtPendiente)
        Me.BottomPanel.Controls.Add(Me.Label5)
        Me.BottomPanel.Controls.Add(Me.advAlmacen)
        Me.BottomPanel.Location = New System.Drawing.Point(0, 223)
        Me.BottomPanel.Controls.SetChildIndex(Me.advArticulo, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.advFamilia, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.advSubfamilia, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.advTipo, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.Label1, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.Label2, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.Label3, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.Label4, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.txtDisponible, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.Label6, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.advAlmacen, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.Label5, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.txtPendiente, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.Label8, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.lblDifPtoPedido, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.lblDifStockSeg, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.txtDifPtoPedido, 0)
        Me.BottomPanel.Controls.SetChildIndex(Me.txtDifStockSeg, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Size = New System.Drawing.Size(704, 183)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.RowUpdate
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
        '
        'advFamilia
        '
        Me.advFamilia.Location = New System.Drawing.Point(79, 76)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(704, 363)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(704, 363)
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(228, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 13)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Almacén"
        '
        'advAlmacen
        '
        Me.advAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.advAlmacen.EntityName = "Almacen"
        Me.advAlmacen.Location = New System.Drawing.Point(305, 21)
        Me.advAlmacen.Name = "advAlmacen"
        Me.advAlmacen.PrimaryDataFields = "IDAlmacen"
        Me.advAlmacen.SecondaryDataFields = "IDAlmacen"
        Me.advAlmacen.Size = New System.Drawing.Size(120, 23)
        Me.advAlmacen.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(459, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 13)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "Pdte. Servir >"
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
        'lblDifPtoPedido
        '
        Me.lblDifPtoPedido.Location = New System.Drawing.Point(459, 76)
        Me.lblDifPtoPedido.Name = "lblDifPtoPedido"
        Me.lblDifPtoPedido.Size = New System.Drawing.Size(108, 13)
        Me.lblDifPtoPedido.TabIndex = 26
        Me.lblDifPtoPedido.Text = "Dif. Pto. Pedido <"
        '
        'lblDifStockSeg
        '
        Me.lblDifStockSeg.Location = New System.Drawing.Point(459, 103)
        Me.lblDifStockSeg.Name = "lblDifStockSeg"
        Me.lblDifStockSeg.Size = New System.Drawing.Size(110, 13)
        Me.lblDifStockSeg.TabIndex = 27
        Me.lblDifStockSeg.Text = "Dif. Stock. Seg. <"
        '
        'txtDifPtoPedido
        '
        Me.txtDifPtoPedido.DisabledBackColor = System.Drawing.Color.White
        Me.txtDifPtoPedido.Location = New System.Drawing.Point(571, 76)
        Me.txtDifPtoPedido.Name = "txtDifPtoPedido"
        Me.txtDifPtoPedido.Size = New System.Drawing.Size(120, 21)
        Me.txtDifPtoPedido.TabIndex = 52
        Me.txtDifPtoPedido.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'txtDifStockSeg
        '
        Me.txtDifStockSeg.DisabledBackColor = System.Drawing.Color.White
        Me.txtDifStockSeg.Location = New System.Drawing.Point(571, 103)
        Me.txtDifStockSeg.Name = "txtDifStockSeg"
        Me.txtDifStockSeg.Size = New System.Drawing.Size(120, 21)
        Me.txtDifStockSeg.TabIndex = 53
        Me.txtDifStockSeg.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'DisponibilidadArticuloAlmacen
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(712, 451)
        Me.Name = "DisponibilidadArticuloAlmacen"
        Me.Text = "Disponibilidad por atículo - almacén"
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
