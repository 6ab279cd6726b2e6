Partial Class MntoCaracteristicaConfig
    Inherits Cyrinex.Expertis.Application.ERP.Articulos.MntoCaracteristica

#Region " Código generado por el Diseñador de Windows Forms "
    Friend WithEvents chkInversa As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents cmdVerFormula As Cyrinex.Expertis.Engine.UI.Button

    'Control reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Overloads Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)

    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer


    'NOTA: el procedimiento siguiente es necesario para el Diseñador de Windows Forms
    'Se puede modificar usando el Diseñador de Windows Forms.  No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout6 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout7 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoCaracteristicaConfig))
        Me.cmdVerFormula = New Cyrinex.Expertis.Engine.UI.Button()
        Me.chkInversa = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.PnlCabecera.SuspendLayout()
        CType(Me.GridValores, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbTipoDato, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbTipoCaracteristica, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbTipoValor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlCabecera
        '
        Me.PnlCabecera.Controls.Add(Me.cmdVerFormula)
        Me.PnlCabecera.Controls.Add(Me.chkInversa)
        Me.PnlCabecera.Controls.SetChildIndex(Me.chkInversa, 0)
        Me.PnlCabecera.Controls.SetChildIndex(Me.cmdVerFormula, 0)
        Me.PnlCabecera.Controls.SetChildIndex(Me.TxtOrden, 0)
        Me.PnlCabecera.Controls.SetChildIndex(Me.LblOrden, 0)
        Me.PnlCabecera.Controls.SetChildIndex(Me.ChkVariables, 0)
        Me.PnlCabecera.Controls.SetChildIndex(Me.Lblariables, 0)
        Me.PnlCabecera.Controls.SetChildIndex(Me.AdvCaracteristicaPadre, 0)
        Me.PnlCabecera.Controls.SetChildIndex(Me.LblCaracteristicaPadre, 0)
        Me.PnlCabecera.Controls.SetChildIndex(Me.AdvAgrupacion, 0)
        Me.PnlCabecera.Controls.SetChildIndex(Me.LblAgrupacion, 0)
        Me.PnlCabecera.Controls.SetChildIndex(Me.AdvUdMedida, 0)
        Me.PnlCabecera.Controls.SetChildIndex(Me.LblUdMedida, 0)
        Me.PnlCabecera.Controls.SetChildIndex(Me.AdvFormula, 0)
        Me.PnlCabecera.Controls.SetChildIndex(Me.LblFormula, 0)
        Me.PnlCabecera.Controls.SetChildIndex(Me.CmbTipoValor, 0)
        Me.PnlCabecera.Controls.SetChildIndex(Me.LblTipoValor, 0)
        Me.PnlCabecera.Controls.SetChildIndex(Me.CmbTipoCaracteristica, 0)
        Me.PnlCabecera.Controls.SetChildIndex(Me.LblTipoCaracteristica, 0)
        Me.PnlCabecera.Controls.SetChildIndex(Me.CmbTipoDato, 0)
        Me.PnlCabecera.Controls.SetChildIndex(Me.LblTipoDato, 0)
        Me.PnlCabecera.Controls.SetChildIndex(Me.TxtDescCaracteristica, 0)
        Me.PnlCabecera.Controls.SetChildIndex(Me.txtIDCaracteristica, 0)
        Me.PnlCabecera.Controls.SetChildIndex(Me.LblCaracteristica, 0)
        Me.PnlCabecera.Controls.SetChildIndex(Me.ULblDescFormula, 0)
        '
        'GridValores
        '
        GridEXLayout6.LayoutString = resources.GetString("GridValores_DesignTimeLayout.LayoutString")
        Me.GridValores.DesignTimeLayout = GridEXLayout6
        Me.GridValores.Size = New System.Drawing.Size(632, 207)
        '
        'CmbTipoDato
        '
        GridEXLayout7.LayoutString = resources.GetString("CmbTipoDato_DesignTimeLayout.LayoutString")
        Me.CmbTipoDato.DesignTimeLayout = GridEXLayout7
        '
        'CmbTipoCaracteristica
        '
        GridEXLayout3.LayoutString = resources.GetString("CmbTipoCaracteristica_DesignTimeLayout.LayoutString")
        Me.CmbTipoCaracteristica.DesignTimeLayout = GridEXLayout3
        '
        'CmbTipoValor
        '
        GridEXLayout4.LayoutString = resources.GetString("CmbTipoValor_DesignTimeLayout.LayoutString")
        Me.CmbTipoValor.DesignTimeLayout = GridEXLayout4
        '
        'ToolBar
        '
        Me.ToolBar.Location = New System.Drawing.Point(0, 26)
        '
        'MenuBar
        '
        Me.MenuBar.Size = New System.Drawing.Size(640, 26)
        '
        'GoFirst
        '
        Me.GoFirst.Icon = CType(resources.GetObject("GoFirst.Icon"), System.Drawing.Icon)
        '
        'GoPrevious
        '
        Me.GoPrevious.Icon = CType(resources.GetObject("GoPrevious.Icon"), System.Drawing.Icon)
        '
        'GoNext
        '
        Me.GoNext.Icon = CType(resources.GetObject("GoNext.Icon"), System.Drawing.Icon)
        '
        'Delete
        '
        Me.Delete.Icon = CType(resources.GetObject("Delete.Icon"), System.Drawing.Icon)
        Me.Delete.Text = ""
        '
        'Ok
        '
        Me.Ok.Icon = CType(resources.GetObject("Ok.Icon"), System.Drawing.Icon)
        Me.Ok.Text = ""
        '
        'Cancel
        '
        Me.Cancel.Icon = CType(resources.GetObject("Cancel.Icon"), System.Drawing.Icon)
        Me.Cancel.Text = ""
        '
        'Print
        '
        Me.Print.Icon = CType(resources.GetObject("Print.Icon"), System.Drawing.Icon)
        Me.Print.Text = ""
        '
        'Search
        '
        Me.Search.Icon = CType(resources.GetObject("Search.Icon"), System.Drawing.Icon)
        Me.Search.Text = ""
        '
        'GoLast
        '
        Me.GoLast.Icon = CType(resources.GetObject("GoLast.Icon"), System.Drawing.Icon)
        '
        'Find
        '
        Me.Find.Icon = CType(resources.GetObject("Find.Icon"), System.Drawing.Icon)
        Me.Find.Text = ""
        '
        'NewRow
        '
        Me.NewRow.Icon = CType(resources.GetObject("NewRow.Icon"), System.Drawing.Icon)
        Me.NewRow.Text = ""
        '
        'Requery
        '
        Me.Requery.Icon = CType(resources.GetObject("Requery.Icon"), System.Drawing.Icon)
        Me.Requery.Text = ""
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(632, 343)
        '
        'cmdVerFormula
        '
        Me.cmdVerFormula.Image = CType(resources.GetObject("cmdVerFormula.Image"), System.Drawing.Image)
        Me.cmdVerFormula.Location = New System.Drawing.Point(68, 56)
        Me.cmdVerFormula.Name = "cmdVerFormula"
        Me.cmdVerFormula.Size = New System.Drawing.Size(23, 20)
        Me.cmdVerFormula.TabIndex = 49
        Me.cmdVerFormula.ToolTipText = "Visualizar la fórmula"
        '
        'chkInversa
        '
        Me.TryDataBinding(Me.chkInversa, New System.Windows.Forms.Binding("BindableValue", Me, "CaracteristicaPadreInversa", True))
        Me.chkInversa.Location = New System.Drawing.Point(223, 105)
        Me.chkInversa.Name = "chkInversa"
        Me.chkInversa.Size = New System.Drawing.Size(104, 23)
        Me.chkInversa.TabIndex = 50
        Me.chkInversa.Text = "Inversa"
        '
        'MntoCaracteristicaConfig
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(640, 429)
        Me.Name = "MntoCaracteristicaConfig"
        Me.Text = "MntoCaracteristicaConfig"
        Me.PnlCabecera.ResumeLayout(False)
        Me.PnlCabecera.PerformLayout()
        CType(Me.GridValores, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbTipoDato, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbTipoCaracteristica, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbTipoValor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
