Option Strict On
Option Explicit On 

Partial Class frmSelCentro
    Inherits ControlPrdNET.frmActionBase

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents gridCentro As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents txtIdCentro As Janus.Windows.GridEX.EditControls.EditBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSelCentro))
        Me.txtIdCentro = New Janus.Windows.GridEX.EditControls.EditBox
        Me.gridCentro = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlCabecera.suspendlayout()
        Me.pnlBody.suspendlayout()
        CType(Me.gridCentro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(329, 40)
        Me.btnOk.Name = "btnOk"
        '
        'pnlCabecera
        '
        Me.pnlCabecera.Controls.Add(Me.txtIdCentro)
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.pnlCabecera.Size = New System.Drawing.Size(504, 104)
        Me.pnlCabecera.Controls.SetChildIndex(Me.btnOk, 0)
        Me.pnlCabecera.Controls.SetChildIndex(Me.txtIdCentro, 0)
        '
        'pnlBody
        '
        Me.pnlBody.Controls.Add(Me.gridCentro)
        Me.pnlBody.Name = "pnlBody"
        Me.pnlBody.Size = New System.Drawing.Size(504, 80)
        '
        'txtIdCentro
        '
        Me.txtIdCentro.AcceptsReturn = True
        Me.txtIdCentro.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtIdCentro.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtIdCentro.AutoSize = False
        Me.txtIdCentro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIdCentro.Font = New System.Drawing.Font("Verdana", 14.0!)
        Me.txtIdCentro.Location = New System.Drawing.Point(8, 48)
        Me.txtIdCentro.MaxLength = 0
        Me.txtIdCentro.Name = "txtIdCentro"
        Me.txtIdCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIdCentro.Size = New System.Drawing.Size(80, 40)
        Me.txtIdCentro.TabIndex = 6
        Me.txtIdCentro.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'gridCentro
        '
        Me.gridCentro.AllowCardSizing = False
        Me.gridCentro.AllowColumnDrag = Janus.Windows.GridEX.InheritableBoolean.False
        Me.gridCentro.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Me.gridCentro.ColumnAutoResize = True
        Me.gridCentro.ColumnSetHeaders = Janus.Windows.GridEX.InheritableBoolean.True
        GridEXLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IdCentro"">" & _
        "<Caption>Código</Caption><DataMember>IdCentro</DataMember><Key>IdCentro</Key><Pos" & _
        "ition>0</Position><Width>164</Width></Column0><Column1 ID=""DescCentro""><Caption" & _
        ">Nombre</Caption><DataMember>DescCentro</DataMember><Key>DescCentro</Key><Positio" & _
        "n>1</Position><Width>319</Width></Column1></Columns><GroupCondition ID="""" /></Ro" & _
        "otTable></GridEXLayoutData>"
        Me.gridCentro.DesignTimeLayout = GridEXLayout
        Me.gridCentro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridCentro.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.gridCentro.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.gridCentro.GroupByBoxVisible = False
        Me.gridCentro.HeaderFormatStyle.Font = New System.Drawing.Font("Verdana", 15.75!)
        Me.gridCentro.Location = New System.Drawing.Point(0, 0)
        Me.gridCentro.Name = "gridCentro"
        Me.gridCentro.RowFormatStyle.Font = New System.Drawing.Font("Verdana", 25.0!)
        Me.gridCentro.Size = New System.Drawing.Size(504, 80)
        Me.gridCentro.TabIndex = 1
        '
        'frmSelCentro
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(504, 184)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmSelCentro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
        Me.Text = "Selección de Centro de Trabajo"
        Me.pnlCabecera.ResumeLayout(False)
        Me.pnlBody.ResumeLayout(False)
        CType(Me.gridCentro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
