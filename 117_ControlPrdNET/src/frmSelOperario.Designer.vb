<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelOperario
    Inherits ControlPrdNET.frmActionBase

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents gridOperario As Cyrinex.Expertis.Engine.UI.Grid
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.gridOperario = New Cyrinex.Expertis.Engine.UI.Grid
        Me.txtIdOperario = New Janus.Windows.GridEX.EditControls.EditBox
        Me.pnlCabecera.suspendlayout()
        Me.pnlBody.suspendlayout()
        CType(Me.gridOperario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(329, 40)
        Me.btnOk.Name = "btnOk"
        '
        'pnlCabecera
        '
        Me.pnlCabecera.Controls.Add(Me.txtIdOperario)
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.pnlCabecera.Size = New System.Drawing.Size(504, 104)
        Me.pnlCabecera.Controls.SetChildIndex(Me.btnOk, 0)
        Me.pnlCabecera.Controls.SetChildIndex(Me.txtIdOperario, 0)
        '
        'pnlBody
        '
        Me.pnlBody.Controls.Add(Me.gridOperario)
        Me.pnlBody.Name = "pnlBody"
        Me.pnlBody.Size = New System.Drawing.Size(504, 80)
        '
        'gridOperario
        '
        Me.gridOperario.AllowCardSizing = False
        Me.gridOperario.AllowColumnDrag = False
        Me.gridOperario.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.gridOperario.ColumnAutoResize = True
        Me.gridOperario.ColumnSetHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IdOperario" _
            & """><Caption>Código</Caption><DataMember>IdOperario</DataMember><Key>IdOperario<" & _
            "/Key><Position>0</Position><Width>164</Width></Column0><Column1 ID=""DescOperari" & _
            "o""><Caption>Nombre</Caption><DataMember>DescOperario</DataMember><Key>DescOperar" & _
            "io</Key><Position>1</Position><Width>319</Width></Column1></Columns><GroupCondit" & _
            "ion ID="""" /></RootTable></GridEXLayoutData>"
        Me.gridOperario.DesignTimeLayout = GridEXLayout1
        Me.gridOperario.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridOperario.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.gridOperario.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.gridOperario.GroupByBoxVisible = False
        Me.gridOperario.HeaderFormatStyle.Font = New System.Drawing.Font("Verdana", 15.75!)
        Me.gridOperario.Location = New System.Drawing.Point(0, 0)
        Me.gridOperario.Name = "gridOperario"
        Me.gridOperario.RowFormatStyle.Font = New System.Drawing.Font("Verdana", 25.0!)
        Me.gridOperario.Size = New System.Drawing.Size(504, 80)
        Me.gridOperario.TabIndex = 4
        '
        'txtIdOperario
        '
        Me.txtIdOperario.AcceptsReturn = True
        Me.txtIdOperario.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtIdOperario.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtIdOperario.AutoSize = False
        Me.txtIdOperario.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIdOperario.Font = New System.Drawing.Font("Verdana", 14.0!)
        Me.txtIdOperario.Location = New System.Drawing.Point(8, 48)
        Me.txtIdOperario.MaxLength = 0
        Me.txtIdOperario.Name = "txtIdOperario"
        Me.txtIdOperario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIdOperario.Size = New System.Drawing.Size(80, 40)
        Me.txtIdOperario.TabIndex = 5
        Me.txtIdOperario.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        '
        'frmSelOperario
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(504, 184)
        Me.KeyPreview = True
        Me.Name = "frmSelOperario"
        Me.ShowInTaskbar = False
        Me.Text = "Identificación de Operario"
        Me.pnlCabecera.ResumeLayout(False)
        Me.pnlBody.ResumeLayout(False)
        CType(Me.gridOperario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents txtIdOperario As Janus.Windows.GridEX.EditControls.EditBox
End Class
