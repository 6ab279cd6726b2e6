' Declares the fields and lifetime plumbing of a maintenance form for company accounts, built on
' the engine's SimpleMnto base. The form is laid out as tabs for general data, opportunities, a
' questionnaire and an account group grid. It also has panels for customer and supplier data and
' numeric boxes for economic figures such as share capital, profits and assets. Fixed texts name
' the customer and supplier entities and actions such as converting the account, handling
' commercial offers and budgets, and generating questionnaires. Option Compare Text makes string
' comparisons in this file ignore case.
Option Compare Text

Imports System.Runtime.Remoting.Contexts
Imports Cyrinex.Expertis.Business.Comercial
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.DataEngine
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.Enumerations
Imports Cyrinex.Expertis.Application.FacturacionElectronicaERP.FacturaElec

Partial Public Class MntoEmpresa
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    ''' <summary>
    ''' Calls the base constructor first so the inherited maintenance form is set up before
    ''' InitializeComponent creates and places the controls declared below; field initialisers such
    ''' as the one for oSearchValor run between these two steps.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are disposed only when disposing is True, that is on an explicit Dispose
        ' call; during finalisation other managed objects may already be collected, so only the
        ' base cleanup runs.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs in both cases so the base form always releases its own resources, even when the
        ' component list is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets handlers in this class bind to these controls' events through Handles
    ''' clauses; assigning a new instance to a field moves the binding to that instance.
    ''' </summary>
    Public WithEvents BFEmpresa As Cyrinex.Expertis.Application.ERP.Empresa.FichaEmpresa
    Public WithEvents lblTelefonoContacto As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtTelContacto As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents pnlCliente As System.Windows.Forms.Panel
    Public WithEvents pnlProveedor As System.Windows.Forms.Panel
    Public WithEvents ulDescCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents TabEmpresa As Cyrinex.Expertis.Engine.UI.Tab
    Public WithEvents TabPageDatosGenerales As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents pnlDatosGeneralesFill As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents pnlDatosGeneralesTop As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents FwUltimaAct As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents FraDatosEconomicos As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FraDatosContacto As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblTelefono1 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtTelefono1 As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtCifCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtDireccion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtDescActividad As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cbxFechaAlta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblVentasAnuales As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCapitalSocial As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtCapitalSocial As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblBeneficios As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtBeneficios As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblPatrimonio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPatrimonio As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblValorActivos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtValorActivos As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblNumeroEmpleados As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDCentroGestion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblAbreviaturaMoneda1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAbreviaturaMoneda2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAbreviaturaMoneda3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAbreviaturaMoneda4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAbreviaturaMoneda5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents chkListaRobinson As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkCasoExito As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents cmbIDNumEmpleado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cmbIDFacturacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TabPageOportunidades As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents chkEmpresaColaboradora As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents pnlOportunidades As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnllblOportunidades As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblOportunidades As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TabPageCuestionario As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents pnlCabeceraCuestionario As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents chkVerCuestionesConValor As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents cbxFechaEncuesta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaEncuesta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmbTipoDocIdent As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblTipoDocIdent As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TabPageGrupoCuenta As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridCuentasGrupo As Cyrinex.Expertis.Engine.UI.Grid

#Region "constantes"

    ''' <summary>
    ''' Protected constants, so forms derived from this one read the same texts instead of keeping
    ''' their own copies.
    ''' </summary>
    Protected Const cnALIASCUESTION As String = "EMPCUESTION"

    ''' <summary>
    ''' Entity names for the customer and supplier records, kept apart from the action texts below.
    ''' </summary>
    Protected Const cnENTIDADCLIENTE As String = "Cliente"
    Protected Const cnENTIDADPROVEEDOR As String = "Proveedor"

    ''' <summary>
    ''' Paired texts: one converts the account into a customer, the other opens the customer record;
    ''' the next pair does the same for suppliers.
    ''' </summary>
    Protected Const cnEMPRESAENCLIENTE As String = "Convertir Cuenta en Cliente"
    Protected Const cnABRIRCLIENTE As String = "Abrir ficha Cliente"

    Protected Const cnEMPRESAENPROVEEDOR As String = "Convertir Cuenta en Proveedor"
    Protected Const cnABRIRPROVEEDOR As String = "Abrir ficha Proveedor"

    ''' <summary>
    ''' Texts for the commercial offer actions: opening the commercial query, generating, opening
    ''' and removing an offer.
    ''' </summary>
    Protected Const cnABRIRCONSULTAOFERTACOMERCIAL As String = "Abrir consulta comercial"
    Protected Const cnGENERAROFERTACOMERCIAL As String = "Generar Oferta Comercial"
    Protected Const cnABRIROFERTACOMERCIAL As String = "Abrir Oferta Comercial"
    Protected Const cnQUITAROFERTACOMERCIAL As String = "Quitar Oferta Comercial"

    ''' <summary>
    ''' Text for generating a questionnaire or adding questions to an existing one.
    ''' </summary>
    Protected Const cnGENERARENCUESTAS As String = "Generar cuestionario/ Añadir cuestiones"

    ''' <summary>
    ''' Texts for opening and removing a budget.
    ''' </summary>
    Protected Const cnABRIROBRAPRESUP As String = "Abrir Presupuesto"
    Protected Const cnQUITAROBRAPRESUP As String = "Quitar Presupuesto"

#End Region
#Region "Atributos privados"

    ''' <summary>
    ''' Protected state shared with derived forms; like any Boolean field these start as False until
    ''' code sets them.
    ''' </summary>
    Protected mblnModificado As Boolean
    Protected mblnMntoCuestiones As Boolean
    Protected mExpertisERP As Boolean

#End Region

    ''' <summary>
    ''' Created by its field initialiser, so the search object already exists when
    ''' InitializeComponent runs, and its events can be handled through WithEvents from the start.
    ''' </summary>
    Protected WithEvents oSearchValor As AdvancedSearch = New Cyrinex.Expertis.Engine.UI.AdvancedSearch
End Class
