' Declares the controls of one tab page for the partial form class MntoAlbaranVenta, which
' inherits SimpleMnto: a panel, frames, labels, search boxes, numeric and text boxes and check
' boxes. Nothing here creates or assigns them, so each field is Nothing until it is assigned.
' Option Compare Text makes string comparisons with = and Like in this file case-insensitive.
' Option Strict On rejects implicit narrowing conversions and late binding.
Option Compare Text
Option Explicit On
Option Strict On

Imports Cyrinex.Expertis
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class MntoAlbaranVenta
    Inherits SimpleMnto

#Region " Controles del formulario "

    ''' <summary>
    ''' MLotes is WithEvents, so a Handles MLotes.* clause in any part of this partial class follows
    ''' whichever dialog instance is assigned here. Assigning a new dialog moves those handlers to
    ''' it, and assigning Nothing detaches them.
    ''' </summary>
    Public WithEvents MLotes As LoteStockableUserDialog

    ''' <summary>
    ''' These are WithEvents fields rather than local variables so that event handlers can bind to
    ''' them with Handles clauses. The order of these declarations has no effect on tab order,
    ''' layout or z-order.
    ''' </summary>
    Public WithEvents TabPageEnvios As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents pnlEnviosTop As Cyrinex.Expertis.Engine.UI.Panel
    ''' <summary>
    ''' The fields from here to AdvCondicionEnvio form three triples of Label, UnderLineLabel and
    ''' AdvSearch, one each for ModoTransporte, FormaEnvio and CondicionEnvio.
    ''' </summary>
    Public WithEvents FraCondEnvio As Frame
    Public WithEvents LblModoTransporte As Label
    Public WithEvents ULblModoTransporte As UnderLineLabel
    Public WithEvents AdvModoTransporte As AdvSearch
    Public WithEvents LblFormaEnvio As Label
    Public WithEvents ULblFormaEnvio As UnderLineLabel
    Public WithEvents AdvFormaEnvio As AdvSearch
    Public WithEvents LblCondicionEnvio As Label
    Public WithEvents ULblCondicionEnvio As UnderLineLabel

    Public WithEvents AdvCondicionEnvio As AdvSearch
    ''' <summary>
    ''' The weights come as Label and NumericTextBox pairs: first net and gross values with the
    ''' Manual suffix, then net and gross values without it.
    ''' </summary>
    Public WithEvents FraPesos As Frame
    Public WithEvents LblPesoNetoManual As Label
    Public WithEvents NtbPesoNetoManual As NumericTextBox
    Public WithEvents LblPesoManual As Label
    Public WithEvents NtbPesoBrutoManual As NumericTextBox
    Public WithEvents LblPesoNeto As Label
    Public WithEvents NtbPesoNeto As NumericTextBox
    Public WithEvents LblPesoBruto As Label
    Public WithEvents NtbPesoBruto As NumericTextBox
    Public WithEvents LblRemolque As Label
    Public WithEvents TxtRemolque As TextBox
    ''' <summary>
    ''' This triple for AlmacenDeposito declares its UnderLineLabel before its Label, while
    ''' TxtAlmacen below is a plain TextBox with no search box.
    ''' </summary>
    Public WithEvents ULblAlmacenDeposito As UnderLineLabel
    Public WithEvents LblAlmacenDeposito As Label
    Public WithEvents AdvAlmacenDeposito As AdvSearch
    Public WithEvents LblAlmacen As Label
    Public WithEvents TxtAlmacen As TextBox
    Public WithEvents ChkEDI As CheckBox
    Public WithEvents LblNumContenedores As Label
    Public WithEvents TxtNContenedores As TextBox
    Public WithEvents LblNumBultos As Label
    Public WithEvents TxtNumBultos As TextBox
    ''' <summary>
    ''' FraEDI is followed by two Label and TextBox pairs, PuntoDescarga and Muelle, and a
    ''' ChkGeneradoFichero check box.
    ''' </summary>
    Public WithEvents FraEDI As Frame
    Public WithEvents LblPuntoDescarga As Label
    Public WithEvents LblMuelle As Label
    Public WithEvents ChkGeneradoFichero As CheckBox
    Public WithEvents TxtPuntoDescarga As TextBox
    Public WithEvents TxtMuelle As TextBox
    Public WithEvents FraDocumentos As Frame
    Public WithEvents ChkAlbaranValorado As CheckBox
    Public WithEvents LblCopias As Label
    Public WithEvents TxtCopias As TextBox
    Public WithEvents ChkCertificadoCalidad As CheckBox

    ''' <summary>
    ''' The eight UnderLineLabel fields from ulFaxEnvio to ulCIFCliente are followed by the
    ''' advIDDireccionEnvio search box as one address block.
    ''' </summary>
    Public WithEvents FraDirCliente As Frame
    Public WithEvents ulFaxEnvio As UnderLineLabel
    Public WithEvents ulTelefonoEnvio As UnderLineLabel
    Public WithEvents ulProvincia As UnderLineLabel
    Public WithEvents ulPoblacion As UnderLineLabel
    Public WithEvents ulCPCliente As UnderLineLabel
    Public WithEvents ulDirCliente As UnderLineLabel
    Public WithEvents ulRazonSocialCliente As UnderLineLabel
    Public WithEvents ulCIFCliente As UnderLineLabel
    Public WithEvents advIDDireccionEnvio As AdvSearch
    ''' <summary>
    ''' Frame1 repeats the same eight UnderLineLabel fields with a Fra suffix, followed by the
    ''' AdvDirecFra search box.
    ''' </summary>
    Public WithEvents Frame1 As Frame
    Public WithEvents ulFaxEnvioFra As UnderLineLabel
    Public WithEvents ulTelefonoEnvioFra As UnderLineLabel
    Public WithEvents ulProvinciaFra As UnderLineLabel
    Public WithEvents ulPoblacionFra As UnderLineLabel
    Public WithEvents ulCPClienteFra As UnderLineLabel
    Public WithEvents ulDirClienteFra As UnderLineLabel
    Public WithEvents ulRazonSocialClienteFra As UnderLineLabel
    Public WithEvents ulCIFClienteFra As UnderLineLabel
    Public WithEvents AdvDirecFra As AdvSearch

    ''' <summary>
    ''' fraTPV is followed by one Label and AdvSearch pair for Vendedor.
    ''' </summary>
    Public WithEvents fraTPV As Frame
    Public WithEvents LblVendedor As Label
    Public WithEvents AdvVendedor As AdvSearch
#End Region

End Class
