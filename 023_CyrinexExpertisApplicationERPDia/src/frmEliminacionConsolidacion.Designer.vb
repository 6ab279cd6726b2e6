Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEliminacionConsolidacion
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim jngConsolidacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEliminacionConsolidacion))
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbActualizar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.jngConsolidacion = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraDatosProceso = New Cyrinex.Expertis.Engine.UI.Frame
        Me.BtnValidarFacturas = New Cyrinex.Expertis.Engine.UI.Button
        Me.pnlAviso = New System.Windows.Forms.Panel
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEjercicioElimin = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDEjercicioElimin = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDescEjercicioElimin = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblEjercicioCons = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDEjercicioCons = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDescEjercicioCons = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cmbEjerciciosCompatibles = New Cyrinex.Expertis.Engine.UI.Button
        Me.optEliminacionConsolidacion = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.optSoloConsolidacion = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.optSoloEliminacion = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.chkValidarFacturas = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.pnlBottom.suspendlayout()
        CType(Me.jngConsolidacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTop.suspendlayout()
        Me.FraDatosProceso.SuspendLayout()
        Me.pnlAviso.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.chkValidarFacturas)
        Me.pnlBottom.Controls.Add(Me.cmbActualizar)
        Me.pnlBottom.Controls.Add(Me.cmbCancelar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 506)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(902, 54)
        Me.pnlBottom.TabIndex = 5
        '
        'cmbActualizar
        '
        Me.cmbActualizar.Location = New System.Drawing.Point(693, 13)
        Me.cmbActualizar.Name = "cmbActualizar"
        Me.cmbActualizar.Size = New System.Drawing.Size(89, 30)
        Me.cmbActualizar.TabIndex = 2
        Me.cmbActualizar.Text = "Actualizar"
        '
        'cmbCancelar
        '
        Me.cmbCancelar.Location = New System.Drawing.Point(788, 13)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(89, 30)
        Me.cmbCancelar.TabIndex = 1
        Me.cmbCancelar.Text = "Cancelar"
        '
        'jngConsolidacion
        '
        jngConsolidacion_DesignTimeLayout.LayoutString = resources.GetString("jngConsolidacion_DesignTimeLayout.LayoutString")
        Me.jngConsolidacion.DesignTimeLayout = jngConsolidacion_DesignTimeLayout
        Me.jngConsolidacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngConsolidacion.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngConsolidacion.EntityName = "Consolidacion"
        Me.jngConsolidacion.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngConsolidacion.Location = New System.Drawing.Point(0, 201)
        Me.jngConsolidacion.Name = "jngConsolidacion"
        Me.jngConsolidacion.PrimaryDataFields = ""
        Me.jngConsolidacion.RelationMode = Cyrinex.Expertis.Engine.RelationMode.None
        Me.jngConsolidacion.SecondaryDataFields = "IDEjercicio;IDEmpresaConsolidacion;IDEjercicioConsolidacion"
        Me.jngConsolidacion.Size = New System.Drawing.Size(902, 305)
        Me.jngConsolidacion.TabIndex = 6
        Me.jngConsolidacion.ViewName = ""
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.FraDatosProceso)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(902, 201)
        Me.pnlTop.TabIndex = 7
        '
        'FraDatosProceso
        '
        Me.FraDatosProceso.Controls.Add(Me.BtnValidarFacturas)
        Me.FraDatosProceso.Controls.Add(Me.pnlAviso)
        Me.FraDatosProceso.Controls.Add(Me.lblEjercicioElimin)
        Me.FraDatosProceso.Controls.Add(Me.txtIDEjercicioElimin)
        Me.FraDatosProceso.Controls.Add(Me.txtDescEjercicioElimin)
        Me.FraDatosProceso.Controls.Add(Me.lblEjercicioCons)
        Me.FraDatosProceso.Controls.Add(Me.txtIDEjercicioCons)
        Me.FraDatosProceso.Controls.Add(Me.txtDescEjercicioCons)
        Me.FraDatosProceso.Controls.Add(Me.cmbEjerciciosCompatibles)
        Me.FraDatosProceso.Controls.Add(Me.optEliminacionConsolidacion)
        Me.FraDatosProceso.Controls.Add(Me.optSoloConsolidacion)
        Me.FraDatosProceso.Controls.Add(Me.optSoloEliminacion)
        Me.FraDatosProceso.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraDatosProceso.Location = New System.Drawing.Point(0, 0)
        Me.FraDatosProceso.Name = "FraDatosProceso"
        Me.FraDatosProceso.Size = New System.Drawing.Size(902, 201)
        Me.FraDatosProceso.TabIndex = 0
        Me.FraDatosProceso.TabStop = False
        Me.FraDatosProceso.Text = "Datos Proceso"
        '
        'BtnValidarFacturas
        '
        Me.BtnValidarFacturas.Location = New System.Drawing.Point(638, 137)
        Me.BtnValidarFacturas.Name = "BtnValidarFacturas"
        Me.BtnValidarFacturas.Size = New System.Drawing.Size(123, 30)
        Me.BtnValidarFacturas.TabIndex = 14
        Me.BtnValidarFacturas.Text = "Validar Facturas"
        Me.BtnValidarFacturas.ToolTipText = "Comprobar Compatibilidad Ejercicios"
        '
        'pnlAviso
        '
        Me.pnlAviso.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlAviso.Controls.Add(Me.Label1)
        Me.pnlAviso.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlAviso.Location = New System.Drawing.Point(3, 173)
        Me.pnlAviso.Name = "pnlAviso"
        Me.pnlAviso.Size = New System.Drawing.Size(896, 25)
        Me.pnlAviso.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(19, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(510, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "** En el Proceso de Eliminación se borrarán únicamente todos los apuntes autom" & _
            "áticos."
        '
        'lblEjercicioElimin
        '
        Me.lblEjercicioElimin.Location = New System.Drawing.Point(12, 57)
        Me.lblEjercicioElimin.Name = "lblEjercicioElimin"
        Me.lblEjercicioElimin.Size = New System.Drawing.Size(123, 13)
        Me.lblEjercicioElimin.TabIndex = 12
        Me.lblEjercicioElimin.Text = "Ejercicio Eliminación"
        '
        'txtIDEjercicioElimin
        '
        Me.txtIDEjercicioElimin.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDEjercicioElimin.Enabled = False
        Me.txtIDEjercicioElimin.Location = New System.Drawing.Point(156, 53)
        Me.txtIDEjercicioElimin.Name = "txtIDEjercicioElimin"
        Me.txtIDEjercicioElimin.Size = New System.Drawing.Size(100, 21)
        Me.txtIDEjercicioElimin.TabIndex = 11
        '
        'txtDescEjercicioElimin
        '
        Me.txtDescEjercicioElimin.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescEjercicioElimin.Enabled = False
        Me.txtDescEjercicioElimin.Location = New System.Drawing.Point(262, 53)
        Me.txtDescEjercicioElimin.Name = "txtDescEjercicioElimin"
        Me.txtDescEjercicioElimin.Size = New System.Drawing.Size(624, 21)
        Me.txtDescEjercicioElimin.TabIndex = 10
        '
        'lblEjercicioCons
        '
        Me.lblEjercicioCons.Location = New System.Drawing.Point(12, 30)
        Me.lblEjercicioCons.Name = "lblEjercicioCons"
        Me.lblEjercicioCons.Size = New System.Drawing.Size(138, 13)
        Me.lblEjercicioCons.TabIndex = 9
        Me.lblEjercicioCons.Text = "Ejercicio Consolidación"
        '
        'txtIDEjercicioCons
        '
        Me.txtIDEjercicioCons.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDEjercicioCons.Enabled = False
        Me.txtIDEjercicioCons.Location = New System.Drawing.Point(156, 26)
        Me.txtIDEjercicioCons.Name = "txtIDEjercicioCons"
        Me.txtIDEjercicioCons.Size = New System.Drawing.Size(100, 21)
        Me.txtIDEjercicioCons.TabIndex = 8
        '
        'txtDescEjercicioCons
        '
        Me.txtDescEjercicioCons.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescEjercicioCons.Enabled = False
        Me.txtDescEjercicioCons.Location = New System.Drawing.Point(262, 26)
        Me.txtDescEjercicioCons.Name = "txtDescEjercicioCons"
        Me.txtDescEjercicioCons.Size = New System.Drawing.Size(624, 21)
        Me.txtDescEjercicioCons.TabIndex = 7
        '
        'cmbEjerciciosCompatibles
        '
        Me.cmbEjerciciosCompatibles.Location = New System.Drawing.Point(767, 137)
        Me.cmbEjerciciosCompatibles.Name = "cmbEjerciciosCompatibles"
        Me.cmbEjerciciosCompatibles.Size = New System.Drawing.Size(123, 30)
        Me.cmbEjerciciosCompatibles.TabIndex = 6
        Me.cmbEjerciciosCompatibles.Text = "Validar Ejercicios"
        Me.cmbEjerciciosCompatibles.ToolTipText = "Comprobar Compatibilidad Ejercicios"
        '
        'optEliminacionConsolidacion
        '
        Me.optEliminacionConsolidacion.Location = New System.Drawing.Point(27, 145)
        Me.optEliminacionConsolidacion.Name = "optEliminacionConsolidacion"
        Me.optEliminacionConsolidacion.Size = New System.Drawing.Size(194, 23)
        Me.optEliminacionConsolidacion.TabIndex = 5
        Me.optEliminacionConsolidacion.Text = "Eliminación/Consolidación"
        '
        'optSoloConsolidacion
        '
        Me.optSoloConsolidacion.Location = New System.Drawing.Point(27, 116)
        Me.optSoloConsolidacion.Name = "optSoloConsolidacion"
        Me.optSoloConsolidacion.Size = New System.Drawing.Size(194, 23)
        Me.optSoloConsolidacion.TabIndex = 4
        Me.optSoloConsolidacion.Text = "Sólo Consolidación"
        '
        'optSoloEliminacion
        '
        Me.optSoloEliminacion.Location = New System.Drawing.Point(27, 87)
        Me.optSoloEliminacion.Name = "optSoloEliminacion"
        Me.optSoloEliminacion.Size = New System.Drawing.Size(194, 23)
        Me.optSoloEliminacion.TabIndex = 3
        Me.optSoloEliminacion.Text = "Sólo Eliminación"
        '
        'chkValidarFacturas
        '
        Me.chkValidarFacturas.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkValidarFacturas.Checked = True
        Me.chkValidarFacturas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkValidarFacturas.Location = New System.Drawing.Point(556, 20)
        Me.chkValidarFacturas.Name = "chkValidarFacturas"
        Me.chkValidarFacturas.Size = New System.Drawing.Size(112, 23)
        Me.chkValidarFacturas.TabIndex = 4
        Me.chkValidarFacturas.Text = "Validar Facturas"
        '
        'frmEliminacionConsolidacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(902, 560)
        Me.Controls.Add(Me.jngConsolidacion)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.pnlBottom)
        Me.Name = "frmEliminacionConsolidacion"
        Me.Text = "Eliminación / Consolidación Contable"
        Me.pnlBottom.ResumeLayout(False)
        CType(Me.jngConsolidacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTop.ResumeLayout(False)
        Me.FraDatosProceso.ResumeLayout(False)
        Me.FraDatosProceso.PerformLayout()
        Me.pnlAviso.ResumeLayout(False)
        Me.pnlAviso.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmbActualizar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents jngConsolidacion As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FraDatosProceso As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents optEliminacionConsolidacion As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents optSoloConsolidacion As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents optSoloEliminacion As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents cmbEjerciciosCompatibles As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents txtIDEjercicioCons As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtDescEjercicioCons As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblEjercicioElimin As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDEjercicioElimin As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtDescEjercicioElimin As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblEjercicioCons As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlAviso As System.Windows.Forms.Panel
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents BtnValidarFacturas As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents chkValidarFacturas As Cyrinex.Expertis.Engine.UI.CheckBox
End Class
End Namespace
