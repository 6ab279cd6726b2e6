Option Compare Text

Partial Public Class BdgEntrada
    Inherits Expertis.Engine.UI.SimpleMnto

    Friend WithEvents FwiHora As Expertis.Engine.UI.CalendarBox
    Friend WithEvents FwiIdProveedor As Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblcFwiIdProveedor As Expertis.Engine.UI.UnderLineLabel
    Public WithEvents btnBruto As Expertis.Engine.UI.Button
    Public WithEvents btnTara As Expertis.Engine.UI.Button
    Public WithEvents btnNeto As Expertis.Engine.UI.Button
    Public WithEvents lblfwiDeclarado As Expertis.Engine.UI.Label
    Public WithEvents fwiDeclarado As Expertis.Engine.UI.NumericTextBox
    Public WithEvents fwiBrutoB As Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblfwiBrutoB As Expertis.Engine.UI.Label
    Friend WithEvents LblFwiPortes As Expertis.Engine.UI.CheckBox
    Friend WithEvents LblFwiImportePortes As Expertis.Engine.UI.Label
    Friend WithEvents FwiEnvase As Expertis.Engine.UI.ComboBox
    Friend WithEvents LblFwiEnvase As Expertis.Engine.UI.Label
    Friend WithEvents FwiImportePortes As Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblFwiIdBodega As Expertis.Engine.UI.Label
    Friend WithEvents cmbIdBodega As Expertis.Engine.UI.ComboBox
    Public WithEvents lblGrado As Expertis.Engine.UI.Label
    Public WithEvents ntxtGradoTeorico As Expertis.Engine.UI.NumericTextBox
    Friend WithEvents chkPorProveedor As Expertis.Engine.UI.CheckBox
    Friend WithEvents lblfwiIDTractor As Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiIDTractor As Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiIDTractor As Expertis.Engine.UI.AdvSearch
    Public WithEvents UiTabPage2 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents fwiTexto As Expertis.Engine.UI.TextBox
    Friend WithEvents frameCajaPalet As Expertis.Engine.UI.Frame
    Friend WithEvents ntbKgPorCaja As Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbPesoTotalEmbalaje As Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbPesoTotalPalets As Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbPesoTotalCajas As Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label2 As Expertis.Engine.UI.Label
    Friend WithEvents ntbNumeroCajas As Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbPesoPalet As Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbPesoCaja As Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ulbDescArticulo1 As Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIDArticuloPalet As Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulbDescArticulo As Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIDArticuloCaja As Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDArticuloCaja As Expertis.Engine.UI.Label
    Friend WithEvents lblIDArticuloPalet As Expertis.Engine.UI.Label
    Friend WithEvents lblPesoCaja As Expertis.Engine.UI.Label
    Friend WithEvents lblNumeroCajas As Expertis.Engine.UI.Label
    Friend WithEvents ntbNumeroPalets As Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntbKgPorPalet As Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblPesoTotalCajas As Expertis.Engine.UI.Label
    Friend WithEvents frameDetalleTransporte As Expertis.Engine.UI.Frame
    Friend WithEvents Label1 As Expertis.Engine.UI.Label
    Friend WithEvents UnderLineLabel1 As Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents IDTransportista As Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiMatriculaRemolque As Expertis.Engine.UI.TextBox
    Friend WithEvents fwiMatriculaTractor As Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiIDCuadrilla As Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiIDCuadrilla As Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiIDCuadrilla As Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiNOperarios As Expertis.Engine.UI.Label
    Friend WithEvents fwiNOperarios As Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiIDRemolque As Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiIDRemolque As Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiIDRemolque As Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblCosteKgUva As Expertis.Engine.UI.Label
    Friend WithEvents ntbCosteKgUva As Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Panel2 As Expertis.Engine.UI.Panel
End Class
