Imports Cyrinex.Expertis.Engine

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIIncidencias
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxConformidad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIIncidencias))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFechaRegistroDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaRegistroHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaRegistroDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaRegistroHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lbEmpresa = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.advIDCRMIncidencia = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIDCRMIncidencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaRespuestaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaRespuestaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaRespuestaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaRespuestaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDClasificacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblClasificacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxConformidad = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblConformidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxConformidad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cbxConformidad)
        Me.FilterPanel.Controls.Add(Me.lblConformidad)
        Me.FilterPanel.Controls.Add(Me.AdvIDClasificacion)
        Me.FilterPanel.Controls.Add(Me.lblClasificacion)
        Me.FilterPanel.Controls.Add(Me.cbxEstado)
        Me.FilterPanel.Controls.Add(Me.lblEstado)
        Me.FilterPanel.Controls.Add(Me.lblFechaRespuestaDesde)
        Me.FilterPanel.Controls.Add(Me.lblFechaRespuestaHasta)
        Me.FilterPanel.Controls.Add(Me.cbxFechaRespuestaDesde)
        Me.FilterPanel.Controls.Add(Me.cbxFechaRespuestaHasta)
        Me.FilterPanel.Controls.Add(Me.advIDCRMIncidencia)
        Me.FilterPanel.Controls.Add(Me.lblIDCRMIncidencia)
        Me.FilterPanel.Controls.Add(Me.lbEmpresa)
        Me.FilterPanel.Controls.Add(Me.AdvIDEmpresa)
        Me.FilterPanel.Controls.Add(Me.lblFechaRegistroDesde)
        Me.FilterPanel.Controls.Add(Me.lblFechaRegistroHasta)
        Me.FilterPanel.Controls.Add(Me.cbxFechaRegistroDesde)
        Me.FilterPanel.Controls.Add(Me.cbxFechaRegistroHasta)
        Me.FilterPanel.Controls.Add(Me.lblOperario)
        Me.FilterPanel.Controls.Add(Me.AdvIDOperario)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 241)
        Me.FilterPanel.Size = New System.Drawing.Size(784, 105)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(784, 241)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "EmpresaIncidencia"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.FrozenColumns = 4
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.Size = New System.Drawing.Size(784, 241)
        Me.Grid.ViewName = "vCICRMIncidenciasEmpresa"
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(222, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(784, 346)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(784, 346)
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder_edit.ico")
        Me.ImageList1.Images.SetKeyName(1, "folder_delete.ico")
        '
        'lblOperario
        '
        Me.lblOperario.Location = New System.Drawing.Point(6, 52)
        Me.lblOperario.Name = "lblOperario"
        Me.lblOperario.Size = New System.Drawing.Size(61, 13)
        Me.lblOperario.TabIndex = 16
        Me.lblOperario.Text = "Vendedor"
        '
        'AdvIDOperario
        '
        Me.AdvIDOperario.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDOperario.EntityName = "Operario"
        Me.AdvIDOperario.Location = New System.Drawing.Point(75, 48)
        Me.AdvIDOperario.Name = "AdvIDOperario"
        Me.AdvIDOperario.PrimaryDataFields = "IDOperario"
        Me.AdvIDOperario.SecondaryDataFields = "IDOperario"
        Me.AdvIDOperario.Size = New System.Drawing.Size(105, 23)
        Me.AdvIDOperario.TabIndex = 1
        Me.AdvIDOperario.ViewName = "tbMaestroOperario"
        '
        'lblFechaRegistroDesde
        '
        Me.lblFechaRegistroDesde.Location = New System.Drawing.Point(378, 28)
        Me.lblFechaRegistroDesde.Name = "lblFechaRegistroDesde"
        Me.lblFechaRegistroDesde.Size = New System.Drawing.Size(131, 13)
        Me.lblFechaRegistroDesde.TabIndex = 18
        Me.lblFechaRegistroDesde.Text = "Fecha Registro Desde"
        '
        'lblFechaRegistroHasta
        '
        Me.lblFechaRegistroHasta.Location = New System.Drawing.Point(628, 28)
        Me.lblFechaRegistroHasta.Name = "lblFechaRegistroHasta"
        Me.lblFechaRegistroHasta.Size = New System.Drawing.Size(48, 13)
        Me.lblFechaRegistroHasta.TabIndex = 20
        Me.lblFechaRegistroHasta.Text = "- Hasta"
        '
        'cbxFechaRegistroDesde
        '
        Me.cbxFechaRegistroDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaRegistroDesde.Location = New System.Drawing.Point(525, 24)
        Me.cbxFechaRegistroDesde.Name = "cbxFechaRegistroDesde"
        Me.cbxFechaRegistroDesde.Size = New System.Drawing.Size(100, 21)
        Me.cbxFechaRegistroDesde.TabIndex = 6
        '
        'cbxFechaRegistroHasta
        '
        Me.cbxFechaRegistroHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaRegistroHasta.Location = New System.Drawing.Point(680, 24)
        Me.cbxFechaRegistroHasta.Name = "cbxFechaRegistroHasta"
        Me.cbxFechaRegistroHasta.Size = New System.Drawing.Size(100, 21)
        Me.cbxFechaRegistroHasta.TabIndex = 7
        '
        'lbEmpresa
        '
        Me.lbEmpresa.Location = New System.Drawing.Point(6, 27)
        Me.lbEmpresa.Name = "lbEmpresa"
        Me.lbEmpresa.Size = New System.Drawing.Size(48, 13)
        Me.lbEmpresa.TabIndex = 22
        Me.lbEmpresa.Text = "Cuenta"
        '
        'AdvIDEmpresa
        '
        Me.AdvIDEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDEmpresa.EntityName = "Empresa"
        Me.AdvIDEmpresa.Location = New System.Drawing.Point(75, 22)
        Me.AdvIDEmpresa.Name = "AdvIDEmpresa"
        Me.AdvIDEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.AdvIDEmpresa.Size = New System.Drawing.Size(105, 23)
        Me.AdvIDEmpresa.TabIndex = 0
        Me.AdvIDEmpresa.ViewName = "tbMaestroEmpresa"
        '
        'advIDCRMIncidencia
        '
        Me.advIDCRMIncidencia.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCRMIncidencia.EntityName = "CRMIncidencia"
        Me.advIDCRMIncidencia.Location = New System.Drawing.Point(75, 74)
        Me.advIDCRMIncidencia.Name = "advIDCRMIncidencia"
        Me.advIDCRMIncidencia.PrimaryDataFields = "IDCRMIncidencia"
        Me.advIDCRMIncidencia.SecondaryDataFields = "IDCRMIncidencia"
        Me.advIDCRMIncidencia.Size = New System.Drawing.Size(105, 23)
        Me.advIDCRMIncidencia.TabIndex = 2
        '
        'lblIDCRMIncidencia
        '
        Me.lblIDCRMIncidencia.Location = New System.Drawing.Point(6, 79)
        Me.lblIDCRMIncidencia.Name = "lblIDCRMIncidencia"
        Me.lblIDCRMIncidencia.Size = New System.Drawing.Size(65, 13)
        Me.lblIDCRMIncidencia.TabIndex = 24
        Me.lblIDCRMIncidencia.Text = "Incidencia"
        '
        'lblFechaRespuestaDesde
        '
        Me.lblFechaRespuestaDesde.Location = New System.Drawing.Point(378, 53)
        Me.lblFechaRespuestaDesde.Name = "lblFechaRespuestaDesde"
        Me.lblFechaRespuestaDesde.Size = New System.Drawing.Size(143, 13)
        Me.lblFechaRespuestaDesde.TabIndex = 27
        Me.lblFechaRespuestaDesde.Text = "Fecha Respuesta Desde"
        '
        'lblFechaRespuestaHasta
        '
        Me.lblFechaRespuestaHasta.Location = New System.Drawing.Point(628, 52)
        Me.lblFechaRespuestaHasta.Name = "lblFechaRespuestaHasta"
        Me.lblFechaRespuestaHasta.Size = New System.Drawing.Size(48, 13)
        Me.lblFechaRespuestaHasta.TabIndex = 28
        Me.lblFechaRespuestaHasta.Text = "- Hasta"
        '
        'cbxFechaRespuestaDesde
        '
        Me.cbxFechaRespuestaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaRespuestaDesde.Location = New System.Drawing.Point(525, 48)
        Me.cbxFechaRespuestaDesde.Name = "cbxFechaRespuestaDesde"
        Me.cbxFechaRespuestaDesde.Size = New System.Drawing.Size(100, 21)
        Me.cbxFechaRespuestaDesde.TabIndex = 8
        '
        'cbxFechaRespuestaHasta
        '
        Me.cbxFechaRespuestaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaRespuestaHasta.Location = New System.Drawing.Point(680, 48)
        Me.cbxFechaRespuestaHasta.Name = "cbxFechaRespuestaHasta"
        Me.cbxFechaRespuestaHasta.Size = New System.Drawing.Size(100, 21)
        Me.cbxFechaRespuestaHasta.TabIndex = 9
        '
        'cbxEstado
        '
        cbxEstado_DesignTimeLayout.LayoutString = resources.GetString("cbxEstado_DesignTimeLayout.LayoutString")
        Me.cbxEstado.DesignTimeLayout = cbxEstado_DesignTimeLayout
        Me.cbxEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstado.Location = New System.Drawing.Point(268, 24)
        Me.cbxEstado.Name = "cbxEstado"
        Me.cbxEstado.SelectedIndex = -1
        Me.cbxEstado.SelectedItem = Nothing
        Me.cbxEstado.Size = New System.Drawing.Size(105, 21)
        Me.cbxEstado.TabIndex = 3
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(186, 28)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 43
        Me.lblEstado.Text = "Estado"
        '
        'AdvIDClasificacion
        '
        Me.AdvIDClasificacion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDClasificacion.EntityName = "CRMIncidenciaClasificacion"
        Me.AdvIDClasificacion.Location = New System.Drawing.Point(268, 48)
        Me.AdvIDClasificacion.Name = "AdvIDClasificacion"
        Me.AdvIDClasificacion.PrimaryDataFields = "IDClasificacion"
        Me.AdvIDClasificacion.SecondaryDataFields = "IDClasificacion"
        Me.AdvIDClasificacion.Size = New System.Drawing.Size(105, 23)
        Me.AdvIDClasificacion.TabIndex = 4
        '
        'lblClasificacion
        '
        Me.lblClasificacion.Location = New System.Drawing.Point(186, 53)
        Me.lblClasificacion.Name = "lblClasificacion"
        Me.lblClasificacion.Size = New System.Drawing.Size(78, 13)
        Me.lblClasificacion.TabIndex = 45
        Me.lblClasificacion.Text = "Clasificación"
        '
        'cbxConformidad
        '
        cbxConformidad_DesignTimeLayout.LayoutString = resources.GetString("cbxConformidad_DesignTimeLayout.LayoutString")
        Me.cbxConformidad.DesignTimeLayout = cbxConformidad_DesignTimeLayout
        Me.cbxConformidad.DisabledBackColor = System.Drawing.Color.White
        Me.cbxConformidad.Location = New System.Drawing.Point(268, 75)
        Me.cbxConformidad.Name = "cbxConformidad"
        Me.cbxConformidad.SelectedIndex = -1
        Me.cbxConformidad.SelectedItem = Nothing
        Me.cbxConformidad.Size = New System.Drawing.Size(105, 21)
        Me.cbxConformidad.TabIndex = 5
        '
        'lblConformidad
        '
        Me.lblConformidad.Location = New System.Drawing.Point(186, 79)
        Me.lblConformidad.Name = "lblConformidad"
        Me.lblConformidad.Size = New System.Drawing.Size(81, 13)
        Me.lblConformidad.TabIndex = 47
        Me.lblConformidad.Text = "Conformidad"
        '
        'CIIncidencias
        '
        Me.ClientSize = New System.Drawing.Size(792, 434)
        Me.EntityName = "EmpresaIncidencia"
        Me.Name = "CIIncidencias"
        Me.ViewName = "vCICRMIncidenciasEmpresa"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxConformidad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents ImageList1 As System.Windows.Forms.ImageList
    Protected WithEvents lblOperario As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents AdvIDOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents lblFechaRegistroDesde As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents lblFechaRegistroHasta As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents cbxFechaRegistroDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Protected WithEvents cbxFechaRegistroHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Protected WithEvents lbEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents AdvIDEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents advIDCRMIncidencia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents lblIDCRMIncidencia As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents lblFechaRespuestaDesde As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents lblFechaRespuestaHasta As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents cbxFechaRespuestaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Protected WithEvents cbxFechaRespuestaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Protected WithEvents cbxEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Protected WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents AdvIDClasificacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents lblClasificacion As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents cbxConformidad As Cyrinex.Expertis.Engine.UI.ComboBox
    Protected WithEvents lblConformidad As Cyrinex.Expertis.Engine.UI.Label
End Class
