Option Strict Off
Option Explicit On
Partial Class FrmOperacionExterna
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblOperacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GridRP As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridRPL As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents AdvCContable As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblCContable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbPlazoSub As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbFactorProduccion As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents CmbUDProduccion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents FrameUdProduccion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblPlazoSub As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFactorProduccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblUDProduccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmOK As Cyrinex.Expertis.Engine.UI.Button
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridRP_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOperacionExterna))
        Dim GridRPL_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbUDProduccion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.GridRP = New Cyrinex.Expertis.Engine.UI.Grid
        Me.GridRPL = New Cyrinex.Expertis.Engine.UI.Grid
        Me.AdvCContable = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCContable = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbPlazoSub = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblPlazoSub = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbFactorProduccion = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblFactorProduccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbUDProduccion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblUDProduccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrameUdProduccion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.CmbCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmOK = New Cyrinex.Expertis.Engine.UI.Button
        CType(Me.GridRP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridRPL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbUDProduccion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridRP
        '
        Me.GridRP.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDProveedor", "CentroProveedor", "IDProveedor"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDUdProduccion", "UdMedida", "IDUdMedida")})
        GridRP_DesignTimeLayout.LayoutString = resources.GetString("GridRP_DesignTimeLayout.LayoutString")
        Me.GridRP.DesignTimeLayout = GridRP_DesignTimeLayout
        Me.GridRP.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridRP.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridRP.EntityName = "RutaProveedor"
        Me.GridRP.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridRP.FrozenColumns = 3
        Me.GridRP.KeyField = "IDRutaOp, IDProveedor, IDCentro"
        Me.GridRP.Location = New System.Drawing.Point(6, 88)
        Me.GridRP.Name = "GridRP"
        Me.GridRP.PrimaryDataFields = "IDRutaOp"
        Me.GridRP.SecondaryDataFields = "IDRutaOp"
        Me.GridRP.Size = New System.Drawing.Size(504, 203)
        Me.GridRP.TabIndex = 0
        Me.GridRP.Tag = "IdRec=4377:4357:4358:4378:4572:4489:4573:4384:4386:4387:4388:;"
        Me.GridRP.ViewName = "vFrmMntoTiposRutaProveedorExterna"
        '
        'GridRPL
        '
        GridRPL_DesignTimeLayout.LayoutString = resources.GetString("GridRPL_DesignTimeLayout.LayoutString")
        Me.GridRPL.DesignTimeLayout = GridRPL_DesignTimeLayout
        Me.GridRPL.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridRPL.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridRPL.EntityName = "RutaProveedorLinea"
        Me.GridRPL.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridRPL.KeyField = "IDRutaOp, IDProveedor, IDCentro, QDesde"
        Me.GridRPL.Location = New System.Drawing.Point(518, 88)
        Me.GridRPL.Name = "GridRPL"
        Me.GridRPL.PrimaryDataFields = ""
        Me.GridRPL.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Blocked
        Me.GridRPL.RequeryManually = True
        Me.GridRPL.SecondaryDataFields = ""
        Me.GridRPL.Size = New System.Drawing.Size(160, 203)
        Me.GridRPL.TabIndex = 1
        Me.GridRPL.Tag = "IdRec=4352:4430:5635:4385:5439:5440:5441:;"
        Me.GridRPL.ViewName = "vFrmMntoTiposRutaProveedorExternaTarifa"
        '
        'AdvCContable
        '
        Me.TryDataBinding(Me.AdvCContable, New System.Windows.Forms.Binding("Text", Me, "IDCContable", True))
        Me.AdvCContable.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCContable.DisplayField = "IDCContable"
        Me.AdvCContable.EntityName = "PlanContable"
        Me.AdvCContable.Location = New System.Drawing.Point(574, 32)
        Me.AdvCContable.Name = "AdvCContable"
        Me.AdvCContable.PrimaryDataFields = "IDCContable"
        Me.AdvCContable.SecondaryDataFields = "IDCContable"
        Me.AdvCContable.Size = New System.Drawing.Size(104, 23)
        Me.AdvCContable.TabIndex = 4
        '
        'lblCContable
        '
        Me.lblCContable.Location = New System.Drawing.Point(494, 32)
        Me.lblCContable.Name = "lblCContable"
        Me.lblCContable.Size = New System.Drawing.Size(75, 13)
        Me.lblCContable.TabIndex = 2
        Me.lblCContable.Text = "C. Contable"
        Me.lblCContable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbPlazoSub
        '
        Me.TryDataBinding(Me.NtbPlazoSub, New System.Windows.Forms.Binding("Value", Me, "PlazoSub", True))
        Me.NtbPlazoSub.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPlazoSub.Location = New System.Drawing.Point(574, 56)
        Me.NtbPlazoSub.Name = "NtbPlazoSub"
        Me.NtbPlazoSub.Size = New System.Drawing.Size(104, 21)
        Me.NtbPlazoSub.TabIndex = 5
        '
        'lblPlazoSub
        '
        Me.lblPlazoSub.Location = New System.Drawing.Point(494, 56)
        Me.lblPlazoSub.Name = "lblPlazoSub"
        Me.lblPlazoSub.Size = New System.Drawing.Size(67, 13)
        Me.lblPlazoSub.TabIndex = 5
        Me.lblPlazoSub.Text = "Plazo Sub."
        Me.lblPlazoSub.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(5, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 21)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Operación"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblOperacion
        '
        Me.LblOperacion.Location = New System.Drawing.Point(71, 4)
        Me.LblOperacion.Name = "LblOperacion"
        Me.LblOperacion.Size = New System.Drawing.Size(511, 21)
        Me.LblOperacion.TabIndex = 7
        Me.LblOperacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbFactorProduccion
        '
        Me.TryDataBinding(Me.NtbFactorProduccion, New System.Windows.Forms.Binding("Value", Me, "FactorProduccion", True))
        Me.NtbFactorProduccion.DisabledBackColor = System.Drawing.Color.White
        Me.NtbFactorProduccion.Location = New System.Drawing.Point(126, 48)
        Me.NtbFactorProduccion.Name = "NtbFactorProduccion"
        Me.NtbFactorProduccion.Size = New System.Drawing.Size(79, 21)
        Me.NtbFactorProduccion.TabIndex = 2
        '
        'lblFactorProduccion
        '
        Me.lblFactorProduccion.Location = New System.Drawing.Point(14, 48)
        Me.lblFactorProduccion.Name = "lblFactorProduccion"
        Me.lblFactorProduccion.Size = New System.Drawing.Size(108, 13)
        Me.lblFactorProduccion.TabIndex = 8
        Me.lblFactorProduccion.Text = "Factor Producción"
        Me.lblFactorProduccion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbUDProduccion
        '
        Me.TryDataBinding(Me.CmbUDProduccion, New System.Windows.Forms.Binding("Value", Me, "IdUDProduccion", True))
        CmbUDProduccion_DesignTimeLayout.LayoutString = resources.GetString("CmbUDProduccion_DesignTimeLayout.LayoutString")
        Me.CmbUDProduccion.DesignTimeLayout = CmbUDProduccion_DesignTimeLayout
        Me.CmbUDProduccion.DisabledBackColor = System.Drawing.Color.White
        Me.CmbUDProduccion.EntityName = "UdMedida"
        Me.CmbUDProduccion.Location = New System.Drawing.Point(366, 48)
        Me.CmbUDProduccion.Name = "CmbUDProduccion"
        Me.CmbUDProduccion.SelectedIndex = -1
        Me.CmbUDProduccion.SelectedItem = Nothing
        Me.CmbUDProduccion.Size = New System.Drawing.Size(96, 21)
        Me.CmbUDProduccion.TabIndex = 3
        '
        'lblUDProduccion
        '
        Me.lblUDProduccion.Location = New System.Drawing.Point(238, 48)
        Me.lblUDProduccion.Name = "lblUDProduccion"
        Me.lblUDProduccion.Size = New System.Drawing.Size(112, 13)
        Me.lblUDProduccion.TabIndex = 9
        Me.lblUDProduccion.Text = "Unidad Producción"
        Me.lblUDProduccion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrameUdProduccion
        '
        Me.FrameUdProduccion.Location = New System.Drawing.Point(6, 30)
        Me.FrameUdProduccion.Name = "FrameUdProduccion"
        Me.FrameUdProduccion.Size = New System.Drawing.Size(464, 50)
        Me.FrameUdProduccion.TabIndex = 8
        Me.FrameUdProduccion.TabStop = False
        Me.FrameUdProduccion.Text = "Unidad Producción"
        '
        'CmbCancel
        '
        Me.CmbCancel.Location = New System.Drawing.Point(345, 296)
        Me.CmbCancel.Name = "CmbCancel"
        Me.CmbCancel.Size = New System.Drawing.Size(88, 32)
        Me.CmbCancel.TabIndex = 15
        Me.CmbCancel.Text = "&Cancelar"
        '
        'CmOK
        '
        Me.CmOK.Location = New System.Drawing.Point(249, 296)
        Me.CmOK.Name = "CmOK"
        Me.CmOK.Size = New System.Drawing.Size(88, 32)
        Me.CmOK.TabIndex = 14
        Me.CmOK.Text = "&Aceptar"
        '
        'FrmOperacionExterna
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(682, 335)
        Me.Controls.Add(Me.CmbCancel)
        Me.Controls.Add(Me.CmOK)
        Me.Controls.Add(Me.GridRP)
        Me.Controls.Add(Me.GridRPL)
        Me.Controls.Add(Me.lblCContable)
        Me.Controls.Add(Me.AdvCContable)
        Me.Controls.Add(Me.lblPlazoSub)
        Me.Controls.Add(Me.NtbPlazoSub)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LblOperacion)
        Me.Controls.Add(Me.lblFactorProduccion)
        Me.Controls.Add(Me.NtbFactorProduccion)
        Me.Controls.Add(Me.lblUDProduccion)
        Me.Controls.Add(Me.CmbUDProduccion)
        Me.Controls.Add(Me.FrameUdProduccion)
        Me.MaximizeBox = False
        Me.Name = "FrmOperacionExterna"
        Me.NavigationFields = "IDRutaOp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Operación Externa"
        CType(Me.GridRP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridRPL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbUDProduccion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
