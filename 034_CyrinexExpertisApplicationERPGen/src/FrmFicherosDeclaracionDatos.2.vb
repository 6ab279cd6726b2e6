Partial Public Class FrmFicherosDeclaracionDatos
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'NOTA: el Soporte requerido por el Diseñador de Windows Forms
    'Se puede modificar usando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Tab1 = New Cyrinex.Expertis.Engine.UI.Tab
        Me.UiIVADev = New Janus.Windows.UI.Tab.UITabPage
        Me.Panel44 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Label23 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtAIBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtAICuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Panel43 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NTxtAINetoCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label22 = New Cyrinex.Expertis.Engine.UI.Label
        Me.NTxtAINetoBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Panel39 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NTxtModifRGCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblModifBaseCuotaRGGuizAla = New Cyrinex.Expertis.Engine.UI.Label
        Me.NTxtModifRGBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Panel38 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NTxtModifByCGralCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblModifBaseCuotaGenBizkaia = New Cyrinex.Expertis.Engine.UI.Label
        Me.NTxtModifByCGralBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Panel7 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NTxtModifByCCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblModifBaseCuotaAEAT = New Cyrinex.Expertis.Engine.UI.Label
        Me.NTxtModifByCBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCuota = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel12 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalDev = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel11 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NTxtCACuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtMod80 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblMod80 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel10 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NTxtModiflGCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NTxtModifIGBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lbModBasGenOperIntra = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel9 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtModifRECuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblModBasCuotRec = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtModifREBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Panel8 = New Cyrinex.Expertis.Engine.UI.Panel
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
        Me.Panel6 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtISPCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblOtrasOPer = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtISPBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Panel5 = New Cyrinex.Expertis.Engine.UI.Panel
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
        Me.Panel4 = New Cyrinex.Expertis.Engine.UI.Panel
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
        Me.Panel3 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtModifIGCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtModifGBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblModBasesCuot = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel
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
        Me.lblBaseImponible = New Cyrinex.Expertis.Engine.UI.Label
        Me.UiIVADed = New Janus.Windows.UI.Tab.UITabPage
        Me.Panel42 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NTxtOINetoCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NTxtOINetoBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label21 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel40 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NTxtOIGNetoCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NTxtOIGNetoBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label20 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDCuota = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel29 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtDDiferencia = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblDifDed = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel28 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtDTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblDedTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel27 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NumericTextBox3 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblRegApl = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel26 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtRI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblRI = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel25 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtAGP = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblAGP = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel24 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtRDCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtRDBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblRD = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel23 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtDAICuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtDAIBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblAI = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel22 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtAIInvCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtAIInvBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblAII = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel21 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtAICCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtAICBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblAIC = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel20 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtIMCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtIMBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblIM = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel19 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtIMInvCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtIMInvBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblIMI = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel18 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtIMCCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtIMCBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblIMC = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel17 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtOIInvCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtOIInvBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblOII = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel16 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtOICCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtOICBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblOIC = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel15 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtRDIGCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtRDIGBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblRDIG = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel14 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtOIGInvCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtOIGInvBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblOIGInv = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel13 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtOIGCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtOIGCBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblOIGC = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblBaseDed = New Cyrinex.Expertis.Engine.UI.Label
        Me.UiInfAdicional = New Janus.Windows.UI.Tab.UITabPage
        Me.Panel35 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtOpeInvPas2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblOpeInvPas2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel34 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtTotalEntregasExentas = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalEntregasExt = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel33 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtOpeInvPas = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblOpeInvPas = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel32 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtExportaciones = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblExportaciones = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel31 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtEntregasIntra = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblEntregasIntra = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblICuota = New Cyrinex.Expertis.Engine.UI.Label
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Panel30 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtDedCritCajaCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtDedCriterioCajaBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblDedCriterioCaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtDevCritCajaCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtDevCriterioCajaBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblDevCriterioCaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIICuota = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIBase = New Cyrinex.Expertis.Engine.UI.Label
        Me.UiResultado = New Janus.Windows.UI.Tab.UITabPage
        Me.Panel51 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NumericTextBox10 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel50 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NumericTextBox9 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblRstAutoLiq = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel49 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NumericTextBox8 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblARed = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlResulGuipuzkoa = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtRstGi = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblRstGui = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlResulBizkaia = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtRstBiz = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblRstBiz = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlResulAEAT = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtRstEst = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblRstAEAT = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel45 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NumericTextBox6 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblExcl = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlCuotasCompGuipuzkoa = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtCuoCompPerAntGi = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCuotGuip = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlCuotasCompBizkaia = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtCuotCompPerAntBiz = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCuotBiz = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlCuotasCompAEAT = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtCuotCompPerAntEst = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblAEAT = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel41 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtIVAImpDif = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblIVAImpDif = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlAttribGuipuzkoa = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtPorcentajeGi = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label19 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtAtribuibleGi = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblAtribGuipuzkoa = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlAttribBizkaia = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtPorcentajeBiz = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label18 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtAtribuibleBiz = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblAtribBizkaia = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlAttribAEAT = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtPorcentajeEst = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label17 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtAtribuibleEst = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblAtribEstatal = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel37 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NumericTextBox5 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel36 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NumericTextBox4 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblRstCuota = New Cyrinex.Expertis.Engine.UI.Label
        Me.UiResumen = New Janus.Windows.UI.Tab.UITabPage
        Me.PnlResumenSinActividad = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtSinActividad = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblSinActividad = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlResumenGuipuzkoa = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtImpIngGi = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtImpDevGi = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImpIngGui = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtImpCompGi = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImpDevGui = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpComGui = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlResumenBizkaia = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtImpIngBiz = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtImpDevBiz = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImpIngBiz = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtImpComBiz = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImpDevBiz = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpComBiz = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlResumenAEAT = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtImpIngEst = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtImpDevEst = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImpIngEst = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtImpComEst = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImpDevEst = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpComEst = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblRsmCuota = New Cyrinex.Expertis.Engine.UI.Label
        Me.UiInfAnul = New Janus.Windows.UI.Tab.UITabPage
        Me.Label16 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel72 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtInfAdicTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblInfAdicTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel71 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NumericTextBox13 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblEntInmInv = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel70 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NumericTextBox12 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblRegSimp = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel69 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NumericTextBox11 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblEntregaBienes = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel68 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtInfAdicOperNoSuj = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblInfAdicOperNoSuj = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel67 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtInfAdicOperExentas = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblInfAdicOperExentas = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel66 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtInfAdicExport = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblInfAdicExport = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel65 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtInfADicOperRegCC = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblInfAdicOperRegCC = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel64 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtInfAdicOperRegGral = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblInfAdicOperRegGral = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel63 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtInfAdic347 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblInfAdic347 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel62 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtInfAdicClaveIAE = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtInfADicEpigrafeIAE = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblEpigrafeIAE = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblClaveIAE = New Cyrinex.Expertis.Engine.UI.Label
        Me.UiInfAdicBizkaia = New Janus.Windows.UI.Tab.UITabPage
        Me.lblIACuotaDeducible = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIACuotaSoportada = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIATipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblInfAdBaseImponible = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel76 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntxtTotalDeducible = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtTotalDeducibleCuota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtTotalDeducibleBI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Panel75 = New Cyrinex.Expertis.Engine.UI.Panel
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
        Me.Panel74 = New Cyrinex.Expertis.Engine.UI.Panel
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
        Me.Panel73 = New Cyrinex.Expertis.Engine.UI.Panel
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
        Me.NumericTextBox7 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxtCompBIOtros = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtCompBINOR = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtCompBIRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxtCompBISRED = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCompBienCorr = New Cyrinex.Expertis.Engine.UI.Label
        Me.PanelBoton = New Cyrinex.Expertis.Engine.UI.Panel
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        CType(Me.Tab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab1.SuspendLayout()
        Me.UiIVADev.SuspendLayout()
        Me.Panel44.SuspendLayout()
        Me.Panel43.SuspendLayout()
        Me.Panel39.SuspendLayout()
        Me.Panel38.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.UiIVADed.SuspendLayout()
        Me.Panel42.SuspendLayout()
        Me.Panel40.SuspendLayout()
        Me.Panel29.SuspendLayout()
        Me.Panel28.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.Panel26.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.UiInfAdicional.SuspendLayout()
        Me.Panel35.SuspendLayout()
        Me.Panel34.SuspendLayout()
        Me.Panel33.SuspendLayout()
        Me.Panel32.SuspendLayout()
        Me.Panel31.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Panel30.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.UiResultado.SuspendLayout()
        Me.Panel51.SuspendLayout()
        Me.Panel50.SuspendLayout()
        Me.Panel49.SuspendLayout()
        Me.PnlResulGuipuzkoa.SuspendLayout()
        Me.PnlResulBizkaia.SuspendLayout()
        Me.PnlResulAEAT.SuspendLayout()
        Me.Panel45.SuspendLayout()
        Me.PnlCuotasCompGuipuzkoa.SuspendLayout()
        Me.PnlCuotasCompBizkaia.SuspendLayout()
        Me.PnlCuotasCompAEAT.SuspendLayout()
        Me.Panel41.SuspendLayout()
        Me.PnlAttribGuipuzkoa.SuspendLayout()
        Me.PnlAttribBizkaia.SuspendLayout()
        Me.PnlAttribAEAT.SuspendLayout()
        Me.Panel37.SuspendLayout()
        Me.Panel36.SuspendLayout()
        Me.UiResumen.SuspendLayout()
        Me.PnlResumenSinActividad.SuspendLayout()
        Me.PnlResumenGuipuzkoa.SuspendLayout()
        Me.PnlResumenBizkaia.SuspendLayout()
        Me.PnlResumenAEAT.SuspendLayout()
        Me.UiInfAnul.SuspendLayout()
        Me.Panel72.SuspendLayout()
        Me.Panel71.SuspendLayout()
        Me.Panel70.SuspendLayout()
        Me.Panel69.SuspendLayout()
        Me.Panel68.SuspendLayout()
        Me.Panel67.SuspendLayout()
        Me.Panel66.SuspendLayout()
        Me.Panel65.SuspendLayout()
        Me.Panel64.SuspendLayout()
        Me.Panel63.SuspendLayout()
        Me.Panel62.SuspendLayout()
        Me.UiInfAdicBizkaia.SuspendLayout()
        Me.Panel76.SuspendLayout()
        Me.Panel75.SuspendLayout()
        Me.Panel74.SuspendLayout()
        Me.Panel73.SuspendLayout()
        Me.PanelBoton.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tab1
        '
        Me.Tab1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Tab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab1.Location = New System.Drawing.Point(0, 0)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.Size = New System.Drawing.Size(860, 841)
        Me.Tab1.TabIndex = 0
        Me.Tab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiIVADev, Me.UiIVADed, Me.UiInfAdicional, Me.UiResultado, Me.UiResumen, Me.UiInfAnul, Me.UiInfAdicBizkaia})
        Me.Tab1.UseThemes = True
        '
        'UiIVADev
        '
        Me.UiIVADev.Controls.Add(Me.Panel44)
        Me.UiIVADev.Controls.Add(Me.Panel43)
        Me.UiIVADev.Controls.Add(Me.Panel39)
        Me.UiIVADev.Controls.Add(Me.Panel38)
        Me.UiIVADev.Controls.Add(Me.Panel7)
        Me.UiIVADev.Controls.Add(Me.lblCuota)
        Me.UiIVADev.Controls.Add(Me.lblTipo)
        Me.UiIVADev.Controls.Add(Me.Panel12)
        Me.UiIVADev.Controls.Add(Me.Panel11)
        Me.UiIVADev.Controls.Add(Me.Panel10)
        Me.UiIVADev.Controls.Add(Me.Panel9)
        Me.UiIVADev.Controls.Add(Me.Panel8)
        Me.UiIVADev.Controls.Add(Me.Panel6)
        Me.UiIVADev.Controls.Add(Me.Panel5)
        Me.UiIVADev.Controls.Add(Me.Panel4)
        Me.UiIVADev.Controls.Add(Me.Panel3)
        Me.UiIVADev.Controls.Add(Me.Panel2)
        Me.UiIVADev.Controls.Add(Me.lblBaseImponible)
        Me.UiIVADev.Key = "UITbIVADev"
        Me.UiIVADev.Location = New System.Drawing.Point(1, 21)
        Me.UiIVADev.Name = "UiIVADev"
        Me.UiIVADev.Size = New System.Drawing.Size(858, 819)
        Me.UiIVADev.TabStop = True
        Me.UiIVADev.Text = "IVA devengado"
        '
        'Panel44
        '
        Me.Panel44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel44.Controls.Add(Me.Label23)
        Me.Panel44.Controls.Add(Me.ntxtAIBI)
        Me.Panel44.Controls.Add(Me.ntxtAICuota)
        Me.Panel44.Location = New System.Drawing.Point(13, 370)
        Me.Panel44.Name = "Panel44"
        Me.Panel44.Size = New System.Drawing.Size(804, 34)
        Me.Panel44.TabIndex = 6
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(3, 11)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(311, 13)
        Me.Label23.TabIndex = 20
        Me.Label23.Text = "Adquisiciones intracomunitarias de bienes y servicios"
        '
        'ntxtAIBI
        '
        Me.TryDataBinding(Me.ntxtAIBI, New System.Windows.Forms.Binding("Text", Me, "Devengado_AIBI", True))
        Me.ntxtAIBI.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtAIBI.Location = New System.Drawing.Point(446, 7)
        Me.ntxtAIBI.Name = "ntxtAIBI"
        Me.ntxtAIBI.Size = New System.Drawing.Size(100, 21)
        Me.ntxtAIBI.TabIndex = 0
        '
        'ntxtAICuota
        '
        Me.TryDataBinding(Me.ntxtAICuota, New System.Windows.Forms.Binding("Text", Me, "Devengado_AICuota", True))
        Me.ntxtAICuota.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtAICuota.Location = New System.Drawing.Point(691, 7)
        Me.ntxtAICuota.Name = "ntxtAICuota"
        Me.ntxtAICuota.Size = New System.Drawing.Size(100, 21)
        Me.ntxtAICuota.TabIndex = 1
        Me.ntxtAICuota.Tag = "CuotaDevengada"
        '
        'Panel43
        '
        Me.Panel43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel43.Controls.Add(Me.NTxtAINetoCuota)
        Me.Panel43.Controls.Add(Me.Label22)
        Me.Panel43.Controls.Add(Me.NTxtAINetoBI)
        Me.Panel43.Location = New System.Drawing.Point(13, 330)
        Me.Panel43.Name = "Panel43"
        Me.Panel43.Size = New System.Drawing.Size(804, 34)
        Me.Panel43.TabIndex = 5
        '
        'NTxtAINetoCuota
        '
        Me.TryDataBinding(Me.NTxtAINetoCuota, New System.Windows.Forms.Binding("Text", Me, "Devengado_AINetoCuota", True))
        Me.NTxtAINetoCuota.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtAINetoCuota.Location = New System.Drawing.Point(691, 7)
        Me.NTxtAINetoCuota.Name = "NTxtAINetoCuota"
        Me.NTxtAINetoCuota.Size = New System.Drawing.Size(100, 21)
        Me.NTxtAINetoCuota.TabIndex = 1
        Me.NTxtAINetoCuota.Tag = "CuotaDevengada"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(3, 11)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(366, 13)
        Me.Label22.TabIndex = 20
        Me.Label22.Text = "Adquisiciones intracomunitarias de bienes y servicios (Bizkaia)"
        '
        'NTxtAINetoBI
        '
        Me.TryDataBinding(Me.NTxtAINetoBI, New System.Windows.Forms.Binding("Text", Me, "Devengado_AINetoBI", True))
        Me.NTxtAINetoBI.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtAINetoBI.Location = New System.Drawing.Point(447, 7)
        Me.NTxtAINetoBI.Name = "NTxtAINetoBI"
        Me.NTxtAINetoBI.Size = New System.Drawing.Size(100, 21)
        Me.NTxtAINetoBI.TabIndex = 0
        '
        'Panel39
        '
        Me.Panel39.Controls.Add(Me.NTxtModifRGCuota)
        Me.Panel39.Controls.Add(Me.LblModifBaseCuotaRGGuizAla)
        Me.Panel39.Controls.Add(Me.NTxtModifRGBI)
        Me.Panel39.Location = New System.Drawing.Point(13, 663)
        Me.Panel39.Name = "Panel39"
        Me.Panel39.Size = New System.Drawing.Size(805, 34)
        Me.Panel39.TabIndex = 12
        '
        'NTxtModifRGCuota
        '
        Me.TryDataBinding(Me.NTxtModifRGCuota, New System.Windows.Forms.Binding("Text", Me, "DevengadoModifRGCuota", True))
        Me.NTxtModifRGCuota.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtModifRGCuota.Location = New System.Drawing.Point(692, 7)
        Me.NTxtModifRGCuota.Name = "NTxtModifRGCuota"
        Me.NTxtModifRGCuota.Size = New System.Drawing.Size(100, 21)
        Me.NTxtModifRGCuota.TabIndex = 1
        Me.NTxtModifRGCuota.Tag = "CuotaDevengada"
        '
        'LblModifBaseCuotaRGGuizAla
        '
        Me.LblModifBaseCuotaRGGuizAla.Location = New System.Drawing.Point(1, 11)
        Me.LblModifBaseCuotaRGGuizAla.Name = "LblModifBaseCuotaRGGuizAla"
        Me.LblModifBaseCuotaRGGuizAla.Size = New System.Drawing.Size(395, 13)
        Me.LblModifBaseCuotaRGGuizAla.TabIndex = 30
        Me.LblModifBaseCuotaRGGuizAla.Text = "Modificaciones bases y cuotas régimen general (Guipuzkoa / Álava)"
        '
        'NTxtModifRGBI
        '
        Me.TryDataBinding(Me.NTxtModifRGBI, New System.Windows.Forms.Binding("Text", Me, "DevengadoModifRGBI", True))
        Me.NTxtModifRGBI.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtModifRGBI.Location = New System.Drawing.Point(446, 7)
        Me.NTxtModifRGBI.Name = "NTxtModifRGBI"
        Me.NTxtModifRGBI.Size = New System.Drawing.Size(100, 21)
        Me.NTxtModifRGBI.TabIndex = 0
        '
        'Panel38
        '
        Me.Panel38.Controls.Add(Me.NTxtModifByCGralCuota)
        Me.Panel38.Controls.Add(Me.LblModifBaseCuotaGenBizkaia)
        Me.Panel38.Controls.Add(Me.NTxtModifByCGralBI)
        Me.Panel38.Location = New System.Drawing.Point(13, 623)
        Me.Panel38.Name = "Panel38"
        Me.Panel38.Size = New System.Drawing.Size(805, 34)
        Me.Panel38.TabIndex = 11
        '
        'NTxtModifByCGralCuota
        '
        Me.TryDataBinding(Me.NTxtModifByCGralCuota, New System.Windows.Forms.Binding("Text", Me, "DevengadoModifByCGralCuota", True))
        Me.NTxtModifByCGralCuota.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtModifByCGralCuota.Location = New System.Drawing.Point(692, 7)
        Me.NTxtModifByCGralCuota.Name = "NTxtModifByCGralCuota"
        Me.NTxtModifByCGralCuota.Size = New System.Drawing.Size(100, 21)
        Me.NTxtModifByCGralCuota.TabIndex = 1
        Me.NTxtModifByCGralCuota.Tag = "CuotaDevengada"
        '
        'LblModifBaseCuotaGenBizkaia
        '
        Me.LblModifBaseCuotaGenBizkaia.Location = New System.Drawing.Point(1, 11)
        Me.LblModifBaseCuotaGenBizkaia.Name = "LblModifBaseCuotaGenBizkaia"
        Me.LblModifBaseCuotaGenBizkaia.Size = New System.Drawing.Size(280, 13)
        Me.LblModifBaseCuotaGenBizkaia.TabIndex = 30
        Me.LblModifBaseCuotaGenBizkaia.Text = "Modificaciones bases y cuotas general (Bizkaia)"
        '
        'NTxtModifByCGralBI
        '
        Me.TryDataBinding(Me.NTxtModifByCGralBI, New System.Windows.Forms.Binding("Text", Me, "DevengadoModifByCGralBI", True))
        Me.NTxtModifByCGralBI.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtModifByCGralBI.Location = New System.Drawing.Point(446, 7)
        Me.NTxtModifByCGralBI.Name = "NTxtModifByCGralBI"
        Me.NTxtModifByCGralBI.Size = New System.Drawing.Size(100, 21)
        Me.NTxtModifByCGralBI.TabIndex = 0
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.NTxtModifByCCuota)
        Me.Panel7.Controls.Add(Me.LblModifBaseCuotaAEAT)
        Me.Panel7.Controls.Add(Me.NTxtModifByCBI)
        Me.Panel7.Location = New System.Drawing.Point(13, 583)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(805, 34)
        Me.Panel7.TabIndex = 10
        '
        'NTxtModifByCCuota
        '
        Me.TryDataBinding(Me.NTxtModifByCCuota, New System.Windows.Forms.Binding("Text", Me, "DevengadoModifByCCuota", True))
        Me.NTxtModifByCCuota.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtModifByCCuota.Location = New System.Drawing.Point(692, 7)
        Me.NTxtModifByCCuota.Name = "NTxtModifByCCuota"
        Me.NTxtModifByCCuota.Size = New System.Drawing.Size(100, 21)
        Me.NTxtModifByCCuota.TabIndex = 1
        Me.NTxtModifByCCuota.Tag = "CuotaDevengada"
        '
        'LblModifBaseCuotaAEAT
        '
        Me.LblModifBaseCuotaAEAT.Location = New System.Drawing.Point(1, 11)
        Me.LblModifBaseCuotaAEAT.Name = "LblModifBaseCuotaAEAT"
        Me.LblModifBaseCuotaAEAT.Size = New System.Drawing.Size(221, 13)
        Me.LblModifBaseCuotaAEAT.TabIndex = 30
        Me.LblModifBaseCuotaAEAT.Text = "Modificaciones bases y cuotas (AEAT)"
        '
        'NTxtModifByCBI
        '
        Me.TryDataBinding(Me.NTxtModifByCBI, New System.Windows.Forms.Binding("Text", Me, "DevengadoModifByCBI", True))
        Me.NTxtModifByCBI.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtModifByCBI.Location = New System.Drawing.Point(446, 10)
        Me.NTxtModifByCBI.Name = "NTxtModifByCBI"
        Me.NTxtModifByCBI.Size = New System.Drawing.Size(100, 21)
        Me.NTxtModifByCBI.TabIndex = 0
        '
        'lblCuota
        '
        Me.lblCuota.Location = New System.Drawing.Point(736, 8)
        Me.lblCuota.Name = "lblCuota"
        Me.lblCuota.Size = New System.Drawing.Size(41, 13)
        Me.lblCuota.TabIndex = 41
        Me.lblCuota.Text = "Cuota"
        '
        'lblTipo
        '
        Me.lblTipo.Location = New System.Drawing.Point(610, 8)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(47, 13)
        Me.lblTipo.TabIndex = 40
        Me.lblTipo.Text = "Tipo %"
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.ntxtTotal)
        Me.Panel12.Controls.Add(Me.lblTotalDev)
        Me.Panel12.Location = New System.Drawing.Point(13, 778)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(804, 34)
        Me.Panel12.TabIndex = 15
        '
        'ntxtTotal
        '
        Me.TryDataBinding(Me.ntxtTotal, New System.Windows.Forms.Binding("Value", Me, "Devengado_Total", True))
        Me.ntxtTotal.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtTotal.Enabled = False
        Me.ntxtTotal.Location = New System.Drawing.Point(691, 7)
        Me.ntxtTotal.Name = "ntxtTotal"
        Me.ntxtTotal.Size = New System.Drawing.Size(100, 21)
        Me.ntxtTotal.TabIndex = 0
        Me.ntxtTotal.Tag = "TotalDevengada"
        '
        'lblTotalDev
        '
        Me.lblTotalDev.Location = New System.Drawing.Point(6, 11)
        Me.lblTotalDev.Name = "lblTotalDev"
        Me.lblTotalDev.Size = New System.Drawing.Size(141, 13)
        Me.lblTotalDev.TabIndex = 38
        Me.lblTotalDev.Text = "Total Cuota Devengada"
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.NTxtCACuota)
        Me.Panel11.Controls.Add(Me.ntxtMod80)
        Me.Panel11.Controls.Add(Me.lblMod80)
        Me.Panel11.Location = New System.Drawing.Point(12, 742)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(805, 34)
        Me.Panel11.TabIndex = 14
        '
        'NTxtCACuota
        '
        Me.TryDataBinding(Me.NTxtCACuota, New System.Windows.Forms.Binding("Text", Me, "DevengadoModifCACuota", True))
        Me.NTxtCACuota.DisabledBackColor = System.Drawing.Color.White
        Me.NTxtCACuota.Location = New System.Drawing.Point(692, 7)
        Me.NTxtCACuota.Name = "NTxtCACuota"
        Me.NTxtCACuota.Size = New System.Drawing.Size(100, 21)
        Me.NTxtCACuota.TabIndex = 1
        Me.NTxtCACuota.Tag = "CuotaDevengada"
        '
        'ntxtMod80
        '
        Me.TryDataBinding(Me.ntxtMod80, New System.Windows.Forms.Binding("Text", Me, "DevengadoModifCABI", True))
        Me.ntxtMod80.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtMod80.Location = New System.Drawing.Point(447, 7)
        Me.ntxtMod80.Name = "ntxtMod80"
        Me.ntxtMod80.Size = New System.Drawing.Size(100, 21)
        Me.ntxtMod80.TabIndex = 0
        '
        'lblMod80
        '
        Me.lblMod80.Location = New System.Drawing.Point(4, 11)
        Me.lblMod80.Name = "lblMod80"
        Me.lblMod80.Size = New System.Drawing.Size(391, 13)
        Me.lblMod80.TabIndex = 35
        Me.lblMod80.Text = "Modificaciones bases y cuotas, artículo 80.3 y 80.4 NFIVA (Bizkaia)"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.NTxtModiflGCuota)
        Me.Panel10.Controls.Add(Me.NTxtModifIGBI)
        Me.Panel10.Controls.Add(Me.lbModBasGenOperIntra)
        Me.Panel10.Location = New System.Drawing.Point(13, 543)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(804, 34)
        Me.Panel10.TabIndex = 9
        '
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
    End Sub

End Class
