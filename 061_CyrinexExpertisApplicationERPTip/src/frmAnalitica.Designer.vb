#Region "Imports..."

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnalitica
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim jsGrid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnalitica))
        Dim SubGrid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.txtDescTipoMovimiento = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtIdTipoMovimiento = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtIdEjercicio = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblTipoMovimiento = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblIDEjercicio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.ButtonCancel = New Cyrinex.Expertis.Engine.UI.Button()
        Me.ButtonOK = New Cyrinex.Expertis.Engine.UI.Button()
        Me.SubGrid = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.WLFrame2 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblPorcentajeAsignado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblPorcentaje = New Cyrinex.Expertis.Engine.UI.Label()
        Me.jsGrid = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.WLFrame1.SuspendLayout
        Me.Panel1.SuspendLayout
        CType(Me.SubGrid,System.ComponentModel.ISupportInitialize).BeginInit
        Me.WLFrame2.SuspendLayout
        CType(Me.jsGrid,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'WLFrame1
        '
        Me.WLFrame1.Controls.Add(Me.txtDescTipoMovimiento)
        Me.WLFrame1.Controls.Add(Me.txtIdTipoMovimiento)
        Me.WLFrame1.Controls.Add(Me.txtIdEjercicio)
        Me.WLFrame1.Controls.Add(Me.lblTipoMovimiento)
        Me.WLFrame1.Controls.Add(Me.lblIDEjercicio)
        Me.WLFrame1.Dock = System.Windows.Forms.DockStyle.Top
        Me.WLFrame1.Location = New System.Drawing.Point(0, 0)
        Me.WLFrame1.Name = "WLFrame1"
        Me.WLFrame1.Size = New System.Drawing.Size(552, 48)
        Me.WLFrame1.TabIndex = 0
        Me.WLFrame1.TabStop = false
        '
        'txtDescTipoMovimiento
        '
        Me.txtDescTipoMovimiento.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescTipoMovimiento.Enabled = false
        Me.txtDescTipoMovimiento.Location = New System.Drawing.Point(208, 19)
        Me.txtDescTipoMovimiento.Name = "txtDescTipoMovimiento"
        Me.txtDescTipoMovimiento.Size = New System.Drawing.Size(332, 21)
        Me.txtDescTipoMovimiento.TabIndex = 7
        '
        'txtIdTipoMovimiento
        '
        Me.txtIdTipoMovimiento.DisabledBackColor = System.Drawing.Color.White
        Me.txtIdTipoMovimiento.Enabled = false
        Me.txtIdTipoMovimiento.Location = New System.Drawing.Point(111, 19)
        Me.txtIdTipoMovimiento.Name = "txtIdTipoMovimiento"
        Me.txtIdTipoMovimiento.Size = New System.Drawing.Size(94, 21)
        Me.txtIdTipoMovimiento.TabIndex = 6
        '
        'txtIdEjercicio
        '
        Me.txtIdEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.txtIdEjercicio.Enabled = false
        Me.txtIdEjercicio.Location = New System.Drawing.Point(82, 11)
        Me.txtIdEjercicio.Name = "txtIdEjercicio"
        Me.txtIdEjercicio.Size = New System.Drawing.Size(94, 21)
        Me.txtIdEjercicio.TabIndex = 5
        Me.txtIdEjercicio.Visible = false
        '
        'lblTipoMovimiento
        '
        Me.lblTipoMovimiento.Location = New System.Drawing.Point(8, 23)
        Me.lblTipoMovimiento.Name = "lblTipoMovimiento"
        Me.lblTipoMovimiento.Size = New System.Drawing.Size(100, 13)
        Me.lblTipoMovimiento.TabIndex = 1
        Me.lblTipoMovimiento.Text = "Tipo Movimiento"
        '
        'lblIDEjercicio
        '
        Me.lblIDEjercicio.Location = New System.Drawing.Point(8, 15)
        Me.lblIDEjercicio.Name = "lblIDEjercicio"
        Me.lblIDEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.lblIDEjercicio.TabIndex = 0
        Me.lblIDEjercicio.Text = "Ejercicio"
        Me.lblIDEjercicio.Visible = false
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ButtonCancel)
        Me.Panel1.Controls.Add(Me.ButtonOK)
        Me.Panel1.Controls.Add(Me.SubGrid)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 317)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(552, 40)
        Me.Panel1.TabIndex = 8
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(286, 6)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(102, 28)
        Me.ButtonCancel.TabIndex = 27
        Me.ButtonCancel.Text = "Cancelar"
        '
        'ButtonOK
        '
        Me.ButtonOK.Location = New System.Drawing.Point(168, 6)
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
        Me.SubGrid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNextColumn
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
        Me.SubGrid.Visible = false
        '
        'WLFrame2
        '
        Me.WLFrame2.Controls.Add(Me.lblPorcentajeAsignado)
        Me.WLFrame2.Controls.Add(Me.lblPorcentaje)
        Me.WLFrame2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.WLFrame2.Location = New System.Drawing.Point(0, 285)
        Me.WLFrame2.Name = "WLFrame2"
        Me.WLFrame2.Size = New System.Drawing.Size(552, 32)
        Me.WLFrame2.TabIndex = 9
        Me.WLFrame2.TabStop = false
        '
        'lblPorcentajeAsignado
        '
        Me.lblPorcentajeAsignado.AutoSize = false
        Me.lblPorcentajeAsignado.Location = New System.Drawing.Point(457, 12)
        Me.lblPorcentajeAsignado.Name = "lblPorcentajeAsignado"
        Me.lblPorcentajeAsignado.Size = New System.Drawing.Size(83, 17)
        Me.lblPorcentajeAsignado.TabIndex = 8
        Me.lblPorcentajeAsignado.Text = "254,38"
        Me.lblPorcentajeAsignado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPorcentaje
        '
        Me.lblPorcentaje.Location = New System.Drawing.Point(331, 12)
        Me.lblPorcentaje.Name = "lblPorcentaje"
        Me.lblPorcentaje.Size = New System.Drawing.Size(128, 13)
        Me.lblPorcentaje.TabIndex = 2
        Me.lblPorcentaje.Text = "Porcentaje asignado:"
        '
        'jsGrid
        '
        jsGrid_DesignTimeLayout.LayoutString = resources.GetString("jsGrid_DesignTimeLayout.LayoutString")
        Me.jsGrid.DesignTimeLayout = jsGrid_DesignTimeLayout
        Me.jsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsGrid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsGrid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNextColumn
        Me.jsGrid.EntityName = "TipoMovimientoAnalitica"
        Me.jsGrid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jsGrid.Location = New System.Drawing.Point(0, 48)
        Me.jsGrid.Name = "jsGrid"
        Me.jsGrid.PrimaryDataFields = Nothing
        Me.jsGrid.SecondaryDataFields = Nothing
        Me.jsGrid.Size = New System.Drawing.Size(552, 237)
        Me.jsGrid.TabIndex = 10
        Me.jsGrid.ViewName = "vfrmMntoTipoMovimientoAnalitica"
        '
        'frmAnalitica
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(552, 357)
        Me.Controls.Add(Me.jsGrid)
        Me.Controls.Add(Me.WLFrame2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.WLFrame1)
        Me.Name = "frmAnalitica"
        Me.Text = "Desglose Analítico"
        Me.WLFrame1.ResumeLayout(false)
        Me.WLFrame1.PerformLayout
        Me.Panel1.ResumeLayout(false)
        CType(Me.SubGrid,System.ComponentModel.ISupportInitialize).EndInit
        Me.WLFrame2.ResumeLayout(false)
        Me.WLFrame2.PerformLayout
        CType(Me.jsGrid,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblIDEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblTipoMovimiento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescTipoMovimiento As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtIdTipoMovimiento As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtIdEjercicio As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents WLFrame2 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblPorcentaje As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents jsGrid As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents lblPorcentajeAsignado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents SubGrid As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ButtonCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ButtonOK As Cyrinex.Expertis.Engine.UI.Button

End Class
