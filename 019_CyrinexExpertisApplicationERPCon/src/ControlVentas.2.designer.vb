Partial Public Class ControlVentas
    Inherits Global.Cyrinex.Expertis.Engine.UI.SimpleMnto

    Friend WithEvents TxtDevolver As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDevolver As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblImporte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCobrado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrmOpciones As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents pcbConexion As System.Windows.Forms.PictureBox
    Friend WithEvents btnLotes As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnPapelera As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCantidad As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnCaja As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnCalcular As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents pnlOtrosCalculos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlImporte As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlCobrado As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlDevolver As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnTicketsAparcados As Cyrinex.Expertis.Engine.UI.Button

End Class
