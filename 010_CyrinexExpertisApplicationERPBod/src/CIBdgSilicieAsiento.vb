' Declares the controls and state of a maintenance form derived from CIMnto: search boxes, labels,
' tab pages, command-bar commands, a combo box and a document text box. The constructor builds
' them through InitializeComponent, and Dispose releases the component container before handing
' off to the base class. The class also holds fixed action captions, a detail object whose events
' can be handled, and flags and a path field for later use. Option Compare Text makes string
' comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAConstants
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports System.Windows.Forms
Imports System.ComponentModel
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BodegaSilicie
Imports Cyrinex.Expertis.Engine
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine.Services

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CIBdgSilicieAsiento
  Inherits Cyrinex.Expertis.Engine.UI.CIMnto

  'Requerido por el Diseñador de Windows Forms
  Private components As System.ComponentModel.IContainer

  ''' <summary>
  ''' WithEvents lets methods attach to these controls' events with Handles clauses. Friend access
  ''' lets the designer code in this partial class reach them.
  ''' </summary>
  Friend WithEvents lblFamilia As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents lblTipo As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents advSubFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents AdvFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents AdvTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents AdvIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents AdvClaveDeclaracion As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents lblClaveDeclaracion As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents UiTabPage2 As Janus.Windows.UI.Tab.UITabPage
  Friend WithEvents MostrarTotales As Janus.Windows.UI.CommandBars.UICommand
  Friend WithEvents MostrarTotales1 As Janus.Windows.UI.CommandBars.UICommand
  Friend WithEvents UiTabPage3 As Janus.Windows.UI.Tab.UITabPage
  Friend WithEvents AdvIDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents lblIDCliente As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents AdvIDTipoCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents lblIDTipoCliente As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents cboEstadoEnvioDistinto2 As Cyrinex.Expertis.Engine.UI.ComboBox
  Friend WithEvents txtDocumento As Cyrinex.Expertis.Engine.UI.TextBox
  Friend WithEvents lblDocumento As Cyrinex.Expertis.Engine.UI.Label

  ''' <summary>
  ''' InitializeComponent must run first, because the WithEvents control fields stay Nothing until
  ''' it creates them.
  ''' </summary>
  Public Sub New()
    InitializeComponent()
  End Sub

  'Form invalida a Dispose para limpiar la lista
  'de componentes.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    ' The Finally block makes sure the base Dispose still runs if releasing the components throws.
    Try
      ' Components are only released on an explicit Dispose call (disposing True). The Nothing
      ' check covers a form that never created a container.
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub

#Region "Constantes"

  ''' <summary>
  ''' These captions are Protected instance fields, not Const, so each form instance holds its own
  ''' copy and code could reassign them.
  ''' </summary>
  Protected cnNAME_CONTROL As String = "CIBdgSilicieAsiento"
  Protected AccionAbrirFicheroEnviado As String = "Abrir Fichero Enviado"
  Protected AccionAbrirFicheroRecibido As String = "Abrir Fichero Recibido"
  Protected cnACCION_CARGAR_MOVIMIENTO_APERTURA As String = "Cargar Asientos de Apertura"
  Protected cnACCION_CARGAR_MOVIMIENTOS As String = "Cargar Asientos"
  Protected cnACCION_HCO_CARGA_MOVIMIENTOS As String = "Histórico de Carga de Asientos"
  Protected cnABRIR_DAA As String = "Abrir DAA"
  Protected cnABRIR_ALBARAN As String = "Abrir Albarán de Venta"
  Protected cnABRIR_ALBARAN_COMPRA As String = "Abrir Albarán de Compra"
  Protected cnABRIR_MOVIMIENTO As String = "Abrir Movimiento de Stock"
  Protected cnABRIR_ENTRADA_VINO As String = "Abrir Entrada de Vino"
  Protected cnABRIR_ENTRADA_UVA As String = "Abrir Entrada de Uva"
  Protected cnABRIR_OPERACION As String = "Abrir Operación"
  Protected cnABRIR_ARTICULO As String = "Abrir Artículo"
  Protected cnABRIR_CLIENTE As String = "Abrir Cliente"
  Protected cnABRIR_EXPORTAR_EXCEL As String = "Exportar a Excel"
  Protected cnGENERAR_AGREGADO As String = "Generar Asiento Agregado (reg. seleccionados)"
  Protected cnELIMINAR_AGREGADO As String = "Eliminar Asiento Agregado"
  Protected cnFiltrarPorNumAsientoPrevioConjunto As String = "Filtrar por Asiento Previo"
  Protected cnFiltrarPorNumOpTransformacion As String = "Filtrar por Número de Operación"
  Protected cnFiltrarPorNDocumento As String = "Filtrar por Documento"

#End Region


  ''' <summary>
  ''' Both fields start at their defaults: False for the flag and Nothing for the grid reference.
  ''' </summary>
  Protected mIsLoaded As Boolean
  Protected GridActivo As Grid


  ''' <summary>
  ''' Because the field is WithEvents, assigning a new instance moves any Handles-bound handlers to
  ''' it, and setting it to Nothing detaches them.
  ''' </summary>
  Private WithEvents AsientoDetalle As BdgSilicieAsientoDetalle


#Region " Valores del Combo Estado del Asiento "

  ''' <summary>
  ''' Unlike the captions above, this file name is a true Const and cannot be changed at run time.
  ''' </summary>
  Protected Const cnTOTALES_VISIBLE_FILENAME As String = "BdgMostrarOcultarTotales.txt"
  Protected mstrRuta As String

#End Region

#Region "Redimensionamiento"

  ''' <summary>
  ''' The flag starts as False until code in the class sets it.
  ''' </summary>
  Protected mblnSizeConfigured As Boolean


#End Region
End Class
