Partial Public Class MntoFicherosDeclaracionDatos
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Código generado por el Diseñador de Windows Forms "

    Friend WithEvents ntxtCompBINOR As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtCompBIRED As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtCompBISRED As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblCompBienCorr As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NTxtDeducOIGCuota As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox2 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label24 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NumericTextBox16 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox17 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label26 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NTxtDeducOICuota As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox15 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label25 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NumericTextBox20 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox21 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label28 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NumericTextBox18 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox19 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label27 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NumericTextBox24 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox25 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label30 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NTxtDeducAICuota As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox23 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label29 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel15 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents NTxtRstAlava As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label34 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel14 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ntxtCuoCompPerAntAlava As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label33 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel3 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents TextBox1 As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Label31 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NTxtAtribuibleAlava As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label32 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PnlResumenAlava As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ntxtImpIngAlava As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtImpDevAlava As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label35 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxtImpCompAlava As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label36 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label37 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel17 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents NumericTextBox10 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label38 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrmActions As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents FrmActions1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Panel19 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents NTxtTotalDeudaTrib As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label39 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NTxtResultadoLiquid As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Panel2 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents NTxtModifBaseCuotaIBSAlava As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label40 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NumericTextBox26 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox27 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FlowPanelDevengado As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowPanelDeducible As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel4 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel5 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FlowPanelInfoAdic As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowPanelResultado As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel6 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FlowPanelResumen As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel7 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FlowPanelInfoAnual As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowPanelInfoAdicBiz As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel8 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel10 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents NumericTextBox11 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label16 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbEntregasIntraBienesServicios As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label42 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbEntregasIntraBienes As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label41 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PnlAdministracion390B As Cyrinex.Expertis.Engine.UI.Panel
#End Region

End Class
