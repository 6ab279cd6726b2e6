' Declares the designer-built controls and private state of a maintenance form that derives from
' SimpleMnto. The constructor runs the base constructor and then InitializeComponent, which
' assigns the controls held in the WithEvents fields. Dispose later undoes this by releasing the
' components container before handing over to the base form. The controls include lookup, label
' and text box fields, frames, a lines grid, a TreeView with an ImageList, and five Janus tab
' pages. Option Compare Text makes =, <>, Like and Select Case on strings in this file ignore
' letter case, using the culture's text order instead of binary codes.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Comercial
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DO
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports System.Windows.Forms

Partial Public Class MntoProgramaCompra
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Código generado por el Diseñador de Windows Forms "

    ''' <summary>
    ''' The control fields declared WithEvents stay Nothing until InitializeComponent assigns them,
    ''' and handlers bound with Handles attach only at that assignment. So nothing may touch a
    ''' control before this call returns.
    ''' </summary>
    Public Sub New()
        ' A constructor must call MyBase.New as its first statement, so SimpleMnto finishes
        ' setting up its own state before InitializeComponent creates any control of this class.
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' When disposing is False the call comes from the finalizer, and managed objects such as the
    ''' components container must not be touched then. Only the True path releases them.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' The components container can be Nothing, so it is checked before being disposed.
            If Not (components Is Nothing) Then
                ' Controls placed on the form are disposed through its Controls collection when
                ' MyBase.Dispose runs, so this call only covers what was registered in the
                ' container.
                components.Dispose()
            End If
        End If
        ' This runs whether disposing is True or False, so the base form always releases its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Components added to this container are disposed together with the form in Dispose.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend scope lets other code in the same assembly reach these controls directly, not only
    ''' this form.
    ''' </summary>
    Friend WithEvents TabProgramas As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents jngLineaPrograma As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents WLFrame5 As Cyrinex.Expertis.Engine.UI.Frame
    ''' <summary>
    ''' Lookups follow one naming pattern: the fwi field is the AdvSearch, the lbl field is its
    ''' caption Label and the lblc field is an UnderLineLabel beside it. Renaming one of them means
    ''' renaming its partners in InitializeComponent and in any Handles clause too.
    ''' </summary>
    Friend WithEvents fwiCondPago As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiCondPago As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiCondPago As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiFormaPago As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiFormaPago As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiFormaPago As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiIdMoneda As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiIdMoneda As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiIdMoneda As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents WLFrame6 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents fwiCondicionEnvio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiCondicionEnvio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiCondicionEnvio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiFormaEnvio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiFormaEnvio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiFormaEnvio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiIdCentroGestion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiIdCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiIdCentroGestion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents WLFrame2 As Cyrinex.Expertis.Engine.UI.Frame
    ''' <summary>
    ''' The fields ending in CG, together with fwiDirCentroGestion, are plain TextBox controls
    ''' rather than AdvSearch lookups, so they offer no search of their own.
    ''' </summary>
    Friend WithEvents fwiDirCentroGestion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiDirCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiIdAlmacen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiIdAlmacen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiIdAlmacen As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiTelefonoCG As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiTelefonoCG As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiProvinciaCG As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiProvinciaCG As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiPoblacionCG As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiPoblacionCG As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiCodPostalCG As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiCodPostalCG As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFaxCG As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiFaxCG As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiCorreoCG As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiCorreoCG As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTexto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents PicCabecera As Cyrinex.Expertis.Engine.UI.Panel
    ''' <summary>
    ''' fwiIdPrograma uses the engine's CounterTextBox type, unlike the TextBox and AdvSearch types
    ''' of the fields around it.
    ''' </summary>
    Friend WithEvents fwiIdPrograma As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Friend WithEvents FwiIdPedido As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcFwOperario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    ''' <summary>
    ''' Line4 and UiGroupBox1 are Janus UIGroupBox controls, unlike WLFrame2, WLFrame5 and WLFrame6,
    ''' which are engine Frame controls, so their properties follow the Janus library.
    ''' </summary>
    Friend WithEvents Line4 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents fwiCif As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiCif As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiIdProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiIdProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiIdProveedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiRazonSocial As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiRazonSocial As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTel As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiTel As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFax As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiFax As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiDireccionProv As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiDireccionProv As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiProvinciaProv As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiProvinciaProv As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiCodPostalProv As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiCodPostalProv As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiPoblacionProv As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiPoblacionProv As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaPrograma As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaPrograma As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' TreeGenerados is a standard Windows Forms TreeView. A TreeView can take node images from an
    ''' ImageList such as ImageList1 through its ImageList property.
    ''' </summary>
    Friend WithEvents TreeGenerados As System.Windows.Forms.TreeView
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' The five tab pages are Janus UITabPage objects, while TabProgramas is declared with the
    ''' engine's own Tab type.
    ''' </summary>
    Friend WithEvents Lineas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents DatosEconomicos As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Seguimiento As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents CentroRecepcion As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Anotaciones As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents FraSeguimiento As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraComentarios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblfwiIdPrograma As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' lblcFwiIdPedido is a plain Label, unlike the UnderLineLabel declared beside other lookups
    ''' such as lblcfwiIdProveedor and lblcFwOperario.
    ''' </summary>
    Friend WithEvents lblcFwiIdPedido As Cyrinex.Expertis.Engine.UI.Label

#End Region

#Region "Constantes"
#End Region

#Region "Campos privados"
    ''' <summary>
    ''' These fields hold False, Nothing or 0 until code assigns them, so a read before that sees
    ''' those defaults.
    ''' </summary>
    Private mblnAnalitica As Boolean
    Private mblnActualizacionAutomatica As Boolean
    ''' <summary>
    ''' Because of Option Compare Text, comparing either String field with = ignores case, so values
    ''' that differ only in letter case count as equal.
    ''' </summary>
    Private mstrCompraSubcontratacion As String
    Private mstrEjercicioActual As String
    Private mintDigitosAuxiliar As Integer
#End Region

#Region "Controles Dinámicos"

#End Region

End Class
