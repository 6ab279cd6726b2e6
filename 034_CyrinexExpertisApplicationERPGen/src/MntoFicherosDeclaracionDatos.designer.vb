Partial Public Class MntoFicherosDeclaracionDatos
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoFicherosDeclaracionDatos))
        Me.TbMain = New Cyrinex.Expertis.Engine.UI.Tab
        Me.UiIVADev = New Janus.Windows.UI.Tab.UITabPage
        Me.FlowPanelDevengado = New System.Windows.Forms.FlowLayoutPanel
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblBaseImponible = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCuota = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlDevOperIntraGrupo = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtIGCuotaSRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtIGCuotaRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtIGCuotaNOR = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtIGTipoSRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtIGTipoRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtIGTipoNOR = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtIGBISRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtIGBIRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtIGBINOR = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblOperacionIntragrupo = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlDevRegGenNoIntra = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtRGCuotaSRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtRGCuotaRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtRGCuotaNOR = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtRGTipoSRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtRGTipoRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtRGTipoNOR = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtRGBISRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtRGBIRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtRGBINOR = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblRegGen = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlDevAdqIntraAV = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NTxtAITipoSRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NTxtAITipoRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NTxtAITipoNOR = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NTxtAICuotaSRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NTxtAICuotaRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NTxtAICuotaNOR = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NTxtAIBISRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NTxtAIBIRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NTxtAIBINOR = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblAdqIntr = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlDevAdquicIntraBiz = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NTxtAINetoCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label22 = New Cyrinex.Expertis.Engine.UI.Label
        Me.NTxtAINetoBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.PnlDevAdquicIntra = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Label23 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtAIBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtAICuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.PnlOtrasOperISP = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtISPCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblOtrasOPer = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtISPBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.PnlDevRE = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtRECuotaSRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtRECuotaRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtRECuotaNOR = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtRETipoSRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtRETipoRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtRETipoNOR = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblRecEquiv = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtREBISRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtREBIRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtREBINOR = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.PnlDevModifIntraGrupo = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NTxtModiflGCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NTxtModifIGBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lbModBasGenOperIntra = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlDevModifBCAEAT = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NTxtModifByCCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblModifBaseCuotaAEAT = New Cyrinex.Expertis.Engine.UI.Label
        Me.NTxtModifByCBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.PnlDevModifBCBIZ = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NTxtModifByCGralCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblModifBaseCuotaGenBizkaia = New Cyrinex.Expertis.Engine.UI.Label
        Me.NTxtModifByCGralBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Panel39 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NTxtModifRGCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblModifBaseCuotaRGGuizAla = New Cyrinex.Expertis.Engine.UI.Label
        Me.NTxtModifRGBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NTxtModifBaseCuotaIBSAlava = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label40 = New Cyrinex.Expertis.Engine.UI.Label
        Me.NumericTextBox26 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Panel9 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtModifRECuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblModBasCuotRec = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtModifREBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Panel11 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NTxtCACuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtMod80 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblMod80 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel12 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalDev = New Cyrinex.Expertis.Engine.UI.Label
        Me.UiIVADed = New Janus.Windows.UI.Tab.UITabPage
        Me.FlowPanelDeducible = New System.Windows.Forms.FlowLayoutPanel
        Me.Panel4 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblBaseDed = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDCuota = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel13 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtRDIGCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NTxtDeducOIGCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtRDIGBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NumericTextBox2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblRDIG = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label24 = New Cyrinex.Expertis.Engine.UI.Label
        Me.NTxtOIGNetoCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtOIGInvCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NTxtOIGNetoBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtOIGCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label20 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtOIGInvBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtOIGCBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblOIGInv = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblOIGC = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel16 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NumericTextBox16 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NumericTextBox17 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label26 = New Cyrinex.Expertis.Engine.UI.Label
        Me.NTxtDeducOICuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NumericTextBox15 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label25 = New Cyrinex.Expertis.Engine.UI.Label
        Me.NTxtOINetoCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtOIInvCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NTxtOINetoBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtOICCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label21 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtOIInvBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtOICBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblOII = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblOIC = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel18 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NumericTextBox20 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NumericTextBox21 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label28 = New Cyrinex.Expertis.Engine.UI.Label
        Me.NumericTextBox18 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NumericTextBox19 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label27 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtIMCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtIMInvCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtIMBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtIMCCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblIM = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtIMInvBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtIMCBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblIMI = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIMC = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel21 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NumericTextBox24 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NumericTextBox25 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label30 = New Cyrinex.Expertis.Engine.UI.Label
        Me.NTxtDeducAICuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NumericTextBox23 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label29 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtDAICuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtAIInvCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtDAIBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtAICCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblAI = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtAIInvBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtAICBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblAII = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAIC = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel24 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtRDCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtRDBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblRD = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel25 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtAGP = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblAGP = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel26 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtRI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblRI = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel27 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblRegApl = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel28 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtDTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblDedTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlAdministracion390B = New Cyrinex.Expertis.Engine.UI.Panel
        Me.LblDevolDFB = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblIngresosDFB = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDiferencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCuotasCompAnt = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCuotaAtribBizkaia = New Cyrinex.Expertis.Engine.UI.Label
        Me.NumericTextBox29 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NumericTextBox35 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NumericTextBox36 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NumericTextBox37 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NumericTextBox38 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NumericTextBox39 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NumericTextBox40 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NumericTextBox9 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NumericTextBox12 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NumericTextBox13 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NumericTextBox14 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NumericTextBox22 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NumericTextBox28 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NumericTextBox8 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NumericTextBox7 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NumericTextBox6 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NumericTextBox5 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NumericTextBox4 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NumericTextBox3 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbTerritComun = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblRegCuotas = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDiferencia390B = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblPorcentaje = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblVolumenOperaciones = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblResultado = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblNavarra = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblBizkaia = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblGipuzkoa = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblAlava = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTerritComun = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblAdministracion = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel29 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtDDiferencia = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblDifDed = New Cyrinex.Expertis.Engine.UI.Label
        Me.UiInfAdicional = New Janus.Windows.UI.Tab.UITabPage
        Me.FlowPanelInfoAdic = New System.Windows.Forms.FlowLayoutPanel
        Me.Panel5 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblICuota = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel31 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NtbEntregasIntraBienesServicios = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label42 = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbEntregasIntraBienes = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label41 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtOpeInvPas2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtTotalEntregasExentas = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblOpeInvPas2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtOpeInvPas = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalEntregasExt = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtExportaciones = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblOpeInvPas = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtEntregasIntra = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblEntregasIntra = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblExportaciones = New Cyrinex.Expertis.Engine.UI.Label
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ntxtDedCritCajaCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtDevCritCajaCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtDedCriterioCajaBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblDedCriterioCaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtDevCriterioCajaBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblDevCriterioCaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIICuota = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIBase = New Cyrinex.Expertis.Engine.UI.Label
        Me.UiResultado = New Janus.Windows.UI.Tab.UITabPage
        Me.FlowPanelResultado = New System.Windows.Forms.FlowLayoutPanel
        Me.Panel6 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblRstCuota = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel36 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel37 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NumericTextBox27 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlAttribAEAT = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtPorcentajeEst = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label17 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtAtribuibleEst = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblAtribEstatal = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlAttribBizkaia = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtPorcentajeBiz = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label18 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtAtribuibleBiz = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblAtribBizkaia = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlAttribGuipuzkoa = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtPorcentajeGi = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label19 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtAtribuibleGi = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblAtribGuipuzkoa = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel3 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TextBox1 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label31 = New Cyrinex.Expertis.Engine.UI.Label
        Me.NTxtAtribuibleAlava = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label32 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel41 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtIVAImpDif = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblIVAImpDif = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlCuotasCompAEAT = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtCuotCompPerAntEst = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblAEAT = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlCuotasCompBizkaia = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtCuotCompPerAntBiz = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCuotBiz = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlCuotasCompGuipuzkoa = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtCuoCompPerAntGi = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCuotGuip = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel14 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtCuoCompPerAntAlava = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label33 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel45 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblExcl = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlResulAEAT = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtRstEst = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblRstAEAT = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlResulBizkaia = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtRstBiz = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblRstBiz = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlResulGuipuzkoa = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtRstGi = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblRstGui = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel15 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NTxtRstAlava = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label34 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel49 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblARed = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel50 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblRstAutoLiq = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel51 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NTxtResultadoLiquid = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel19 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NTxtTotalDeudaTrib = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label39 = New Cyrinex.Expertis.Engine.UI.Label
        Me.UiResumen = New Janus.Windows.UI.Tab.UITabPage
        Me.FlowPanelResumen = New System.Windows.Forms.FlowLayoutPanel
        Me.Panel7 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblRsmCuota = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlResumenAEAT = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtImpIngEst = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtImpDevEst = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImpIngEst = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtImpComEst = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImpDevEst = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpComEst = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlResumenBizkaia = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtImpIngBiz = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtImpDevBiz = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImpIngBiz = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtImpComBiz = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImpDevBiz = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpComBiz = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlResumenGuipuzkoa = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtImpIngGi = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtImpDevGi = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImpIngGui = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtImpCompGi = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImpDevGui = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpComGui = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlResumenAlava = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtImpIngAlava = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtImpDevAlava = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label35 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtImpCompAlava = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label36 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label37 = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlResumenSinActividad = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtSinActividad = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblSinActividad = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel17 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NumericTextBox10 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label38 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel10 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NumericTextBox11 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label16 = New Cyrinex.Expertis.Engine.UI.Label
        Me.UiInfAnul = New Janus.Windows.UI.Tab.UITabPage
        Me.FlowPanelInfoAnual = New System.Windows.Forms.FlowLayoutPanel
        Me.LblInfoMainAnual = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel63 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtInfAdic347 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblInfAdic347 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel64 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtInfAdicOperRegGral = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblInfAdicOperRegGral = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel65 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtInfADicOperRegCC = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblInfAdicOperRegCC = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel66 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtInfAdicExport = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblInfAdicExport = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel67 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtInfAdicOperExentas = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblInfAdicOperExentas = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel68 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtInfAdicOperNoSuj = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblInfAdicOperNoSuj = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel69 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblEntregaBienes = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel70 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblRegSimp = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel71 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblEntInmInv = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel72 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtInfAdicTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblInfAdicTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel62 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtInfAdicClaveIAE = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtInfADicEpigrafeIAE = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblEpigrafeIAE = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblClaveIAE = New Cyrinex.Expertis.Engine.UI.Label
        Me.UiInfAdicBizkaia = New Janus.Windows.UI.Tab.UITabPage
        Me.FlowPanelInfoAdicBiz = New System.Windows.Forms.FlowLayoutPanel
        Me.Panel8 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblInfAdBaseImponible = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIATipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIACuotaDeducible = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIACuotaSoportada = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlBizBC = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Label7 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtTotalDeducibleCompraCuotaDeducible = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtCompraCuotaDeducibleOtros = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtCompraCuotaDeducibleNOR = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtCompraCuotaDeducibleRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtTotalDeducibleCompraCuotaSoportada = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtCompraCuotaSoportadaOtros = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtCompraCuotaSoportadaNOR = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtCompraCuotaSoportadaRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtCompraCuotaDeducibleSRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtCompraCuotaSoportadaSRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NTxtTotalBIBC = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtCompBIOtros = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtCompBINOR = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtCompBIRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtCompBISRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCompBienCorr = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlBizGasto = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Label8 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label9 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtTotalDeducibleGastoCuotaDeducible = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtGastoCuotaDeducibleOtros = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtGastoCuotaDeducibleNOR = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtGastoCuotaDeducibleRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtTotalDeducibleGastoCuotaSoportada = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtGastoCuotaSoportadaOtros = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtGastoCuotaSoportadaNOR = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtGastoCuotaSoportadaRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtGastoCuotaDeducibleSRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtGastoCuotaSoportadaSRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtTotalDeducibleGastoBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label10 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label11 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtGastoBIOtros = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtGastoBINOR = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtGastoBIRED2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtGastoBIRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblGastos = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlBizBI = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Label12 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label13 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtTotalDeducibleInversionCuotaDeducible = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtInversionCuotaDeducibleOtros = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtInversionCuotaDeducibleNOR = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtInversionCuotaDeducibleRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtTotalDeducibleInversionCuotaSoportada = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtInversionCuotaSoportadaOtros = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtInversionCuotaSoportadaNOR = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtInversionCuotaSoportadaRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtInversionCuotaDeducibleSRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtInversionCuotaSoportadaSRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtTotalDeducibleInversionBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label14 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label15 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtInversionBIOtros = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtInversionBINOR = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtInversionBIRED2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtInversionBIRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblBienesInv = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel76 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtTotalDeducible = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtTotalDeducibleCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtTotalDeducibleBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FrmActions = New Janus.Windows.UI.CommandBars.UICommand("FrmActions")
        Me.FrmActions1 = New Janus.Windows.UI.CommandBars.UICommand("FrmActions")
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.TbMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbMain.SuspendLayout()
        Me.UiIVADev.SuspendLayout()
        Me.FlowPanelDevengado.SuspendLayout()
        Me.Panel1.suspendlayout()
        Me.PnlDevOperIntraGrupo.suspendlayout()
        Me.PnlDevRegGenNoIntra.suspendlayout()
        Me.PnlDevAdqIntraAV.suspendlayout()
        Me.PnlDevAdquicIntraBiz.suspendlayout()
        Me.PnlDevAdquicIntra.suspendlayout()
        Me.PnlOtrasOperISP.suspendlayout()
        Me.PnlDevRE.suspendlayout()
        Me.PnlDevModifIntraGrupo.suspendlayout()
        Me.PnlDevModifBCAEAT.suspendlayout()
        Me.PnlDevModifBCBIZ.suspendlayout()
        Me.Panel39.suspendlayout()
        Me.Panel2.suspendlayout()
        Me.Panel9.suspendlayout()
        Me.Panel11.suspendlayout()
        Me.Panel12.suspendlayout()
        Me.UiIVADed.SuspendLayout()
        Me.FlowPanelDeducible.SuspendLayout()
        Me.Panel4.suspendlayout()
        Me.Panel13.suspendlayout()
        Me.Panel16.suspendlayout()
        Me.Panel18.suspendlayout()
        Me.Panel21.suspendlayout()
        Me.Panel24.suspendlayout()
        Me.Panel25.suspendlayout()
        Me.Panel26.suspendlayout()
        Me.Panel27.suspendlayout()
        Me.Panel28.suspendlayout()
        Me.PnlAdministracion390B.suspendlayout()
        Me.Panel29.suspendlayout()
        Me.UiInfAdicional.SuspendLayout()
        Me.FlowPanelInfoAdic.SuspendLayout()
        Me.Panel5.suspendlayout()
        Me.Panel31.suspendlayout()
        Me.Frame1.SuspendLayout()
        Me.UiResultado.SuspendLayout()
        Me.FlowPanelResultado.SuspendLayout()
        Me.Panel6.suspendlayout()
        Me.Panel36.suspendlayout()
        Me.Panel37.suspendlayout()
        Me.PnlAttribAEAT.suspendlayout()
        Me.PnlAttribBizkaia.suspendlayout()
        Me.PnlAttribGuipuzkoa.suspendlayout()
        Me.Panel3.suspendlayout()
        Me.Panel41.suspendlayout()
        Me.PnlCuotasCompAEAT.suspendlayout()
        Me.PnlCuotasCompBizkaia.suspendlayout()
        Me.PnlCuotasCompGuipuzkoa.suspendlayout()
        Me.Panel14.suspendlayout()
        Me.Panel45.suspendlayout()
        Me.PnlResulAEAT.suspendlayout()
        Me.PnlResulBizkaia.suspendlayout()
        Me.PnlResulGuipuzkoa.suspendlayout()
        Me.Panel15.suspendlayout()
        Me.Panel49.suspendlayout()
        Me.Panel50.suspendlayout()
        Me.Panel51.suspendlayout()
        Me.Panel19.suspendlayout()
        Me.UiResumen.SuspendLayout()
        Me.FlowPanelResumen.SuspendLayout()
        Me.Panel7.suspendlayout()
        Me.PnlResumenAEAT.suspendlayout()
        Me.PnlResumenBizkaia.suspendlayout()
        Me.PnlResumenGuipuzkoa.suspendlayout()
        Me.PnlResumenAlava.suspendlayout()
        Me.PnlResumenSinActividad.suspendlayout()
        Me.Panel17.suspendlayout()
        Me.Panel10.suspendlayout()
        Me.UiInfAnul.SuspendLayout()
        Me.FlowPanelInfoAnual.SuspendLayout()
        Me.Panel63.suspendlayout()
        Me.Panel64.suspendlayout()
        Me.Panel65.suspendlayout()
        Me.Panel66.suspendlayout()
        Me.Panel67.suspendlayout()
        Me.Panel68.suspendlayout()
        Me.Panel69.suspendlayout()
        Me.Panel70.suspendlayout()
        Me.Panel71.suspendlayout()
        Me.Panel72.suspendlayout()
        Me.Panel62.suspendlayout()
        Me.UiInfAdicBizkaia.SuspendLayout()
        Me.FlowPanelInfoAdicBiz.SuspendLayout()
        Me.Panel8.suspendlayout()
        Me.PnlBizBC.suspendlayout()
        Me.PnlBizGasto.suspendlayout()
        Me.PnlBizBI.suspendlayout()
        Me.Panel76.suspendlayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.FrmActions1})
        Me.ToolBar.Size = New System.Drawing.Size(747, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.FrmActions})
        '
        'GoFirst
        '
        Me.GoFirst.Icon = CType(resources.GetObject("GoFirst.Icon"), System.Drawing.Icon)
        '
        'GoPrevious
        '
        Me.GoPrevious.Icon = CType(resources.GetObject("GoPrevious.Icon"), System.Drawing.Icon)
        '
        'GoNext
        '
        Me.GoNext.Icon = CType(resources.GetObject("GoNext.Icon"), System.Drawing.Icon)
        '
        'Delete
        '
        Me.Delete.Icon = CType(resources.GetObject("Delete.Icon"), System.Drawing.Icon)
        Me.Delete.Text = ""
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
        'Print
        '
        Me.Print.Icon = CType(resources.GetObject("Print.Icon"), System.Drawing.Icon)
        Me.Print.Text = ""
        '
        'Search
        '
        Me.Search.Icon = CType(resources.GetObject("Search.Icon"), System.Drawing.Icon)
        Me.Search.Text = ""
        '
        'GoLast
        '
        Me.GoLast.Icon = CType(resources.GetObject("GoLast.Icon"), System.Drawing.Icon)
        '
        'Find
        '
        Me.Find.Icon = CType(resources.GetObject("Find.Icon"), System.Drawing.Icon)
        Me.Find.Text = ""
        '
        'NewRow
        '
        Me.NewRow.Icon = CType(resources.GetObject("NewRow.Icon"), System.Drawing.Icon)
        Me.NewRow.Text = ""
        '
        'Requery
        '
        Me.Requery.Icon = CType(resources.GetObject("Requery.Icon"), System.Drawing.Icon)
        Me.Requery.Text = ""
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TbMain)
        Me.MainPanel.Size = New System.Drawing.Size(840, 862)
        '
        'TbMain
        '
        Me.TbMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TbMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbMain.Location = New System.Drawing.Point(0, 0)
        Me.TbMain.Name = "TbMain"
        Me.TbMain.Size = New System.Drawing.Size(840, 862)
        Me.TbMain.TabIndex = 0
        Me.TbMain.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiIVADev, Me.UiIVADed, Me.UiInfAdicional, Me.UiResultado, Me.UiResumen, Me.UiInfAnul, Me.UiInfAdicBizkaia})
        Me.TbMain.UseThemes = True
        '
        'UiIVADev
        '
        Me.UiIVADev.Controls.Add(Me.FlowPanelDevengado)
        Me.UiIVADev.Key = "UITbIVADev"
        Me.UiIVADev.Location = New System.Drawing.Point(1, 21)
        Me.UiIVADev.Name = "UiIVADev"
        Me.UiIVADev.Size = New System.Drawing.Size(838, 840)
        Me.UiIVADev.TabStop = True
        Me.UiIVADev.Tag = "303,303B,303A,320G,322,322B,322G"
        Me.UiIVADev.Text = "IVA devengado"
        '
        'FlowPanelDevengado
        '
        Me.FlowPanelDevengado.Controls.Add(Me.Panel1)
        Me.FlowPanelDevengado.Controls.Add(Me.PnlDevOperIntraGrupo)
        Me.FlowPanelDevengado.Controls.Add(Me.PnlDevRegGenNoIntra)
        Me.FlowPanelDevengado.Controls.Add(Me.PnlDevAdqIntraAV)
        Me.FlowPanelDevengado.Controls.Add(Me.PnlDevAdquicIntraBiz)
        Me.FlowPanelDevengado.Controls.Add(Me.PnlDevAdquicIntra)
        Me.FlowPanelDevengado.Controls.Add(Me.PnlOtrasOperISP)
        Me.FlowPanelDevengado.Controls.Add(Me.PnlDevRE)
        Me.FlowPanelDevengado.Controls.Add(Me.PnlDevModifIntraGrupo)
        Me.FlowPanelDevengado.Controls.Add(Me.PnlDevModifBCAEAT)
        Me.FlowPanelDevengado.Controls.Add(Me.PnlDevModifBCBIZ)
        Me.FlowPanelDevengado.Controls.Add(Me.Panel39)
        Me.FlowPanelDevengado.Controls.Add(Me.Panel2)
        Me.FlowPanelDevengado.Controls.Add(Me.Panel9)
        Me.FlowPanelDevengado.Controls.Add(Me.Panel11)
        Me.FlowPanelDevengado.Controls.Add(Me.Panel12)
        Me.FlowPanelDevengado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowPanelDevengado.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowPanelDevengado.Location = New System.Drawing.Point(0, 0)
        Me.FlowPanelDevengado.Name = "FlowPanelDevengado"
        Me.FlowPanelDevengado.Size = New System.Drawing.Size(838, 840)
        Me.FlowPanelDevengado.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblBaseImponible)
        Me.Panel1.Controls.Add(Me.lblTipo)
        Me.Panel1.Controls.Add(Me.lblCuota)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(806, 21)
        Me.Panel1.TabIndex = 15
        '
        'lblBaseImponible
        '
        Me.lblBaseImponible.Location = New System.Drawing.Point(447, 4)
        Me.lblBaseImponible.Name = "lblBaseImponible"
        Me.lblBaseImponible.Size = New System.Drawing.Size(96, 13)
        Me.lblBaseImponible.TabIndex = 1
        Me.lblBaseImponible.Text = "Base Imponible"
        '
        'lblTipo
        '
        Me.lblTipo.Location = New System.Drawing.Point(624, 4)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(47, 13)
        Me.lblTipo.TabIndex = 2
        Me.lblTipo.Text = "Tipo %"
        '
        'lblCuota
        '
        Me.lblCuota.Location = New System.Drawing.Point(751, 4)
        Me.lblCuota.Name = "lblCuota"
        Me.lblCuota.Size = New System.Drawing.Size(41, 13)
        Me.lblCuota.TabIndex = 3
        Me.lblCuota.Text = "Cuota"
        '
        'PnlDevOperIntraGrupo
        '
        Me.PnlDevOperIntraGrupo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlDevOperIntraGrupo.Controls.Add(Me.ntxtIGCuotaSRED)
        Me.PnlDevOperIntraGrupo.Controls.Add(Me.ntxtIGCuotaRED)
        Me.PnlDevOperIntraGrupo.Controls.Add(Me.ntxtIGCuotaNOR)
        Me.PnlDevOperIntraGrupo.Controls.Add(Me.ntxtIGTipoSRED)
        Me.PnlDevOperIntraGrupo.Controls.Add(Me.ntxtIGTipoRED)
        Me.PnlDevOperIntraGrupo.Controls.Add(Me.ntxtIGTipoNOR)
        Me.PnlDevOperIntraGrupo.Controls.Add(Me.ntxtIGBISRED)
        Me.PnlDevOperIntraGrupo.Controls.Add(Me.ntxtIGBIRED)
        Me.PnlDevOperIntraGrupo.Controls.Add(Me.ntxtIGBINOR)
        Me.PnlDevOperIntraGrupo.Controls.Add(Me.lblOperacionIntragrupo)
        Me.PnlDevOperIntraGrupo.Location = New System.Drawing.Point(3, 30)
        Me.PnlDevOperIntraGrupo.Name = "PnlDevOperIntraGrupo"
        Me.PnlDevOperIntraGrupo.Size = New System.Drawing.Size(804, 87)
        Me.PnlDevOperIntraGrupo.TabIndex = 0
        Me.PnlDevOperIntraGrupo.Tag = "322,322B,322G"
        Me.PnlDevOperIntraGrupo.Visible = False
        '
        'ntxtIGCuotaSRED
        '
        Me.TryDataBinding(Me.ntxtIGCuotaSRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_IGCuotaSRED", True))
        Me.ntxtIGCuotaSRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIGCuotaSRED.Location = New System.Drawing.Point(691, 60)
        Me.ntxtIGCuotaSRED.Name = "ntxtIGCuotaSRED"
        Me.ntxtIGCuotaSRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIGCuotaSRED.TabIndex = 8
        Me.ntxtIGCuotaSRED.Tag = "CuotaDevengada"
        '
        'ntxtIGCuotaRED
        '
        Me.TryDataBinding(Me.ntxtIGCuotaRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_IGCuotaRED", True))
        Me.ntxtIGCuotaRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIGCuotaRED.Location = New System.Drawing.Point(691, 33)
        Me.ntxtIGCuotaRED.Name = "ntxtIGCuotaRED"
        Me.ntxtIGCuotaRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIGCuotaRED.TabIndex = 5
        Me.ntxtIGCuotaRED.Tag = "CuotaDevengada"
        '
        'ntxtIGCuotaNOR
        '
        Me.TryDataBinding(Me.ntxtIGCuotaNOR, New System.Windows.Forms.Binding("Text", Me, "Devengado_IGCuotaNOR", True))
        Me.ntxtIGCuotaNOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIGCuotaNOR.Location = New System.Drawing.Point(691, 6)
        Me.ntxtIGCuotaNOR.Name = "ntxtIGCuotaNOR"
        Me.ntxtIGCuotaNOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIGCuotaNOR.TabIndex = 2
        Me.ntxtIGCuotaNOR.Tag = "CuotaDevengada"
        '
        'ntxtIGTipoSRED
        '
        Me.TryDataBinding(Me.ntxtIGTipoSRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_IGTipoSRED", True))
        Me.ntxtIGTipoSRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIGTipoSRED.Enabled = False
        Me.ntxtIGTipoSRED.Location = New System.Drawing.Point(569, 60)
        Me.ntxtIGTipoSRED.Name = "ntxtIGTipoSRED"
        Me.ntxtIGTipoSRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIGTipoSRED.TabIndex = 7
        '
        'ntxtIGTipoRED
        '
        Me.TryDataBinding(Me.ntxtIGTipoRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_IGTipoRED", True))
        Me.ntxtIGTipoRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIGTipoRED.Enabled = False
        Me.ntxtIGTipoRED.Location = New System.Drawing.Point(569, 33)
        Me.ntxtIGTipoRED.Name = "ntxtIGTipoRED"
        Me.ntxtIGTipoRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIGTipoRED.TabIndex = 4
        '
        'ntxtIGTipoNOR
        '
        Me.TryDataBinding(Me.ntxtIGTipoNOR, New System.Windows.Forms.Binding("Text", Me, "Devengado_IGTipoNOR", True))
        Me.ntxtIGTipoNOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIGTipoNOR.Enabled = False
        Me.ntxtIGTipoNOR.Location = New System.Drawing.Point(569, 6)
        Me.ntxtIGTipoNOR.Name = "ntxtIGTipoNOR"
        Me.ntxtIGTipoNOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIGTipoNOR.TabIndex = 1
        '
        'ntxtIGBISRED
        '
        Me.TryDataBinding(Me.ntxtIGBISRED, New System.Windows.Forms.Binding("Text", Me, "Devengado_IGBISRED", True))
        Me.ntxtIGBISRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIGBISRED.Location = New System.Drawing.Point(447, 60)
        Me.ntxtIGBISRED.Name = "ntxtIGBISRED"
        Me.ntxtIGBISRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIGBISRED.TabIndex = 6
        '
        'ntxtIGBIRED
        '
        Me.TryDataBinding(Me.ntxtIGBIRED, New System.Windows.Forms.Binding("Text", Me, "IGBIRED", True))
        Me.ntxtIGBIRED.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIGBIRED.Location = New System.Drawing.Point(447, 33)
        Me.ntxtIGBIRED.Name = "ntxtIGBIRED"
        Me.ntxtIGBIRED.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIGBIRED.TabIndex = 3
        '
        'ntxtIGBINOR
        '
        Me.TryDataBinding(Me.ntxtIGBINOR, New System.Windows.Forms.Binding("Text", Me, "Devengado_IGBINOR", True))
        Me.ntxtIGBINOR.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtIGBINOR.Location = New System.Drawing.Point(447, 6)
        Me.ntxtIGBINOR.Name = "ntxtIGBINOR"
        Me.ntxtIGBINOR.Size = New System.Drawing.Size(100, 21)
        Me.ntxtIGBINOR.TabIndex = 0
        '
        'lblOperacionIntragrupo
        '
        Me.lblOperacionIntragrupo.Location = New System.Drawing.Point(3, 37)
        Me.lblOperacionIntragrupo.Name = "lblOperacionIntragrupo"
        Me.lblOperacionIntragrupo.Size = New System.Drawing.Size(141, 13)
        Me.lblOperacionIntragrupo.TabIndex = 2
        Me.lblOperacionIntragrupo.Text = "Operaciones intragrupo"
        '
        'PnlDevRegGenNoIntra
        '
        Me.PnlDevRegGenNoIntra.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlDevRegGenNoIntra.Controls.Add(Me.ntxtRGCuotaSRED)
        Me.PnlDevRegGenNoIntra.Controls.Add(Me.ntxtRGCuotaRED)
        Me.PnlDevRegGenNoIntra.Controls.Add(Me.ntxtRGCuotaNOR)
        Me.PnlDevRegGenNoIntra.Controls.Add(Me.ntxtRGTipoSRED)
        Me.PnlDevRegGenNoIntra.Controls.Add(Me.ntxtRGTipoRED)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
        Me.InitializeComponentPart8()

    End Sub

End Class
