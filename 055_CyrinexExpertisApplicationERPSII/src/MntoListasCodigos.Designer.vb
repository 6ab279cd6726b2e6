Option Strict On
Option Explicit On

Imports Cyrinex.Expertis.Engine.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoListasCodigos
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Friend WithEvents GridCodigos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FraTop As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents txtDescLista As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblIDLista As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDescLista As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDLista As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cmbExpertisEnum As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblExpertisEnum As Cyrinex.Expertis.Engine.UI.Label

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
        Me.components = New System.ComponentModel.Container()
        Dim cmbExpertisEnum_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridCodigos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoListasCodigos))
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FraTop = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.cmbExpertisEnum = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblExpertisEnum = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtDescLista = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblIDLista = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblDescLista = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtIDLista = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.GridCodigos = New Cyrinex.Expertis.Engine.UI.Grid()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.pnlTop.suspendlayout()
        CType(Me.FraTop, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.cmbExpertisEnum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridCodigos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(721, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.GridCodigos)
        Me.MainPanel.Controls.Add(Me.pnlTop)
        Me.MainPanel.Size = New System.Drawing.Size(786, 477)
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.FraTop)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(786, 52)
        Me.pnlTop.TabIndex = 0
        '
        'FraTop
        '
        Me.FraTop.Controls.Add(Me.cmbExpertisEnum)
        Me.FraTop.Controls.Add(Me.lblExpertisEnum)
        Me.FraTop.Controls.Add(Me.txtDescLista)
        Me.FraTop.Controls.Add(Me.lblIDLista)
        Me.FraTop.Controls.Add(Me.lblDescLista)
        Me.FraTop.Controls.Add(Me.txtIDLista)
        Me.FraTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraTop.Location = New System.Drawing.Point(0, 0)
        Me.FraTop.Name = "FraTop"
        Me.FraTop.Size = New System.Drawing.Size(786, 52)
        Me.FraTop.TabIndex = 4
        Me.FraTop.TabStop = False
        '
        'cmbExpertisEnum
        '
        Me.TryDataBinding(Me.cmbExpertisEnum, New System.Windows.Forms.Binding("Value", Me, "ExpertisEnum", True))
        cmbExpertisEnum_DesignTimeLayout.LayoutString = resources.GetString("cmbExpertisEnum_DesignTimeLayout.LayoutString")
        Me.cmbExpertisEnum.DesignTimeLayout = cmbExpertisEnum_DesignTimeLayout
        Me.cmbExpertisEnum.DisabledBackColor = System.Drawing.Color.White
        Me.cmbExpertisEnum.Location = New System.Drawing.Point(609, 20)
        Me.cmbExpertisEnum.Name = "cmbExpertisEnum"
        Me.cmbExpertisEnum.SelectedIndex = -1
        Me.cmbExpertisEnum.SelectedItem = Nothing
        Me.cmbExpertisEnum.Size = New System.Drawing.Size(169, 21)
        Me.cmbExpertisEnum.TabIndex = 4
        '
        'lblExpertisEnum
        '
        Me.lblExpertisEnum.Location = New System.Drawing.Point(542, 24)
        Me.lblExpertisEnum.Name = "lblExpertisEnum"
        Me.lblExpertisEnum.Size = New System.Drawing.Size(61, 13)
        Me.lblExpertisEnum.TabIndex = 5
        Me.lblExpertisEnum.Text = "Tipo Lista"
        '
        'txtDescLista
        '
        Me.TryDataBinding(Me.txtDescLista, New System.Windows.Forms.Binding("Text", Me, "DescLista", True))
        Me.txtDescLista.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescLista.Location = New System.Drawing.Point(209, 20)
        Me.txtDescLista.Name = "txtDescLista"
        Me.txtDescLista.Size = New System.Drawing.Size(310, 21)
        Me.txtDescLista.TabIndex = 2
        '
        'lblIDLista
        '
        Me.lblIDLista.Location = New System.Drawing.Point(19, 24)
        Me.lblIDLista.Name = "lblIDLista"
        Me.lblIDLista.Size = New System.Drawing.Size(21, 13)
        Me.lblIDLista.TabIndex = 1
        Me.lblIDLista.Text = "ID"
        '
        'lblDescLista
        '
        Me.lblDescLista.Location = New System.Drawing.Point(130, 24)
        Me.lblDescLista.Name = "lblDescLista"
        Me.lblDescLista.Size = New System.Drawing.Size(73, 13)
        Me.lblDescLista.TabIndex = 3
        Me.lblDescLista.Text = "Descripción"
        '
        'txtIDLista
        '
        Me.TryDataBinding(Me.txtIDLista, New System.Windows.Forms.Binding("Text", Me, "IDLista", True))
        Me.txtIDLista.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDLista.Location = New System.Drawing.Point(43, 20)
        Me.txtIDLista.Name = "txtIDLista"
        Me.txtIDLista.Size = New System.Drawing.Size(78, 21)
        Me.txtIDLista.TabIndex = 0
        '
        'GridCodigos
        '
        GridCodigos_DesignTimeLayout.LayoutString = resources.GetString("GridCodigos_DesignTimeLayout.LayoutString")
        Me.GridCodigos.DesignTimeLayout = GridCodigos_DesignTimeLayout
        Me.GridCodigos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCodigos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridCodigos.EntityName = "SIIListaCodigosLinea"
        Me.GridCodigos.Location = New System.Drawing.Point(0, 52)
        Me.GridCodigos.Name = "GridCodigos"
        Me.GridCodigos.PrimaryDataFields = "IDLista"
        Me.GridCodigos.SecondaryDataFields = "IDLista"
        Me.GridCodigos.Size = New System.Drawing.Size(786, 425)
        Me.GridCodigos.TabIndex = 1
        Me.GridCodigos.ViewName = "tbSIIListaCodigosLinea"
        '
        'MntoListasCodigos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 550)
        Me.EntityName = "SIIListaCodigos"
        Me.FindTextField = "IDLista"
        Me.Name = "MntoListasCodigos"
        Me.NavigationFields = "IDLista"
        Me.Text = "Mnto. Listas Codigos SII"
        Me.ViewName = "tbSIIListaCodigos"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.FraTop.ResumeLayout(False)
        CType(Me.FraTop, System.Windows.Forms.Control).PerformLayout()
        CType(Me.cmbExpertisEnum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridCodigos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
