Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.ERP.CommonClasses

Partial Class MntoTPVPV
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Public WithEvents ImgLstButtons As System.Windows.Forms.ImageList
    Public WithEvents FlowMainButtons As System.Windows.Forms.FlowLayoutPanel
    Public WithEvents SplMain As System.Windows.Forms.SplitContainer
    Public WithEvents SplHeaderGrid As System.Windows.Forms.SplitContainer
    Public WithEvents PicLogo As System.Windows.Forms.PictureBox
    Public WithEvents LblMainQuantity As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents PnlQuantities As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents LblUnits As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblIVA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblBI As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents BtnCodigo As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents LblCodigo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents SplCategoriesArticles As System.Windows.Forms.SplitContainer
    Public WithEvents FlowCategoriesButtons As System.Windows.Forms.FlowLayoutPanel
    Public WithEvents FlowArticleButtons As System.Windows.Forms.FlowLayoutPanel
    Public WithEvents GrdTPV As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents BtnAlmacenes As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents PnlMoreCategories As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents PnlBack As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents SplMoreCategories As System.Windows.Forms.SplitContainer
    Public WithEvents PnlMoreArticles As System.Windows.Forms.Panel
    Public WithEvents SplMoreArticles As System.Windows.Forms.SplitContainer
    Public WithEvents ImgLstGrid As System.Windows.Forms.ImageList
    Public WithEvents lblTarifa As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboTarifa As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents FrmQuantities As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents PnlKeyboard As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents BtnPor As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnClearE As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum1 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnSigno As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum9 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnComa As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum0 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum8 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum7 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum3 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum2 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum6 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum5 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnClear As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum4 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents PnlCab As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents ULblFechaPedido As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblVendedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ULblTicket As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents ULblCaja As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents PnlOtherInfo As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents TxtInputData As System.Windows.Forms.TextBox
    Public WithEvents PnlInfoCab As Cyrinex.Expertis.Engine.UI.Panel
End Class
