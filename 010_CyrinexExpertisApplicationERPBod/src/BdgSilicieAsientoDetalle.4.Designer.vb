Option Strict Off

Partial Class BdgSilicieAsientoDetalle
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents ntbContenidoUnidadVenta3 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblContenidoUnidadVenta3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbPrecioVentaPublico3 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblPrecioVentaPublico3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbValorGlobalTabaco3 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblValorGlobalTabaco3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbDensidad4 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblDensidad4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtReferenciaProducto4 As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblReferenciaProducto4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescripcionProducto4 As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDescripcionProducto4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboUnidadMedida4 As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblUnidadMedida4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboDescripcionUnidadVenta4 As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblDescripcionUnidadVenta4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbContenidoUnidadVenta4 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblContenidoUnidadVenta4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbPrecioVentaPublico4 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblPrecioVentaPublico4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbValorGlobalTabaco4 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblValorGlobalTabaco4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbNumeroEnvases4 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblNumeroEnvases4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbCapacidadEnvase4 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblCapacidadEnvase4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboTipoEnvaseALCTAB As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblTipoEnvase4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbGradoPlatoMedio4 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblGradoPlatoMedio4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbCantidadAlcoholPuro4 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblCantidadAlcoholPuro4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbGradoAlcoholico4 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblGradoAlcoholico4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbCantidad2 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbCantidad3 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbCantidad4 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Protected WithEvents UiCommandManager1 As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents UiCommandBar1 As Janus.Windows.UI.CommandBars.UICommandBar
    Friend WithEvents AddAsiento As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Ok As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Cancel As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents AddAsiento1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Ok1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Cancel1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents pnlMain As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents DeleteAsiento1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents DeleteAsiento As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents advIDModelo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDModelo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TabPageObservaciones As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents txtObservaciones As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents advCodigoNC As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCodigoEpigrafe1 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents TxtEpigrafe1 As Cyrinex.Expertis.Engine.UI.TextBox

    Protected WithEvents mFormularioPadre As Cyrinex.Expertis.Engine.UI.FormBase
    Protected WithEvents mCurrentData As DataTable
    Protected WithEvents mCurrentRow As DataRow
End Class
