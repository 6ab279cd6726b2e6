Partial Public Class frmElementos

#Region "Windows Form Designer generated code "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Protected WithEvents BtnNuevoInmovilizado As Cyrinex.Expertis.Engine.UI.Button
    Protected WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Protected WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Protected WithEvents GridElementos As Cyrinex.Expertis.Engine.UI.Grid

    Protected WithEvents FrmTitle As Cyrinex.Expertis.Engine.UI.Frame
    Protected WithEvents LblTitle As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Protected WithEvents ChkCargarDescripcion As Cyrinex.Expertis.Engine.UI.CheckBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridElementos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridElementos_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column12.ButtonImage")
        Dim GridElementos_DesignTimeLayout_Reference_1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column13.ButtonImage")
        Dim GridElementos_DesignTimeLayout_Reference_2 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column15.ButtonImage")
        Dim GridElementos_DesignTimeLayout_Reference_3 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column16.ButtonImage")
        Dim GridElementos_DesignTimeLayout_Reference_4 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column17.ButtonImage")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmElementos))
        Me.BtnNuevoInmovilizado = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.GridElementos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FrmTitle = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblTitle = New Cyrinex.Expertis.Engine.UI.Label
        Me.ChkCargarDescripcion = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        CType(Me.GridElementos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmTitle.SuspendLayout()
        Me.PnlButtons.suspendlayout()
        Me.SuspendLayout()
        '
        'BtnNuevoInmovilizado
        '
        Me.BtnNuevoInmovilizado.Location = New System.Drawing.Point(391, 3)
        Me.BtnNuevoInmovilizado.Name = "BtnNuevoInmovilizado"
        Me.BtnNuevoInmovilizado.Size = New System.Drawing.Size(111, 45)
        Me.BtnNuevoInmovilizado.TabIndex = 2
        Me.BtnNuevoInmovilizado.Text = "Nuevo Inmovilizado"
        Me.BtnNuevoInmovilizado.Visible = False
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(595, 3)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(81, 45)
        Me.BtnCancelar.TabIndex = 4
        Me.BtnCancelar.Text = "Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(508, 3)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(81, 45)
        Me.BtnAceptar.TabIndex = 3
        Me.BtnAceptar.Text = "Aceptar"
        '
        'GridElementos
        '
        Me.GridElementos.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDActivo", "Activo", "IDActivo", ""), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDGrupoAmortizacion", "GrupoAmortizacion", "IDGrupoAmortiz", ""), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDEstado", "EstadoAmortizacion", "IDEstado"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDInmovilizado", "Inmovilizado", "IDInmovilizado"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCContableFactura", "PlanContable", "IDCContable"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDElementoOrigen", "ElementoAmortizable", "IDElemento"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCodigoAmortizacionContable", "TipoAmortizacionCabecera", "IDTipoAmortizacion"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDEjercicioBaja", "EjercicioContable", "IDEjercicio")})
        Me.GridElementos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        GridElementos_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridElementos_DesignTimeLayout_Reference_0.Instance"), Object)
        GridElementos_DesignTimeLayout_Reference_1.Instance = CType(resources.GetObject("GridElementos_DesignTimeLayout_Reference_1.Instance"), Object)
        GridElementos_DesignTimeLayout_Reference_2.Instance = CType(resources.GetObject("GridElementos_DesignTimeLayout_Reference_2.Instance"), Object)
        GridElementos_DesignTimeLayout_Reference_3.Instance = CType(resources.GetObject("GridElementos_DesignTimeLayout_Reference_3.Instance"), Object)
        GridElementos_DesignTimeLayout_Reference_4.Instance = CType(resources.GetObject("GridElementos_DesignTimeLayout_Reference_4.Instance"), Object)
        GridElementos_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridElementos_DesignTimeLayout_Reference_0, GridElementos_DesignTimeLayout_Reference_1, GridElementos_DesignTimeLayout_Reference_2, GridElementos_DesignTimeLayout_Reference_3, GridElementos_DesignTimeLayout_Reference_4})
        GridElementos_DesignTimeLayout.LayoutString = resources.GetString("GridElementos_DesignTimeLayout.LayoutString")
        Me.GridElementos.DesignTimeLayout = GridElementos_DesignTimeLayout
        Me.GridElementos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridElementos.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridElementos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridElementos.EntityName = "ElementoAmortizable"
        Me.GridElementos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridElementos.Location = New System.Drawing.Point(0, 36)
        Me.GridElementos.Name = "GridElementos"
        Me.GridElementos.PrimaryDataFields = ""
        Me.GridElementos.RelationMode = Cyrinex.Expertis.Engine.RelationMode.All
        Me.GridElementos.SecondaryDataFields = "IDElemento"
        Me.GridElementos.Size = New System.Drawing.Size(688, 344)
        Me.GridElementos.TabIndex = 1
        Me.GridElementos.Tag = ""
        Me.GridElementos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridElementos.ViewName = "tbMaestroElementoAmortizable"
        '
        'FrmTitle
        '
        Me.FrmTitle.Controls.Add(Me.LblTitle)
        Me.FrmTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmTitle.Location = New System.Drawing.Point(0, 0)
        Me.FrmTitle.Name = "FrmTitle"
        Me.FrmTitle.Size = New System.Drawing.Size(688, 36)
        Me.FrmTitle.TabIndex = 0
        Me.FrmTitle.TabStop = False
        Me.FrmTitle.Tag = "IdRec=0;"
        '
        'LblTitle
        '
        Me.LblTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblTitle.AutoSize = True
        Me.LblTitle.Location = New System.Drawing.Point(181, 12)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(326, 13)
        Me.LblTitle.TabIndex = 7
        Me.LblTitle.Tag = ""
        Me.LblTitle.Text = "CREACIÓN DE ELEMENTOS DESDE FACTURAS COMPRA"
        '
        'ChkCargarDescripcion
        '
        Me.ChkCargarDescripcion.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkCargarDescripcion.Location = New System.Drawing.Point(3, 20)
        Me.ChkCargarDescripcion.Name = "ChkCargarDescripcion"
        Me.ChkCargarDescripcion.Size = New System.Drawing.Size(264, 23)
        Me.ChkCargarDescripcion.TabIndex = 5
        Me.ChkCargarDescripcion.Text = "Cargar Descripción de Elem. Inmaterial"
        Me.ChkCargarDescripcion.Visible = False
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnNuevoInmovilizado)
        Me.PnlButtons.Controls.Add(Me.ChkCargarDescripcion)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 380)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(688, 55)
        Me.PnlButtons.TabIndex = 6
        '
        'frmElementos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(688, 435)
        Me.Controls.Add(Me.GridElementos)
        Me.Controls.Add(Me.PnlButtons)
        Me.Controls.Add(Me.FrmTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmElementos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Elementos Amortizables"
        CType(Me.GridElementos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmTitle.ResumeLayout(False)
        Me.FrmTitle.PerformLayout()
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
