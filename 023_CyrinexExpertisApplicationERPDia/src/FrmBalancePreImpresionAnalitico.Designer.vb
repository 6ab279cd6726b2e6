Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBalancePreImpresionAnalitico
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim fwiCentroGestionHasta_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmBalancePreImpresionAnalitico))
        Dim fwiCentroGestionDesde_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.FraObra = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblFwiIDObraDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDObraDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIDObraHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDObraHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FraCGestion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblfwiCentroGestionHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiCentroGestionHasta = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiCentroGestionDesde = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FraInforme = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FwiInforme = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcFwiInforme = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblFwiInforme = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraPeriodo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FwiPeriodoHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcFwiPeriodoHasta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FwiPeriodoDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcFwiPeriodoDesde = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblFwiPeriodoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiPeriodoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbImprimir = New Cyrinex.Expertis.Engine.UI.Button
        Me.FraAñadir = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkComparaPresupuesto = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkAñadirColumnaPorcentaje = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkAñadirColAcumulados = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkComparaAñoAnterior = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkMostrarVariaciones = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FraMostrarDetalle = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkMostrarDetalle = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FraObra.SuspendLayout()
        Me.FraCGestion.SuspendLayout()
        CType(Me.fwiCentroGestionHasta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiCentroGestionDesde, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraInforme.SuspendLayout()
        Me.FraPeriodo.SuspendLayout()
        Me.FraAñadir.SuspendLayout()
        Me.FraMostrarDetalle.SuspendLayout()
        Me.SuspendLayout()
        '
        'FraObra
        '
        Me.FraObra.Controls.Add(Me.lblFwiIDObraDesde)
        Me.FraObra.Controls.Add(Me.FwiIDObraDesde)
        Me.FraObra.Controls.Add(Me.lblFwiIDObraHasta)
        Me.FraObra.Controls.Add(Me.FwiIDObraHasta)
        Me.FraObra.Location = New System.Drawing.Point(8, 92)
        Me.FraObra.Name = "FraObra"
        Me.FraObra.Size = New System.Drawing.Size(320, 40)
        Me.FraObra.TabIndex = 58
        Me.FraObra.TabStop = False
        '
        'lblFwiIDObraDesde
        '
        Me.lblFwiIDObraDesde.Location = New System.Drawing.Point(6, 18)
        Me.lblFwiIDObraDesde.Name = "lblFwiIDObraDesde"
        Me.lblFwiIDObraDesde.Size = New System.Drawing.Size(79, 13)
        Me.lblFwiIDObraDesde.TabIndex = 46
        Me.lblFwiIDObraDesde.Text = "Proyecto >="
        '
        'FwiIDObraDesde
        '
        Me.FwiIDObraDesde.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDObraDesde.DisplayField = "NObra"
        Me.FwiIDObraDesde.EntityName = "ObraCabecera"
        Me.FwiIDObraDesde.Location = New System.Drawing.Point(98, 13)
        Me.FwiIDObraDesde.Name = "FwiIDObraDesde"
        Me.FwiIDObraDesde.SecondaryDataFields = "IDObra"
        Me.FwiIDObraDesde.Size = New System.Drawing.Size(47, 23)
        Me.FwiIDObraDesde.TabIndex = 44
        Me.FwiIDObraDesde.ViewName = "tbObraCabecera"
        '
        'lblFwiIDObraHasta
        '
        Me.lblFwiIDObraHasta.Location = New System.Drawing.Point(166, 18)
        Me.lblFwiIDObraHasta.Name = "lblFwiIDObraHasta"
        Me.lblFwiIDObraHasta.Size = New System.Drawing.Size(79, 13)
        Me.lblFwiIDObraHasta.TabIndex = 47
        Me.lblFwiIDObraHasta.Text = "Proyecto <="
        '
        'FwiIDObraHasta
        '
        Me.FwiIDObraHasta.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDObraHasta.DisplayField = "NObra"
        Me.FwiIDObraHasta.EntityName = "ObraCabecera"
        Me.FwiIDObraHasta.Location = New System.Drawing.Point(256, 13)
        Me.FwiIDObraHasta.Name = "FwiIDObraHasta"
        Me.FwiIDObraHasta.SecondaryDataFields = "IDObra"
        Me.FwiIDObraHasta.Size = New System.Drawing.Size(47, 23)
        Me.FwiIDObraHasta.TabIndex = 45
        Me.FwiIDObraHasta.ViewName = "tbObraCabecera"
        '
        'FraCGestion
        '
        Me.FraCGestion.Controls.Add(Me.lblfwiCentroGestionHasta)
        Me.FraCGestion.Controls.Add(Me.fwiCentroGestionHasta)
        Me.FraCGestion.Controls.Add(Me.lblfwiCentroGestion)
        Me.FraCGestion.Controls.Add(Me.fwiCentroGestionDesde)
        Me.FraCGestion.Location = New System.Drawing.Point(8, 48)
        Me.FraCGestion.Name = "FraCGestion"
        Me.FraCGestion.Size = New System.Drawing.Size(320, 42)
        Me.FraCGestion.TabIndex = 57
        Me.FraCGestion.TabStop = False
        '
        'lblfwiCentroGestionHasta
        '
        Me.lblfwiCentroGestionHasta.Location = New System.Drawing.Point(166, 18)
        Me.lblfwiCentroGestionHasta.Name = "lblfwiCentroGestionHasta"
        Me.lblfwiCentroGestionHasta.Size = New System.Drawing.Size(89, 13)
        Me.lblfwiCentroGestionHasta.TabIndex = 49
        Me.lblfwiCentroGestionHasta.Text = "C. Gestión <="
        '
        'fwiCentroGestionHasta
        '
        fwiCentroGestionHasta_DesignTimeLayout.LayoutString = resources.GetString("fwiCentroGestionHasta_DesignTimeLayout.LayoutString")
        Me.fwiCentroGestionHasta.DesignTimeLayout = fwiCentroGestionHasta_DesignTimeLayout
        Me.fwiCentroGestionHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCentroGestionHasta.EntityName = "CentroGestion"
        Me.fwiCentroGestionHasta.Location = New System.Drawing.Point(256, 14)
        Me.fwiCentroGestionHasta.Name = "fwiCentroGestionHasta"
        Me.fwiCentroGestionHasta.SecondaryDataFields = "IDCentroGestion"
        Me.fwiCentroGestionHasta.SelectedIndex = -1
        Me.fwiCentroGestionHasta.SelectedItem = Nothing
        Me.fwiCentroGestionHasta.Size = New System.Drawing.Size(47, 21)
        Me.fwiCentroGestionHasta.TabIndex = 48
        Me.fwiCentroGestionHasta.ViewName = "tbMaestroCentroGestion"
        '
        'lblfwiCentroGestion
        '
        Me.lblfwiCentroGestion.Location = New System.Drawing.Point(6, 18)
        Me.lblfwiCentroGestion.Name = "lblfwiCentroGestion"
        Me.lblfwiCentroGestion.Size = New System.Drawing.Size(89, 13)
        Me.lblfwiCentroGestion.TabIndex = 50
        Me.lblfwiCentroGestion.Text = "C. Gestión >="
        '
        'fwiCentroGestionDesde
        '
        fwiCentroGestionDesde_DesignTimeLayout.LayoutString = resources.GetString("fwiCentroGestionDesde_DesignTimeLayout.LayoutString")
        Me.fwiCentroGestionDesde.DesignTimeLayout = fwiCentroGestionDesde_DesignTimeLayout
        Me.fwiCentroGestionDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCentroGestionDesde.EntityName = "CentroGestion"
        Me.fwiCentroGestionDesde.Location = New System.Drawing.Point(98, 14)
        Me.fwiCentroGestionDesde.Name = "fwiCentroGestionDesde"
        Me.fwiCentroGestionDesde.SecondaryDataFields = "IDCentroGestion"
        Me.fwiCentroGestionDesde.SelectedIndex = -1
        Me.fwiCentroGestionDesde.SelectedItem = Nothing
        Me.fwiCentroGestionDesde.Size = New System.Drawing.Size(47, 21)
        Me.fwiCentroGestionDesde.TabIndex = 47
        Me.fwiCentroGestionDesde.ViewName = "tbMaestroCentroGestion"
        '
        'FraInforme
        '
        Me.FraInforme.Controls.Add(Me.FwiInforme)
        Me.FraInforme.Controls.Add(Me.lblFwiInforme)
        Me.FraInforme.Controls.Add(Me.lblcFwiInforme)
        Me.FraInforme.Location = New System.Drawing.Point(8, 8)
        Me.FraInforme.Name = "FraInforme"
        Me.FraInforme.Size = New System.Drawing.Size(320, 40)
        Me.FraInforme.TabIndex = 56
        Me.FraInforme.TabStop = False
        '
        'FwiInforme
        '
        Me.FwiInforme.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescInforme", Me.lblcFwiInforme)})
        Me.FwiInforme.DisabledBackColor = System.Drawing.Color.White
        Me.FwiInforme.EntityName = "TipoBalance"
        Me.FwiInforme.Location = New System.Drawing.Point(64, 13)
        Me.FwiInforme.Name = "FwiInforme"
        Me.FwiInforme.SecondaryDataFields = "IDInforme"
        Me.FwiInforme.Size = New System.Drawing.Size(48, 23)
        Me.FwiInforme.TabIndex = 54
        Me.FwiInforme.ViewName = "tbTipoBalance"
        '
        'lblcFwiInforme
        '
        Me.lblcFwiInforme.Location = New System.Drawing.Point(115, 13)
        Me.lblcFwiInforme.Name = "lblcFwiInforme"
        Me.lblcFwiInforme.Size = New System.Drawing.Size(189, 21)
        Me.lblcFwiInforme.TabIndex = 53
        '
        'lblFwiInforme
        '
        Me.lblFwiInforme.Location = New System.Drawing.Point(12, 18)
        Me.lblFwiInforme.Name = "lblFwiInforme"
        Me.lblFwiInforme.Size = New System.Drawing.Size(53, 13)
        Me.lblFwiInforme.TabIndex = 52
        Me.lblFwiInforme.Text = "Informe"
        '
        'FraPeriodo
        '
        Me.FraPeriodo.Controls.Add(Me.FwiPeriodoHasta)
        Me.FraPeriodo.Controls.Add(Me.lblcFwiPeriodoHasta)
        Me.FraPeriodo.Controls.Add(Me.FwiPeriodoDesde)
        Me.FraPeriodo.Controls.Add(Me.lblcFwiPeriodoDesde)
        Me.FraPeriodo.Controls.Add(Me.lblFwiPeriodoHasta)
        Me.FraPeriodo.Controls.Add(Me.lblFwiPeriodoDesde)
        Me.FraPeriodo.Location = New System.Drawing.Point(8, 136)
        Me.FraPeriodo.Name = "FraPeriodo"
        Me.FraPeriodo.Size = New System.Drawing.Size(320, 80)
        Me.FraPeriodo.TabIndex = 60
        Me.FraPeriodo.TabStop = False
        '
        'FwiPeriodoHasta
        '
        Me.FwiPeriodoHasta.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescMesCierre", Me.lblcFwiPeriodoHasta)})
        Me.FwiPeriodoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.FwiPeriodoHasta.EntityName = "Cierre"
        Me.FwiPeriodoHasta.Location = New System.Drawing.Point(89, 48)
        Me.FwiPeriodoHasta.Name = "FwiPeriodoHasta"
        Me.FwiPeriodoHasta.SecondaryDataFields = "IDMesCierre"
        Me.FwiPeriodoHasta.Size = New System.Drawing.Size(48, 23)
        Me.FwiPeriodoHasta.TabIndex = 46
        Me.FwiPeriodoHasta.ViewName = "tbMaestroCierre"
        '
        'lblcFwiPeriodoHasta
        '
        Me.lblcFwiPeriodoHasta.Location = New System.Drawing.Point(137, 48)
        Me.lblcFwiPeriodoHasta.Name = "lblcFwiPeriodoHasta"
        Me.lblcFwiPeriodoHasta.Size = New System.Drawing.Size(120, 21)
        Me.lblcFwiPeriodoHasta.TabIndex = 42
        '
        'FwiPeriodoDesde
        '
        Me.FwiPeriodoDesde.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescMesCierre", Me.lblcFwiPeriodoDesde)})
        Me.FwiPeriodoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.FwiPeriodoDesde.EntityName = "Cierre"
        Me.FwiPeriodoDesde.Location = New System.Drawing.Point(89, 16)
        Me.FwiPeriodoDesde.Name = "FwiPeriodoDesde"
        Me.FwiPeriodoDesde.SecondaryDataFields = "IDMesCierre"
        Me.FwiPeriodoDesde.Size = New System.Drawing.Size(48, 23)
        Me.FwiPeriodoDesde.TabIndex = 45
        Me.FwiPeriodoDesde.ViewName = "tbMaestroCierre"
        '
        'lblcFwiPeriodoDesde
        '
        Me.lblcFwiPeriodoDesde.Location = New System.Drawing.Point(137, 16)
        Me.lblcFwiPeriodoDesde.Name = "lblcFwiPeriodoDesde"
        Me.lblcFwiPeriodoDesde.Size = New System.Drawing.Size(120, 21)
        Me.lblcFwiPeriodoDesde.TabIndex = 44
        '
        'lblFwiPeriodoHasta
        '
        Me.lblFwiPeriodoHasta.Location = New System.Drawing.Point(45, 52)
        Me.lblFwiPeriodoHasta.Name = "lblFwiPeriodoHasta"
        Me.lblFwiPeriodoHasta.Size = New System.Drawing.Size(39, 13)
        Me.lblFwiPeriodoHasta.TabIndex = 41
        Me.lblFwiPeriodoHasta.Text = "Hasta"
        '
        'lblFwiPeriodoDesde
        '
        Me.lblFwiPeriodoDesde.Location = New System.Drawing.Point(45, 20)
        Me.lblFwiPeriodoDesde.Name = "lblFwiPeriodoDesde"
        Me.lblFwiPeriodoDesde.Size = New System.Drawing.Size(43, 13)
        Me.lblFwiPeriodoDesde.TabIndex = 43
        Me.lblFwiPeriodoDesde.Text = "Desde"
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(256, 321)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(69, 24)
        Me.cmbCancelar.TabIndex = 64
        Me.cmbCancelar.Text = "Cancelar"
        '
        'cmbImprimir
        '
        Me.cmbImprimir.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmbImprimir.Location = New System.Drawing.Point(184, 321)
        Me.cmbImprimir.Name = "cmbImprimir"
        Me.cmbImprimir.Size = New System.Drawing.Size(69, 24)
        Me.cmbImprimir.TabIndex = 63
        Me.cmbImprimir.Text = "Aceptar"
        '
        'FraAñadir
        '
        Me.FraAñadir.Controls.Add(Me.chkComparaPresupuesto)
        Me.FraAñadir.Controls.Add(Me.chkAñadirColumnaPorcentaje)
        Me.FraAñadir.Controls.Add(Me.chkAñadirColAcumulados)
        Me.FraAñadir.Controls.Add(Me.chkComparaAñoAnterior)
        Me.FraAñadir.Controls.Add(Me.chkMostrarVariaciones)
        Me.FraAñadir.Location = New System.Drawing.Point(8, 247)
        Me.FraAñadir.Name = "FraAñadir"
        Me.FraAñadir.Size = New System.Drawing.Size(320, 69)
        Me.FraAñadir.TabIndex = 65
        Me.FraAñadir.TabStop = False
        '
        'chkComparaPresupuesto
        '
        Me.chkComparaPresupuesto.Location = New System.Drawing.Point(160, 10)
        Me.chkComparaPresupuesto.Name = "chkComparaPresupuesto"
        Me.chkComparaPresupuesto.Size = New System.Drawing.Size(140, 16)
        Me.chkComparaPresupuesto.TabIndex = 28
        Me.chkComparaPresupuesto.Text = "Añadir Presupuestos"
        '
        'chkAñadirColumnaPorcentaje
        '
        Me.chkAñadirColumnaPorcentaje.Location = New System.Drawing.Point(10, 48)
        Me.chkAñadirColumnaPorcentaje.Name = "chkAñadirColumnaPorcentaje"
        Me.chkAñadirColumnaPorcentaje.Size = New System.Drawing.Size(140, 16)
        Me.chkAñadirColumnaPorcentaje.TabIndex = 27
        Me.chkAñadirColumnaPorcentaje.Text = "Añadir Porcentaje"
        '
        'chkAñadirColAcumulados
        '
        Me.chkAñadirColAcumulados.Location = New System.Drawing.Point(10, 29)
        Me.chkAñadirColAcumulados.Name = "chkAñadirColAcumulados"
        Me.chkAñadirColAcumulados.Size = New System.Drawing.Size(140, 16)
        Me.chkAñadirColAcumulados.TabIndex = 26
        Me.chkAñadirColAcumulados.Text = "Añadir Acumulados"
        '
        'chkComparaAñoAnterior
        '
        Me.chkComparaAñoAnterior.Location = New System.Drawing.Point(10, 10)
        Me.chkComparaAñoAnterior.Name = "chkComparaAñoAnterior"
        Me.chkComparaAñoAnterior.Size = New System.Drawing.Size(140, 16)
        Me.chkComparaAñoAnterior.TabIndex = 25
        Me.chkComparaAñoAnterior.Text = "Añadir Año Anterior"
        '
        'chkMostrarVariaciones
        '
        Me.chkMostrarVariaciones.Location = New System.Drawing.Point(160, 29)
        Me.chkMostrarVariaciones.Name = "chkMostrarVariaciones"
        Me.chkMostrarVariaciones.Size = New System.Drawing.Size(140, 16)
        Me.chkMostrarVariaciones.TabIndex = 24
        Me.chkMostrarVariaciones.Text = "Mostrar Variaciones"
        '
        'FraMostrarDetalle
        '
        Me.FraMostrarDetalle.Controls.Add(Me.chkMostrarDetalle)
        Me.FraMostrarDetalle.Location = New System.Drawing.Point(8, 215)
        Me.FraMostrarDetalle.Name = "FraMostrarDetalle"
        Me.FraMostrarDetalle.Size = New System.Drawing.Size(320, 34)
        Me.FraMostrarDetalle.TabIndex = 66
        Me.FraMostrarDetalle.TabStop = False
        '
        'chkMostrarDetalle
        '
        Me.chkMostrarDetalle.Location = New System.Drawing.Point(10, 12)
        Me.chkMostrarDetalle.Name = "chkMostrarDetalle"
        Me.chkMostrarDetalle.Size = New System.Drawing.Size(192, 16)
        Me.chkMostrarDetalle.TabIndex = 0
        Me.chkMostrarDetalle.Text = "Mostrar Detalle"
        '
        'FrmBalancePreImpresionAnalitico
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.cmbCancelar
        Me.ClientSize = New System.Drawing.Size(336, 351)
        Me.Controls.Add(Me.FraMostrarDetalle)
        Me.Controls.Add(Me.FraAñadir)
        Me.Controls.Add(Me.cmbCancelar)
        Me.Controls.Add(Me.cmbImprimir)
        Me.Controls.Add(Me.FraPeriodo)
        Me.Controls.Add(Me.FraObra)
        Me.Controls.Add(Me.FraCGestion)
        Me.Controls.Add(Me.FraInforme)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmBalancePreImpresionAnalitico"
        Me.Text = "Balance Personalizado - Centro Gestión (Analítica)"
        Me.FraObra.ResumeLayout(False)
        Me.FraObra.PerformLayout()
        Me.FraCGestion.ResumeLayout(False)
        Me.FraCGestion.PerformLayout()
        CType(Me.fwiCentroGestionHasta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiCentroGestionDesde, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraInforme.ResumeLayout(False)
        Me.FraInforme.PerformLayout()
        Me.FraPeriodo.ResumeLayout(False)
        Me.FraPeriodo.PerformLayout()
        Me.FraAñadir.ResumeLayout(False)
        Me.FraMostrarDetalle.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FraObra As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblFwiIDObraDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIDObraDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDObraHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIDObraHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FraCGestion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblfwiCentroGestionHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiCentroGestionHasta As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiCentroGestionDesde As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents FraInforme As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FwiInforme As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiInforme As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcFwiInforme As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents FraPeriodo As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FwiPeriodoHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblcFwiPeriodoHasta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents FwiPeriodoDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblcFwiPeriodoDesde As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblFwiPeriodoHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiPeriodoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbImprimir As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FraAñadir As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents chkComparaPresupuesto As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkAñadirColumnaPorcentaje As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkAñadirColAcumulados As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkComparaAñoAnterior As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkMostrarVariaciones As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents FraMostrarDetalle As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents chkMostrarDetalle As Cyrinex.Expertis.Engine.UI.CheckBox
End Class
End Namespace
