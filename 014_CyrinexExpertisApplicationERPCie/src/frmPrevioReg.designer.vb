<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrevioReg
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmbNo As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbSi As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents jngCierre As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents lblfwiIDEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents txtIDEjercicio As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ulblDescEjercicio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlEtiq As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblMsg As Cyrinex.Expertis.Engine.UI.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim jngCierre_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrevioReg))
        Me.cmbNo = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbSi = New Cyrinex.Expertis.Engine.UI.Button
        Me.jngCierre = New Cyrinex.Expertis.Engine.UI.Grid
        Me.txtIDEjercicio = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiIDEjercicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ulblDescEjercicio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblMsg = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlEtiq = New Cyrinex.Expertis.Engine.UI.Panel
        CType(Me.jngCierre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WLFrame1.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.pnlEtiq.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbNo
        '
        Me.cmbNo.DialogResult = System.Windows.Forms.DialogResult.No
        Me.cmbNo.Location = New System.Drawing.Point(238, 13)
        Me.cmbNo.Name = "cmbNo"
        Me.cmbNo.Size = New System.Drawing.Size(86, 26)
        Me.cmbNo.TabIndex = 1
        Me.cmbNo.Text = "No"
        '
        'cmbSi
        '
        Me.cmbSi.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.cmbSi.Location = New System.Drawing.Point(113, 13)
        Me.cmbSi.Name = "cmbSi"
        Me.cmbSi.Size = New System.Drawing.Size(86, 26)
        Me.cmbSi.TabIndex = 0
        Me.cmbSi.Text = "Si"
        '
        'jngCierre
        '
        Me.jngCierre.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jngCierre.AllowCardSizing = False
        Me.jngCierre.AllowColumnDrag = False
        Me.jngCierre.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jngCierre.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        jngCierre_DesignTimeLayout.LayoutString = resources.GetString("jngCierre_DesignTimeLayout.LayoutString")
        Me.jngCierre.DesignTimeLayout = jngCierre_DesignTimeLayout
        Me.jngCierre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngCierre.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jngCierre.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngCierre.EntityName = Nothing
        Me.jngCierre.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jngCierre.Location = New System.Drawing.Point(0, 41)
        Me.jngCierre.Name = "jngCierre"
        Me.jngCierre.PrimaryDataFields = Nothing
        Me.jngCierre.SecondaryDataFields = Nothing
        Me.jngCierre.Size = New System.Drawing.Size(437, 290)
        Me.jngCierre.TabIndex = 2
        Me.jngCierre.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jngCierre.ViewName = Nothing
        '
        'txtIDEjercicio
        '
        Me.txtIDEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDEjercicio.Enabled = False
        Me.txtIDEjercicio.Location = New System.Drawing.Point(72, 12)
        Me.txtIDEjercicio.Name = "txtIDEjercicio"
        Me.txtIDEjercicio.Size = New System.Drawing.Size(72, 21)
        Me.txtIDEjercicio.TabIndex = 4
        '
        'lblfwiIDEjercicio
        '
        Me.lblfwiIDEjercicio.Location = New System.Drawing.Point(15, 15)
        Me.lblfwiIDEjercicio.Name = "lblfwiIDEjercicio"
        Me.lblfwiIDEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.lblfwiIDEjercicio.TabIndex = 3
        Me.lblfwiIDEjercicio.Text = "Ejercicio"
        '
        'WLFrame1
        '
        Me.WLFrame1.Controls.Add(Me.ulblDescEjercicio)
        Me.WLFrame1.Dock = System.Windows.Forms.DockStyle.Top
        Me.WLFrame1.Location = New System.Drawing.Point(0, 0)
        Me.WLFrame1.Name = "WLFrame1"
        Me.WLFrame1.Size = New System.Drawing.Size(437, 41)
        Me.WLFrame1.TabIndex = 5
        Me.WLFrame1.TabStop = False
        '
        'ulblDescEjercicio
        '
        Me.ulblDescEjercicio.Location = New System.Drawing.Point(139, 12)
        Me.ulblDescEjercicio.Name = "ulblDescEjercicio"
        Me.ulblDescEjercicio.Size = New System.Drawing.Size(286, 21)
        Me.ulblDescEjercicio.TabIndex = 0
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(5, 5)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(424, 13)
        Me.lblMsg.TabIndex = 6
        Me.lblMsg.Text = "Tiene cierres de inventario anteriores sin contabilizar. ¿Desea continuar?"
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmbNo)
        Me.pnlBottom.Controls.Add(Me.cmbSi)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 355)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(437, 51)
        Me.pnlBottom.TabIndex = 7
        '
        'pnlEtiq
        '
        Me.pnlEtiq.Controls.Add(Me.lblMsg)
        Me.pnlEtiq.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlEtiq.Location = New System.Drawing.Point(0, 331)
        Me.pnlEtiq.Name = "pnlEtiq"
        Me.pnlEtiq.Size = New System.Drawing.Size(437, 24)
        Me.pnlEtiq.TabIndex = 8
        '
        'frmPrevioReg
        '
        Me.AcceptButton = Me.cmbSi
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.cmbNo
        Me.ClientSize = New System.Drawing.Size(437, 406)
        Me.Controls.Add(Me.jngCierre)
        Me.Controls.Add(Me.lblfwiIDEjercicio)
        Me.Controls.Add(Me.txtIDEjercicio)
        Me.Controls.Add(Me.WLFrame1)
        Me.Controls.Add(Me.pnlEtiq)
        Me.Controls.Add(Me.pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrevioReg"
        Me.Text = "Situación de Cierres de Inventario"
        CType(Me.jngCierre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WLFrame1.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlEtiq.ResumeLayout(False)
        Me.pnlEtiq.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
