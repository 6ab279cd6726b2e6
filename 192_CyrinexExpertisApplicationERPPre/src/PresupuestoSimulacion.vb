' Declares the controls and lifetime plumbing of a partial form class that inherits
' Engine.UI.SimpleMnto. The constructor runs InitializeComponent, and Dispose releases the
' components container before handing off to the base class. The controls are a header with
' article lookups and a tab control with pages for general data, economic figures and separate
' grids for materials, operations, subcontracting and various items, each grid page with its own
' total box. Each control field is WithEvents, so Handles clauses follow whichever instance is
' assigned to the field.
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Engine.BE
Partial Public Class PresupuestoSimulacion
    Inherits Engine.UI.SimpleMnto

    ''' <summary>
    ''' WithEvents fields hold Nothing until assigned, so InitializeComponent must run first, before
    ''' any code or handler touches a control.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, so managed parts are released only
        ' then; components stays Nothing when no container was created, which the check guards
        ' against.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths and last, so the base class still cleans up after the container is
        ' gone, even when disposing is False.
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Header area, outside the tabs, holding the article lookups so they stay visible whichever
    ''' tab page is shown.
    ''' </summary>
    Friend WithEvents pnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ulDescArticuloPresup As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents txtIDArticuloPresup As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ulDescArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    ''' <summary>
    ''' AdvSearch lookup paired with ulDescArticulo, which sits next to it to show a description for
    ''' the chosen ID.
    ''' </summary>
    Friend WithEvents AdvIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' Tab control whose pages follow: general data, economic data, materials, operations,
    ''' subcontracting and various.
    ''' </summary>
    Friend WithEvents TabPresupuesto As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents tabPageDatosGenerales As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents FraDatosPresupuesto As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraFechas As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblFechaValidez As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaPresupuesto As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' Validity and budget dates are CalendarBox controls grouped in FraFechas, while the
    ''' responsible-person lookup sits in its own frame.
    ''' </summary>
    Friend WithEvents cbxFechaValidez As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaPresupuesto As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents FraResponsable As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ulDescResponsable As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblResponsable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FraConsumos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblLoteMinimop As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblConsumoAproximado As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' Minimum lot and approximate consumption are numeric boxes, so the input is held as a number
    ''' rather than free text.
    ''' </summary>
    Friend WithEvents txtLoteMinimo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtConsumoAprox As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblNPresupuesto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiOperario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' The state is a ComboBox, which limits the user to the values loaded into it.
    ''' </summary>
    Friend WithEvents cbxEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents txtNPresupuesto As Cyrinex.Expertis.Engine.UI.TextBox
    ''' <summary>
    ''' Company and customer frame, with address and contact controls nested under it.
    ''' </summary>
    Friend WithEvents FraDatosEmpresaCliente As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraLinea As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraFormasContacto As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents txtEmail As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtFax As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtTelefono As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cmbContacto As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblEmail As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblPersonaContacto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFax As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTelefono As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescPais As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    ''' <summary>
    ''' Country lookup with ulDescPais as its description label, matching the pattern used for
    ''' customer and company.
    ''' </summary>
    Friend WithEvents advIDPais As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents txtPoblacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtProvincia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtCodPostal As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtDireccion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ulDescCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulDescEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIDEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblPais As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblPoblacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblProvincia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCodPostal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDireccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEmpresa As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' Economic page, laid out as a grid of cost, percentage and amount boxes for each category
    ''' plus a total row.
    ''' </summary>
    Friend WithEvents TabPageDatosEconomicos As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents lblPVP As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblPorcBeneficio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblImporte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblPorcentaje As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCoste As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblVarios As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblSubcontrataciones As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblOperaciones As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMateriales As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' Sale price and profit-percentage boxes sit apart from the per-category rows.
    ''' </summary>
    Friend WithEvents txtPVP As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtPorcBeneficio As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtImporteTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtPorcTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtCosteTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    ''' <summary>
    ''' Group box named Line6, kept under that name.
    ''' </summary>
    Friend WithEvents Line6 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents txtImporteVarios As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtImporteSubcontrataciones As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtImporteOperaciones As Cyrinex.Expertis.Engine.UI.NumericTextBox
    ''' <summary>
    ''' Amount box for the materials row; the name is spelled txtImportelMaterial, and any Handles
    ''' clause or reference must use it exactly.
    ''' </summary>
    Friend WithEvents txtImportelMaterial As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtPorcVarios As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtPorcSubcontrataciones As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtPorcOperaciones As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtPorcMateriales As Cyrinex.Expertis.Engine.UI.NumericTextBox
    ''' <summary>
    ''' Cost boxes run in the same category order as the amount and percentage boxes above: various,
    ''' subcontracting, operations, materials.
    ''' </summary>
    Friend WithEvents txtCosteVarios As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtCosteSubcontrataciones As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtCosteOperaciones As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtCosteMateriales As Cyrinex.Expertis.Engine.UI.NumericTextBox
    ''' <summary>
    ''' Each line page pairs a Grid with a total panel holding a label and a NumericTextBox for the
    ''' sum of its lines.
    ''' </summary>
    Friend WithEvents TabPageMateriales As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents pnlTotalMateriales As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblTotalLineasMaterial As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTotalLineasMaterial As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents TabPageOperaciones As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents gridOperaciones As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnlTotalOperaciones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblTotalLineasOperaciones As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTotalLineasOperaciones As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents TabPageSubcontrataciones As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents pnlTotalSubcontrataciones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblTotalLineasSubcontrataciones As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTotalLineasSubcontrataciones As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents TabPageVarios As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents pnlTotalVarios As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblTotalLineasVarios As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTotalLineasVarios As Cyrinex.Expertis.Engine.UI.NumericTextBox
    ''' <summary>
    ''' The materials, subcontracting and various grids are declared here, apart from their pages,
    ''' while gridOperaciones is declared with its own page.
    ''' </summary>
    Friend WithEvents gridMateriales As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents gridSubcontrataciones As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents gridVarios As Cyrinex.Expertis.Engine.UI.Grid
    ''' <summary>
    ''' Image list shared by controls that take an ImageList.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' Person ComboBox, declared after the grids.
    ''' </summary>
    Friend WithEvents cbxIDPersona As Cyrinex.Expertis.Engine.UI.ComboBox

#Region "Declaraciones"

    ''' <summary>
    ''' Holds a budget number as a String; it starts as Nothing, not an empty string, so any test on
    ''' it must treat Nothing as "not set".
    ''' </summary>
    Private mNPresupuesto As String
    ''' <summary>
    ''' Currency info for the form; it is Nothing until assigned, so code reading it must allow for
    ''' that.
    ''' </summary>
    Private mMoneda As Business.General.MonedaInfo
    ''' <summary>
    ''' Article label declared as WithEvents inside this region, unlike the other controls, but it
    ''' works like them because WithEvents does not depend on where the field is placed.
    ''' </summary>
    Friend WithEvents lblArticuloPresup As Cyrinex.Expertis.Engine.UI.Label

#End Region
End Class
