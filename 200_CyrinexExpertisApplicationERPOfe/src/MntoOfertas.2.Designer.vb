Partial Public Class MntoOfertas
    Inherits Engine.UI.SimpleMnto


#Region "Windows Form Designer generated code "



    Public WithEvents grxPresupuesto As DetalleOferta
    Public WithEvents grxTarifa As DetalleOferta
    Public WithEvents grxPresupPrecio As DetallePrecio
    Public WithEvents grxDoc As Engine.UI.Grid
    Public WithEvents tabOferta As Engine.UI.Tab
    Public WithEvents pnlCabecera As Engine.UI.Panel
    Public WithEvents pnlDatosCabeceraTop As Engine.UI.Panel
    Public WithEvents pnlDatosCabeceraTexto As Engine.UI.Panel
    Public WithEvents txtTexto As Engine.UI.TextBox
#End Region

End Class
