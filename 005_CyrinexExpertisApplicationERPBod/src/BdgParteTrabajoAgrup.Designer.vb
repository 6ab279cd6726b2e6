Option Compare Text

Partial Class BdgParteTrabajoAgrup
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Public Const cnABRIROBRASFINCASCAMPAÑA As String = "Abrir Obra Campaña"
    Public Const cnABRIROBRASFINCAS As String = "Abrir Obra "
    Public Const cnABRIRFINCAS As String = "Abrir Finca"
    Public Const cnABRIRMAT As String = "Abrir Artículo"
    Public Const cnGENTRABAJOS As String = "Generar Trabajos"
    Public Const cnMARCARTODO As String = "Marcar Todo"
    Public Const cnDESMARCARTODO As String = "Desmarcar Todo"

    Private WithEvents MLotes As Cyrinex.Expertis.Application.ERP.CommonClasses.LoteStockableUserDialog
    Private mLotesMaterialNeededData As Cyrinex.Expertis.Engine.UI.NeededData
    Private mblnLotesDeleted As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblNParte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblSubTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDSubTipoTrabajo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulDescSubtipotrabajo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fraFincas As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GridLineas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridMateriales As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridMOD As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridCentros As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents lblFactura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDFactura As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents TabConceptos As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPageMateriales As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageMod As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageCentros As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageVarios As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridVarios As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents advIDAlbaran As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblAlbaran As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDFincaHija As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFinca As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlFiltrosFinca As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ulDescFincaHija As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulDescFinca As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents txtIDTipoTrabajo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtIDTipoObra As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblPlanificado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxPlanificado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents fraGrupoOperarios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents cmdAsignarOperariosGrupo As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ctxtNParteAgrupado As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Friend WithEvents ulDescGrupo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIDGrupo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblCuadrilla As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lbCantidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxCantidad As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ulDescHora As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIDHora As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblModalidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFactor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFactor As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents txtIDParteAgrupado As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents UnderLineLabel1 As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advZona As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblZona As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiRepartoManual As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lblSubFinca As Cyrinex.Expertis.Engine.UI.Label
End Class
