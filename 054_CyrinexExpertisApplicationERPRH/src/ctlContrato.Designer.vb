<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlContrato
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents FraCriteriosContratos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GridCtlContratos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents lblOperarioCtl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDOperarioCtl As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDSeccionCtl As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblSeccionCtl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDEmpresaCtl As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDEmpresaCtl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDEstadoCtl As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblEstadoCtl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaInicioDesdeCtl As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaInicioDesdeCtl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaInicioHastaCtl As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaInicioHastaCtl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaFinHastaCtl As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaFinHastaCtl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaFinDesdeCtl As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaFinDesdeCtl As Cyrinex.Expertis.Engine.UI.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridCtlContratos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlContrato))
        Me.FraCriteriosContratos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cbxFechaFinHastaCtl = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaFinHastaCtl = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaFinDesdeCtl = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaFinDesdeCtl = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaInicioHastaCtl = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaInicioHastaCtl = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaInicioDesdeCtl = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaInicioDesdeCtl = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDEstadoCtl = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblEstadoCtl = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDSeccionCtl = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblSeccionCtl = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDEmpresaCtl = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDEmpresaCtl = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblOperarioCtl = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDOperarioCtl = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.GridCtlContratos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FraCriteriosContratos.SuspendLayout()
        CType(Me.GridCtlContratos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FraCriteriosContratos
        '
        Me.FraCriteriosContratos.Controls.Add(Me.cbxFechaFinHastaCtl)
        Me.FraCriteriosContratos.Controls.Add(Me.lblFechaFinHastaCtl)
        Me.FraCriteriosContratos.Controls.Add(Me.cbxFechaFinDesdeCtl)
        Me.FraCriteriosContratos.Controls.Add(Me.lblFechaFinDesdeCtl)
        Me.FraCriteriosContratos.Controls.Add(Me.cbxFechaInicioHastaCtl)
        Me.FraCriteriosContratos.Controls.Add(Me.lblFechaInicioHastaCtl)
        Me.FraCriteriosContratos.Controls.Add(Me.cbxFechaInicioDesdeCtl)
        Me.FraCriteriosContratos.Controls.Add(Me.lblFechaInicioDesdeCtl)
        Me.FraCriteriosContratos.Controls.Add(Me.advIDEstadoCtl)
        Me.FraCriteriosContratos.Controls.Add(Me.lblEstadoCtl)
        Me.FraCriteriosContratos.Controls.Add(Me.advIDSeccionCtl)
        Me.FraCriteriosContratos.Controls.Add(Me.lblSeccionCtl)
        Me.FraCriteriosContratos.Controls.Add(Me.advIDEmpresaCtl)
        Me.FraCriteriosContratos.Controls.Add(Me.lblIDEmpresaCtl)
        Me.FraCriteriosContratos.Controls.Add(Me.lblOperarioCtl)
        Me.FraCriteriosContratos.Controls.Add(Me.AdvIDOperarioCtl)
        Me.FraCriteriosContratos.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraCriteriosContratos.Location = New System.Drawing.Point(0, 293)
        Me.FraCriteriosContratos.Name = "FraCriteriosContratos"
        Me.FraCriteriosContratos.Size = New System.Drawing.Size(288, 227)
        Me.FraCriteriosContratos.TabIndex = 34
        Me.FraCriteriosContratos.TabStop = False
        Me.FraCriteriosContratos.Text = "Criterios Selección "
        '
        'cbxFechaFinHastaCtl
        '
        Me.cbxFechaFinHastaCtl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxFechaFinHastaCtl.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaFinHastaCtl.Location = New System.Drawing.Point(129, 199)
        Me.cbxFechaFinHastaCtl.Name = "cbxFechaFinHastaCtl"
        Me.cbxFechaFinHastaCtl.Size = New System.Drawing.Size(151, 21)
        Me.cbxFechaFinHastaCtl.TabIndex = 7
        '
        'lblFechaFinHastaCtl
        '
        Me.lblFechaFinHastaCtl.Location = New System.Drawing.Point(11, 201)
        Me.lblFechaFinHastaCtl.Name = "lblFechaFinHastaCtl"
        Me.lblFechaFinHastaCtl.Size = New System.Drawing.Size(96, 13)
        Me.lblFechaFinHastaCtl.TabIndex = 110
        Me.lblFechaFinHastaCtl.Text = "Fecha Fin Hasta"
        '
        'cbxFechaFinDesdeCtl
        '
        Me.cbxFechaFinDesdeCtl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxFechaFinDesdeCtl.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaFinDesdeCtl.Location = New System.Drawing.Point(129, 175)
        Me.cbxFechaFinDesdeCtl.Name = "cbxFechaFinDesdeCtl"
        Me.cbxFechaFinDesdeCtl.Size = New System.Drawing.Size(151, 21)
        Me.cbxFechaFinDesdeCtl.TabIndex = 6
        '
        'lblFechaFinDesdeCtl
        '
        Me.lblFechaFinDesdeCtl.Location = New System.Drawing.Point(11, 177)
        Me.lblFechaFinDesdeCtl.Name = "lblFechaFinDesdeCtl"
        Me.lblFechaFinDesdeCtl.Size = New System.Drawing.Size(100, 13)
        Me.lblFechaFinDesdeCtl.TabIndex = 108
        Me.lblFechaFinDesdeCtl.Text = "Fecha Fin Desde"
        '
        'cbxFechaInicioHastaCtl
        '
        Me.cbxFechaInicioHastaCtl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxFechaInicioHastaCtl.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaInicioHastaCtl.Location = New System.Drawing.Point(129, 151)
        Me.cbxFechaInicioHastaCtl.Name = "cbxFechaInicioHastaCtl"
        Me.cbxFechaInicioHastaCtl.Size = New System.Drawing.Size(151, 21)
        Me.cbxFechaInicioHastaCtl.TabIndex = 5
        '
        'lblFechaInicioHastaCtl
        '
        Me.lblFechaInicioHastaCtl.Location = New System.Drawing.Point(11, 153)
        Me.lblFechaInicioHastaCtl.Name = "lblFechaInicioHastaCtl"
        Me.lblFechaInicioHastaCtl.Size = New System.Drawing.Size(111, 13)
        Me.lblFechaInicioHastaCtl.TabIndex = 106
        Me.lblFechaInicioHastaCtl.Text = "Fecha Inicio Hasta"
        '
        'cbxFechaInicioDesdeCtl
        '
        Me.cbxFechaInicioDesdeCtl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxFechaInicioDesdeCtl.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaInicioDesdeCtl.Location = New System.Drawing.Point(129, 127)
        Me.cbxFechaInicioDesdeCtl.Name = "cbxFechaInicioDesdeCtl"
        Me.cbxFechaInicioDesdeCtl.Size = New System.Drawing.Size(151, 21)
        Me.cbxFechaInicioDesdeCtl.TabIndex = 4
        '
        'lblFechaInicioDesdeCtl
        '
        Me.lblFechaInicioDesdeCtl.Location = New System.Drawing.Point(11, 129)
        Me.lblFechaInicioDesdeCtl.Name = "lblFechaInicioDesdeCtl"
        Me.lblFechaInicioDesdeCtl.Size = New System.Drawing.Size(115, 13)
        Me.lblFechaInicioDesdeCtl.TabIndex = 104
        Me.lblFechaInicioDesdeCtl.Text = "Fecha Inicio Desde"
        '
        'advIDEstadoCtl
        '
        Me.advIDEstadoCtl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.advIDEstadoCtl.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEstadoCtl.EntityName = "RHEstadoContrato"
        Me.advIDEstadoCtl.Location = New System.Drawing.Point(129, 99)
        Me.advIDEstadoCtl.Name = "advIDEstadoCtl"
        Me.advIDEstadoCtl.SecondaryDataFields = "IDEstado"
        Me.advIDEstadoCtl.Size = New System.Drawing.Size(151, 23)
        Me.advIDEstadoCtl.TabIndex = 3
        '
        'lblEstadoCtl
        '
        Me.lblEstadoCtl.Location = New System.Drawing.Point(11, 101)
        Me.lblEstadoCtl.Name = "lblEstadoCtl"
        Me.lblEstadoCtl.Size = New System.Drawing.Size(45, 13)
        Me.lblEstadoCtl.TabIndex = 90
        Me.lblEstadoCtl.Text = "Estado"
        '
        'advIDSeccionCtl
        '
        Me.advIDSeccionCtl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.advIDSeccionCtl.DisabledBackColor = System.Drawing.Color.White
        Me.advIDSeccionCtl.EntityName = "RHSeccion"
        Me.advIDSeccionCtl.Location = New System.Drawing.Point(129, 46)
        Me.advIDSeccionCtl.Name = "advIDSeccionCtl"
        Me.advIDSeccionCtl.SecondaryDataFields = "IDSeccion"
        Me.advIDSeccionCtl.Size = New System.Drawing.Size(151, 23)
        Me.advIDSeccionCtl.TabIndex = 1
        '
        'lblSeccionCtl
        '
        Me.lblSeccionCtl.Location = New System.Drawing.Point(11, 46)
        Me.lblSeccionCtl.Name = "lblSeccionCtl"
        Me.lblSeccionCtl.Size = New System.Drawing.Size(51, 13)
        Me.lblSeccionCtl.TabIndex = 88
        Me.lblSeccionCtl.Text = "Sección"
        '
        'advIDEmpresaCtl
        '
        Me.advIDEmpresaCtl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.advIDEmpresaCtl.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEmpresaCtl.EntityName = "RHEmpresa"
        Me.advIDEmpresaCtl.Location = New System.Drawing.Point(129, 20)
        Me.advIDEmpresaCtl.Name = "advIDEmpresaCtl"
        Me.advIDEmpresaCtl.SecondaryDataFields = "IDEmpresa"
        Me.advIDEmpresaCtl.Size = New System.Drawing.Size(151, 23)
        Me.advIDEmpresaCtl.TabIndex = 0
        '
        'lblIDEmpresaCtl
        '
        Me.lblIDEmpresaCtl.Location = New System.Drawing.Point(11, 22)
        Me.lblIDEmpresaCtl.Name = "lblIDEmpresaCtl"
        Me.lblIDEmpresaCtl.Size = New System.Drawing.Size(57, 13)
        Me.lblIDEmpresaCtl.TabIndex = 87
        Me.lblIDEmpresaCtl.Text = "Empresa"
        '
        'lblOperarioCtl
        '
        Me.lblOperarioCtl.Location = New System.Drawing.Point(11, 72)
        Me.lblOperarioCtl.Name = "lblOperarioCtl"
        Me.lblOperarioCtl.Size = New System.Drawing.Size(57, 13)
        Me.lblOperarioCtl.TabIndex = 14
        Me.lblOperarioCtl.Text = "Operario"
        '
        'AdvIDOperarioCtl
        '
        Me.AdvIDOperarioCtl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AdvIDOperarioCtl.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDOperarioCtl.EntityName = "RHOperario"
        Me.AdvIDOperarioCtl.Location = New System.Drawing.Point(129, 72)
        Me.AdvIDOperarioCtl.Name = "AdvIDOperarioCtl"
        Me.AdvIDOperarioCtl.SecondaryDataFields = "IDOperario"
        Me.AdvIDOperarioCtl.Size = New System.Drawing.Size(151, 23)
        Me.AdvIDOperarioCtl.TabIndex = 2
        '
        'GridCtlContratos
        '
        Me.GridCtlContratos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridCtlContratos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridCtlContratos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridCtlContratos_DesignTimeLayout.LayoutString = resources.GetString("GridCtlContratos_DesignTimeLayout.LayoutString")
        Me.GridCtlContratos.DesignTimeLayout = GridCtlContratos_DesignTimeLayout
        Me.GridCtlContratos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCtlContratos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridCtlContratos.EntityName = "RHOperarioContrato"
        Me.GridCtlContratos.Location = New System.Drawing.Point(0, 0)
        Me.GridCtlContratos.Name = "GridCtlContratos"
        Me.GridCtlContratos.PrimaryDataFields = Nothing
        Me.GridCtlContratos.SecondaryDataFields = Nothing
        Me.GridCtlContratos.Size = New System.Drawing.Size(288, 293)
        Me.GridCtlContratos.TabIndex = 35
        Me.GridCtlContratos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridCtlContratos.ViewName = "vRHCtlContratos"
        '
        'ctlContrato
        '
        Me.Controls.Add(Me.GridCtlContratos)
        Me.Controls.Add(Me.FraCriteriosContratos)
        Me.Name = "ctlContrato"
        Me.Size = New System.Drawing.Size(288, 520)
        Me.FraCriteriosContratos.ResumeLayout(False)
        Me.FraCriteriosContratos.PerformLayout()
        CType(Me.GridCtlContratos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
