Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Comunicaciones
Imports Cyrinex.Expertis.Engine.DatosInformes
Imports Cyrinex.Expertis.Engine.DSLite
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Compra
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Mnto
Partial Public Class MntoOT

    Inherits SimpleMnto


#Region " Windows Form Designer generated code "

    Friend WithEvents GridGastos As Engine.UI.Grid
    Friend WithEvents GridContratas As Engine.UI.Grid
    Friend WithEvents nbxGridContratasCtlImpParadas As Engine.UI.NumericTextBox
    Friend WithEvents nbxGridContratasCtlHoras As Engine.UI.NumericTextBox
    Friend WithEvents nbxGridContratasCtlMOD As Engine.UI.NumericTextBox
    Friend WithEvents nbxGridContratasCtlGastos As Engine.UI.NumericTextBox
    Friend WithEvents nbxGridContratasCtlParadas As Engine.UI.NumericTextBox
    Friend WithEvents nbxGridContratasCtlMat As Engine.UI.NumericTextBox
    Friend WithEvents nbxGridContratasCtl As Engine.UI.NumericTextBox
    Friend WithEvents GridContratasCtrl As Engine.UI.Grid
    Friend WithEvents FraTotalMaterial As Engine.UI.Frame
    Friend WithEvents FraTotalContratas As Engine.UI.Frame
    Friend WithEvents FraTotalGastos As Engine.UI.Frame
    Friend WithEvents FraTotalContratasControl As Engine.UI.Frame
    Friend WithEvents FraTotalesMODControl As Engine.UI.Frame
    Friend WithEvents nbxGridMODCtlImp As Engine.UI.NumericTextBox
    Friend WithEvents nbxGridMODCtlImpParada As Engine.UI.NumericTextBox
    Friend WithEvents nbxGridMODCtlHoras As Engine.UI.NumericTextBox
    Friend WithEvents nbxGridMODCtlParada As Engine.UI.NumericTextBox
    Friend WithEvents nbxGridMODCtl As Engine.UI.NumericTextBox
    Friend WithEvents GridManoObraCtrl As Engine.UI.Grid
    Friend WithEvents FraTotalesContratasControl As Engine.UI.Frame
    Friend WithEvents nbxGridMatCtl As Engine.UI.NumericTextBox
    Friend WithEvents lblnbxTotalMatCtl As Engine.UI.Label
    Friend WithEvents GridMaterialesCtrl As Engine.UI.Grid
    Friend WithEvents FrameTotalesGastosCtl As Engine.UI.Frame
    Friend WithEvents nbxGridGastosCtl As Engine.UI.NumericTextBox

#End Region

End Class
