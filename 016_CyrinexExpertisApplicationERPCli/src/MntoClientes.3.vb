' Declares the controls of a SimpleMnto-derived form as public WithEvents fields: grids, captions,
' numeric and text boxes, combo boxes, check boxes, AdvSearch lookups, panels, a splitter and
' Janus tab pages. The class is Partial, so these fields belong to every part of MntoClientes, and
' any part may bind handlers to them with Handles clauses. Names pair each caption with its
' control: lbl marks a Label and lblc an UnderLineLabel, followed by the control's own name. No
' control is created here, so each field stays Nothing until some code assigns it.
Imports Cyrinex.Expertis.Business.Negocio.Sistema
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.Forms
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.OPENCONTEXT
Imports Cyrinex.Expertis.Engine.Extensions
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.Listas
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Negocio.Seguridad
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class MntoClientes
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    ''' <summary>
    ''' Every control here is declared WithEvents, so a Handles clause naming one of these fields
    ''' follows the field. Assigning a different control moves those handlers to the new control,
    ''' and setting the field to Nothing detaches them.
    ''' </summary>
    Public WithEvents jngObservaciones As Cyrinex.Expertis.Engine.UI.Grid
    ''' <summary>
    ''' lblfwiDto is the caption for the NumericTextBox fwiDto, and lblfwiTexto1 is the caption for
    ''' fwiTexto1. Both pairs follow the lbl-plus-name scheme.
    ''' </summary>
    Public WithEvents lblfwiDto As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiDto As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblfwiTexto1 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiTexto1 As Cyrinex.Expertis.Engine.UI.TextBox
    ''' <summary>
    ''' GrupoPresupuesto is a CheckBox even though its name has no prefix, so a field's prefix does
    ''' not always show its control type.
    ''' </summary>
    Public WithEvents GrupoPresupuesto As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents lblIDOperarioBloqueo As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' This AdvSearch lookup comes with a plain TextBox, txtDescOperarioBloqueo, and a Label. All
    ''' three names end in OperarioBloqueo.
    ''' </summary>
    Public WithEvents advIDOperarioBloqueo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents txtDescOperarioBloqueo As Cyrinex.Expertis.Engine.UI.TextBox
    ''' <summary>
    ''' These fields are Public, so code outside the form can also assign one of them, and that
    ''' assignment moves the field's Handles-bound handlers too.
    ''' </summary>
    Public WithEvents GridVentas As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents GridCompradores As Cyrinex.Expertis.Engine.UI.Grid
    ''' <summary>
    ''' These pages are Janus UITabPage objects, not Windows Forms TabPage, so they can only be
    ''' hosted in a Janus UITab's page collection.
    ''' </summary>
    Public WithEvents TabPagePicDatosEconomicos As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPagePicVacaciones As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPagePicDirecciones As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPagePicEnvios As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPagePicFamilias As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPagePicBancos As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPagePicArticulos As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPagePicGeneral As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPagePicCabeceraGrupo As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPagePicPromociones As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPagePicTarifas As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPagepicRepresentantesArticulos As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPagePicRepresentantes As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents PicCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents UiTabPage1 As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents Panel2 As Cyrinex.Expertis.Engine.UI.Panel
    ''' <summary>
    ''' A Windows Forms Splitter resizes the control docked just before it in the parent's Controls
    ''' order. Its place among these declarations does not decide which panel it sizes.
    ''' </summary>
    Public WithEvents Splitter2 As System.Windows.Forms.Splitter
    Public WithEvents Panel3 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents TabPagePicCContables As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageVentasRealizadas As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageContratantes As Janus.Windows.UI.Tab.UITabPage
    ''' <summary>
    ''' This UnderLineLabel belongs to fwiIDTipoIVA, but it is declared apart from that combo and
    ''' its plain Label lblfwiIDTipoIVA, which come further down.
    ''' </summary>
    Public WithEvents lblcfwiIDTipoIVA As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents lblFwIDiasRetraso As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FwIDiasRetraso As Cyrinex.Expertis.Engine.UI.NumericTextBox
    ''' <summary>
    ''' FormaDePago, DiasDePago, IDTipoMoneda, CondicionDePago and BancoPropio each get three
    ''' fields: a Label, an UnderLineLabel and a ComboBox. BancoPropio uses a capital F in all three
    ''' names.
    ''' </summary>
    Public WithEvents lblfwiFormaDePago As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcfwiFormaDePago As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents fwiFormaDePago As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblfwiDiasDePago As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcfwiDiasDePago As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents fwiDiasDePago As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblfwiIDTipoMoneda As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcfwiIDTipoMoneda As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents fwiIDTipoMoneda As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblfwiIDTipoIVA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiIDTipoIVA As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblfwiCondicionDePago As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcfwiCondicionDePago As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents fwiCondicionDePago As Cyrinex.Expertis.Engine.UI.ComboBox
    ''' <summary>
    ''' fwiTieneRE has no lbl-prefixed companion among these fields.
    ''' </summary>
    Public WithEvents fwiTieneRE As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents lblFwiBancoPropio As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcFwiBancoPropio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents FwiBancoPropio As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents PanelDatosEconomicos As Cyrinex.Expertis.Engine.UI.Panel
    ''' <summary>
    ''' fwiMercado and fwiIdPais are AdvSearch lookups, not combos, even though they share the fwi
    ''' prefix with the ComboBox fields above.
    ''' </summary>
    Public WithEvents fwiMercado As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents fwiIdPais As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblMsgAsteriscoAlquiler As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' These check boxes use a Chk prefix, unlike fwiTieneRE and GrupoPresupuesto, so the prefix
    ''' alone does not tell which fields are check boxes.
    ''' </summary>
    Public WithEvents ChkFianzaOblig As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents ChkFacturarTasasRes As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents lblAsteriscoAlquiler As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' This name starts with a capital Lbl, unlike the other caption fields. VB identifiers are
    ''' case-insensitive, so no other member of MntoClientes can be named lblDiaFacturacion.
    ''' </summary>
    Public WithEvents LblDiaFacturacion As Cyrinex.Expertis.Engine.UI.Label

End Class
