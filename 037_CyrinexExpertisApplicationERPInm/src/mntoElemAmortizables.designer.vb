Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Application.ERP.GlobalActions

Partial Class MntoElemAmortizables
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Public WithEvents GridAnalitica As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents GridFacturas As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents PnlUbicación As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents LblCantidadArticulo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblDescArticulo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblIDArticulo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents BtnArticulo As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents TxtDescArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents ULblIDArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents AdvIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents PnlCambioCondiciones As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents BtnCambios As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents FrmDotaciones As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents LblIDTipoAmort As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDTipoAmort As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblCodAmFiscal As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ULblCodAmFiscal As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents AdvCodAmFiscal As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblCodAmTecnica As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvCodAmTecnica As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents NtbDotacionAmContable As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents NtbDotacionAmFiscal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents LblMeses As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblDotacionesPrimerMes As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ULblIDTipoAmort As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ULblCodAmTecnica As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents NtbPorcAmContable As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents NtbPorcAmTecnica As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents NtbPorcAmFiscal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents NtbCantidadArticulo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents NtbDotacionAmTecnica As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents btnFiltro As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents btnFiltro1 As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents Separator8 As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents btnAltas As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents btnAltas1 As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents btnBajas As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents btnTodos As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents btnBajas1 As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents btnTodos1 As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents GridElementosElementos As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents GridElementosSubvenciones As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents NtbVidaAmContable As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents NtbVidaAmTecnica As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents NtbVidaAmFiscal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents FrmCabecera As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents LblCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblGrupoAmort As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblActivo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblInmovilizado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblIDElemento As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblFamiliaElemento As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ULblFamiliaElemento As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents AdvFamiliaElemento As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblTipoElemento As Cyrinex.Expertis.Engine.UI.Label

End Class
