Imports Cyrinex.Expertis.Engine.UI

Partial Public Class BdgGeneracionCuaderno
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase
#Region " Código generado por el Diseñador de Windows Forms "

    Friend WithEvents cmbOperadorObra As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cmbOperadorFinca As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents chkOperario As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkObra As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkFinca As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents btnAdvOperario As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnAdvObra As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnAdvFinca As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnDeleteFiltroOperario As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnDeleteFiltroObra As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnDeleteFiltroFinca As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents MFiltros As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Filtros As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Save As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Filtros1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Save1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MFiltros1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents btnAbrirFiltro As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents btnAbrirFiltro1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents btnVerFiltroOperario As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnVerFiltroObra As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnVerFiltroFinca As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents DeleteFiltros As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents DeleteFiltros1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents TabPageCentros As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents lblOperadorPersona As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents btnVerFiltroCentro As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnDeleteFiltroCentro As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents txtOrAndCentro As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtCriterioCentro As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtInNotInCentro As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cmbOperadorCentro As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents chkCentro As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents btnAdvCentro As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TabPageMateriales As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents advIDpropietario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDMunicipioSigpac As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDFincaPadre As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDFinca As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDFinca1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDMunicipio1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDpropietario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GridOperarios As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridCentros As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridMateriales As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageFincasSigPac As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridFincasSigpac As Cyrinex.Expertis.Engine.UI.Grid

#End Region

End Class
