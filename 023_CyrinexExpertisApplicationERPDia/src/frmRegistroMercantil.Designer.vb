Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegistroMercantil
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
        Dim cboTipoCuestionario_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdParametros_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegistroMercantil))
        Me.lblTipoCuestionario = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboTipoCuestionario = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblEjercicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtEjercicio = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtEjercicioAnterior = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblEjercicioAnterior = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraEjercicios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkBalance = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkPYG = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkFlujoEfectivo = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkPatrimonioNeto = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FraBalances = New Cyrinex.Expertis.Engine.UI.Frame
        Me.grdParametros = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FraPeriodos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.picMeses = New Cyrinex.Expertis.Engine.UI.Panel
        Me.advPeriodoHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcadvPeriodoHasta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advPeriodoDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcadvPeriodoDesde = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lbladvPeriodoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lbladvPeriodoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.cboTipoCuestionario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraEjercicios.SuspendLayout()
        Me.FraBalances.SuspendLayout()
        CType(Me.grdParametros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraPeriodos.SuspendLayout()
        Me.picMeses.suspendlayout()
        Me.SuspendLayout()
        '
        'lblTipoCuestionario
        '
        Me.lblTipoCuestionario.Location = New System.Drawing.Point(12, 19)
        Me.lblTipoCuestionario.Name = "lblTipoCuestionario"
        Me.lblTipoCuestionario.Size = New System.Drawing.Size(107, 13)
        Me.lblTipoCuestionario.TabIndex = 0
        Me.lblTipoCuestionario.Text = "Tipo Cuestionario"
        '
        'cboTipoCuestionario
        '
        cboTipoCuestionario_DesignTimeLayout.LayoutString = resources.GetString("cboTipoCuestionario_DesignTimeLayout.LayoutString")
        Me.cboTipoCuestionario.DesignTimeLayout = cboTipoCuestionario_DesignTimeLayout
        Me.cboTipoCuestionario.DisabledBackColor = System.Drawing.Color.White
        Me.cboTipoCuestionario.Location = New System.Drawing.Point(125, 15)
        Me.cboTipoCuestionario.Name = "cboTipoCuestionario"
        Me.cboTipoCuestionario.PrimaryDataFields = "Value"
        Me.cboTipoCuestionario.SecondaryDataFields = "Text"
        Me.cboTipoCuestionario.SelectedIndex = -1
        Me.cboTipoCuestionario.SelectedItem = Nothing
        Me.cboTipoCuestionario.Size = New System.Drawing.Size(140, 21)
        Me.cboTipoCuestionario.TabIndex = 1
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(505, 303)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(75, 23)
        Me.btnAceptar.TabIndex = 2
        Me.btnAceptar.Text = "Aceptar"
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(598, 303)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelar.TabIndex = 3
        Me.btnCancelar.Text = "Cancelar"
        '
        'lblEjercicio
        '
        Me.lblEjercicio.Location = New System.Drawing.Point(39, 21)
        Me.lblEjercicio.Name = "lblEjercicio"
        Me.lblEjercicio.Size = New System.Drawing.Size(42, 13)
        Me.lblEjercicio.TabIndex = 5
        Me.lblEjercicio.Text = "Actual"
        '
        'txtEjercicio
        '
        Me.txtEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.txtEjercicio.Location = New System.Drawing.Point(88, 17)
        Me.txtEjercicio.Name = "txtEjercicio"
        Me.txtEjercicio.ReadOnly = True
        Me.txtEjercicio.Size = New System.Drawing.Size(100, 21)
        Me.txtEjercicio.TabIndex = 6
        '
        'txtEjercicioAnterior
        '
        Me.txtEjercicioAnterior.DisabledBackColor = System.Drawing.Color.White
        Me.txtEjercicioAnterior.Location = New System.Drawing.Point(270, 17)
        Me.txtEjercicioAnterior.Name = "txtEjercicioAnterior"
        Me.txtEjercicioAnterior.ReadOnly = True
        Me.txtEjercicioAnterior.Size = New System.Drawing.Size(100, 21)
        Me.txtEjercicioAnterior.TabIndex = 10
        '
        'lblEjercicioAnterior
        '
        Me.lblEjercicioAnterior.Location = New System.Drawing.Point(213, 21)
        Me.lblEjercicioAnterior.Name = "lblEjercicioAnterior"
        Me.lblEjercicioAnterior.Size = New System.Drawing.Size(53, 13)
        Me.lblEjercicioAnterior.TabIndex = 9
        Me.lblEjercicioAnterior.Text = "Anterior"
        '
        'FraEjercicios
        '
        Me.FraEjercicios.Controls.Add(Me.txtEjercicio)
        Me.FraEjercicios.Controls.Add(Me.txtEjercicioAnterior)
        Me.FraEjercicios.Controls.Add(Me.lblEjercicio)
        Me.FraEjercicios.Controls.Add(Me.lblEjercicioAnterior)
        Me.FraEjercicios.Location = New System.Drawing.Point(13, 39)
        Me.FraEjercicios.Name = "FraEjercicios"
        Me.FraEjercicios.Size = New System.Drawing.Size(383, 54)
        Me.FraEjercicios.TabIndex = 11
        Me.FraEjercicios.TabStop = False
        Me.FraEjercicios.Text = "Ejercicios"
        '
        'chkBalance
        '
        Me.chkBalance.Location = New System.Drawing.Point(34, 20)
        Me.chkBalance.Name = "chkBalance"
        Me.chkBalance.Size = New System.Drawing.Size(222, 23)
        Me.chkBalance.TabIndex = 12
        Me.chkBalance.Text = "Balance de Situación"
        '
        'chkPYG
        '
        Me.chkPYG.Location = New System.Drawing.Point(34, 60)
        Me.chkPYG.Name = "chkPYG"
        Me.chkPYG.Size = New System.Drawing.Size(222, 23)
        Me.chkPYG.TabIndex = 13
        Me.chkPYG.Text = "Pérdidas y Ganancias"
        '
        'chkFlujoEfectivo
        '
        Me.chkFlujoEfectivo.Location = New System.Drawing.Point(34, 84)
        Me.chkFlujoEfectivo.Name = "chkFlujoEfectivo"
        Me.chkFlujoEfectivo.Size = New System.Drawing.Size(222, 23)
        Me.chkFlujoEfectivo.TabIndex = 14
        Me.chkFlujoEfectivo.Text = "Flujos de Efectivo"
        '
        'chkPatrimonioNeto
        '
        Me.chkPatrimonioNeto.Location = New System.Drawing.Point(34, 111)
        Me.chkPatrimonioNeto.Name = "chkPatrimonioNeto"
        Me.chkPatrimonioNeto.Size = New System.Drawing.Size(222, 23)
        Me.chkPatrimonioNeto.TabIndex = 15
        Me.chkPatrimonioNeto.Text = "Estado cambios Patrimonio neto"
        '
        'FraBalances
        '
        Me.FraBalances.Controls.Add(Me.Label1)
        Me.FraBalances.Controls.Add(Me.chkBalance)
        Me.FraBalances.Controls.Add(Me.chkPatrimonioNeto)
        Me.FraBalances.Controls.Add(Me.chkPYG)
        Me.FraBalances.Controls.Add(Me.chkFlujoEfectivo)
        Me.FraBalances.Location = New System.Drawing.Point(402, 12)
        Me.FraBalances.Name = "FraBalances"
        Me.FraBalances.Size = New System.Drawing.Size(273, 141)
        Me.FraBalances.TabIndex = 16
        Me.FraBalances.TabStop = False
        Me.FraBalances.Text = "Incluir Balances"
        '
        'grdParametros
        '
        Me.grdParametros.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdParametros.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        grdParametros_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition /></RootTable></GridEXLayoutData>"
        Me.grdParametros.DesignTimeLayout = grdParametros_DesignTimeLayout
        Me.grdParametros.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdParametros.EntityName = Nothing
        Me.grdParametros.Location = New System.Drawing.Point(13, 159)
        Me.grdParametros.Name = "grdParametros"
        Me.grdParametros.PrimaryDataFields = Nothing
        Me.grdParametros.SecondaryDataFields = Nothing
        Me.grdParametros.Size = New System.Drawing.Size(662, 138)
        Me.grdParametros.TabIndex = 17
        Me.grdParametros.ViewName = Nothing
        '
        'FraPeriodos
        '
        Me.FraPeriodos.Controls.Add(Me.picMeses)
        Me.FraPeriodos.Location = New System.Drawing.Point(15, 99)
        Me.FraPeriodos.Name = "FraPeriodos"
        Me.FraPeriodos.Size = New System.Drawing.Size(383, 54)
        Me.FraPeriodos.TabIndex = 18
        Me.FraPeriodos.TabStop = False
        Me.FraPeriodos.Text = "Período a Presentar"
        '
        'picMeses
        '
        Me.picMeses.Controls.Add(Me.advPeriodoHasta)
        Me.picMeses.Controls.Add(Me.advPeriodoDesde)
        Me.picMeses.Controls.Add(Me.lbladvPeriodoHasta)
        Me.picMeses.Controls.Add(Me.lblcadvPeriodoHasta)
        Me.picMeses.Controls.Add(Me.lbladvPeriodoDesde)
        Me.picMeses.Controls.Add(Me.lblcadvPeriodoDesde)
        Me.picMeses.Location = New System.Drawing.Point(8, 14)
        Me.picMeses.Name = "picMeses"
        Me.picMeses.Size = New System.Drawing.Size(371, 35)
        Me.picMeses.TabIndex = 3
        '
        'advPeriodoHasta
        '
        Me.advPeriodoHasta.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescMesCierre", Me.lblcadvPeriodoHasta)})
        Me.advPeriodoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.advPeriodoHasta.EntityName = "Cierre"
        Me.advPeriodoHasta.Location = New System.Drawing.Point(232, 7)
        Me.advPeriodoHasta.Name = "advPeriodoHasta"
        Me.advPeriodoHasta.SecondaryDataFields = "IDMesCierre"
        Me.advPeriodoHasta.Size = New System.Drawing.Size(48, 23)
        Me.advPeriodoHasta.TabIndex = 1
        Me.advPeriodoHasta.ViewName = "tbMaestroCierre"
        '
        'lblcadvPeriodoHasta
        '
        Me.lblcadvPeriodoHasta.Location = New System.Drawing.Point(282, 7)
        Me.lblcadvPeriodoHasta.Name = "lblcadvPeriodoHasta"
        Me.lblcadvPeriodoHasta.Size = New System.Drawing.Size(74, 21)
        Me.lblcadvPeriodoHasta.TabIndex = 1
        '
        'advPeriodoDesde
        '
        Me.advPeriodoDesde.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescMesCierre", Me.lblcadvPeriodoDesde)})
        Me.advPeriodoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.advPeriodoDesde.EntityName = "Cierre"
        Me.advPeriodoDesde.Location = New System.Drawing.Point(52, 9)
        Me.advPeriodoDesde.Name = "advPeriodoDesde"
        Me.advPeriodoDesde.SecondaryDataFields = "IDMesCierre"
        Me.advPeriodoDesde.Size = New System.Drawing.Size(48, 23)
        Me.advPeriodoDesde.TabIndex = 0
        Me.advPeriodoDesde.ViewName = "tbMaestroCierre"
        '
        'lblcadvPeriodoDesde
        '
        Me.lblcadvPeriodoDesde.Location = New System.Drawing.Point(102, 9)
        Me.lblcadvPeriodoDesde.Name = "lblcadvPeriodoDesde"
        Me.lblcadvPeriodoDesde.Size = New System.Drawing.Size(74, 21)
        Me.lblcadvPeriodoDesde.TabIndex = 0
        '
        'lbladvPeriodoHasta
        '
        Me.lbladvPeriodoHasta.Location = New System.Drawing.Point(188, 12)
        Me.lbladvPeriodoHasta.Name = "lbladvPeriodoHasta"
        Me.lbladvPeriodoHasta.Size = New System.Drawing.Size(39, 13)
        Me.lbladvPeriodoHasta.TabIndex = 0
        Me.lbladvPeriodoHasta.Text = "Hasta"
        '
        'lbladvPeriodoDesde
        '
        Me.lbladvPeriodoDesde.Location = New System.Drawing.Point(8, 14)
        Me.lbladvPeriodoDesde.Name = "lbladvPeriodoDesde"
        Me.lbladvPeriodoDesde.Size = New System.Drawing.Size(43, 13)
        Me.lbladvPeriodoDesde.TabIndex = 37
        Me.lbladvPeriodoDesde.Text = "Desde"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(45, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(219, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "(incluye el apunte de Regularización)"
        '
        'frmRegistroMercantil
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(692, 334)
        Me.Controls.Add(Me.FraPeriodos)
        Me.Controls.Add(Me.grdParametros)
        Me.Controls.Add(Me.FraBalances)
        Me.Controls.Add(Me.FraEjercicios)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.cboTipoCuestionario)
        Me.Controls.Add(Me.lblTipoCuestionario)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmRegistroMercantil"
        Me.Text = "Exportar Datos para el Registro Mercantil"
        CType(Me.cboTipoCuestionario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraEjercicios.ResumeLayout(False)
        Me.FraEjercicios.PerformLayout()
        Me.FraBalances.ResumeLayout(False)
        Me.FraBalances.PerformLayout()
        CType(Me.grdParametros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraPeriodos.ResumeLayout(False)
        Me.picMeses.ResumeLayout(False)
        Me.picMeses.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTipoCuestionario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboTipoCuestionario As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtEjercicio As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtEjercicioAnterior As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblEjercicioAnterior As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FraEjercicios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents chkBalance As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkPYG As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkFlujoEfectivo As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkPatrimonioNeto As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents FraBalances As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents grdParametros As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents FraPeriodos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents picMeses As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents advPeriodoHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advPeriodoDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lbladvPeriodoHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcadvPeriodoHasta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lbladvPeriodoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcadvPeriodoDesde As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
End Class
End Namespace
