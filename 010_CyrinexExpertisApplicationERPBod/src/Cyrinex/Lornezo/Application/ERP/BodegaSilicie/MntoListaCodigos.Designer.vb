Imports Cyrinex.Expertis.Application.ERP.BodegaSilicie
Namespace Global.Cyrinex.Expertis.Application.ERP.BodegaSilicie
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoListaCodigos
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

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
        Dim grdCodigos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoListaCodigos))
        Me.pnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.txtDescLista = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblDescLista = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblIDLista = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtIDLista = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.grdCodigos = New Cyrinex.Expertis.Engine.UI.Grid()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.pnlCabecera.SuspendLayout()
        CType(Me.grdCodigos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(716, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.grdCodigos)
        Me.MainPanel.Controls.Add(Me.pnlCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(708, 451)
        '
        'pnlCabecera
        '
        Me.pnlCabecera.Controls.Add(Me.txtDescLista)
        Me.pnlCabecera.Controls.Add(Me.lblDescLista)
        Me.pnlCabecera.Controls.Add(Me.lblIDLista)
        Me.pnlCabecera.Controls.Add(Me.txtIDLista)
        Me.pnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.pnlCabecera.Size = New System.Drawing.Size(708, 55)
        Me.pnlCabecera.TabIndex = 6
        '
        'txtDescLista
        '
        Me.TryDataBinding(Me.txtDescLista, New System.Windows.Forms.Binding("Text", Me, "DescLista", True))
        Me.txtDescLista.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescLista.Location = New System.Drawing.Point(239, 16)
        Me.txtDescLista.Name = "txtDescLista"
        Me.txtDescLista.Size = New System.Drawing.Size(310, 21)
        Me.txtDescLista.TabIndex = 4
        '
        'lblDescLista
        '
        Me.lblDescLista.Location = New System.Drawing.Point(160, 20)
        Me.lblDescLista.Name = "lblDescLista"
        Me.lblDescLista.Size = New System.Drawing.Size(73, 13)
        Me.lblDescLista.TabIndex = 5
        Me.lblDescLista.Text = "Descripción"
        '
        'lblIDLista
        '
        Me.lblIDLista.Location = New System.Drawing.Point(17, 20)
        Me.lblIDLista.Name = "lblIDLista"
        Me.lblIDLista.Size = New System.Drawing.Size(33, 13)
        Me.lblIDLista.TabIndex = 3
        Me.lblIDLista.Text = "Lista"
        '
        'txtIDLista
        '
        Me.TryDataBinding(Me.txtIDLista, New System.Windows.Forms.Binding("Text", Me, "IDLista", True))
        Me.txtIDLista.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDLista.Location = New System.Drawing.Point(56, 16)
        Me.txtIDLista.Name = "txtIDLista"
        Me.txtIDLista.Size = New System.Drawing.Size(78, 21)
        Me.txtIDLista.TabIndex = 2
        '
        'grdCodigos
        '
        grdCodigos_DesignTimeLayout.LayoutString = resources.GetString("grdCodigos_DesignTimeLayout.LayoutString")
        Me.grdCodigos.DesignTimeLayout = grdCodigos_DesignTimeLayout
        Me.grdCodigos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdCodigos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdCodigos.EntityName = "BdgSilicieListaCodigosLinea"
        Me.grdCodigos.Location = New System.Drawing.Point(0, 55)
        Me.grdCodigos.Name = "grdCodigos"
        Me.grdCodigos.PrimaryDataFields = "IDLista"
        Me.grdCodigos.SecondaryDataFields = "IDLista"
        Me.grdCodigos.Size = New System.Drawing.Size(708, 396)
        Me.grdCodigos.TabIndex = 7
        Me.grdCodigos.ViewName = Nothing
        '
        'MntoListaCodigos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(716, 524)
        Me.EntityName = "BdgSilicieListaCodigos"
        Me.FindTextField = "IDLista"
        Me.LastUsedDescFields = "IDLista"
        Me.Name = "MntoListaCodigos"
        Me.NavigationFields = "IDLIsta"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.txtIDLista})
        Me.Text = "MntoListaCodigos"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlCabecera.ResumeLayout(False)
        Me.pnlCabecera.PerformLayout()
        CType(Me.grdCodigos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents grdCodigos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents lblIDLista As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDLista As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtDescLista As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDescLista As Cyrinex.Expertis.Engine.UI.Label
End Class
End Namespace
