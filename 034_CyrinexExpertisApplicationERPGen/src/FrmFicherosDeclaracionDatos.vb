' Declares the controls of a form built on FormBase and the private fields that hold its state.
' Most controls are Label, Panel and NumericTextBox fields whose names form families, either a
' stem with BI and Cuota endings or a stem with Est, Biz and Gi endings. Alongside them sit two
' Button fields, three TextBox fields and one Frame. Every control is a Friend WithEvents field,
' so any code in the assembly can reach it, and handlers bound with Handles follow whichever
' instance the field holds. Besides components, MStData, MBlnVisualizar and BlnAplicarFormat are
' the only other state, and all three are private and start at their type defaults. Option Compare
' Text makes string comparisons written in this file ignore letter case.
Option Compare Text
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Main
Imports Cyrinex.Expertis.Engine.DA
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.FactElecCorreo
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.Cyrinex.Expertis.Application.ERP


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmFicherosDeclaracionDatos
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Most lbl fields share a stem with a NumericTextBox family, as lblRDIG does with ntxtRDIGBI
    ''' and ntxtRDIGCuota. Nothing in this class links a label to its boxes, so renaming one leaves
    ''' the other unchanged.
    ''' </summary>
    Friend WithEvents lblRDIG As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblOII As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblOIC As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIMI As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIMC As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' btnAceptar and btnCancelar are WithEvents fields. Assigning a new Button to either detaches
    ''' every Handles-bound handler from the old instance and attaches it to the new one, and
    ''' setting either to Nothing leaves those handlers bound to no control.
    ''' </summary>
    Friend WithEvents PanelBoton As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblIM As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAII As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAIC As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAGP As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblRD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAI As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDifDed As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDedTotal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblRegApl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblRI As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblBaseDed As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' Amount boxes mostly come as a BI and Cuota pair on one stem, as ntxtOIGInvBI here and
    ''' ntxtOIGInvCuota further down. The halves of a pair are not declared next to each other, so
    ''' find both by searching on the stem rather than by position.
    ''' </summary>
    Friend WithEvents ntxtOIGInvBI As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtOIGCBI As Cyrinex.Expertis.Engine.UI.NumericTextBox
    ''' <summary>
    ''' Panel numbers skip values and run out of order, for instance Panel17 then Panel19 before
    ''' Panel18. The number in a panel's name gives neither its order nor a count of panels.
    ''' </summary>
    Friend WithEvents Panel13 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ntxtRDIGBI As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Panel14 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel15 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel16 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ntxtOICBI As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtIMCBI As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Panel17 As Cyrinex.Expertis.Engine.UI.Panel
    ''' <summary>
    ''' ntxtOIInvBI and ntxtOIGInvBI share the prefix ntxtOI, so a search on that prefix returns
    ''' both the OI and the OIG families. Search on the full stem to change only one.
    ''' </summary>
    Friend WithEvents ntxtOIInvBI As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtIMBI As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Panel19 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ntxtIMInvBI As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Panel18 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ntxtAIInvBI As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Panel21 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ntxtAICBI As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Panel20 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ntxtRDBI As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Panel23 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ntxtDAIBI As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Panel22 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel25 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel24 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel29 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel28 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel27 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel26 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblDCuota As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxtOIGInvCuota As Cyrinex.Expertis.Engine.UI.NumericTextBox
    ''' <summary>
    ''' Unlike ntxtIMCBI with ntxtIMCCuota, or ntxtOICBI with ntxtOICCuota, ntxtOIGCBI has no field
    ''' ending in CCuota. The closest name is ntxtOIGCuota, so a search on the stem plus C finds no
    ''' Cuota match here.
    ''' </summary>
    Friend WithEvents ntxtOIGCuota As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtIMCCuota As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtOIInvCuota As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtOICCuota As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtRDIGCuota As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtIMInvCuota As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtAICCuota As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtIMCuota As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtRDCuota As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtDAICuota As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtAIInvCuota As Cyrinex.Expertis.Engine.UI.NumericTextBox
    ''' <summary>
    ''' ntxtDDiferencia, ntxtDTotal, ntxtRI and ntxtAGP stand alone, with no BI or Cuota counterpart
    ''' declared in this class.
    ''' </summary>
    Friend WithEvents ntxtDDiferencia As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtDTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtRI As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtAGP As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblEntregasIntra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalEntregasExt As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblOpeInvPas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblExportaciones As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblDevCriterioCaja As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblOpeInvPas2 As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' The Dev and Ded pairs shorten their stem differently in each half. ntxtDevCriterioCajaBI
    ''' goes with ntxtDevCritCajaCuota, and ntxtDedCriterioCajaBI goes with ntxtDedCritCajaCuota, so
    ''' a search for CriterioCaja finds the BI halves and the labels but not the Cuota halves.
    ''' </summary>
    Friend WithEvents ntxtDevCriterioCajaBI As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblIBase As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblDedCriterioCaja As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIICuota As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel30 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblICuota As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel31 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ntxtDevCritCajaCuota As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Panel33 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel32 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ntxtExportaciones As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtEntregasIntra As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Panel35 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ntxtOpeInvPas2 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Panel34 As Cyrinex.Expertis.Engine.UI.Panel
    ''' <summary>
    ''' The box ntxtTotalEntregasExentas sits beside the label lblTotalEntregasExt, and the two do
    ''' not share a full stem, so matching this label to its box by name needs care.
    ''' </summary>
    Friend WithEvents ntxtTotalEntregasExentas As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtOpeInvPas As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtDedCritCajaCuota As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtDedCriterioCajaBI As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCuotBiz As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAEAT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIVAImpDif As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAtribGuipuzkoa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAtribBizkaia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAtribEstatal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblRstAEAT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblExcl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCuotGuip As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblRstCuota As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblRstAutoLiq As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblARed As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblRstGui As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblRstBiz As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel36 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel37 As Cyrinex.Expertis.Engine.UI.Panel
    ''' <summary>
    ''' The panels of the attribution family are named AEAT, Guipuzkoa and Bizkaia, while the boxes
    ''' end in Est, Gi and Biz. The panels also spell Attrib with two t's, where the boxes use
    ''' Atribuible and the labels use Atrib, so a rename across the family must cover every
    ''' spelling.
    ''' </summary>
    Friend WithEvents PnlAttribAEAT As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PnlAttribGuipuzkoa As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PnlAttribBizkaia As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ntxtAtribuibleBiz As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtAtribuibleEst As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Panel41 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ntxtAtribuibleGi As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents PnlCuotasCompAEAT As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ntxtCuotCompPerAntEst As Cyrinex.Expertis.Engine.UI.NumericTextBox
    ''' <summary>
    ''' ntxtIVAImpDif has no Biz or Gi counterpart, unlike the CompPerAnt boxes declared around it.
    ''' </summary>
    Friend WithEvents ntxtIVAImpDif As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents PnlCuotasCompBizkaia As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ntxtCuotCompPerAntBiz As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents PnlCuotasCompGuipuzkoa As Cyrinex.Expertis.Engine.UI.Panel
    ''' <summary>
    ''' This name uses "Cuo" where the matching fields ntxtCuotCompPerAntEst and
    ''' ntxtCuotCompPerAntBiz use "Cuot". A search or rename that works across the three must allow
    ''' for the difference.
    ''' </summary>
    Friend WithEvents ntxtCuoCompPerAntGi As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents PnlResulGuipuzkoa As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PnlResulBizkaia As Cyrinex.Expertis.Engine.UI.Panel
    ''' <summary>
    ''' The result boxes follow the plain pattern ntxtRstEst, ntxtRstBiz and ntxtRstGi, and their
    ''' panels are again named after AEAT, Bizkaia and Guipuzkoa.
    ''' </summary>
    Friend WithEvents ntxtRstBiz As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents PnlResulAEAT As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ntxtRstEst As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Panel45 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel51 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel50 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel49 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ntxtRstGi As Cyrinex.Expertis.Engine.UI.NumericTextBox
    ''' <summary>
    ''' These labels end in Gui where the matching boxes end in Gi, as with lblImpDevGui and
    ''' ntxtImpDevGi. A search for names ending in Gi therefore misses these labels.
    ''' </summary>
    Friend WithEvents lblImpDevEst As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblImpComGui As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblImpComBiz As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblImpComEst As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblSinActividad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblImpIngGui As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblImpIngBiz As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblImpIngEst As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblImpDevGui As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblImpDevBiz As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblRsmCuota As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' Three families, ImpCom, ImpDev and ImpIng, each take the Est, Biz and Gi endings, giving
    ''' nine boxes in total, but they are declared in no fixed order within or across families.
    ''' </summary>
    Friend WithEvents ntxtImpComEst As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents PnlResumenBizkaia As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ntxtImpComBiz As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents PnlResumenAEAT As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PnlResumenGuipuzkoa As Cyrinex.Expertis.Engine.UI.Panel
    ''' <summary>
    ''' This name uses "ImpComp" where the matching fields ntxtImpComEst and ntxtImpComBiz use
    ''' "ImpCom". A search for the full name of one will not find the others.
    ''' </summary>
    Friend WithEvents ntxtImpCompGi As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtImpDevBiz As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtImpDevEst As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtImpDevGi As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtImpIngGi As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtImpIngBiz As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntxtImpIngEst As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents PnlResumenSinActividad As Cyrinex.Expertis.Engine.UI.Panel
    ''' <summary>
    ''' ntxtSinActividad and its panel PnlResumenSinActividad have no Est, Biz or Gi split, unlike
    ''' the other PnlResumen panels.
    ''' </summary>
    Friend WithEvents ntxtSinActividad As Cyrinex.Expertis.Engine.UI.NumericTextBox
    ''' <summary>
    ''' None of the InfAdic labels, nor the labels that follow them up to lblIACuotaSoportada,
    ''' shares a stem with any box. The nearby boxes have generic names, so which label goes with
    ''' which box cannot be read from the names.
    ''' </summary>
    Friend WithEvents lblInfAdic347 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEpigrafeIAE As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblClaveIAE As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblInfAdicOperRegCC As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblInfAdicOperRegGral As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblInfAdicOperNoSuj As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblInfAdicOperExentas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblInfAdicExport As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEntregaBienes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel63 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel62 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblInfAdicTotal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEntInmInv As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblRegSimp As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIACuotaDeducible As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIACuotaSoportada As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' NumericTextBox3 to NumericTextBox13 carry only a number, and 7 is not among them. Neither
    ''' the number nor the declaration order says which figure a box holds, and giving one a
    ''' descriptive name means renaming every reference to it.
    ''' </summary>
    Friend WithEvents NumericTextBox3 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox9 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox8 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox6 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox5 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox4 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox10 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox11 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    ''' <summary>
    ''' Label16 to Label19 are named only by number, as are Label1, Label2, Label3 and Label20 to
    ''' Label23, so the name alone gives no hint of what each one shows.
    ''' </summary>
    Friend WithEvents Label16 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NumericTextBox13 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NumericTextBox12 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label19 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label18 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label17 As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' These three fields are plain TextBox controls, unlike the NumericTextBox amount fields
    ''' around them. Their content is a String, so any arithmetic with it goes through a conversion.
    ''' </summary>
    Friend WithEvents txtPorcentajeBiz As Cyrinex.Expertis.Engine.UI.TextBox
    ''' <summary>
    ''' Any comparison of these fields' Text made in this file follows Option Compare Text. For
    ''' example, "A" = "a" is True, and "a" &lt; "B" is True, whereas under binary comparison "a"
    ''' &lt; "B" is False because 'B' has code 66 and 'a' has code 97.
    ''' </summary>
    Friend WithEvents txtPorcentajeEst As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtPorcentajeGi As Cyrinex.Expertis.Engine.UI.TextBox
    ''' <summary>
    ''' The Tipo, Cuota and BI boxes each come in SRED, RED and NOR variants, nine in all. Because
    ''' RED is the tail of SRED, a search for names ending in RED also matches every SRED box.
    ''' </summary>
    Friend WithEvents NTxtAITipoSRED As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NTxtAITipoRED As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NTxtAITipoNOR As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NTxtAICuotaSRED As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NTxtAICuotaRED As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NTxtAICuotaNOR As Cyrinex.Expertis.Engine.UI.NumericTextBox
    ''' <summary>
    ''' Visual Basic identifiers are case-insensitive, so NTxtAIBINOR and its neighbours only avoid
    ''' clashing with ntxtAIBI and ntxtAICuota because of their suffixes. A new control whose name
    ''' differs from an existing one only in letter case will not compile.
    ''' </summary>
    Friend WithEvents NTxtAIBISRED As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NTxtAIBIRED As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NTxtAIBINOR As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Panel7 As Cyrinex.Expertis.Engine.UI.Panel
    ''' <summary>
    ''' The three Modif pairs use the box stems ByC, RG and ByCGral, while their labels end in AEAT,
    ''' RGGuizAla and GenBizkaia. ByC is a prefix of ByCGral, so a search for NTxtModifByC returns
    ''' both the ByC and the ByCGral pairs.
    ''' </summary>
    Friend WithEvents NTxtModifByCCuota As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblModifBaseCuotaAEAT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NTxtModifByCBI As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Panel39 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents NTxtModifRGCuota As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblModifBaseCuotaRGGuizAla As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NTxtModifRGBI As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Panel38 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents NTxtModifByCGralCuota As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblModifBaseCuotaGenBizkaia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NTxtModifByCGralBI As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Panel40 As Cyrinex.Expertis.Engine.UI.Panel
    ''' <summary>
    ''' The Neto pairs repeat the OIG, OI and AI stems of the ntxt pairs above with Neto inserted. A
    ''' search for ntxtOIGCuota therefore does not reach NTxtOIGNetoCuota, even though Visual Basic
    ''' treats the prefixes NTxt and ntxt as the same.
    ''' </summary>
    Friend WithEvents NTxtOIGNetoCuota As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NTxtOIGNetoBI As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label20 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel42 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents NTxtOINetoCuota As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NTxtOINetoBI As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label21 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel44 As Cyrinex.Expertis.Engine.UI.Panel
    ''' <summary>
    ''' Label23 is declared before Label22, and Panel44 before Panel43, so declaration order is no
    ''' guide to numbering here either.
    ''' </summary>
    Friend WithEvents Label23 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel43 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents NTxtAINetoCuota As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label22 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NTxtAINetoBI As Cyrinex.Expertis.Engine.UI.NumericTextBox


#Region "Declaraciones"

    ''' <summary>
    ''' A class-level Dim declares a Private field. It starts as False until something assigns it.
    ''' </summary>
    Dim BlnAplicarFormat As Boolean


    ''' <summary>
    ''' This field holds its type's default value until it is assigned. Code that reads it before
    ''' then sees that default rather than loaded data.
    ''' </summary>
    Private MStData As DataFichDeclaDatos
    ''' <summary>
    ''' This field starts as False and stays False unless something sets it.
    ''' </summary>
    Private MBlnVisualizar As Boolean


#End Region


End Class
