' Declares controls and state fields for a partial form class built on SimpleMnto, which its other
' partial parts can use. The controls are declared WithEvents, so Handles clauses anywhere in the
' class can subscribe to their events. Option Compare Text makes string comparisons in this file
' case-insensitive, and Option Strict Off allows late binding and implicit narrowing conversions.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Controls.Forms
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Constantes
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.Mantenimientos
Partial Public Class MntoClientes
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend exposes these two controls to the whole assembly, while the rest stay Private to the
    ''' class.
    ''' </summary>
    Friend WithEvents fwiZona As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FrameBloqueo As Cyrinex.Expertis.Engine.UI.Frame
    Private WithEvents PnlMsgVacaciones As Cyrinex.Expertis.Engine.UI.Panel
    Private WithEvents TxtMsgVacaciones As Cyrinex.Expertis.Engine.UI.TextBox
    Private WithEvents ImageList1 As System.Windows.Forms.ImageList
    Private WithEvents TxtNIFRepresen As Cyrinex.Expertis.Engine.UI.TextBox
    Private WithEvents LblNIFRepresen As Cyrinex.Expertis.Engine.UI.Label
    Private WithEvents LblTipoDocIdent As Cyrinex.Expertis.Engine.UI.Label
    Private WithEvents FwiCodigoPostal As Cyrinex.Expertis.Engine.UI.TextBox
    Private WithEvents TxtPoblacion As Cyrinex.Expertis.Engine.UI.TextBox
    ''' <summary>
    ''' These are Janus command bar commands rather than controls, and their events are handled
    ''' through the same WithEvents mechanism.
    ''' </summary>
    Private WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
    Private WithEvents Graphic1 As Janus.Windows.UI.CommandBars.UICommand
    Private WithEvents Graphic As Janus.Windows.UI.CommandBars.UICommand
    Private WithEvents fraGestorCobro As Cyrinex.Expertis.Engine.UI.Frame
    Private WithEvents ulDescOperario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Private WithEvents lblOperario As Cyrinex.Expertis.Engine.UI.Label
    Private WithEvents advIDOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Private WithEvents ulDescProveedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Private WithEvents lblProveedor As Cyrinex.Expertis.Engine.UI.Label
    Private WithEvents advIDProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Private WithEvents ImageList2 As System.Windows.Forms.ImageList

    ''' <summary>
    ''' Fields declared with Dim at class level are Private, and Booleans start as False until code
    ''' assigns them.
    ''' </summary>
    Dim mBodegas As Boolean
    '---------------------------------------------------------
    ' Declaracion de Variables paracalcular los descuentos
    Dim mintDigitosAux As Integer
    Dim mblnModificado As Boolean

#Region "Campos Globales para las Tablas"
    ''' <summary>
    ''' The string starts as Nothing, so code must test for that before using it.
    ''' </summary>
    Dim mstrIDEjercicio As String
    Dim mContabilidad As Boolean
#End Region

    Dim mblnGestionAlquileres As Boolean
    Dim mblnGestionPromotoras As Boolean
    ''' <summary>
    ''' This search control is an AdvancedSearch, a different type from the AdvSearch fields above.
    ''' </summary>
    Private WithEvents AdvPoblacion As Cyrinex.Expertis.Engine.UI.AdvancedSearch
End Class
