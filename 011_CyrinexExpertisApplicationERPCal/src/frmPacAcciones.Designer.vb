<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPacAcciones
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
    Friend WithEvents PCompleto As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PGrid As System.Windows.Forms.Panel
    Friend WithEvents PnlBotones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents CmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents GridAcciones As Cyrinex.Expertis.Engine.UI.Grid

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayoutData1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPacAcciones))
        Me.GridAcciones = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PCompleto = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PGrid = New System.Windows.Forms.Panel
        Me.PnlBotones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.CmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        CType(Me.GridAcciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PCompleto.SuspendLayout()
        Me.PGrid.SuspendLayout()
        Me.PnlBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'GridAcciones
        '
        Me.GridAcciones.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDResponsable", "Responsable", "IDResponsable", "tbMaestroResponsable")})
        GridEXLayoutData1.Instance = CType(resources.GetObject("GridAcciones_DesignTimeLayout_Reference_0.Instance"), Object)
        GridEXLayout1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridEXLayoutData1})
        GridEXLayout1.LayoutString = resources.GetString("GridAcciones_DesignTimeLayout.LayoutString")
        Me.GridAcciones.DesignTimeLayout = GridEXLayout1
        Me.GridAcciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAcciones.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridAcciones.EntityName = "PacElementoAccion"
        Me.GridAcciones.ImageList = Me.ImageList1
        Me.GridAcciones.Location = New System.Drawing.Point(0, 0)
        Me.GridAcciones.Name = "GridAcciones"
        Me.GridAcciones.PrimaryDataFields = Nothing
        Me.GridAcciones.SecondaryDataFields = Nothing
        Me.GridAcciones.Size = New System.Drawing.Size(672, 165)
        Me.GridAcciones.TabIndex = 0
        Me.GridAcciones.ViewName = "VfrmPacElementoAccion"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder_edit.ico")
        '
        'PCompleto
        '
        Me.PCompleto.Controls.Add(Me.PGrid)
        Me.PCompleto.Controls.Add(Me.PnlBotones)
        Me.PCompleto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PCompleto.Location = New System.Drawing.Point(0, 0)
        Me.PCompleto.Name = "PCompleto"
        Me.PCompleto.Size = New System.Drawing.Size(672, 213)
        Me.PCompleto.TabIndex = 1
        '
        'PGrid
        '
        Me.PGrid.Controls.Add(Me.GridAcciones)
        Me.PGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PGrid.Location = New System.Drawing.Point(0, 0)
        Me.PGrid.Name = "PGrid"
        Me.PGrid.Size = New System.Drawing.Size(672, 165)
        Me.PGrid.TabIndex = 2
        '
        'PnlBotones
        '
        Me.PnlBotones.Controls.Add(Me.CmdCancelar)
        Me.PnlBotones.Controls.Add(Me.CmdAceptar)
        Me.PnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlBotones.Location = New System.Drawing.Point(0, 165)
        Me.PnlBotones.Name = "PnlBotones"
        Me.PnlBotones.Size = New System.Drawing.Size(672, 48)
        Me.PnlBotones.TabIndex = 1
        '
        'CmdCancelar
        '
        Me.CmdCancelar.Location = New System.Drawing.Point(345, 8)
        Me.CmdCancelar.Name = "CmdCancelar"
        Me.CmdCancelar.Size = New System.Drawing.Size(102, 33)
        Me.CmdCancelar.TabIndex = 1
        Me.CmdCancelar.Text = "&Cancelar"
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(225, 8)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(102, 33)
        Me.CmdAceptar.TabIndex = 0
        Me.CmdAceptar.Text = "&Aceptar"
        '
        'frmPacAcciones
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(672, 213)
        Me.Controls.Add(Me.PCompleto)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPacAcciones"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PAC Acciones"
        CType(Me.GridAcciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PCompleto.ResumeLayout(False)
        Me.PGrid.ResumeLayout(False)
        Me.PnlBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
