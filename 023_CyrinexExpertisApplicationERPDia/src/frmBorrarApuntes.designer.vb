Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Class frmBorrarApuntes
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

    Private components As System.ComponentModel.IContainer
    Friend WithEvents jngApuntes As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FwiCContableHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiCContableHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwICContableDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwICContableDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiTipoApunte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiAsientoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFwiFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiAsientoHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FwiAsientoHasta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FwiAsientoDesde As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents BtnBuscar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents fwiTipoApunte As Cyrinex.Expertis.Engine.UI.ComboBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim jngApuntes_Design_Time_Layout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBorrarApuntes))
        Dim fwiTipoApunte_Design_Time_Layout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.jngApuntes = New Cyrinex.Expertis.Engine.UI.Grid
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FwiCContableHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiCContableHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwICContableDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwICContableDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiTipoApunte = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiAsientoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFwiFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiAsientoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fwiTipoApunte = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FwiAsientoDesde = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FwiAsientoHasta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.BtnBuscar = New Cyrinex.Expertis.Engine.UI.Button
        CType(Me.jngApuntes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WLFrame1.SuspendLayout()
        CType(Me.fwiTipoApunte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'jngApuntes
        '
        Me.jngApuntes.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jngApuntes.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jngApuntes.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        jngApuntes_Design_Time_Layout.LayoutString = resources.GetString("jngApuntes_DesignTimeLayout.LayoutString")
        Me.jngApuntes.DesignTimeLayout = jngApuntes_Design_Time_Layout
        Me.jngApuntes.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngApuntes.EntityName = ""
        Me.jngApuntes.KeyField = "IDApunte"
        Me.jngApuntes.Location = New System.Drawing.Point(3, 3)
        Me.jngApuntes.Name = "jngApuntes"
        Me.jngApuntes.PrimaryDataFields = ""
        Me.jngApuntes.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Hierarchic
        Me.jngApuntes.RequeryManually = True
        Me.jngApuntes.SecondaryDataFields = ""
        Me.jngApuntes.Size = New System.Drawing.Size(603, 165)
        Me.jngApuntes.TabIndex = 10
        Me.jngApuntes.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jngApuntes.UseCheck = True
        Me.jngApuntes.ViewName = ""
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(511, 272)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(96, 27)
        Me.cmbCancelar.TabIndex = 5
        Me.cmbCancelar.Text = "Cancelar"
        '
        'cmbAceptar
        '
        Me.cmbAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmbAceptar.Location = New System.Drawing.Point(409, 272)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(96, 27)
        Me.cmbAceptar.TabIndex = 4
        Me.cmbAceptar.Text = "Aceptar"
        '
        'FwiCContableHasta
        '
        Me.FwiCContableHasta.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCContableHasta.EntityName = "PlanContable"
        Me.FwiCContableHasta.Location = New System.Drawing.Point(333, 188)
        Me.FwiCContableHasta.Name = "FwiCContableHasta"
        Me.FwiCContableHasta.SecondaryDataFields = "IDCContable"
        Me.FwiCContableHasta.Size = New System.Drawing.Size(87, 23)
        Me.FwiCContableHasta.TabIndex = 1
        Me.FwiCContableHasta.ViewName = "tbPlanContable"
        '
        'lblFwiCContableHasta
        '
        Me.lblFwiCContableHasta.Location = New System.Drawing.Point(222, 188)
        Me.lblFwiCContableHasta.Name = "lblFwiCContableHasta"
        Me.lblFwiCContableHasta.Size = New System.Drawing.Size(111, 13)
        Me.lblFwiCContableHasta.TabIndex = 11
        Me.lblFwiCContableHasta.Text = "C. Contable Hasta"
        '
        'FwICContableDesde
        '
        Me.FwICContableDesde.DisabledBackColor = System.Drawing.Color.White
        Me.FwICContableDesde.EntityName = "PlanContable"
        Me.FwICContableDesde.Location = New System.Drawing.Point(122, 188)
        Me.FwICContableDesde.Name = "FwICContableDesde"
        Me.FwICContableDesde.SecondaryDataFields = "IDCContable"
        Me.FwICContableDesde.Size = New System.Drawing.Size(94, 23)
        Me.FwICContableDesde.TabIndex = 0
        Me.FwICContableDesde.ViewName = "tbPlanContable"
        '
        'lblFwICContableDesde
        '
        Me.lblFwICContableDesde.Location = New System.Drawing.Point(9, 188)
        Me.lblFwICContableDesde.Name = "lblFwICContableDesde"
        Me.lblFwICContableDesde.Size = New System.Drawing.Size(115, 13)
        Me.lblFwICContableDesde.TabIndex = 13
        Me.lblFwICContableDesde.Text = "C. Contable Desde"
        '
        'lblfwiTipoApunte
        '
        Me.lblfwiTipoApunte.Location = New System.Drawing.Point(428, 188)
        Me.lblfwiTipoApunte.Name = "lblfwiTipoApunte"
        Me.lblfwiTipoApunte.Size = New System.Drawing.Size(75, 13)
        Me.lblfwiTipoApunte.TabIndex = 15
        Me.lblfwiTipoApunte.Text = "Tipo Apunte"
        '
        'lblFwiAsientoDesde
        '
        Me.lblFwiAsientoDesde.Location = New System.Drawing.Point(9, 212)
        Me.lblFwiAsientoDesde.Name = "lblFwiAsientoDesde"
        Me.lblFwiAsientoDesde.Size = New System.Drawing.Size(89, 13)
        Me.lblFwiAsientoDesde.TabIndex = 16
        Me.lblFwiAsientoDesde.Text = "Asiento Desde"
        '
        'FwiFechaDesde
        '
        Me.FwiFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaDesde.Location = New System.Drawing.Point(122, 236)
        Me.FwiFechaDesde.Name = "FwiFechaDesde"
        Me.FwiFechaDesde.Size = New System.Drawing.Size(94, 21)
        Me.FwiFechaDesde.TabIndex = 2
        '
        'lblFwiFechaDesde
        '
        Me.lblFwiFechaDesde.Location = New System.Drawing.Point(9, 236)
        Me.lblFwiFechaDesde.Name = "lblFwiFechaDesde"
        Me.lblFwiFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblFwiFechaDesde.TabIndex = 18
        Me.lblFwiFechaDesde.Text = "Fecha Desde"
        '
        'FwiFechaHasta
        '
        Me.FwiFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaHasta.Location = New System.Drawing.Point(333, 236)
        Me.FwiFechaHasta.Name = "FwiFechaHasta"
        Me.FwiFechaHasta.Size = New System.Drawing.Size(87, 21)
        Me.FwiFechaHasta.TabIndex = 3
        '
        'lblFwiFechaHasta
        '
        Me.lblFwiFechaHasta.Location = New System.Drawing.Point(222, 236)
        Me.lblFwiFechaHasta.Name = "lblFwiFechaHasta"
        Me.lblFwiFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.lblFwiFechaHasta.TabIndex = 19
        Me.lblFwiFechaHasta.Text = "Fecha Hasta"
        '
        'lblFwiAsientoHasta
        '
        Me.lblFwiAsientoHasta.Location = New System.Drawing.Point(222, 212)
        Me.lblFwiAsientoHasta.Name = "lblFwiAsientoHasta"
        Me.lblFwiAsientoHasta.Size = New System.Drawing.Size(85, 13)
        Me.lblFwiAsientoHasta.TabIndex = 20
        Me.lblFwiAsientoHasta.Text = "Asiento Hasta"
        '
        'WLFrame1
        '
        Me.WLFrame1.Controls.Add(Me.BtnBuscar)
        Me.WLFrame1.Controls.Add(Me.fwiTipoApunte)
        Me.WLFrame1.Controls.Add(Me.FwiAsientoDesde)
        Me.WLFrame1.Controls.Add(Me.FwiAsientoHasta)
        Me.WLFrame1.Location = New System.Drawing.Point(2, 170)
        Me.WLFrame1.Name = "WLFrame1"
        Me.WLFrame1.Size = New System.Drawing.Size(604, 95)
        Me.WLFrame1.TabIndex = 9
        Me.WLFrame1.TabStop = False
        Me.WLFrame1.Text = "Criterios de borrado"
        '
        'fwiTipoApunte
        '
        fwiTipoApunte_Design_Time_Layout.LayoutString = resources.GetString("fwiTipoApunte_DesignTimeLayout.LayoutString")
        Me.fwiTipoApunte.DesignTimeLayout = fwiTipoApunte_Design_Time_Layout
        Me.fwiTipoApunte.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTipoApunte.DisplayMember = "DescTipoApunte"
        Me.fwiTipoApunte.Location = New System.Drawing.Point(510, 16)
        Me.fwiTipoApunte.Name = "fwiTipoApunte"
        Me.fwiTipoApunte.SelectedIndex = -1
        Me.fwiTipoApunte.SelectedItem = Nothing
        Me.fwiTipoApunte.Size = New System.Drawing.Size(80, 21)
        Me.fwiTipoApunte.TabIndex = 0
        '
        'FwiAsientoDesde
        '
        Me.FwiAsientoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.FwiAsientoDesde.Location = New System.Drawing.Point(120, 42)
        Me.FwiAsientoDesde.Name = "FwiAsientoDesde"
        Me.FwiAsientoDesde.Size = New System.Drawing.Size(94, 21)
        Me.FwiAsientoDesde.TabIndex = 1
        Me.FwiAsientoDesde.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'FwiAsientoHasta
        '
        Me.FwiAsientoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.FwiAsientoHasta.Location = New System.Drawing.Point(331, 42)
        Me.FwiAsientoHasta.Name = "FwiAsientoHasta"
        Me.FwiAsientoHasta.Size = New System.Drawing.Size(87, 21)
        Me.FwiAsientoHasta.TabIndex = 2
        Me.FwiAsientoHasta.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'BtnBuscar
        '
        Me.BtnBuscar.Location = New System.Drawing.Point(510, 66)
        Me.BtnBuscar.Name = "BtnBuscar"
        Me.BtnBuscar.Size = New System.Drawing.Size(80, 23)
        Me.BtnBuscar.TabIndex = 3
        Me.BtnBuscar.Text = "Buscar"
        '
        'frmBorrarApuntes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(616, 303)
        Me.Controls.Add(Me.jngApuntes)
        Me.Controls.Add(Me.lblFwiCContableHasta)
        Me.Controls.Add(Me.lblFwICContableDesde)
        Me.Controls.Add(Me.lblfwiTipoApunte)
        Me.Controls.Add(Me.lblFwiAsientoDesde)
        Me.Controls.Add(Me.lblFwiFechaDesde)
        Me.Controls.Add(Me.lblFwiFechaHasta)
        Me.Controls.Add(Me.lblFwiAsientoHasta)
        Me.Controls.Add(Me.cmbCancelar)
        Me.Controls.Add(Me.cmbAceptar)
        Me.Controls.Add(Me.FwiCContableHasta)
        Me.Controls.Add(Me.FwICContableDesde)
        Me.Controls.Add(Me.FwiFechaDesde)
        Me.Controls.Add(Me.FwiFechaHasta)
        Me.Controls.Add(Me.WLFrame1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.Name = "frmBorrarApuntes"
        Me.NavigationFields = ""
        Me.Text = "Borrado de Apuntes"
        CType(Me.jngApuntes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WLFrame1.ResumeLayout(False)
        Me.WLFrame1.PerformLayout()
        CType(Me.fwiTipoApunte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
