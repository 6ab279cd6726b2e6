Partial Public Class CIEmpresasAvanzadas
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    Friend WithEvents cmbOperadorEmpresa As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents chkCategoria As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkActividad As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkEmpresa As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents btnAdvCategoria As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnAdvActividad As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnAdvEmpresa As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnDeleteFiltroCategoria As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnDeleteFiltroActividad As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnDeleteFiltroEmpresa As Cyrinex.Expertis.Engine.UI.Button

    Friend WithEvents MFiltros As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Filtros As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Save As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Filtros1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Save1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MFiltros1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents btnAbrirFiltro As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents btnAbrirFiltro1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents lbEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblCNAE As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDCNAE As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents btnVerFiltroCategoria As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnVerFiltroActividad As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnVerFiltroEmpresa As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblListaRobinson As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxListaRobinson As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents advCodPostal As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents txtProvincia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblCodPostal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblPoblacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblProvincia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPoblacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents DeleteFiltros As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents DeleteFiltros1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents TabPagePersonas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridPersonas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents lblOperadorPersona As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents btnVerFiltroPersona As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnDeleteFiltroPersona As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents txtOrAndPersona As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtCriterioPersona As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtInNotInPersona As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cmbOperadorPersona As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents chkPersona As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents btnAdvPersona As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TabPageVentas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridVentas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageCriteriosVentas As Janus.Windows.UI.Tab.UITabPage

    Friend WithEvents lblIDFamilia As Cyrinex.Expertis.Engine.UI.Label
End Class
