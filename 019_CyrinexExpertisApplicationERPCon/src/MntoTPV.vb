' Option Compare Text makes the =, <, > and Like string comparisons in this code case-insensitive,
' using text sort order instead of binary order. This part of the point-of-sale form class
' declares its child controls and the protected state the form logic shares: toolbar button names,
' loading and mode flags, the selected client identifier and connection-state fields. The
' constructor builds the controls through InitializeComponent, and Dispose releases the designer
' container before handing off to the base form.
Option Compare Text

Imports Cyrinex.Expertis.Engine.Resources
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DatosGlobales
Imports Cyrinex.Expertis.Engine.Mantenimiento
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.MarcoGeneralBase
Imports System.Drawing
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Business.Negocio
Imports System.Data.SqlTypes
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Application.ERP.ControlCajaTickets
Imports Cyrinex.Expertis.Application.ERP.ControlCaja.Proxy

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MntoTPV
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods declared with Handles clauses bind to these controls; assigning a
    ''' new control to one of these fields moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents ImgLstButtons As System.Windows.Forms.ImageList
    Friend WithEvents PnlQuantities As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents LblCodigo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents SplCategoriesArticles As System.Windows.Forms.SplitContainer
    Friend WithEvents PnlMoreCategories As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents SplMoreCategories As System.Windows.Forms.SplitContainer
    Friend WithEvents PnlMoreArticles As System.Windows.Forms.Panel
    Friend WithEvents SplMoreArticles As System.Windows.Forms.SplitContainer
    Friend WithEvents ImgLstGrid As System.Windows.Forms.ImageList
    Friend WithEvents FrmCliente As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTarifa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrmQuantities As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents PnlKeyboard As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnPor As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnClearE As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum1 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnSigno As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum9 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnComa As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum0 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum8 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum7 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum3 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum2 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum6 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum5 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnClear As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum4 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents PnlCab As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ULblFechaAlbaran As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ULblCaja As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ttpConexion As System.Windows.Forms.ToolTip
    Friend WithEvents ImageListModos As System.Windows.Forms.ImageList
    Friend WithEvents pcbConexion As System.Windows.Forms.PictureBox
    Friend WithEvents ulblRecurso As Cyrinex.Expertis.Engine.UI.UnderLineLabel


#Region "Declaraciones"
    ''' <summary>
    ''' These names are declared as protected instance fields, not Const, so every form instance
    ''' holds its own copies and a derived class can reassign them before they are used.
    ''' </summary>
    Protected cnBOTON_NAME_NUEVA_VENTA As String = "BtnNuevaVenta"
    Protected cnBOTON_NAME_APARCAR As String = "BtnAparcar"
    Protected cnBOTON_NAME_BUSCAR As String = "BtnBuscar"
    Protected cnBOTON_NAME_COBRAR As String = "BtnCobrar"
    Protected cnBOTON_NAME_CANCELAR As String = "BtnCancelar"
    Protected cnBOTON_NAME_IMPRIMIR As String = "BtnImprimir"
    Protected cnBOTON_NAME_ASIG_PUNTOS As String = "BtnAsigPuntos"
    Protected cnBOTON_NAME_VENDEDOR As String = "BtnVendedor"
    Protected cnBOTON_NAME_APERTURA_CAJA As String = "BtnAperturaCaja"
    Protected cnBOTON_NAME_SALIR As String = "BtnSalir"
    Protected cnBOTON_NAME_TK_REGALO As String = "BtnTicketRegalo"
    Protected cnBOTON_NAME_TK_VALE As String = "BtnTicketVale"
    Protected cnBOTON_NAME_MOVTO_CAJA As String = "BtnMvtoCaja"

    Protected MyDataTPV As DataTPV

    ''' <summary>
    ''' Each Boolean field here starts as False until code sets it.
    ''' </summary>
    Protected mblnLoading As Boolean
    Protected mblnCancelling As Boolean
    Protected mblnDeleting As Boolean
    Protected mBlnDesgloseLotes As Boolean
    Protected mblnModoSoloLectura As Boolean
    Protected mblnModoEdicionSinNavegacion As Boolean
    Protected mblnCambioVendedor As Boolean
    ''' <summary>
    ''' This flag is the only one in this group that is initialized, and it starts as True.
    ''' </summary>
    Protected BlnCodigoFoco As Boolean = True

    Protected mIDClienteTPV As String 'donde se almacena el identificador del cliente seleccionado.

    Protected mLoading As Boolean
    Protected PathsTPV As ConnectionTPVInfo
    ''' <summary>
    ''' The field keeps its spelling as written, so any reference to it must use the same name.
    ''' </summary>
    Protected Delegete As InvokeDelegateConnectionState
    Protected ToggleConnected As Boolean
    Protected Connected As Boolean

    Protected mCerrarVentana As Boolean

#End Region

#Region "Abre y Cierra un formulario"
    ''' <summary>
    ''' This flag is Private, unlike the other fields, so code in derived forms can neither read nor
    ''' set it.
    ''' </summary>
    Private blnObviarConexion As Boolean

    ''' <summary>
    ''' The base form constructor runs first, then InitializeComponent creates and lays out the
    ''' controls; until that call returns, every WithEvents control field is still Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The debugger steps over this method instead of stopping inside it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Dispose still runs even when disposing the container
        ' throws.
        Try
            ' The container is released only on an explicit Dispose call; when disposing is False,
            ' managed objects are left alone, and the Nothing check covers a form whose container
            ' was never created.
            If disposing AndAlso Not (components Is Nothing) Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#End Region

End Class
