Option Compare Text
Option Explicit On
Option Strict On

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Class MntoPresupuestoBase
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents TogglePresupuesto As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents TogglePresupuesto1 As Janus.Windows.UI.CommandBars.UICommand
    Protected Friend WithEvents FwiEjercicio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected Friend WithEvents lblFwiEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents lblcFwiEjercicio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Protected Friend WithEvents FraFiltro As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents PresupuestoCuenta As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents PresupuestoCentro As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents PresupuestoAgrupacion As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents PresupuestoCuenta1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents PresupuestoCentro1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents PresupuestoAgrupacion1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Imprimir As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Imprimir1 As Janus.Windows.UI.CommandBars.UICommand
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoPresupuestoBase))
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Me.FwiEjercicio = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblcFwiEjercicio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.lblFwiEjercicio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TogglePresupuesto = New Janus.Windows.UI.CommandBars.UICommand("TogglePresupuesto")
        Me.PresupuestoCuenta1 = New Janus.Windows.UI.CommandBars.UICommand("PresupuestoCuenta")
        Me.PresupuestoCentro1 = New Janus.Windows.UI.CommandBars.UICommand("PresupuestoCentro")
        Me.PresupuestoAgrupacion1 = New Janus.Windows.UI.CommandBars.UICommand("PresupuestoAgrupacion")
        Me.TogglePresupuesto1 = New Janus.Windows.UI.CommandBars.UICommand("TogglePresupuesto")
        Me.FraFiltro = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.PresupuestoCuenta = New Janus.Windows.UI.CommandBars.UICommand("PresupuestoCuenta")
        Me.PresupuestoCentro = New Janus.Windows.UI.CommandBars.UICommand("PresupuestoCentro")
        Me.PresupuestoAgrupacion = New Janus.Windows.UI.CommandBars.UICommand("PresupuestoAgrupacion")
        Me.Imprimir = New Janus.Windows.UI.CommandBars.UICommand("Imprimir")
        Me.Imprimir1 = New Janus.Windows.UI.CommandBars.UICommand("Imprimir")
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraFiltro.SuspendLayout()
        Me.SuspendLayout()
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.TogglePresupuesto, Me.PresupuestoCuenta, Me.PresupuestoCentro, Me.PresupuestoAgrupacion, Me.Imprimir})
        '
        'Toolbar
        '
        Me.Toolbar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Imprimir1, Me.TogglePresupuesto1})
        Me.Toolbar.Size = New System.Drawing.Size(385, 28)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 28)
        Me.MenuBar.Size = New System.Drawing.Size(696, 26)
        '
        'Search
        '
        Me.Search.Icon = CType(resources.GetObject("Search.Icon"), System.Drawing.Icon)
        Me.Search.Text = ""
        '
        'Print
        '
        Me.Print.Icon = CType(resources.GetObject("Print.Icon"), System.Drawing.Icon)
        Me.Print.Text = ""
        '
        'Export
        '
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        Me.Export.Text = ""
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        '
        'Requery
        '
        Me.Requery.Icon = CType(resources.GetObject("Requery.Icon"), System.Drawing.Icon)
        Me.Requery.Text = ""
        '
        'FindText
        '
        Me.FindText.Text = ""
        '
        'Find
        '
        Me.Find.Icon = CType(resources.GetObject("Find.Icon"), System.Drawing.Icon)
        Me.Find.Text = ""
        '
        'Ok
        '
        Me.Ok.Icon = CType(resources.GetObject("Ok.Icon"), System.Drawing.Icon)
        Me.Ok.Text = ""
        '
        'Cancel
        '
        Me.Cancel.Icon = CType(resources.GetObject("Cancel.Icon"), System.Drawing.Icon)
        Me.Cancel.Text = ""
        '
        'MainPanel
        '
        Me.mainpanel.Controls.Add(Me.FraFiltro)
        Me.mainpanel.Size = New System.Drawing.Size(448, 349)
        Me.mainpanel.Controls.SetChildIndex(Me.FraFiltro, 0)
        Me.mainpanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.Grid.DataSource = Nothing
        JanusLayoutReference1.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
        GridEXLayout1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference1})
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Location = New System.Drawing.Point(0, 50)
        Me.Grid.Size = New System.Drawing.Size(448, 299)
        '
        'FwiEjercicio
        '
        Me.FwiEjercicio.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEjercicio", Me.lblcFwiEjercicio)})
        Me.FwiEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.FwiEjercicio.EntityName = "EjercicioContable"
        Me.FwiEjercicio.Location = New System.Drawing.Point(128, 16)
        Me.FwiEjercicio.Name = "FwiEjercicio"
        Me.FwiEjercicio.SecondaryDataFields = "IDEjercicio"
        Me.FwiEjercicio.Size = New System.Drawing.Size(104, 23)
        Me.FwiEjercicio.TabIndex = 0
        Me.FwiEjercicio.ViewName = "tbMaestroEjercicio"
        '
        'lblcFwiEjercicio
        '
        Me.lblcFwiEjercicio.Location = New System.Drawing.Point(238, 17)
        Me.lblcFwiEjercicio.Name = "lblcFwiEjercicio"
        Me.lblcFwiEjercicio.Size = New System.Drawing.Size(204, 21)
        Me.lblcFwiEjercicio.TabIndex = 2
        Me.lblcFwiEjercicio.UseMnemonic = False
        '
        'lblFwiEjercicio
        '
        Me.lblFwiEjercicio.Location = New System.Drawing.Point(6, 21)
        Me.lblFwiEjercicio.Name = "lblFwiEjercicio"
        Me.lblFwiEjercicio.Size = New System.Drawing.Size(110, 13)
        Me.lblFwiEjercicio.TabIndex = 1
        Me.lblFwiEjercicio.Text = "Ejercicio Contable"
        '
        'TogglePresupuesto
        '
        Me.TogglePresupuesto.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.PresupuestoCuenta1, Me.PresupuestoCentro1, Me.PresupuestoAgrupacion1})
        Me.TogglePresupuesto.Key = "TogglePresupuesto"
        Me.TogglePresupuesto.Name = "TogglePresupuesto"
        Me.TogglePresupuesto.Text = "Cambiar Presupuesto"
        '
        'PresupuestoCuenta1
        '
        Me.PresupuestoCuenta1.Key = "PresupuestoCuenta"
        Me.PresupuestoCuenta1.Name = "PresupuestoCuenta1"
        '
        'PresupuestoCentro1
        '
        Me.PresupuestoCentro1.Key = "PresupuestoCentro"
        Me.PresupuestoCentro1.Name = "PresupuestoCentro1"
        '
        'PresupuestoAgrupacion1
        '
        Me.PresupuestoAgrupacion1.Key = "PresupuestoAgrupacion"
        Me.PresupuestoAgrupacion1.Name = "PresupuestoAgrupacion1"
        '
        'TogglePresupuesto1
        '
        Me.TogglePresupuesto1.Key = "TogglePresupuesto"
        Me.TogglePresupuesto1.Name = "TogglePresupuesto1"
        '
        'FraFiltro
        '
        Me.FraFiltro.Controls.Add(Me.lblFwiEjercicio)
        Me.FraFiltro.Controls.Add(Me.FwiEjercicio)
        Me.FraFiltro.Controls.Add(Me.lblcFwiEjercicio)
        Me.FraFiltro.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraFiltro.Location = New System.Drawing.Point(0, 0)
        Me.FraFiltro.Name = "FraFiltro"
        Me.FraFiltro.Size = New System.Drawing.Size(448, 50)
        Me.FraFiltro.TabIndex = 1
        Me.FraFiltro.TabStop = False
        '
        'PresupuestoCuenta
        '
        Me.PresupuestoCuenta.Key = "PresupuestoCuenta"
        Me.PresupuestoCuenta.Name = "PresupuestoCuenta"
        Me.PresupuestoCuenta.Text = "Presupuesto por Cuenta"
        '
        'PresupuestoCentro
        '
        Me.PresupuestoCentro.Key = "PresupuestoCentro"
        Me.PresupuestoCentro.Name = "PresupuestoCentro"
        Me.PresupuestoCentro.Text = "Presupuesto por Centro"
        '
        'PresupuestoAgrupacion
        '
        Me.PresupuestoAgrupacion.Key = "PresupuestoAgrupacion"
        Me.PresupuestoAgrupacion.Name = "PresupuestoAgrupacion"
        Me.PresupuestoAgrupacion.Text = "Presupuesto por Agrupación"
        '
        'Imprimir
        '
        Me.Imprimir.Icon = CType(resources.GetObject("Imprimir.Icon"), System.Drawing.Icon)
        Me.Imprimir.Key = "Imprimir"
        Me.Imprimir.Name = "Imprimir"
        Me.Imprimir.Text = "Imprimir"
        '
        'Imprimir1
        '
        Me.Imprimir1.Key = "Imprimir"
        Me.Imprimir1.Name = "Imprimir1"
        '
        'MntoPresupuestoBase
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 437)
        Me.Name = "MntoPresupuestoBase"
        Me.Text = "MntoPresupuestoBase"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraFiltro.ResumeLayout(False)
        Me.FraFiltro.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
