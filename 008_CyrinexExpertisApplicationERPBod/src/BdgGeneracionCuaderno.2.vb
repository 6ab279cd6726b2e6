' Part of a form class built on CIMntoBase: it declares three combo boxes, each paired with a
' label, and WithEvents lets the class's event handlers attach to these controls.
Partial Public Class BdgGeneracionCuaderno
    Inherits Expertis.Engine.UI.CIMntoBase

#Region " Windows Form Designer generated code "

    Public WithEvents cbxTieneRegistroFitosanitario As Expertis.Engine.UI.ComboBox
    Public WithEvents lblTieneRegistroFitosanitario As Expertis.Engine.UI.Label
    Public WithEvents cbxTieneROPO As Expertis.Engine.UI.ComboBox
    Public WithEvents lblTieneROPO As Expertis.Engine.UI.Label
    Public WithEvents cbxTieneROMA As Expertis.Engine.UI.ComboBox
    Public WithEvents lblTieneROMA As Expertis.Engine.UI.Label

#End Region

End Class
