Option Strict Off
Option Explicit On

Partial Class CIPlusvalias
#Region "Código generado por el Diseñador de Windows Forms"
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Control reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerida por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TxtDescElemento As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents AdvIDActivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIDElemento As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIDGAmortiz As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvInmovilizado As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ChkPdteSi As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents LblDescElemento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIDActivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIDElemento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIDGAmortiz As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblInmovilizado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiEjContable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblEjContable As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvEjContable As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblEjercicio As Cyrinex.Expertis.Engine.UI.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIPlusvalias))
        Me.TxtDescElemento = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.AdvIDActivo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvIDElemento = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvIDGAmortiz = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvInmovilizado = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ChkPdteSi = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.LblDescElemento = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblIDActivo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblIDElemento = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblIDGAmortiz = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblInmovilizado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblEjercicio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ULblEjContable = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.AdvEjContable = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblFechaPropuesta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaPropuesta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.FrmInformacion = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.PnlCriterios = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.PnlInfoCalculo = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FrmCalculo = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.MainPanelCIMntoContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.FrmInformacion.SuspendLayout()
        Me.PnlCriterios.suspendlayout()
        Me.PnlInfoCalculo.suspendlayout()
        Me.FrmCalculo.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.PnlInfoCalculo)
        Me.FilterPanel.Controls.Add(Me.PnlCriterios)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 221)
        Me.FilterPanel.Size = New System.Drawing.Size(704, 200)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(704, 221)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Plusvalía", Cyrinex.Expertis.Engine.UI.CheckFieldType.Float, ""), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca2", "Amortizar", Cyrinex.Expertis.Engine.UI.CheckFieldType.Float, ""), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca3", "Neto", Cyrinex.Expertis.Engine.UI.CheckFieldType.Float, "")})
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "ElementoAmortizable"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDElemento"
        Me.Grid.SelectionMode = Janus.Windows.GridEX.SelectionMode.SingleSelection
        Me.Grid.Size = New System.Drawing.Size(704, 221)
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vPlusvaliaContActualizarElemento"
        '
        'CheckAll
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(320, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(704, 421)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(704, 421)
        '
        'TxtDescElemento
        '
        Me.TxtDescElemento.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescElemento.Location = New System.Drawing.Point(104, 32)
        Me.TxtDescElemento.Name = "TxtDescElemento"
        Me.TxtDescElemento.Size = New System.Drawing.Size(160, 21)
        Me.TxtDescElemento.TabIndex = 1
        '
        'AdvIDActivo
        '
        Me.AdvIDActivo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDActivo.EntityName = "Activo"
        Me.AdvIDActivo.Location = New System.Drawing.Point(104, 104)
        Me.AdvIDActivo.Name = "AdvIDActivo"
        Me.AdvIDActivo.SecondaryDataFields = "IDActivo"
        Me.AdvIDActivo.Size = New System.Drawing.Size(160, 23)
        Me.AdvIDActivo.TabIndex = 4
        '
        'AdvIDElemento
        '
        Me.AdvIDElemento.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDElemento.EntityName = "ElementoAmortizable"
        Me.AdvIDElemento.Location = New System.Drawing.Point(104, 8)
        Me.AdvIDElemento.Name = "AdvIDElemento"
        Me.AdvIDElemento.SecondaryDataFields = "IDElemento"
        Me.AdvIDElemento.Size = New System.Drawing.Size(160, 23)
        Me.AdvIDElemento.TabIndex = 0
        '
        'AdvIDGAmortiz
        '
        Me.AdvIDGAmortiz.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDGAmortiz.EntityName = "GrupoAmortizacion"
        Me.AdvIDGAmortiz.Location = New System.Drawing.Point(104, 56)
        Me.AdvIDGAmortiz.Name = "AdvIDGAmortiz"
        Me.AdvIDGAmortiz.SecondaryDataFields = "IDGrupoAmortiz"
        Me.AdvIDGAmortiz.Size = New System.Drawing.Size(160, 23)
        Me.AdvIDGAmortiz.TabIndex = 2
        '
        'AdvInmovilizado
        '
        Me.AdvInmovilizado.DisabledBackColor = System.Drawing.Color.White
        Me.AdvInmovilizado.EntityName = "Inmovilizado"
        Me.AdvInmovilizado.Location = New System.Drawing.Point(104, 80)
        Me.AdvInmovilizado.Name = "AdvInmovilizado"
        Me.AdvInmovilizado.SecondaryDataFields = "IDInmovilizado"
        Me.AdvInmovilizado.Size = New System.Drawing.Size(160, 23)
        Me.AdvInmovilizado.TabIndex = 3
        '
        'ChkPdteSi
        '
        Me.ChkPdteSi.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkPdteSi.Location = New System.Drawing.Point(8, 152)
        Me.ChkPdteSi.Name = "ChkPdteSi"
        Me.ChkPdteSi.Size = New System.Drawing.Size(144, 21)
        Me.ChkPdteSi.TabIndex = 6
        Me.ChkPdteSi.Text = "Cuota Distinta de 0"
        '
        'LblDescElemento
        '
        Me.LblDescElemento.Location = New System.Drawing.Point(8, 32)
        Me.LblDescElemento.Name = "LblDescElemento"
        Me.LblDescElemento.Size = New System.Drawing.Size(96, 13)
        Me.LblDescElemento.TabIndex = 35
        Me.LblDescElemento.Tag = "IdRec=6731;"
        Me.LblDescElemento.Text = "Desc. Elemento"
        '
        'LblIDActivo
        '
        Me.LblIDActivo.Location = New System.Drawing.Point(8, 104)
        Me.LblIDActivo.Name = "LblIDActivo"
        Me.LblIDActivo.Size = New System.Drawing.Size(42, 13)
        Me.LblIDActivo.TabIndex = 38
        Me.LblIDActivo.Tag = "IdRec=6732;"
        Me.LblIDActivo.Text = "Activo"
        '
        'LblIDElemento
        '
        Me.LblIDElemento.Location = New System.Drawing.Point(8, 8)
        Me.LblIDElemento.Name = "LblIDElemento"
        Me.LblIDElemento.Size = New System.Drawing.Size(60, 13)
        Me.LblIDElemento.TabIndex = 39
        Me.LblIDElemento.Tag = "IdRec=6733;"
        Me.LblIDElemento.Text = "Elemento"
        '
        'LblIDGAmortiz
        '
        Me.LblIDGAmortiz.Location = New System.Drawing.Point(8, 56)
        Me.LblIDGAmortiz.Name = "LblIDGAmortiz"
        Me.LblIDGAmortiz.Size = New System.Drawing.Size(94, 13)
        Me.LblIDGAmortiz.TabIndex = 40
        Me.LblIDGAmortiz.Tag = "IdRec=6730;"
        Me.LblIDGAmortiz.Text = "Grupo Amortiz."
        '
        'LblInmovilizado
        '
        Me.LblInmovilizado.Location = New System.Drawing.Point(8, 80)
        Me.LblInmovilizado.Name = "LblInmovilizado"
        Me.LblInmovilizado.Size = New System.Drawing.Size(80, 13)
        Me.LblInmovilizado.TabIndex = 41
        Me.LblInmovilizado.Tag = "IdRec=5056;"
        Me.LblInmovilizado.Text = "Inmovilizado"
        '
        'LblEjercicio
        '
        Me.LblEjercicio.Location = New System.Drawing.Point(8, 32)
        Me.LblEjercicio.Name = "LblEjercicio"
        Me.LblEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.LblEjercicio.TabIndex = 48
        Me.LblEjercicio.Text = "Ejercicio"
        Me.LblEjercicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblEjContable
        '
        Me.ULblEjContable.Location = New System.Drawing.Point(152, 32)
        Me.ULblEjContable.Name = "ULblEjContable"
        Me.ULblEjContable.Size = New System.Drawing.Size(96, 21)
        Me.ULblEjContable.TabIndex = 45
        '
        'AdvEjContable
        '
        Me.AdvEjContable.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEjercicio", Me.ULblEjContable)})
        Me.AdvEjContable.DisabledBackColor = System.Drawing.Color.White
        Me.AdvEjContable.EntityName = "EjercicioContable"
        Me.AdvEjContable.Location = New System.Drawing.Point(72, 32)
        Me.AdvEjContable.Name = "AdvEjContable"
        Me.AdvEjContable.SecondaryDataFields = "IDEjercicio"
        Me.AdvEjContable.Size = New System.Drawing.Size(72, 23)
        Me.AdvEjContable.TabIndex = 7
        '
        'LblFechaPropuesta
        '
        Me.LblFechaPropuesta.Location = New System.Drawing.Point(8, 40)
        Me.LblFechaPropuesta.Name = "LblFechaPropuesta"
        Me.LblFechaPropuesta.Size = New System.Drawing.Size(101, 13)
        Me.LblFechaPropuesta.TabIndex = 48
        Me.LblFechaPropuesta.Tag = "IdRec=4464;"
        Me.LblFechaPropuesta.Text = "Fecha Propuesta"
        Me.LblFechaPropuesta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaPropuesta
        '
        Me.ClbFechaPropuesta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaPropuesta.Location = New System.Drawing.Point(120, 40)
        Me.ClbFechaPropuesta.Name = "ClbFechaPropuesta"
        Me.ClbFechaPropuesta.Size = New System.Drawing.Size(112, 21)
        Me.ClbFechaPropuesta.TabIndex = 9
        '
        'FrmInformacion
        '
        Me.FrmInformacion.Controls.Add(Me.AdvEjContable)
        Me.FrmInformacion.Controls.Add(Me.LblEjercicio)
        Me.FrmInformacion.Controls.Add(Me.ULblEjContable)
        Me.FrmInformacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmInformacion.Location = New System.Drawing.Point(0, 0)
        Me.FrmInformacion.Name = "FrmInformacion"
        Me.FrmInformacion.Size = New System.Drawing.Size(429, 72)
        Me.FrmInformacion.TabIndex = 51
        Me.FrmInformacion.TabStop = False
        Me.FrmInformacion.Text = "Información"
        '
        'PnlCriterios
        '
        Me.PnlCriterios.Controls.Add(Me.ChkPdteSi)
        Me.PnlCriterios.Controls.Add(Me.LblDescElemento)
        Me.PnlCriterios.Controls.Add(Me.LblIDActivo)
        Me.PnlCriterios.Controls.Add(Me.LblIDElemento)
        Me.PnlCriterios.Controls.Add(Me.LblIDGAmortiz)
        Me.PnlCriterios.Controls.Add(Me.LblInmovilizado)
        Me.PnlCriterios.Controls.Add(Me.TxtDescElemento)
        Me.PnlCriterios.Controls.Add(Me.AdvIDActivo)
        Me.PnlCriterios.Controls.Add(Me.AdvIDGAmortiz)
        Me.PnlCriterios.Controls.Add(Me.AdvIDElemento)
        Me.PnlCriterios.Controls.Add(Me.AdvInmovilizado)
        Me.PnlCriterios.Dock = System.Windows.Forms.DockStyle.Left
        Me.PnlCriterios.Location = New System.Drawing.Point(3, 17)
        Me.PnlCriterios.Name = "PnlCriterios"
        Me.PnlCriterios.Size = New System.Drawing.Size(269, 180)
        Me.PnlCriterios.TabIndex = 52
        '
        'PnlInfoCalculo
        '
        Me.PnlInfoCalculo.Controls.Add(Me.FrmCalculo)
        Me.PnlInfoCalculo.Controls.Add(Me.FrmInformacion)
        Me.PnlInfoCalculo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlInfoCalculo.Location = New System.Drawing.Point(272, 17)
        Me.PnlInfoCalculo.Name = "PnlInfoCalculo"
        Me.PnlInfoCalculo.Size = New System.Drawing.Size(429, 180)
        Me.PnlInfoCalculo.TabIndex = 53
        '
        'FrmCalculo
        '
        Me.FrmCalculo.Controls.Add(Me.LblFechaPropuesta)
        Me.FrmCalculo.Controls.Add(Me.ClbFechaPropuesta)
        Me.FrmCalculo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmCalculo.Location = New System.Drawing.Point(0, 72)
        Me.FrmCalculo.Name = "FrmCalculo"
        Me.FrmCalculo.Size = New System.Drawing.Size(429, 108)
        Me.FrmCalculo.TabIndex = 52
        Me.FrmCalculo.TabStop = False
        Me.FrmCalculo.Text = "Cálculo"
        '
        'CIPlusvalias
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Plusvalía", Cyrinex.Expertis.Engine.UI.CheckFieldType.Float, ""), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca2", "Amortizar", Cyrinex.Expertis.Engine.UI.CheckFieldType.Float, ""), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca3", "Neto", Cyrinex.Expertis.Engine.UI.CheckFieldType.Float, "")})
        Me.ClientSize = New System.Drawing.Size(712, 509)
        Me.EntityName = "ElementoAmortizable"
        Me.KeyField = "IDElemento"
        Me.Name = "CIPlusvalias"
        Me.UseCheck = True
        Me.ViewName = "vPlusvaliaContActualizarElemento"
        Me.FilterPanel.ResumeLayout(False)
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.MainPanelCIMntoContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.FrmInformacion.ResumeLayout(False)
        Me.FrmInformacion.PerformLayout()
        Me.PnlCriterios.ResumeLayout(False)
        Me.PnlCriterios.PerformLayout()
        Me.PnlInfoCalculo.ResumeLayout(False)
        Me.FrmCalculo.ResumeLayout(False)
        Me.FrmCalculo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ClbFechaPropuesta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaPropuesta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrmInformacion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents PnlCriterios As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PnlInfoCalculo As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FrmCalculo As Cyrinex.Expertis.Engine.UI.Frame

#End Region

End Class
