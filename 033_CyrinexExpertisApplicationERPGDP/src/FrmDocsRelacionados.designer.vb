<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDocsRelacionados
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

    Friend WithEvents PnlButtons As Engine.UI.Panel
    Friend WithEvents pnlDocumentosRegistro As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlLabelDocumentosEntidad As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents LblDocConRegistro As Engine.UI.Label
    Friend WithEvents cmbCancelar As Engine.UI.Button
    Friend WithEvents CmbAceptar As Engine.UI.Button
    Friend WithEvents GridDocumentosRegistro As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents SplitterH As System.Windows.Forms.Splitter
    Friend WithEvents pnlDocumentosEntidad As Engine.UI.Panel
    Friend WithEvents GridDocumentosEntidad As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnlLabelDocumentosRegistro As Engine.UI.Panel
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents LblDocConEntidad As Engine.UI.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridDocumentosEntidad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim GridDocumentosEntidad_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference
        Dim GridDocumentosRegistro_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridDocumentosRegistro_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDocsRelacionados))
        GridDocumentosEntidad_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        GridDocumentosEntidad_DesignTimeLayout_Reference_0 = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.pnlDocumentosRegistro = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridDocumentosRegistro = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlLabelDocumentosEntidad = New Cyrinex.Expertis.Engine.UI.Panel
        Me.LblDocConRegistro = New Cyrinex.Expertis.Engine.UI.Label
        Me.SplitterH = New System.Windows.Forms.Splitter
        Me.pnlDocumentosEntidad = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridDocumentosEntidad = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlLabelDocumentosRegistro = New Cyrinex.Expertis.Engine.UI.Panel
        Me.LblDocConEntidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlButtons.SuspendLayout()
        Me.pnlDocumentosRegistro.SuspendLayout()
        CType(Me.GridDocumentosRegistro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLabelDocumentosEntidad.SuspendLayout()
        Me.pnlDocumentosEntidad.SuspendLayout()
        CType(Me.GridDocumentosEntidad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLabelDocumentosRegistro.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.cmbCancelar)
        Me.PnlButtons.Controls.Add(Me.CmbAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 373)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(680, 40)
        Me.PnlButtons.TabIndex = 3
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(343, 6)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(94, 29)
        Me.cmbCancelar.TabIndex = 3
        Me.cmbCancelar.Text = "Cancelar"
        '
        'CmbAceptar
        '
        Me.CmbAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.CmbAceptar.Location = New System.Drawing.Point(243, 6)
        Me.CmbAceptar.Name = "CmbAceptar"
        Me.CmbAceptar.Size = New System.Drawing.Size(94, 29)
        Me.CmbAceptar.TabIndex = 2
        Me.CmbAceptar.Text = "Aceptar"
        '
        'pnlDocumentosRegistro
        '
        Me.pnlDocumentosRegistro.Controls.Add(Me.GridDocumentosRegistro)
        Me.pnlDocumentosRegistro.Controls.Add(Me.pnlLabelDocumentosEntidad)
        Me.pnlDocumentosRegistro.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDocumentosRegistro.Location = New System.Drawing.Point(0, 0)
        Me.pnlDocumentosRegistro.Name = "pnlDocumentosRegistro"
        Me.pnlDocumentosRegistro.Size = New System.Drawing.Size(680, 184)
        Me.pnlDocumentosRegistro.TabIndex = 4
        '
        'GridDocumentosRegistro
        '
        Me.GridDocumentosRegistro.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridDocumentosRegistro.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridDocumentosRegistro.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridDocumentosRegistro_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridDocumentosRegistro_DesignTimeLayout_Reference_0.Instance"), Object)
        GridDocumentosRegistro_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridDocumentosRegistro_DesignTimeLayout_Reference_0})
        GridDocumentosRegistro_DesignTimeLayout.LayoutString = resources.GetString("GridDocumentosRegistro_DesignTimeLayout.LayoutString")
        Me.GridDocumentosRegistro.DesignTimeLayout = GridDocumentosRegistro_DesignTimeLayout
        Me.GridDocumentosRegistro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDocumentosRegistro.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridDocumentosRegistro.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridDocumentosRegistro.EntityName = "DcmMaestroDocumento"
        Me.GridDocumentosRegistro.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridDocumentosRegistro.ImageList = Me.ImgList
        Me.GridDocumentosRegistro.Location = New System.Drawing.Point(0, 24)
        Me.GridDocumentosRegistro.Name = "GridDocumentosRegistro"
        Me.GridDocumentosRegistro.PrimaryDataFields = ""
        Me.GridDocumentosRegistro.RequeryManually = True
        Me.GridDocumentosRegistro.SecondaryDataFields = ""
        Me.GridDocumentosRegistro.Size = New System.Drawing.Size(680, 160)
        Me.GridDocumentosRegistro.TabIndex = 0
        Me.GridDocumentosRegistro.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridDocumentosRegistro.ViewName = "vCIDocumentosConAlgunValor"
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "document_view.ico")
        '
        'pnlLabelDocumentosEntidad
        '
        Me.pnlLabelDocumentosEntidad.Controls.Add(Me.LblDocConRegistro)
        Me.pnlLabelDocumentosEntidad.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLabelDocumentosEntidad.Location = New System.Drawing.Point(0, 0)
        Me.pnlLabelDocumentosEntidad.Name = "pnlLabelDocumentosEntidad"
        Me.pnlLabelDocumentosEntidad.Size = New System.Drawing.Size(680, 24)
        Me.pnlLabelDocumentosEntidad.TabIndex = 0
        '
        'LblDocConRegistro
        '
        Me.LblDocConRegistro.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDocConRegistro.Location = New System.Drawing.Point(4, 4)
        Me.LblDocConRegistro.Name = "LblDocConRegistro"
        Me.LblDocConRegistro.Size = New System.Drawing.Size(304, 16)
        Me.LblDocConRegistro.TabIndex = 7
        Me.LblDocConRegistro.Text = "Documentos Relacionados con el Registro"
        '
        'SplitterH
        '
        Me.SplitterH.Cursor = System.Windows.Forms.Cursors.HSplit
        Me.SplitterH.Dock = System.Windows.Forms.DockStyle.Top
        Me.SplitterH.Location = New System.Drawing.Point(0, 184)
        Me.SplitterH.Name = "SplitterH"
        Me.SplitterH.Size = New System.Drawing.Size(680, 5)
        Me.SplitterH.TabIndex = 30
        Me.SplitterH.TabStop = False
        '
        'pnlDocumentosEntidad
        '
        Me.pnlDocumentosEntidad.Controls.Add(Me.GridDocumentosEntidad)
        Me.pnlDocumentosEntidad.Controls.Add(Me.pnlLabelDocumentosRegistro)
        Me.pnlDocumentosEntidad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDocumentosEntidad.Location = New System.Drawing.Point(0, 189)
        Me.pnlDocumentosEntidad.Name = "pnlDocumentosEntidad"
        Me.pnlDocumentosEntidad.Size = New System.Drawing.Size(680, 184)
        Me.pnlDocumentosEntidad.TabIndex = 31
        '
        'GridDocumentosEntidad
        '
        Me.GridDocumentosEntidad.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridDocumentosEntidad.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridDocumentosEntidad.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridDocumentosEntidad_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridDocumentosEntidad_DesignTimeLayout_Reference_0.Instance"), Object)
        GridDocumentosEntidad_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridDocumentosEntidad_DesignTimeLayout_Reference_0})
        GridDocumentosEntidad_DesignTimeLayout.LayoutString = resources.GetString("GridDocumentosEntidad_DesignTimeLayout.LayoutString")
        Me.GridDocumentosEntidad.DesignTimeLayout = GridDocumentosEntidad_DesignTimeLayout
        Me.GridDocumentosEntidad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDocumentosEntidad.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridDocumentosEntidad.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridDocumentosEntidad.EntityName = "DcmMaestroDocumento"
        Me.GridDocumentosEntidad.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridDocumentosEntidad.ImageList = Me.ImgList
        Me.GridDocumentosEntidad.Location = New System.Drawing.Point(0, 24)
        Me.GridDocumentosEntidad.Name = "GridDocumentosEntidad"
        Me.GridDocumentosEntidad.PrimaryDataFields = ""
        Me.GridDocumentosEntidad.RequeryManually = True
        Me.GridDocumentosEntidad.SecondaryDataFields = ""
        Me.GridDocumentosEntidad.Size = New System.Drawing.Size(680, 160)
        Me.GridDocumentosEntidad.TabIndex = 1
        Me.GridDocumentosEntidad.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridDocumentosEntidad.ViewName = "vCIDocumentosSinValor"
        '
        'pnlLabelDocumentosRegistro
        '
        Me.pnlLabelDocumentosRegistro.Controls.Add(Me.LblDocConEntidad)
        Me.pnlLabelDocumentosRegistro.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLabelDocumentosRegistro.Location = New System.Drawing.Point(0, 0)
        Me.pnlLabelDocumentosRegistro.Name = "pnlLabelDocumentosRegistro"
        Me.pnlLabelDocumentosRegistro.Size = New System.Drawing.Size(680, 24)
        Me.pnlLabelDocumentosRegistro.TabIndex = 1
        '
        'LblDocConEntidad
        '
        Me.LblDocConEntidad.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDocConEntidad.Location = New System.Drawing.Point(4, 4)
        Me.LblDocConEntidad.Name = "LblDocConEntidad"
        Me.LblDocConEntidad.Size = New System.Drawing.Size(304, 16)
        Me.LblDocConEntidad.TabIndex = 8
        Me.LblDocConEntidad.Text = "Documentos Relacionados con la Entidad"
        '
        'FrmDocsRelacionados
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(680, 413)
        Me.Controls.Add(Me.pnlDocumentosEntidad)
        Me.Controls.Add(Me.SplitterH)
        Me.Controls.Add(Me.pnlDocumentosRegistro)
        Me.Controls.Add(Me.PnlButtons)
        Me.MinimizeBox = False
        Me.Name = "FrmDocsRelacionados"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Documentos relacionados"
        Me.PnlButtons.ResumeLayout(False)
        Me.pnlDocumentosRegistro.ResumeLayout(False)
        CType(Me.GridDocumentosRegistro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLabelDocumentosEntidad.ResumeLayout(False)
        Me.pnlDocumentosEntidad.ResumeLayout(False)
        CType(Me.GridDocumentosEntidad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLabelDocumentosRegistro.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
