Imports Cyrinex.Expertis
Imports Cyrinex.Expertis.Business


Partial Public Class MntoAlquiler
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Friend WithEvents GridOperariosOrdenServicio As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents txtDescTrabajoMateriales As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTrabajoMateriales As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTrabajoMateriales As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents pnlVerIncidencias As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents chkFiltrarPorMaterial As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents pnlFiltrarPorMaterial As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmbVerTextoContacto As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbDocumentacion As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblExcesoContadores As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescTrabajoIncidencias As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cmbSearchActividad As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents cmbPrint As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmdMasiva As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents txtDescSituacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents chkPedidoClienteAbierto As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lblPedidoClienteAbierto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtOServicioFind As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents AdvPersonaContacto As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents pnlLabelTarifas As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlLabelDtos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtTrabajoIncidencias As Cyrinex.Expertis.Engine.UI.TextBox
    Protected WithEvents lblNumAlquiler As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents pnlImporteFacturado As Cyrinex.Expertis.Engine.UI.Panel
    Protected WithEvents FraPortes As Cyrinex.Expertis.Engine.UI.Frame
    Protected WithEvents lblImporteFacturado As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents pnlPortesTop As Cyrinex.Expertis.Engine.UI.Panel
    Protected WithEvents chbPortesEspRetornos As Cyrinex.Expertis.Engine.UI.CheckBox
    Protected WithEvents chbPortesEspSalidas As Cyrinex.Expertis.Engine.UI.CheckBox
    Protected WithEvents lblPortesEspSalidas As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents lblPortesEspRetornos As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents pnlPortesBottom As Cyrinex.Expertis.Engine.UI.Panel
    Protected WithEvents lblImprimibleCondPortes As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents chbImprimibleCondPortes As Cyrinex.Expertis.Engine.UI.CheckBox
    Protected WithEvents lblCondicionesEspPortes As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents txtCondicionesEspPortes As Cyrinex.Expertis.Engine.UI.TextBox
    Protected WithEvents txtImpQFactA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Protected WithEvents pnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Protected WithEvents AdvIDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents txtCondicionesEspPortesBloq As Cyrinex.Expertis.Engine.UI.TextBox
    Protected WithEvents lblBloqueado As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents txtNObra As Engine.UI.CounterTextBox
    Friend WithEvents MnuNuevaOrden As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuDeleteOrden As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuRetornoAvisos As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuRetornoMaterial As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuPrefacturacion As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuFacturacion As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuADDFianza As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDeleteFianza As Janus.Windows.UI.CommandBars.UICommand
End Class
