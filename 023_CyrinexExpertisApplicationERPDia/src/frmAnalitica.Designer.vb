Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Class frmAnalitica
#Region " Código generado por el Diseñador de Windows Forms "

    ' Descripción: Overrides dispose to clean up component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' Descripción: Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim jsGrid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim SubGrid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnalitica))
        jsGrid_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtDescCContable = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtIdCContable = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtIdEjercicio = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCContable = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDEjercicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ButtonCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.ButtonOK = New Cyrinex.Expertis.Engine.UI.Button
        Me.SubGrid = New Cyrinex.Expertis.Engine.UI.Grid
        Me.WLFrame2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblPorcentajeAsignado = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPorcentaje = New Cyrinex.Expertis.Engine.UI.Label
        Me.jsGrid = New Cyrinex.Expertis.Engine.UI.Grid
        Me.WLFrame1.SuspendLayout()
        Me.Panel1.suspendlayout()
        CType(Me.SubGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WLFrame2.SuspendLayout()
        CType(Me.jsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WLFrame1
        '
        Me.WLFrame1.Controls.Add(Me.txtDescCContable)
        Me.WLFrame1.Controls.Add(Me.txtIdCContable)
        Me.WLFrame1.Controls.Add(Me.txtIdEjercicio)
        Me.WLFrame1.Controls.Add(Me.lblCContable)
        Me.WLFrame1.Controls.Add(Me.lblIDEjercicio)
        Me.WLFrame1.Dock = System.Windows.Forms.DockStyle.Top
        Me.WLFrame1.Location = New System.Drawing.Point(0, 0)
        Me.WLFrame1.Name = "WLFrame1"
        Me.WLFrame1.Size = New System.Drawing.Size(464, 68)
        Me.WLFrame1.TabIndex = 0
        Me.WLFrame1.TabStop = False
        '
        'txtDescCContable
        '
        Me.txtDescCContable.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescCContable.Enabled = False
        Me.txtDescCContable.Location = New System.Drawing.Point(179, 38)
        Me.txtDescCContable.Name = "txtDescCContable"
        Me.txtDescCContable.Size = New System.Drawing.Size(277, 21)
        Me.txtDescCContable.TabIndex = 7
        '
        'txtIdCContable
        '
        Me.txtIdCContable.DisabledBackColor = System.Drawing.Color.White
        Me.txtIdCContable.Enabled = False
        Me.txtIdCContable.Location = New System.Drawing.Point(82, 38)
        Me.txtIdCContable.Name = "txtIdCContable"
        Me.txtIdCContable.Size = New System.Drawing.Size(94, 21)
        Me.txtIdCContable.TabIndex = 6
        '
        'txtIdEjercicio
        '
        Me.txtIdEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.txtIdEjercicio.Enabled = False
        Me.txtIdEjercicio.Location = New System.Drawing.Point(82, 11)
        Me.txtIdEjercicio.Name = "txtIdEjercicio"
        Me.txtIdEjercicio.Size = New System.Drawing.Size(94, 21)
        Me.txtIdEjercicio.TabIndex = 5
        '
        'lblCContable
        '
        Me.lblCContable.Location = New System.Drawing.Point(8, 42)
        Me.lblCContable.Name = "lblCContable"
        Me.lblCContable.Size = New System.Drawing.Size(75, 13)
        Me.lblCContable.TabIndex = 1
        Me.lblCContable.Text = "C. Contable"
        '
        'lblIDEjercicio
        '
        Me.lblIDEjercicio.Location = New System.Drawing.Point(8, 15)
        Me.lblIDEjercicio.Name = "lblIDEjercicio"
        Me.lblIDEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.lblIDEjercicio.TabIndex = 0
        Me.lblIDEjercicio.Text = "Ejercicio"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ButtonCancel)
        Me.Panel1.Controls.Add(Me.ButtonOK)
        Me.Panel1.Controls.Add(Me.SubGrid)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 277)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(464, 40)
        Me.Panel1.TabIndex = 8
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(240, 6)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(102, 28)
        Me.ButtonCancel.TabIndex = 27
        Me.ButtonCancel.Text = "Cancelar"
        '
        'ButtonOK
        '
        Me.ButtonOK.Location = New System.Drawing.Point(122, 6)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(102, 28)
        Me.ButtonOK.TabIndex = 26
        Me.ButtonOK.Text = "Aceptar"
        '
        'SubGrid
        '
        Me.SubGrid.CellSelectionMode = Janus.Windows.GridEX.CellSelectionMode.SingleCell
        SubGrid_DesignTimeLayout.LayoutString = resources.GetString("SubGrid_DesignTimeLayout.LayoutString")
        Me.SubGrid.DesignTimeLayout = SubGrid_DesignTimeLayout
        Me.SubGrid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.SubGrid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.SubGrid.EntityName = Nothing
        Me.SubGrid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.SubGrid.Location = New System.Drawing.Point(8, 10)
        Me.SubGrid.Name = "SubGrid"
        Me.SubGrid.PrimaryDataFields = Nothing
        Me.SubGrid.ScrollBars = Janus.Windows.GridEX.ScrollBars.None
        Me.SubGrid.SecondaryDataFields = Nothing
        Me.SubGrid.Size = New System.Drawing.Size(165, 21)
        Me.SubGrid.TabIndex = 25
        Me.SubGrid.ViewName = Nothing
        Me.SubGrid.Visible = False
        '
        'WLFrame2
        '
        Me.WLFrame2.Controls.Add(Me.lblPorcentajeAsignado)
        Me.WLFrame2.Controls.Add(Me.lblPorcentaje)
        Me.WLFrame2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.WLFrame2.Location = New System.Drawing.Point(0, 245)
        Me.WLFrame2.Name = "WLFrame2"
        Me.WLFrame2.Size = New System.Drawing.Size(464, 32)
        Me.WLFrame2.TabIndex = 9
        Me.WLFrame2.TabStop = False
        '
        'lblPorcentajeAsignado
        '
        Me.lblPorcentajeAsignado.AutoSize = False
        Me.lblPorcentajeAsignado.Location = New System.Drawing.Point(352, 8)
        Me.lblPorcentajeAsignado.Name = "lblPorcentajeAsignado"
        Me.lblPorcentajeAsignado.Size = New System.Drawing.Size(83, 17)
        Me.lblPorcentajeAsignado.TabIndex = 8
        Me.lblPorcentajeAsignado.Text = "254,38"
        Me.lblPorcentajeAsignado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPorcentaje
        '
        Me.lblPorcentaje.BackColor = System.Drawing.Color.Transparent
        Me.lblPorcentaje.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPorcentaje.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.lblPorcentaje.Location = New System.Drawing.Point(226, 8)
        Me.lblPorcentaje.Name = "lblPorcentaje"
        Me.lblPorcentaje.Size = New System.Drawing.Size(128, 18)
        Me.lblPorcentaje.TabIndex = 2
        Me.lblPorcentaje.Text = "Porcentaje asignado:"
        '
        'jsGrid
        '
        jsGrid_DesignTimeLayout.LayoutString = resources.GetString("jsGrid_DesignTimeLayout.LayoutString")
        Me.jsGrid.DesignTimeLayout = jsGrid_DesignTimeLayout
        Me.jsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsGrid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsGrid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jsGrid.EntityName = "PlanContableAnalitico"
        Me.jsGrid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jsGrid.Location = New System.Drawing.Point(0, 68)
        Me.jsGrid.Name = "jsGrid"
        Me.jsGrid.PrimaryDataFields = Nothing
        Me.jsGrid.SecondaryDataFields = Nothing
        Me.jsGrid.Size = New System.Drawing.Size(464, 177)
        Me.jsGrid.TabIndex = 10
        Me.jsGrid.ViewName = "vFrmMntoPlanContableAnalitica"
        '
        'frmAnalitica
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(464, 317)
        Me.Controls.Add(Me.jsGrid)
        Me.Controls.Add(Me.WLFrame2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.WLFrame1)
        Me.Name = "frmAnalitica"
        Me.Text = "Desglose Analítico"
        Me.WLFrame1.ResumeLayout(False)
        Me.WLFrame1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.SubGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WLFrame2.ResumeLayout(False)
        CType(Me.jsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblIDEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblCContable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescCContable As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtIdCContable As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtIdEjercicio As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents WLFrame2 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblPorcentaje As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents jsGrid As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents lblPorcentajeAsignado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents SubGrid As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ButtonCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ButtonOK As Cyrinex.Expertis.Engine.UI.Button
#End Region

End Class
End Namespace
