Partial Class DisponibilidadObra

	'Form Override dispose to clean up the component list.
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

#Region " Código generado por el Diseñador de Windows Forms "

	'El Diseñador de Windows Forms requiere el siguiente procedimiento
	'Puede modificarse usando el Diseñador de Windows Forms.
	'No lo modifique con el editor de código.
   Protected Friend WithEvents Label8 As Cyrinex.Expertis.Engine.UI.Label
   Protected Friend WithEvents advCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
   Protected Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
   Protected Friend WithEvents advAlmacen As Cyrinex.Expertis.Engine.UI.AdvSearch
   Protected Friend WithEvents Label9 As Cyrinex.Expertis.Engine.UI.Label
   Protected Friend WithEvents advObra As Cyrinex.Expertis.Engine.UI.AdvSearch
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
           Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
           Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DisponibilidadObra))
           Me.Label8 = New Cyrinex.Expertis.Engine.UI.Label
           Me.advCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
           Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label
           Me.advAlmacen = New Cyrinex.Expertis.Engine.UI.AdvSearch
           Me.Label9 = New Cyrinex.Expertis.Engine.UI.Label
           Me.advObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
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
           Me.BottomPanel.Controls.Add(Me.advObra)
           Me.BottomPanel.Controls.Add(Me.Label9)
           Me.BottomPanel.Controls.Add(Me.Label8)
           Me.BottomPanel.Controls.Add(Me.advCliente)
           Me.BottomPanel.Controls.Add(Me.Label5)
           Me.BottomPanel.Controls.Add(Me.advAlmacen)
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
           Me.BottomPanel.Controls.SetChildIndex(Me.advCliente, 0)
           Me.BottomPanel.Controls.SetChildIndex(Me.Label8, 0)
           Me.BottomPanel.Controls.SetChildIndex(Me.Label9, 0)
           Me.BottomPanel.Controls.SetChildIndex(Me.advObra, 0)
           '
           'Grid
           '
           Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
           Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
           Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
           Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
           '
           'Menubar
           '
           Me.Menubar.Location = New System.Drawing.Point(0, 28)
           '
           'Label8
           '
           Me.Label8.Location = New System.Drawing.Point(229, 75)
           Me.Label8.Name = "Label8"
           Me.Label8.Size = New System.Drawing.Size(47, 13)
           Me.Label8.TabIndex = 30
           Me.Label8.Text = "Cliente"
           '
           'advCliente
           '
           Me.advCliente.DisabledBackColor = System.Drawing.Color.White
           Me.advCliente.EntityName = "Cliente"
           Me.advCliente.Location = New System.Drawing.Point(302, 75)
           Me.advCliente.Name = "advCliente"
           Me.advCliente.PrimaryDataFields = "IDCliente"
           Me.advCliente.SecondaryDataFields = "IDCliente"
           Me.advCliente.Size = New System.Drawing.Size(120, 23)
           Me.advCliente.TabIndex = 7
           '
           'Label5
           '
           Me.Label5.Location = New System.Drawing.Point(229, 21)
           Me.Label5.Name = "Label5"
           Me.Label5.Size = New System.Drawing.Size(56, 13)
           Me.Label5.TabIndex = 28
           Me.Label5.Text = "Almacén"
           '
           'advAlmacen
           '
           Me.advAlmacen.DisabledBackColor = System.Drawing.Color.White
           Me.advAlmacen.EntityName = "Almacen"
           Me.advAlmacen.Location = New System.Drawing.Point(302, 21)
           Me.advAlmacen.Name = "advAlmacen"
           Me.advAlmacen.PrimaryDataFields = "IDAlmacen"
           Me.advAlmacen.SecondaryDataFields = "IDAlmacen"
           Me.advAlmacen.Size = New System.Drawing.Size(120, 23)
           Me.advAlmacen.TabIndex = 5
           '
           'Label9
           '
           Me.Label9.Location = New System.Drawing.Point(229, 48)
           Me.Label9.Name = "Label9"
           Me.Label9.Size = New System.Drawing.Size(53, 13)
           Me.Label9.TabIndex = 31
           Me.Label9.Text = "Nº Obra"
           '
           'advObra
           '
           Me.advObra.DisabledBackColor = System.Drawing.Color.White
           Me.advObra.EntityName = "ObraCabecera"
           Me.advObra.Location = New System.Drawing.Point(302, 48)
           Me.advObra.Name = "advObra"
           Me.advObra.PrimaryDataFields = "Obra"
           Me.advObra.SecondaryDataFields = "Obra"
           Me.advObra.Size = New System.Drawing.Size(120, 23)
           Me.advObra.TabIndex = 6
           '
           'DisponibilidadObra
           '
           Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
           Me.ClientSize = New System.Drawing.Size(712, 438)
           Me.Name = "DisponibilidadObra"
           Me.Text = "Disponibilidad desde expediciones de obra pendientes"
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
#End Region

   End Class
