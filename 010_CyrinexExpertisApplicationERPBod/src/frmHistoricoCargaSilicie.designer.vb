Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHistoricoCargaSilicie
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Grid1 As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ulbDescModelo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents btnOk As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FraMain As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents btnCancel As Cyrinex.Expertis.Engine.UI.Button
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Grid1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHistoricoCargaSilicie))
        Me.Grid1 = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ulbDescModelo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.btnOk = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraMain = New Cyrinex.Expertis.Engine.UI.Frame
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottom.suspendlayout()
        Me.FraMain.SuspendLayout()
        Me.pnlTop.suspendlayout()
        Me.SuspendLayout()
        '
        'Grid1
        '
        Me.Grid1.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.Grid1.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Grid1_DesignTimeLayout.LayoutString = resources.GetString("Grid1_DesignTimeLayout.LayoutString")
        Me.Grid1.DesignTimeLayout = Grid1_DesignTimeLayout
        Me.Grid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid1.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.Grid1.EntityName = "BdgSilicieHistoricoCarga"
        Me.Grid1.Location = New System.Drawing.Point(3, 55)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.PrimaryDataFields = "IDModelo"
        Me.Grid1.SecondaryDataFields = "IDModelo"
        Me.Grid1.Size = New System.Drawing.Size(649, 291)
        Me.Grid1.TabIndex = 0
        Me.Grid1.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid1.ViewName = "tbBdgSilicieHistoricoCarga"
        '
        'ulbDescModelo
        '
        Me.TryDataBinding(Me.ulbDescModelo, New System.Windows.Forms.Binding("Text", Me, "DescModelo", True))
        Me.ulbDescModelo.Location = New System.Drawing.Point(9, 4)
        Me.ulbDescModelo.Name = "ulbDescModelo"
        Me.ulbDescModelo.Size = New System.Drawing.Size(606, 23)
        Me.ulbDescModelo.TabIndex = 1
        Me.ulbDescModelo.UseMnemonic = False
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(103, 14)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(112, 32)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "Aceptar"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(425, 14)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(112, 32)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancelar"
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.btnOk)
        Me.pnlBottom.Controls.Add(Me.btnCancel)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 349)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(655, 56)
        Me.pnlBottom.TabIndex = 4
        '
        'FraMain
        '
        Me.FraMain.Controls.Add(Me.Grid1)
        Me.FraMain.Controls.Add(Me.pnlTop)
        Me.FraMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraMain.Location = New System.Drawing.Point(0, 0)
        Me.FraMain.Name = "FraMain"
        Me.FraMain.Size = New System.Drawing.Size(655, 349)
        Me.FraMain.TabIndex = 5
        Me.FraMain.TabStop = False
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.ulbDescModelo)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(3, 17)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(649, 38)
        Me.pnlTop.TabIndex = 2
        '
        'frmHistoricoCargaSilicie
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(655, 405)
        Me.Controls.Add(Me.FraMain)
        Me.Controls.Add(Me.pnlBottom)
        Me.EntityName = "BdgModelo"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmHistoricoCargaSilicie"
        Me.Text = "Histórico de Cargas de Movimientos"
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottom.ResumeLayout(False)
        Me.FraMain.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
