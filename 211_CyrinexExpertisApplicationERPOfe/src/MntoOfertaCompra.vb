' Defines part of a maintenance form that inherits the engine's SimpleMnto screen and holds its
' designer-built controls: tab pages, a header panel, and frames of AdvSearch lookups paired with
' labels. The constructor runs the base setup first and then InitializeComponent, which builds the
' controls. Dispose releases the designer's components container before handing cleanup to the
' base class. With Option Compare Text, string comparisons in this class ignore case.
Option Compare Text
Option Strict On
Option Explicit On 

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.Compras.Negocio
Imports Cyrinex.expertis.Application.ERP.CRM
Imports Cyrinex.Expertis.Comunes
Imports Cyrinex.Expertis.Application.ERP.Configuracion.Negocio
Imports Cyrinex.Expertis.Application.ERP.OfertasReposicion

Imports Cyrinex.Expertis

Partial Public Class MntoOfertaCompra
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, Handles clauses in any part of this partial class can bind to these
    ''' controls' events. Those bindings attach when InitializeComponent assigns each field.
    ''' </summary>
    Friend WithEvents TabPagepicOfertaLinea As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPagepicOfertaEspecificacion As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPagePicOfertaObservaciones As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents pnlCabecera As System.Windows.Forms.Panel
    Friend WithEvents txtIDOferta As Cyrinex.Expertis.Engine.UI.CounterTextBox

    Friend WithEvents GridEspecificaciones As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabOfertas As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents lblAgrupOferta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblQOferta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblUDCompra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDOferta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtAgrupOferta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents AdvIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents txtQOferta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents AdvIDUdCompra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents txtDescOferta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents linea1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraCondEconomicas As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblCondicionPago As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescCondicionPago As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDCondicionPago As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFormaPago As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescFormaPago As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDFormaPago As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblDiaPago As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescDiaPago As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDDiaPago As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FraCondEnvio As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblFormaEnvio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescFormaEnvio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDFormaEnvio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblCondicionEnvio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescCondicionEnvio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDCondicionEnvio As Cyrinex.Expertis.Engine.UI.AdvSearch

#Region "Declaraciones"
    ''' <summary>
    ''' These fields are private to the class but visible to every partial file of it. They start at
    ''' 0 and False on each new form.
    ''' </summary>
    Private intEstadoAntesActualizar As Integer
    Private blnConfirmadoChanged As Boolean
#End Region

    ''' <summary>
    ''' The base constructor must run before InitializeComponent, so the SimpleMnto setup exists
    ''' before the designer controls are created and added.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Owned components are freed only when disposing is True, meaning an explicit Dispose call
    ''' rather than finalization. The Nothing check covers a form whose container was never created.
    ''' MyBase.Dispose runs on both paths, so the base cleanup always takes place.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
