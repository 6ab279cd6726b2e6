Imports Cyrinex.Expertis.Application.ERP.ControlCaja
Imports Cyrinex.Lornezo.Application.ERP.ControlCaja
Imports Cyrinex.Lornezo.Engine.UI

Namespace Global.Cyrinex.Lornezo.Application.ERP.ControlCaja

    Partial Public Class MntoTPV
        Inherits Cyrinex.Lornezo.Engine.UI.SimpleMnto

        Public WithEvents ImgLstButtons As System.Windows.Forms.ImageList
        Public WithEvents FlowMainButtons As System.Windows.Forms.FlowLayoutPanel
        Public WithEvents SplMain As System.Windows.Forms.SplitContainer
        Public WithEvents SplHeaderGrid As System.Windows.Forms.SplitContainer
        Public WithEvents PicLogo As System.Windows.Forms.PictureBox
        Public WithEvents LblMainQuantity As Cyrinex.Lornezo.Engine.UI.Label
        Public WithEvents PnlQuantities As Cyrinex.Lornezo.Engine.UI.Panel
        Public WithEvents LblUnits As Cyrinex.Lornezo.Engine.UI.Label
        Public WithEvents LblIVA As Cyrinex.Lornezo.Engine.UI.Label
        Public WithEvents LblBI As Cyrinex.Lornezo.Engine.UI.Label
        Public WithEvents BtnDevoluciones As Cyrinex.Lornezo.Engine.UI.Button
        Public WithEvents BtnCodigo As Cyrinex.Lornezo.Engine.UI.Button
        Public WithEvents LblCodigo As Cyrinex.Lornezo.Engine.UI.Label
        Public WithEvents SplCategoriesArticles As System.Windows.Forms.SplitContainer
        Public WithEvents FlowCategoriesButtons As System.Windows.Forms.FlowLayoutPanel
        Public WithEvents FlowArticleButtons As System.Windows.Forms.FlowLayoutPanel
        Public WithEvents GrdTPV As Cyrinex.Lornezo.Engine.UI.Grid
        Public WithEvents BtnPedidos As Cyrinex.Lornezo.Engine.UI.Button
        Public WithEvents BtnAlmacenes As Cyrinex.Lornezo.Engine.UI.Button
        Public WithEvents PnlMoreCategories As Cyrinex.Lornezo.Engine.UI.Panel
        Public WithEvents PnlBack As Cyrinex.Lornezo.Engine.UI.Panel
        Public WithEvents SplMoreCategories As System.Windows.Forms.SplitContainer
        Public WithEvents PnlMoreArticles As System.Windows.Forms.Panel
        Public WithEvents SplMoreArticles As System.Windows.Forms.SplitContainer
        Public WithEvents ImgLstGrid As System.Windows.Forms.ImageList
        Public WithEvents BtnCliente As Cyrinex.Lornezo.Engine.UI.Button
        Public WithEvents FrmCliente As Cyrinex.Lornezo.Engine.UI.Frame
        Public WithEvents LblCliente As Cyrinex.Lornezo.Engine.UI.Label
        Public WithEvents lblTarifa As Cyrinex.Lornezo.Engine.UI.Label
        Public WithEvents cboTarifa As Cyrinex.Lornezo.Engine.UI.ComboBox
        Friend WithEvents FrmQuantities As Cyrinex.Lornezo.Engine.UI.Frame
        Friend WithEvents PnlKeyboard As Cyrinex.Lornezo.Engine.UI.Panel
        Friend WithEvents BtnPor As Cyrinex.Lornezo.Engine.UI.Button
        Friend WithEvents BtnClearE As Cyrinex.Lornezo.Engine.UI.Button
        Friend WithEvents BtnNum1 As Cyrinex.Lornezo.Engine.UI.Button
        Friend WithEvents BtnSigno As Cyrinex.Lornezo.Engine.UI.Button
        Friend WithEvents BtnNum9 As Cyrinex.Lornezo.Engine.UI.Button
        Friend WithEvents BtnComa As Cyrinex.Lornezo.Engine.UI.Button
        Friend WithEvents BtnNum0 As Cyrinex.Lornezo.Engine.UI.Button
        Friend WithEvents BtnNum8 As Cyrinex.Lornezo.Engine.UI.Button
        Friend WithEvents BtnNum7 As Cyrinex.Lornezo.Engine.UI.Button
        Friend WithEvents BtnNum3 As Cyrinex.Lornezo.Engine.UI.Button
        Friend WithEvents BtnNum2 As Cyrinex.Lornezo.Engine.UI.Button
        Friend WithEvents BtnNum6 As Cyrinex.Lornezo.Engine.UI.Button
        Friend WithEvents BtnNum5 As Cyrinex.Lornezo.Engine.UI.Button
        Friend WithEvents BtnClear As Cyrinex.Lornezo.Engine.UI.Button
        Friend WithEvents BtnNum4 As Cyrinex.Lornezo.Engine.UI.Button
        Friend WithEvents PnlCab As Cyrinex.Lornezo.Engine.UI.Panel
    End Class

End Namespace
