<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InfoCVME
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

    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents chkMarcar As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents grxInfo As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents cmdClose As Cyrinex.Expertis.Engine.UI.Button
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InfoCVME))
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.chkMarcar = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.cmdClose = New Cyrinex.Expertis.Engine.UI.Button
        Me.grxInfo = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Panel1.suspendlayout()
        CType(Me.grxInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkMarcar)
        Me.Panel1.Controls.Add(Me.cmdClose)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 182)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(504, 80)
        Me.Panel1.TabIndex = 1
        '
        'chkMarcar
        '
        Me.chkMarcar.Location = New System.Drawing.Point(16, 8)
        Me.chkMarcar.Name = "chkMarcar"
        Me.chkMarcar.Size = New System.Drawing.Size(208, 24)
        Me.chkMarcar.TabIndex = 2
        Me.chkMarcar.Text = "Seleccionar el pedido al cerrar"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(196, 37)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(112, 32)
        Me.cmdClose.TabIndex = 0
        Me.cmdClose.Text = "Cerrar"
        '
        'grxInfo
        '
        Me.grxInfo.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxInfo.AllowCardSizing = False
        Me.grxInfo.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxInfo.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxInfo.CardBorders = False
        Me.grxInfo.CardHeaders = False
        Me.grxInfo.CardWidth = 461
        JanusLayoutReference1.Instance = resources.GetObject("grxInfo_DesignTimeLayout_Reference_0.Instance")
        GridEXLayout1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference1})
        GridEXLayout1.LayoutString = resources.GetString("grxInfo_DesignTimeLayout.LayoutString")
        Me.grxInfo.DesignTimeLayout = GridEXLayout1
        Me.grxInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxInfo.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grxInfo.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grxInfo.EntityName = Nothing
        Me.grxInfo.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grxInfo.Location = New System.Drawing.Point(0, 0)
        Me.grxInfo.Name = "grxInfo"
        Me.grxInfo.PrimaryDataFields = Nothing
        Me.grxInfo.SecondaryDataFields = Nothing
        Me.grxInfo.Size = New System.Drawing.Size(504, 182)
        Me.grxInfo.TabIndex = 2
        Me.grxInfo.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grxInfo.View = Janus.Windows.GridEX.View.SingleCard
        Me.grxInfo.ViewName = Nothing
        '
        'InfoCVME
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(504, 262)
        Me.Controls.Add(Me.grxInfo)
        Me.Controls.Add(Me.Panel1)
        Me.MinimumSize = New System.Drawing.Size(512, 296)
        Me.Name = "InfoCVME"
        Me.Panel1.ResumeLayout(False)
        CType(Me.grxInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
