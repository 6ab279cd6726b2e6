Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgEntradaB
    Inherits Cyrinex.Expertis.Application.ERP.Bodega.BdgEntrada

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
    Friend WithEvents LblExtra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbBrutoB As Cyrinex.Expertis.Engine.UI.NumericTextBox

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim cmbTipoRecogida_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgEntradaB))
        Me.LblExtra = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbBrutoB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        CType(Me.tspEntrada, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tspEntrada.SuspendLayout()
        CType(Me.cmbTipoRecogida, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frameNEntrada.SuspendLayout()
        Me.framePesaje.SuspendLayout()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.SuspendLayout()
        '
        'tspEntrada
        '
        Me.tspEntrada.Size = New System.Drawing.Size(783, 273)
        '
        'TabPagepicAnalisis
        '
        Me.TabPagepicAnalisis.TabVisible = False
        '
        'TabPagepicDepositos
        '
        Me.TabPagepicDepositos.TabVisible = False
        '
        'UiTabPage2
        '
        Me.UiTabPage2.TabVisible = False
        '
        'UiTabPage3
        '
        Me.UiTabPage3.Size = New System.Drawing.Size(781, 251)
        '
        'cmbTipoRecogida
        '
        cmbTipoRecogida_DesignTimeLayout.LayoutString = resources.GetString("cmbTipoRecogida_DesignTimeLayout.LayoutString")
        Me.cmbTipoRecogida.DesignTimeLayout = cmbTipoRecogida_DesignTimeLayout
        '
        'UiTabPage4
        '
        Me.UiTabPage4.TabVisible = False
        '
        'frameNEntrada
        '
        Me.frameNEntrada.Controls.Add(Me.LblExtra)
        Me.frameNEntrada.Controls.SetChildIndex(Me.LblExtra, 0)
        '
        'framePesaje
        '
        Me.framePesaje.Controls.Add(Me.NtbBrutoB)
        Me.framePesaje.Controls.SetChildIndex(Me.FwiBruto, 0)
        Me.framePesaje.Controls.SetChildIndex(Me.NtbBrutoB, 0)
        Me.framePesaje.Controls.SetChildIndex(Me.btnNeto, 0)
        Me.framePesaje.Controls.SetChildIndex(Me.lblfwiBrutoB, 0)
        Me.framePesaje.Controls.SetChildIndex(Me.fwiBrutoB, 0)
        Me.framePesaje.Controls.SetChildIndex(Me.lblPeso, 0)
        Me.framePesaje.Controls.SetChildIndex(Me.ntxtPeso, 0)
        Me.framePesaje.Controls.SetChildIndex(Me.btnTara, 0)
        Me.framePesaje.Controls.SetChildIndex(Me.lblGrado, 0)
        Me.framePesaje.Controls.SetChildIndex(Me.ntxtGradoTeorico, 0)
        Me.framePesaje.Controls.SetChildIndex(Me.lblFwiNeto, 0)
        Me.framePesaje.Controls.SetChildIndex(Me.cmbTipoRecogida, 0)
        Me.framePesaje.Controls.SetChildIndex(Me.lblFwiTara, 0)
        Me.framePesaje.Controls.SetChildIndex(Me.FwiNeto, 0)
        Me.framePesaje.Controls.SetChildIndex(Me.lblfwiDeclarado, 0)
        Me.framePesaje.Controls.SetChildIndex(Me.FwiTara, 0)
        Me.framePesaje.Controls.SetChildIndex(Me.lblTipoRecogida, 0)
        Me.framePesaje.Controls.SetChildIndex(Me.fwiDeclarado, 0)
        Me.framePesaje.Controls.SetChildIndex(Me.btnBruto, 0)
        Me.framePesaje.Controls.SetChildIndex(Me.lblFwiBruto, 0)
        '
        'ToolBar
        '
        Me.ToolBar.Location = New System.Drawing.Point(70, 26)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 26)
        Me.MenuBar.Size = New System.Drawing.Size(63, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(783, 589)
        '
        'LblExtra
        '
        Me.LblExtra.AutoSize = False
        Me.LblExtra.Location = New System.Drawing.Point(466, 12)
        Me.LblExtra.Name = "LblExtra"
        Me.LblExtra.Size = New System.Drawing.Size(24, 42)
        Me.LblExtra.TabIndex = 157
        '
        'NtbBrutoB
        '
        Me.TryDataBinding(Me.NtbBrutoB, New System.Windows.Forms.Binding("Value", Me, "BrutoB", True))
        Me.NtbBrutoB.DisabledBackColor = System.Drawing.Color.White
        Me.NtbBrutoB.Location = New System.Drawing.Point(83, 13)
        Me.NtbBrutoB.Name = "NtbBrutoB"
        Me.NtbBrutoB.Size = New System.Drawing.Size(67, 21)
        Me.NtbBrutoB.TabIndex = 111
        '
        'BdgEntradaB
        '
        Me.ClientSize = New System.Drawing.Size(791, 688)
        Me.Name = "BdgEntradaB"
        CType(Me.tspEntrada, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tspEntrada.ResumeLayout(False)
        CType(Me.cmbTipoRecogida, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frameNEntrada.ResumeLayout(False)
        Me.frameNEntrada.PerformLayout()
        Me.framePesaje.ResumeLayout(False)
        Me.framePesaje.PerformLayout()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
