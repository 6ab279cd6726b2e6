Option Compare Text

Imports System.ComponentModel
Imports Microsoft.VisualBasic.Compatibility

Imports System.Data.SqlClient

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.DirectoryServices
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class MntoClientes
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        'Nota Para el programador: No modifique el contenido de este método con el Editor de código. 
        Dim fwiIDTipoAsiento_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cbxSerieAbonos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim fwiTipoFacturacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim FwiPeriodoFacturacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim jngBancos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim jngBancos_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column5.ButtonImage")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoClientes))
        '
        'cbxSerieCargos
        '
        Me.cbxSerieCargos.SelectedIndex = -1

        Me.cbxSerieCargos.SelectedItem = Nothing
        Me.cbxSerieCargos.Size = New System.Drawing.Size(212, 21)
        Me.cbxSerieCargos.TabIndex = 0
        Me.cbxSerieCargos.ValueMember = "IDContador"
        Me.cbxSerieCargos.ViewName = "vContadoresSeriesAbonoCargo"
        '
        'TextBox1
        '
        Me.TryDataBinding(Me.TextBox1, New System.Windows.Forms.Binding("Text", Me, "NumeroCopias", True))
        Me.TextBox1.DisabledBackColor = System.Drawing.Color.White
        Me.TextBox1.Location = New System.Drawing.Point(126, 161)
        Me.TextBox1.MaxLength = 3
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(24, 21)
        Me.TextBox1.TabIndex = 6
        '
        'lblFwiSerieAbonos
        '
        Me.lblFwiSerieAbonos.Location = New System.Drawing.Point(6, 45)
        Me.lblFwiSerieAbonos.Name = "lblFwiSerieAbonos"
        Me.lblFwiSerieAbonos.Size = New System.Drawing.Size(83, 13)
        Me.lblFwiSerieAbonos.TabIndex = 149
        Me.lblFwiSerieAbonos.Tag = "IdRec=8346;"
        Me.lblFwiSerieAbonos.Text = "Serie Abonos"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 165)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(126, 13)
        Me.Label5.TabIndex = 183
        Me.Label5.Tag = "IdRec=7655;"
        Me.Label5.Text = "Núm. Copias Factura"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fwiIDTipoAsiento
        '
        Me.TryDataBinding(Me.fwiIDTipoAsiento, New System.Windows.Forms.Binding("Value", Me, "IDTipoAsiento", True))
        fwiIDTipoAsiento_DesignTimeLayout.LayoutString = resources.GetString("fwiIDTipoAsiento_DesignTimeLayout.LayoutString")
        Me.fwiIDTipoAsiento.DesignTimeLayout = fwiIDTipoAsiento_DesignTimeLayout
        Me.fwiIDTipoAsiento.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDTipoAsiento.DisplayMember = "Text"
        Me.fwiIDTipoAsiento.Location = New System.Drawing.Point(126, 137)
        Me.fwiIDTipoAsiento.Name = "fwiIDTipoAsiento"
        Me.fwiIDTipoAsiento.PrimaryDataFields = "IDTipoAsiento"
        Me.fwiIDTipoAsiento.SecondaryDataFields = "Value"
        Me.fwiIDTipoAsiento.SelectedIndex = -1
        Me.fwiIDTipoAsiento.SelectedItem = Nothing
        Me.fwiIDTipoAsiento.Size = New System.Drawing.Size(212, 21)
        Me.fwiIDTipoAsiento.TabIndex = 5
        '
        'FwiRetencionIRPF
        '
        Me.TryDataBinding(Me.FwiRetencionIRPF, New System.Windows.Forms.Binding("Value", Me, "RetencionIRPF", True))
        Me.FwiRetencionIRPF.DisabledBackColor = System.Drawing.Color.White
        Me.FwiRetencionIRPF.Location = New System.Drawing.Point(126, 113)
        Me.FwiRetencionIRPF.MaxLength = 15
        Me.FwiRetencionIRPF.Name = "FwiRetencionIRPF"
        Me.FwiRetencionIRPF.Size = New System.Drawing.Size(212, 21)
        Me.FwiRetencionIRPF.TabIndex = 4
        '
        'cbxSerieAbonos
        '
        Me.TryDataBinding(Me.cbxSerieAbonos, New System.Windows.Forms.Binding("Value", Me, "IDContadorAbono", True))
        cbxSerieAbonos_DesignTimeLayout.LayoutString = resources.GetString("cbxSerieAbonos_DesignTimeLayout.LayoutString")
        Me.cbxSerieAbonos.DesignTimeLayout = cbxSerieAbonos_DesignTimeLayout
        Me.cbxSerieAbonos.DisabledBackColor = System.Drawing.Color.White
        Me.cbxSerieAbonos.DisplayMember = "DescContador"
        Me.cbxSerieAbonos.EntityName = "Contador"
        Me.cbxSerieAbonos.Location = New System.Drawing.Point(126, 41)
        Me.cbxSerieAbonos.MaxLength = 100
        Me.cbxSerieAbonos.Name = "cbxSerieAbonos"
        Me.cbxSerieAbonos.PrimaryDataFields = "IDContadorAbono"
        Me.cbxSerieAbonos.SecondaryDataFields = "IDContador"
        Me.cbxSerieAbonos.SelectedIndex = -1
        Me.cbxSerieAbonos.SelectedItem = Nothing
        Me.cbxSerieAbonos.Size = New System.Drawing.Size(212, 21)
        Me.cbxSerieAbonos.TabIndex = 1
        Me.cbxSerieAbonos.ValueMember = "IDContador"
        Me.cbxSerieAbonos.ViewName = "vContadoresSeriesAbonoCargo"
        '
        'lblfwiIDTipoAsiento
        '
        Me.lblfwiIDTipoAsiento.Location = New System.Drawing.Point(6, 141)
        Me.lblfwiIDTipoAsiento.Name = "lblfwiIDTipoAsiento"
        Me.lblfwiIDTipoAsiento.Size = New System.Drawing.Size(77, 13)
        Me.lblfwiIDTipoAsiento.TabIndex = 165
        Me.lblfwiIDTipoAsiento.Tag = "IdRec=4594;"
        Me.lblfwiIDTipoAsiento.Text = "Tipo Asiento"
        '
        'lblfwiTipoFacturacion
        '
        Me.lblfwiTipoFacturacion.Location = New System.Drawing.Point(6, 69)
        Me.lblfwiTipoFacturacion.Name = "lblfwiTipoFacturacion"
        Me.lblfwiTipoFacturacion.Size = New System.Drawing.Size(100, 13)
        Me.lblfwiTipoFacturacion.TabIndex = 170
        Me.lblfwiTipoFacturacion.Tag = ""
        Me.lblfwiTipoFacturacion.Text = "Tipo Facturación"
        '
        'fwiTipoFacturacion
        '
        Me.TryDataBinding(Me.fwiTipoFacturacion, New System.Windows.Forms.Binding("Value", Me, "TipoFacturacion", True))
        fwiTipoFacturacion_DesignTimeLayout.LayoutString = resources.GetString("fwiTipoFacturacion_DesignTimeLayout.LayoutString")
        Me.fwiTipoFacturacion.DesignTimeLayout = fwiTipoFacturacion_DesignTimeLayout
        Me.fwiTipoFacturacion.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTipoFacturacion.DisplayMember = "Text"
        Me.fwiTipoFacturacion.Location = New System.Drawing.Point(126, 65)
        Me.fwiTipoFacturacion.Name = "fwiTipoFacturacion"
        Me.fwiTipoFacturacion.PrimaryDataFields = "TipoFacturacion"
        Me.fwiTipoFacturacion.SecondaryDataFields = "Value"
        Me.fwiTipoFacturacion.SelectedIndex = -1
        Me.fwiTipoFacturacion.SelectedItem = Nothing
        Me.fwiTipoFacturacion.Size = New System.Drawing.Size(212, 21)
        Me.fwiTipoFacturacion.TabIndex = 2
        '
        'lblFwiRetencionIRPF
        '
        Me.lblFwiRetencionIRPF.Location = New System.Drawing.Point(6, 117)
        Me.lblFwiRetencionIRPF.Name = "lblFwiRetencionIRPF"
        Me.lblFwiRetencionIRPF.Size = New System.Drawing.Size(93, 13)
        Me.lblFwiRetencionIRPF.TabIndex = 141
        Me.lblFwiRetencionIRPF.Text = "Retención IRPF"
        '
        'FwiPeriodoFacturacion
        '
        Me.TryDataBinding(Me.FwiPeriodoFacturacion, New System.Windows.Forms.Binding("Value", Me, "PeriodoFacturacion", True))
        FwiPeriodoFacturacion_DesignTimeLayout.LayoutString = resources.GetString("FwiPeriodoFacturacion_DesignTimeLayout.LayoutString")
        Me.FwiPeriodoFacturacion.DesignTimeLayout = FwiPeriodoFacturacion_DesignTimeLayout
        Me.FwiPeriodoFacturacion.DisabledBackColor = System.Drawing.Color.White
        Me.FwiPeriodoFacturacion.DisplayMember = "Text"
        Me.FwiPeriodoFacturacion.Location = New System.Drawing.Point(126, 89)
        Me.FwiPeriodoFacturacion.Name = "FwiPeriodoFacturacion"
        Me.FwiPeriodoFacturacion.PrimaryDataFields = "PeriodoFacturacion"
        Me.FwiPeriodoFacturacion.SecondaryDataFields = "Value"
        Me.FwiPeriodoFacturacion.SelectedIndex = -1
        Me.FwiPeriodoFacturacion.SelectedItem = Nothing
        Me.FwiPeriodoFacturacion.Size = New System.Drawing.Size(212, 21)
        Me.FwiPeriodoFacturacion.TabIndex = 3
        '
        'lblFwiPeriodoFacturacion
        '
        Me.lblFwiPeriodoFacturacion.Location = New System.Drawing.Point(6, 93)
        Me.lblFwiPeriodoFacturacion.Name = "lblFwiPeriodoFacturacion"
        Me.lblFwiPeriodoFacturacion.Size = New System.Drawing.Size(119, 13)
        Me.lblFwiPeriodoFacturacion.TabIndex = 164
        Me.lblFwiPeriodoFacturacion.Tag = ""
        Me.lblFwiPeriodoFacturacion.Text = "Periodo Facturación"
        '
        'TabPagePicCContables
        '
        Me.TabPagePicCContables.Controls.Add(Me.AdvIDCCEfectosCartera)
        Me.TabPagePicCContables.Controls.Add(Me.AdvCCECliente)
        Me.TabPagePicCContables.Controls.Add(Me.AdvCCEGestionCobros)
        Me.TabPagePicCContables.Controls.Add(Me.lblCCEfectosCartera)
        Me.TabPagePicCContables.Controls.Add(Me.ulbladvCCFraPdte)
        Me.TabPagePicCContables.Controls.Add(Me.AdvCCFraPdte)
        Me.TabPagePicCContables.Controls.Add(Me.ulblIDCCEfectosCartera)
        Me.TabPagePicCContables.Controls.Add(Me.lblFraPdte)
        Me.TabPagePicCContables.Controls.Add(Me.ulCCRetencion)
        Me.TabPagePicCContables.Controls.Add(Me.ulCCFianza)
        Me.TabPagePicCContables.Controls.Add(Me.AdvCCRetencion)
        Me.TabPagePicCContables.Controls.Add(Me.lblCCECliente)
        Me.TabPagePicCContables.Controls.Add(Me.AdvCCFianza)
        Me.TabPagePicCContables.Controls.Add(Me.ulCCECliente)
        Me.TabPagePicCContables.Controls.Add(Me.lblCCAnticipo)
        Me.TabPagePicCContables.Controls.Add(Me.ulCCAnticipo)
        Me.TabPagePicCContables.Controls.Add(Me.AdvCCAnticipo)
        Me.TabPagePicCContables.Controls.Add(Me.lblCCEGestionCobros)
        Me.TabPagePicCContables.Controls.Add(Me.Label11)
        Me.TabPagePicCContables.Controls.Add(Me.Label10)
        Me.TabPagePicCContables.Controls.Add(Me.ulCCEGestionCobros)
        Me.TabPagePicCContables.Key = "CuentasContables"
        Me.TabPagePicCContables.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicCContables.Name = "TabPagePicCContables"
        Me.TabPagePicCContables.Size = New System.Drawing.Size(702, 309)
        Me.TabPagePicCContables.TabStop = True
        Me.TabPagePicCContables.Text = "Otras Cuentas"
        Me.TabPagePicCContables.Visible = False
        '
        'AdvIDCCEfectosCartera
        '
        Me.AdvIDCCEfectosCartera.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCContable", Me.ulblIDCCEfectosCartera)})
        Me.TryDataBinding(Me.AdvIDCCEfectosCartera, New System.Windows.Forms.Binding("Text", Me, "IDCCEfectosCartera", True))
        Me.AdvIDCCEfectosCartera.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCCEfectosCartera.EntityName = "PlanContable"
        Me.AdvIDCCEfectosCartera.Location = New System.Drawing.Point(172, 74)
        Me.AdvIDCCEfectosCartera.MaxLength = 10
        Me.AdvIDCCEfectosCartera.Name = "AdvIDCCEfectosCartera"
        Me.AdvIDCCEfectosCartera.PrimaryDataFields = "IDCCEfectosCartera"
        Me.AdvIDCCEfectosCartera.SecondaryDataFields = "IDCContable"
        Me.AdvIDCCEfectosCartera.Size = New System.Drawing.Size(100, 23)
        Me.AdvIDCCEfectosCartera.TabIndex = 2
        '
        'ulblIDCCEfectosCartera
        '
        Me.TryDataBinding(Me.ulblIDCCEfectosCartera, New System.Windows.Forms.Binding("Text", Me.AdvIDCCEfectosCartera, "DescCContable", True))
        Me.ulblIDCCEfectosCartera.Location = New System.Drawing.Point(276, 76)
        Me.ulblIDCCEfectosCartera.Name = "ulblIDCCEfectosCartera"
        Me.ulblIDCCEfectosCartera.Size = New System.Drawing.Size(352, 21)
        Me.ulblIDCCEfectosCartera.TabIndex = 170
        '
        'AdvCCECliente
        '
        Me.AdvCCECliente.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCContable", Me.ulCCECliente)})
        Me.TryDataBinding(Me.AdvCCECliente, New System.Windows.Forms.Binding("Text", Me, "CCEfectosCliente", True))
        Me.AdvCCECliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCCECliente.EntityName = "PlanContable"
        Me.AdvCCECliente.Location = New System.Drawing.Point(172, 22)
        Me.AdvCCECliente.MaxLength = 10
        Me.AdvCCECliente.Name = "AdvCCECliente"
        Me.AdvCCECliente.PrimaryDataFields = "CCEfectosCliente"
        Me.AdvCCECliente.SecondaryDataFields = "IDCContable"
        Me.AdvCCECliente.Size = New System.Drawing.Size(100, 23)
        Me.AdvCCECliente.TabIndex = 0
        '
        'ulCCECliente
        '
        Me.ulCCECliente.Location = New System.Drawing.Point(276, 22)
        Me.ulCCECliente.Name = "ulCCECliente"
        Me.ulCCECliente.Size = New System.Drawing.Size(352, 21)
        Me.ulCCECliente.TabIndex = 163
        '
        'AdvCCEGestionCobros
        '
        Me.AdvCCEGestionCobros.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCContable", Me.ulCCEGestionCobros)})
        Me.TryDataBinding(Me.AdvCCEGestionCobros, New System.Windows.Forms.Binding("Text", Me, "CCEfectosGestionCobros", True))
        Me.AdvCCEGestionCobros.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCCEGestionCobros.EntityName = "PlanContable"
        Me.AdvCCEGestionCobros.Location = New System.Drawing.Point(172, 48)
        Me.AdvCCEGestionCobros.MaxLength = 10
        Me.AdvCCEGestionCobros.Name = "AdvCCEGestionCobros"
        Me.AdvCCEGestionCobros.PrimaryDataFields = "CCEfectosGestionCobros"
        Me.AdvCCEGestionCobros.SecondaryDataFields = "IDCContable"
        Me.AdvCCEGestionCobros.Size = New System.Drawing.Size(100, 23)
        Me.AdvCCEGestionCobros.TabIndex = 1
        '
        'ulCCEGestionCobros
        '
        Me.ulCCEGestionCobros.Location = New System.Drawing.Point(276, 48)
        Me.ulCCEGestionCobros.Name = "ulCCEGestionCobros"
        Me.ulCCEGestionCobros.Size = New System.Drawing.Size(352, 21)
        Me.ulCCEGestionCobros.TabIndex = 165
        '
        'lblCCEfectosCartera
        '
        Me.lblCCEfectosCartera.Location = New System.Drawing.Point(55, 80)
        Me.lblCCEfectosCartera.Name = "lblCCEfectosCartera"
        Me.lblCCEfectosCartera.Size = New System.Drawing.Size(122, 13)
        Me.lblCCEfectosCartera.TabIndex = 169
        Me.lblCCEfectosCartera.Tag = "IdRec=4684;"
        Me.lblCCEfectosCartera.Text = "CC. Efectos Cartera"
        '
        'ulbladvCCFraPdte
        '
        Me.TryDataBinding(Me.ulbladvCCFraPdte, New System.Windows.Forms.Binding("Text", Me.AdvCCFraPdte, "DescCContable", True))
        Me.ulbladvCCFraPdte.Location = New System.Drawing.Point(276, 181)
        Me.ulbladvCCFraPdte.Name = "ulbladvCCFraPdte"
        Me.ulbladvCCFraPdte.Size = New System.Drawing.Size(352, 23)
        Me.ulbladvCCFraPdte.TabIndex = 168
        '
        'AdvCCFraPdte
        '
        Me.TryDataBinding(Me.AdvCCFraPdte, New System.Windows.Forms.Binding("Text", Me, "CCClientePdte", True))
        Me.AdvCCFraPdte.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCCFraPdte.EntityName = "PlanContable"
        Me.AdvCCFraPdte.Location = New System.Drawing.Point(172, 181)
        Me.AdvCCFraPdte.MaxLength = 10
        Me.AdvCCFraPdte.Name = "AdvCCFraPdte"
        Me.AdvCCFraPdte.PrimaryDataFields = "CCClientePdte"
        Me.AdvCCFraPdte.SecondaryDataFields = "IDCContable"
        Me.AdvCCFraPdte.Size = New System.Drawing.Size(100, 23)
        Me.AdvCCFraPdte.TabIndex = 6
        '
        'lblFraPdte
        '
        Me.lblFraPdte.Location = New System.Drawing.Point(55, 186)
        Me.lblFraPdte.Name = "lblFraPdte"
        Me.lblFraPdte.Size = New System.Drawing.Size(88, 13)
        Me.lblFraPdte.TabIndex = 166
        Me.lblFraPdte.Tag = ""
        Me.lblFraPdte.Text = "CC. Fra. Pdte."
        '
        'ulCCRetencion
        '
        Me.ulCCRetencion.Location = New System.Drawing.Point(276, 127)
        Me.ulCCRetencion.Name = "ulCCRetencion"
        Me.ulCCRetencion.Size = New System.Drawing.Size(352, 23)
        Me.ulCCRetencion.TabIndex = 165
        '
        'ulCCFianza
        '
        Me.ulCCFianza.Location = New System.Drawing.Point(276, 154)
        Me.ulCCFianza.Name = "ulCCFianza"
        Me.ulCCFianza.Size = New System.Drawing.Size(352, 23)
        Me.ulCCFianza.TabIndex = 164
        '
        'AdvCCRetencion
        '
        Me.AdvCCRetencion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCContable", Me.ulCCRetencion)})
        Me.TryDataBinding(Me.AdvCCRetencion, New System.Windows.Forms.Binding("Text", Me, "CCRetencion", True))
        Me.AdvCCRetencion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCCRetencion.EntityName = "PlanContable"
        Me.AdvCCRetencion.Location = New System.Drawing.Point(172, 127)
        Me.AdvCCRetencion.MaxLength = 10
        Me.AdvCCRetencion.Name = "AdvCCRetencion"
        Me.AdvCCRetencion.PrimaryDataFields = "CCRetencion"
        Me.AdvCCRetencion.SecondaryDataFields = "IDCContable"
        Me.AdvCCRetencion.Size = New System.Drawing.Size(100, 23)
        Me.AdvCCRetencion.TabIndex = 4
        '
        'lblCCECliente
        '
        Me.lblCCECliente.Location = New System.Drawing.Point(55, 27)
        Me.lblCCECliente.Name = "lblCCECliente"
        Me.lblCCECliente.Size = New System.Drawing.Size(118, 13)
        Me.lblCCECliente.TabIndex = 162
        Me.lblCCECliente.Tag = "IdRec=4683;"
        Me.lblCCECliente.Text = "CC. Efectos Cliente"
        '
        'AdvCCFianza
        '
        Me.AdvCCFianza.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCContable", Me.ulCCFianza)})
        Me.TryDataBinding(Me.AdvCCFianza, New System.Windows.Forms.Binding("Text", Me, "CCFianza", True))
        Me.AdvCCFianza.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCCFianza.EntityName = "PlanContable"
        Me.AdvCCFianza.Location = New System.Drawing.Point(172, 154)
        Me.AdvCCFianza.MaxLength = 10
        Me.AdvCCFianza.Name = "AdvCCFianza"
        Me.AdvCCFianza.PrimaryDataFields = "CCFianza"
        Me.AdvCCFianza.SecondaryDataFields = "IDCContable"
        Me.AdvCCFianza.Size = New System.Drawing.Size(100, 23)
        Me.AdvCCFianza.TabIndex = 5
        '
        'lblCCAnticipo
        '
        Me.lblCCAnticipo.Location = New System.Drawing.Point(55, 105)
        Me.lblCCAnticipo.Name = "lblCCAnticipo"
        Me.lblCCAnticipo.Size = New System.Drawing.Size(78, 13)
        Me.lblCCAnticipo.TabIndex = 160
        Me.lblCCAnticipo.Tag = ""
        Me.lblCCAnticipo.Text = "CC. Anticipo"
        '
        'ulCCAnticipo
        '
        Me.ulCCAnticipo.Location = New System.Drawing.Point(276, 100)
        Me.ulCCAnticipo.Name = "ulCCAnticipo"
        Me.ulCCAnticipo.Size = New System.Drawing.Size(352, 23)
        Me.ulCCAnticipo.TabIndex = 161
        '
        'AdvCCAnticipo
        '
        Me.AdvCCAnticipo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCContable", Me.ulCCAnticipo)})
        Me.TryDataBinding(Me.AdvCCAnticipo, New System.Windows.Forms.Binding("Text", Me, "CCAnticipo", True))
        Me.AdvCCAnticipo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCCAnticipo.EntityName = "PlanContable"
        Me.AdvCCAnticipo.Location = New System.Drawing.Point(172, 100)
        Me.AdvCCAnticipo.MaxLength = 10
        Me.AdvCCAnticipo.Name = "AdvCCAnticipo"
        Me.AdvCCAnticipo.PrimaryDataFields = "CCAnticipo"
        Me.AdvCCAnticipo.SecondaryDataFields = "IDCContable"
        Me.AdvCCAnticipo.Size = New System.Drawing.Size(100, 23)
        Me.AdvCCAnticipo.TabIndex = 3
        '
        'lblCCEGestionCobros
        '
        Me.lblCCEGestionCobros.Location = New System.Drawing.Point(55, 53)
        Me.lblCCEGestionCobros.Name = "lblCCEGestionCobros"
        Me.lblCCEGestionCobros.Size = New System.Drawing.Size(166, 13)
        Me.lblCCEGestionCobros.TabIndex = 164
        Me.lblCCEGestionCobros.Tag = "IdRec=4684;"
        Me.lblCCEGestionCobros.Text = "CC. Efectos Gestión Cobros"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(55, 132)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(89, 13)
        Me.Label11.TabIndex = 149
        Me.Label11.Tag = ""
        Me.Label11.Text = "CC. Retención"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(55, 158)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(69, 13)
        Me.Label10.TabIndex = 148
        Me.Label10.Tag = ""
        Me.Label10.Text = "CC. Fianza"
        '
        'TabPagePicBancos
        '
        Me.TabPagePicBancos.Controls.Add(Me.jngBancos)
        Me.TabPagePicBancos.Key = "Bancos"
        Me.TabPagePicBancos.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicBancos.Name = "TabPagePicBancos"
        Me.TabPagePicBancos.Size = New System.Drawing.Size(702, 309)
        Me.TabPagePicBancos.TabStop = True
        Me.TabPagePicBancos.Text = "Bancos"
        '
        'jngBancos
        '
        Me.jngBancos.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDBanco", "Banco", "IDBanco", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescBanco", "DescBanco")}), CType(Nothing, String))})
        jngBancos_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("jngBancos_DesignTimeLayout_Reference_0.Instance"), Object)
        jngBancos_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {jngBancos_DesignTimeLayout_Reference_0})
        jngBancos_DesignTimeLayout.LayoutString = resources.GetString("jngBancos_DesignTimeLayout.LayoutString")
        Me.jngBancos.DesignTimeLayout = jngBancos_DesignTimeLayout
        Me.jngBancos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngBancos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngBancos.EntityName = "ClienteBanco"
        Me.jngBancos.FrozenColumns = 1
        Me.jngBancos.Location = New System.Drawing.Point(0, 0)
        Me.jngBancos.Name = "jngBancos"
        Me.jngBancos.PrimaryDataFields = "IDCliente"
        Me.jngBancos.SecondaryDataFields = "IDCliente"
        Me.jngBancos.Size = New System.Drawing.Size(702, 309)
        Me.jngBancos.TabIndex = 57
        Me.jngBancos.Tag = "IdRec=8129:8307:5898:6176:4606:4608:4609:4614:4411:4415:4612:4698:4699:;"
        Me.jngBancos.ViewName = "vfrmMntoClienteBanco"
        '
        'TabPagePicEnvios
        '
        Me.TabPagePicEnvios.Controls.Add(Me.FrmCalidad)
        Me.TabPagePicEnvios.Controls.Add(Me.FrmAlbaran)
        Me.TabPagePicEnvios.Controls.Add(Me.fraEtiquetas)
        Me.TabPagePicEnvios.Controls.Add(Me.fraEnviosGeneral)
        Me.TabPagePicEnvios.Key = "Envios"
        Me.TabPagePicEnvios.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicEnvios.Name = "TabPagePicEnvios"
        Me.TabPagePicEnvios.Size = New System.Drawing.Size(702, 309)
        Me.TabPagePicEnvios.TabStop = True
        Me.TabPagePicEnvios.Text = "Envíos"
        '
        'FrmCalidad
        '
        Me.FrmCalidad.Controls.Add(Me.fwiCertificadoCalidad)
        Me.FrmCalidad.Controls.Add(Me.lblFwIMargenAdelanto)
        Me.FrmCalidad.Controls.Add(Me.FwIMargenAdelanto)
        Me.FrmCalidad.Controls.Add(Me.lblFwIMargenRetraso)
        Me.FrmCalidad.Controls.Add(Me.FwIMargenRetraso)
        Me.FrmCalidad.Location = New System.Drawing.Point(10, 147)
        Me.FrmCalidad.Name = "FrmCalidad"
        Me.FrmCalidad.Size = New System.Drawing.Size(350, 76)
        Me.FrmCalidad.TabIndex = 100
        Me.FrmCalidad.TabStop = False
        Me.FrmCalidad.Text = "Calidad"
        '
        'fwiCertificadoCalidad
        '
        Me.TryDataBinding(Me.fwiCertificadoCalidad, New System.Windows.Forms.Binding("BindableValue", Me, "CertificadoCalidad", True))
        Me.fwiCertificadoCalidad.Location = New System.Drawing.Point(10, 46)
        Me.fwiCertificadoCalidad.Name = "fwiCertificadoCalidad"
        Me.fwiCertificadoCalidad.Size = New System.Drawing.Size(127, 19)
        Me.fwiCertificadoCalidad.TabIndex = 2
        Me.fwiCertificadoCalidad.Text = "Certificado Calidad"
        '
        'lblFwIMargenAdelanto
        '
        Me.lblFwIMargenAdelanto.Location = New System.Drawing.Point(7, 21)
        Me.lblFwIMargenAdelanto.Name = "lblFwIMargenAdelanto"
        Me.lblFwIMargenAdelanto.Size = New System.Drawing.Size(103, 13)
        Me.lblFwIMargenAdelanto.TabIndex = 27
        Me.lblFwIMargenAdelanto.Text = "Margen Adelanto"
        '
        'FwIMargenAdelanto
        '
        Me.TryDataBinding(Me.FwIMargenAdelanto, New System.Windows.Forms.Binding("Text", Me, "MargenAdelanto", True))
        Me.FwIMargenAdelanto.DisabledBackColor = System.Drawing.Color.White
        Me.FwIMargenAdelanto.Location = New System.Drawing.Point(110, 19)
        Me.FwIMargenAdelanto.MaxLength = 15
        Me.FwIMargenAdelanto.Name = "FwIMargenAdelanto"
        Me.FwIMargenAdelanto.Size = New System.Drawing.Size(53, 21)
        Me.FwIMargenAdelanto.TabIndex = 0
        '
        'lblFwIMargenRetraso
        '
        Me.lblFwIMargenRetraso.Location = New System.Drawing.Point(182, 21)
        Me.lblFwIMargenRetraso.Name = "lblFwIMargenRetraso"
        Me.lblFwIMargenRetraso.Size = New System.Drawing.Size(97, 13)
        Me.lblFwIMargenRetraso.TabIndex = 0
        Me.lblFwIMargenRetraso.Text = "Margen Retraso"
        '
        'FwIMargenRetraso
        '
        Me.TryDataBinding(Me.FwIMargenRetraso, New System.Windows.Forms.Binding("Text", Me, "MargenRetraso", True))
        Me.FwIMargenRetraso.DisabledBackColor = System.Drawing.Color.White
        Me.FwIMargenRetraso.Location = New System.Drawing.Point(282, 19)
        Me.FwIMargenRetraso.MaxLength = 15
        Me.FwIMargenRetraso.Name = "FwIMargenRetraso"
        Me.FwIMargenRetraso.Size = New System.Drawing.Size(56, 21)
        Me.FwIMargenRetraso.TabIndex = 1
        '
        'FrmAlbaran
        '
        Me.FrmAlbaran.Controls.Add(Me.ULblDescUDExpedicion)
        Me.FrmAlbaran.Controls.Add(Me.AdvIDUDExpedicion)
        Me.FrmAlbaran.Controls.Add(Me.LblUDExpedicion)
        Me.FrmAlbaran.Controls.Add(Me.lblfwiAlmacenContenedor)
        Me.FrmAlbaran.Controls.Add(Me.lblcfwiAlmacenContenedor)
        Me.FrmAlbaran.Controls.Add(Me.lblNumCopiasAlbaran)
        Me.FrmAlbaran.Controls.Add(Me.fwiAlmacenContenedor)
        Me.FrmAlbaran.Controls.Add(Me.txtNumCopiasAlbaran)
        Me.FrmAlbaran.Controls.Add(Me.fwiAlbaranValorado)
        Me.FrmAlbaran.Location = New System.Drawing.Point(368, 147)
        Me.FrmAlbaran.Name = "FrmAlbaran"
        Me.FrmAlbaran.Size = New System.Drawing.Size(332, 112)
        Me.FrmAlbaran.TabIndex = 101
        Me.FrmAlbaran.TabStop = False
        Me.FrmAlbaran.Text = "Albarán"
        '
        'ULblDescUDExpedicion
        '
        Me.TryDataBinding(Me.ULblDescUDExpedicion, New System.Windows.Forms.Binding("Text", Me.AdvIDUDExpedicion, "DescUDMedida", True))
        Me.ULblDescUDExpedicion.Location = New System.Drawing.Point(215, 75)
        Me.ULblDescUDExpedicion.Name = "ULblDescUDExpedicion"
        Me.ULblDescUDExpedicion.Size = New System.Drawing.Size(102, 21)
        Me.ULblDescUDExpedicion.TabIndex = 118
        '
        'AdvIDUDExpedicion
        '
        Me.AdvIDUDExpedicion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescUDMedida", Me.ULblDescUDExpedicion)})
        Me.TryDataBinding(Me.AdvIDUDExpedicion, New System.Windows.Forms.Binding("Value", Me, "IDUDExpedicion", True))
        Me.AdvIDUDExpedicion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDUDExpedicion.EntityName = "UDMedida"
        Me.AdvIDUDExpedicion.Location = New System.Drawing.Point(141, 74)
        Me.AdvIDUDExpedicion.Name = "AdvIDUDExpedicion"
        Me.AdvIDUDExpedicion.PrimaryDataFields = "IDUDExpedicion"
        Me.AdvIDUDExpedicion.SecondaryDataFields = "IDUDMedida"
        Me.AdvIDUDExpedicion.Size = New System.Drawing.Size(73, 23)
        Me.AdvIDUDExpedicion.TabIndex = 117
        '
        'LblUDExpedicion
        '
        Me.LblUDExpedicion.Location = New System.Drawing.Point(14, 79)
        Me.LblUDExpedicion.Name = "LblUDExpedicion"
        Me.LblUDExpedicion.Size = New System.Drawing.Size(93, 13)
        Me.LblUDExpedicion.TabIndex = 116
        Me.LblUDExpedicion.Text = "UD. Expedición"
        '
        'lblfwiAlmacenContenedor
        '
        Me.lblfwiAlmacenContenedor.Location = New System.Drawing.Point(14, 50)
        Me.lblfwiAlmacenContenedor.Name = "lblfwiAlmacenContenedor"
        Me.lblfwiAlmacenContenedor.Size = New System.Drawing.Size(127, 13)
        Me.lblfwiAlmacenContenedor.TabIndex = 114
        Me.lblfwiAlmacenContenedor.Text = "Almacén Contenedor"
        '
        'lblcfwiAlmacenContenedor
        '
        Me.TryDataBinding(Me.lblcfwiAlmacenContenedor, New System.Windows.Forms.Binding("Text", Me.fwiAlmacenContenedor, "DescAlmacen", True))
        Me.lblcfwiAlmacenContenedor.Location = New System.Drawing.Point(215, 45)
        Me.lblcfwiAlmacenContenedor.Name = "lblcfwiAlmacenContenedor"
        Me.lblcfwiAlmacenContenedor.Size = New System.Drawing.Size(102, 21)
        Me.lblcfwiAlmacenContenedor.TabIndex = 115
        '
        'lblNumCopiasAlbaran
        '
        Me.lblNumCopiasAlbaran.Location = New System.Drawing.Point(14, 17)
        Me.lblNumCopiasAlbaran.Name = "lblNumCopiasAlbaran"
        Me.lblNumCopiasAlbaran.Size = New System.Drawing.Size(128, 13)
        Me.lblNumCopiasAlbaran.TabIndex = 0
        Me.lblNumCopiasAlbaran.Tag = "IdRec=7655;"
        Me.lblNumCopiasAlbaran.Text = "Núm. Copias Albaran"
        Me.lblNumCopiasAlbaran.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fwiAlmacenContenedor
        '
        Me.TryDataBinding(Me.fwiAlmacenContenedor, New System.Windows.Forms.Binding("Text", Me, "IDAlmacenContenedor", True))
        Me.fwiAlmacenContenedor.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAlmacenContenedor.EntityName = "Almacen"
        Me.fwiAlmacenContenedor.Location = New System.Drawing.Point(141, 45)
        Me.fwiAlmacenContenedor.MaxLength = 10
        Me.fwiAlmacenContenedor.Name = "fwiAlmacenContenedor"
        Me.fwiAlmacenContenedor.PrimaryDataFields = "IDAlmacenContenedor"
        Me.fwiAlmacenContenedor.SecondaryDataFields = "IDAlmacen"
        Me.fwiAlmacenContenedor.Size = New System.Drawing.Size(72, 23)
        Me.fwiAlmacenContenedor.TabIndex = 2
        Me.fwiAlmacenContenedor.ViewName = "tbMaestroAlmacen"
        '
        'txtNumCopiasAlbaran
        '
        Me.TryDataBinding(Me.txtNumCopiasAlbaran, New System.Windows.Forms.Binding("Text", Me, "NumeroCopiasAlbaranes", True))
        Me.txtNumCopiasAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumCopiasAlbaran.Location = New System.Drawing.Point(142, 17)
        Me.txtNumCopiasAlbaran.MaxLength = 3
        Me.txtNumCopiasAlbaran.Name = "txtNumCopiasAlbaran"
        Me.txtNumCopiasAlbaran.Size = New System.Drawing.Size(24, 21)
        Me.txtNumCopiasAlbaran.TabIndex = 101
        '
        'fwiAlbaranValorado
        '
        Me.fwiAlbaranValorado.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.fwiAlbaranValorado, New System.Windows.Forms.Binding("BindableValue", Me, "AlbaranValorado", True))
        Me.fwiAlbaranValorado.Location = New System.Drawing.Point(188, 17)
        Me.fwiAlbaranValorado.Name = "fwiAlbaranValorado"
        Me.fwiAlbaranValorado.Size = New System.Drawing.Size(128, 19)
        Me.fwiAlbaranValorado.TabIndex = 1
        Me.fwiAlbaranValorado.Text = "Albarán Valorado"
        '
        'fraEtiquetas
        '
        Me.fraEtiquetas.Controls.Add(Me.lblfwiIDEtiquetaCaja)
        Me.fraEtiquetas.Controls.Add(Me.lblcfwiIDEtiquetaCaja)
        Me.fraEtiquetas.Controls.Add(Me.fwiIDEtiquetaCaja)
        Me.fraEtiquetas.Controls.Add(Me.lblfwiIDEtiquetaContenedor)
        Me.fraEtiquetas.Controls.Add(Me.lblcfwiIDEtiquetaContenedor)
        Me.fraEtiquetas.Controls.Add(Me.fwiIDEtiquetaContenedor)
        Me.fraEtiquetas.Controls.Add(Me.lblFwiContEtiquetas)
        Me.fraEtiquetas.Controls.Add(Me.FwiContEtiquetas)
        Me.fraEtiquetas.Location = New System.Drawing.Point(368, 6)
        Me.fraEtiquetas.Name = "fraEtiquetas"
        Me.fraEtiquetas.Size = New System.Drawing.Size(331, 135)
        Me.fraEtiquetas.TabIndex = 99
        Me.fraEtiquetas.TabStop = False
        Me.fraEtiquetas.Text = "Etiquetas"
        '
        'lblfwiIDEtiquetaCaja
        '
        Me.lblfwiIDEtiquetaCaja.Location = New System.Drawing.Point(14, 101)
        Me.lblfwiIDEtiquetaCaja.Name = "lblfwiIDEtiquetaCaja"
        Me.lblfwiIDEtiquetaCaja.Size = New System.Drawing.Size(63, 13)
        Me.lblfwiIDEtiquetaCaja.TabIndex = 0
        Me.lblfwiIDEtiquetaCaja.Text = "Etiq. Caja"
        '
        'lblcfwiIDEtiquetaCaja
        '
        Me.TryDataBinding(Me.lblcfwiIDEtiquetaCaja, New System.Windows.Forms.Binding("Text", Me.fwiIDEtiquetaCaja, "DescTipoEtiqueta", True))
        Me.lblcfwiIDEtiquetaCaja.Location = New System.Drawing.Point(215, 99)
        Me.lblcfwiIDEtiquetaCaja.Name = "lblcfwiIDEtiquetaCaja"
        Me.lblcfwiIDEtiquetaCaja.Size = New System.Drawing.Size(102, 21)
        Me.lblcfwiIDEtiquetaCaja.TabIndex = 1
        '
        'fwiIDEtiquetaCaja
        '
        Me.TryDataBinding(Me.fwiIDEtiquetaCaja, New System.Windows.Forms.Binding("Text", Me, "IDTipoEtiquetaCaja", True))
        Me.fwiIDEtiquetaCaja.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDEtiquetaCaja.EntityName = "TipoEtiqueta"
        Me.fwiIDEtiquetaCaja.Location = New System.Drawing.Point(141, 99)
        Me.fwiIDEtiquetaCaja.MaxLength = 25
        Me.fwiIDEtiquetaCaja.Name = "fwiIDEtiquetaCaja"
        Me.fwiIDEtiquetaCaja.PrimaryDataFields = "IDTipoEtiquetaCaja"
        Me.fwiIDEtiquetaCaja.SecondaryDataFields = "IDTipoEtiqueta"
        Me.fwiIDEtiquetaCaja.Size = New System.Drawing.Size(72, 23)
        Me.fwiIDEtiquetaCaja.TabIndex = 29
        Me.fwiIDEtiquetaCaja.ViewName = "tbMaestroTipoEtiqueta"
        '
        'lblfwiIDEtiquetaContenedor
        '
        Me.lblfwiIDEtiquetaContenedor.Location = New System.Drawing.Point(14, 62)
        Me.lblfwiIDEtiquetaContenedor.Name = "lblfwiIDEtiquetaContenedor"
        Me.lblfwiIDEtiquetaContenedor.Size = New System.Drawing.Size(103, 13)
    End Sub

End Class
