' Defines a maintenance form built on the engine's SimpleMnto base, with the control fields,
' constructor and disposal that the Windows Forms designer needs. The constructor runs the base
' constructor first and then InitializeComponent. InitializeComponent creates the controls and
' stores them in the WithEvents fields listed below. Dispose releases the designer's component
' container and then passes control to the base form. Option Compare Text makes string comparisons
' such as = and Like in this file case-insensitive, using the current culture's text ordering, so
' "ABC" = "abc" is True.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class MntoFichaMedica
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    ''' <summary>
    ''' The base constructor has to finish first so that SimpleMnto is ready before
    ''' InitializeComponent builds and places the child controls. Until InitializeComponent runs,
    ''' every WithEvents field below is Nothing, so any code that touches a control must run after
    ''' this call.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Control reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True, which means Dispose was
        ' called explicitly and not from the finalizer. The components field stays Nothing if the
        ' designer never created a container, so it is checked before use. MyBase.Dispose runs in
        ' both cases so the base form can always release its own resources.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these controls WithEvents lets Handles clauses in the class attach to them.
    ''' Assigning a new instance to a field moves those handlers from the old control to the new
    ''' one.
    ''' </summary>
    Friend WithEvents TabFichaMedica As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabDatosMedicos As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblIDoperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDescOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDNI As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblNSS As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FraDatosPersonales As Cyrinex.Expertis.Engine.UI.Frame
    ''' <summary>
    ''' These Janus UITabPage pages sit inside the engine Tab controls. Several of them are paired
    ''' with one of the Grid fields declared next to them, such as GridVacunas.
    ''' </summary>
    Friend WithEvents TabPageFicha As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageVacunas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridVacunas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageReconocimientos As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridReconocimientos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPagePatologiasNuevas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageIT As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageAnalisis As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPagePruebasComplementarias As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageSituacionLaboral As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridPatologia As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridIT As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridAnalisis As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridPruebas As Cyrinex.Expertis.Engine.UI.Grid
    ''' <summary>
    ''' The AdvSearch lookups are declared next to UnderLineLabel fields, for example advIDEmpresa
    ''' beside ulDescEmpresa and advIdCausaBaja beside ulDescCausaBaja.
    ''' </summary>
    Friend WithEvents advIDOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents pnlContratoActivo As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblIDContratoInem As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDContratoInem As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulDescContratoInem As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulDescCategoria As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIdCategoria As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblCategoria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDContratoSS As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulDescSeccion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIDSeccion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulDescEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIDEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDSeccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescEstado As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents txtDuracionContrato As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ulDescContratoSS As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblIDContratoSS As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblRazonContrato As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDuracionContrato As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDEstado As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtRazonContrato As Cyrinex.Expertis.Engine.UI.TextBox
    ''' <summary>
    ''' GridContratos sits in its own panel, separate from pnlContratoActivo, which holds the
    ''' individual contract lookup and text fields.
    ''' </summary>
    Friend WithEvents pnlGridContratos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridContratos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnlLblDetalleContrato As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblReduccionJornada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbReduccionJornada As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FraFechas As Cyrinex.Expertis.Engine.UI.Frame
    ''' <summary>
    ''' CalendarBox fields for the entry, contract start, contract end and leave dates are grouped
    ''' under the FraFechas and FraBajas frames.
    ''' </summary>
    Friend WithEvents cbxFechaIngreso As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaIngreso As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaFinContrato As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaInicioContrato As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaInicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaFin As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FraBajas As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents cbxFechaBaja As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaBaja As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdCausaBaja As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulDescCausaBaja As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblIdCausaBaja As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlFichaMedicaTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FraDatosDiscapacidad As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents txtDiagnosticoDiscapacidad As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblPorcentaje As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDiscapacidad As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblIDDiscapacidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblGrado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDiagnosticoDiscapacidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulEdad As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblEdad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FraDatosContacto As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ulbTelefono2 As Cyrinex.Expertis.Engine.UI.UnderLineLabel

    ''' <summary>
    ''' This field holds a ProviderNeededData instance. Like any reference field, it is Nothing
    ''' until some code assigns it.
    ''' </summary>
    Private ndContratos As ProviderNeededData

    ''' <summary>
    ''' Like every Boolean field in VB, this flag starts as False and keeps that value until code in
    ''' the class sets it.
    ''' </summary>
    Private MakeBinding As Boolean

End Class
