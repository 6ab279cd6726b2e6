Partial Class frmProcedimientoChequeo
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
    Friend WithEvents TxtDescProcedimiento As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblProcedimiento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtProcedimiento As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents GridChequeo As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents PnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents CmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents PnlGrid As System.Windows.Forms.Panel

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridChequeo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayoutData_ImageList_ImageStream_Reference As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProcedimientoChequeo))
        Me.GridChequeo = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TxtDescProcedimiento = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblProcedimiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtProcedimiento = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.CmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlGrid = New System.Windows.Forms.Panel
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.GridChequeo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlCabecera.suspendlayout()
        Me.PnlButtons.suspendlayout()
        Me.PnlGrid.SuspendLayout()
        Me.SuspendLayout()
        '
        'GridChequeo
        '
        Me.GridChequeo.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDChequeo", "Chequeo", "IDChequeo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescChequeo", "DescChequeo")}), "tbMaestroChequeo")})
        GridEXLayoutData_ImageList_ImageStream_Reference.Instance = CType(resources.GetObject("GridChequeo_DesignTimeLayout_Reference_0.Instance"), Object)
        GridChequeo_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridEXLayoutData_ImageList_ImageStream_Reference})
        GridChequeo_DesignTimeLayout.LayoutString = resources.GetString("GridChequeo_DesignTimeLayout.LayoutString")
        Me.GridChequeo.DesignTimeLayout = GridChequeo_DesignTimeLayout
        Me.GridChequeo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridChequeo.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabForward
        Me.GridChequeo.EntityName = "AuditoriaProcedChequeos"
        Me.GridChequeo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridChequeo.ImageList = Me.ImageList1
        Me.GridChequeo.Location = New System.Drawing.Point(0, 0)
        Me.GridChequeo.Name = "GridChequeo"
        Me.GridChequeo.PrimaryDataFields = Nothing
        Me.GridChequeo.SecondaryDataFields = ""
        Me.GridChequeo.Size = New System.Drawing.Size(696, 261)
        Me.GridChequeo.TabIndex = 0
        Me.GridChequeo.ViewName = "vfrmAuditoriaProcedimientoChequeo"
        '
        'PnlCabecera
        '
        Me.PnlCabecera.Controls.Add(Me.TxtDescProcedimiento)
        Me.PnlCabecera.Controls.Add(Me.LblProcedimiento)
        Me.PnlCabecera.Controls.Add(Me.TxtProcedimiento)
        Me.PnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PnlCabecera.Name = "PnlCabecera"
        Me.PnlCabecera.Size = New System.Drawing.Size(696, 48)
        Me.PnlCabecera.TabIndex = 4
        '
        'TxtDescProcedimiento
        '
        Me.TxtDescProcedimiento.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescProcedimiento.Enabled = False
        Me.TxtDescProcedimiento.Location = New System.Drawing.Point(200, 16)
        Me.TxtDescProcedimiento.Name = "TxtDescProcedimiento"
        Me.TxtDescProcedimiento.Size = New System.Drawing.Size(467, 21)
        Me.TxtDescProcedimiento.TabIndex = 5
        '
        'LblProcedimiento
        '
        Me.LblProcedimiento.Location = New System.Drawing.Point(8, 16)
        Me.LblProcedimiento.Name = "LblProcedimiento"
        Me.LblProcedimiento.Size = New System.Drawing.Size(93, 13)
        Me.LblProcedimiento.TabIndex = 6
        Me.LblProcedimiento.Text = "Procedimiento:"
        Me.LblProcedimiento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtProcedimiento
        '
        Me.TxtProcedimiento.DisabledBackColor = System.Drawing.Color.White
        Me.TxtProcedimiento.Enabled = False
        Me.TxtProcedimiento.Location = New System.Drawing.Point(104, 16)
        Me.TxtProcedimiento.Name = "TxtProcedimiento"
        Me.TxtProcedimiento.Size = New System.Drawing.Size(80, 21)
        Me.TxtProcedimiento.TabIndex = 4
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.CmdCancelar)
        Me.PnlButtons.Controls.Add(Me.CmdAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 309)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(696, 48)
        Me.PnlButtons.TabIndex = 6
        '
        'CmdCancelar
        '
        Me.CmdCancelar.Location = New System.Drawing.Point(357, 8)
        Me.CmdCancelar.Name = "CmdCancelar"
        Me.CmdCancelar.Size = New System.Drawing.Size(102, 33)
        Me.CmdCancelar.TabIndex = 1
        Me.CmdCancelar.Text = "&Cancelar"
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(237, 8)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(102, 33)
        Me.CmdAceptar.TabIndex = 0
        Me.CmdAceptar.Text = "&Aceptar"
        '
        'PnlGrid
        '
        Me.PnlGrid.Controls.Add(Me.GridChequeo)
        Me.PnlGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlGrid.Location = New System.Drawing.Point(0, 48)
        Me.PnlGrid.Name = "PnlGrid"
        Me.PnlGrid.Size = New System.Drawing.Size(696, 261)
        Me.PnlGrid.TabIndex = 7
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "graphics-tablet.ico")
        '
        'frmProcedimientoChequeo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 357)
        Me.Controls.Add(Me.PnlGrid)
        Me.Controls.Add(Me.PnlButtons)
        Me.Controls.Add(Me.PnlCabecera)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProcedimientoChequeo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = """Chequeos"""
        CType(Me.GridChequeo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlCabecera.ResumeLayout(False)
        Me.PnlCabecera.PerformLayout()
        Me.PnlButtons.ResumeLayout(False)
        Me.PnlGrid.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
