' Designer half of a maintenance form built on SimpleMnto: it declares the form's tab pages and
' split containers, the caption strings for its actions and open-record commands, and its
' construction and disposal. Option Compare Text makes string comparisons with = and Like in this
' file ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Business.BodegaModelos
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports System.Text.Encoding
Imports Cyrinex.Expertis.Engine.DB
Imports Cyrinex.Expertis.Business.BusinessEnum

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BdgMntoDeclaracion
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents UiTabPageModelo548 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPageINFOVI As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents SplRegEmbotellado As System.Windows.Forms.SplitContainer
    Friend WithEvents SplRegEntSalVinos As System.Windows.Forms.SplitContainer

#Region " Atributes "
    ''' <summary>
    ''' These are ordinary protected fields rather than constants, so code in the class or its
    ''' subclasses can read or reassign these captions.
    ''' </summary>
    Protected cnACCION_CARGAR_MOVIMIENTOS As String = "Cargar Movimientos"
    Protected cnACCION_GENERAR_PDF As String = "Enviar a PDF"
    Protected cnACCION_PDF_A_OUTLOOK As String = "Enviar fichero PDF a Outlook"

    Protected cnABRIR_DAA As String = "Abrir DAA"
    Protected cnABRIR_ALBARAN As String = "Abrir Albarán de Venta"
    Protected cnABRIR_ALBARAN_COMPRA As String = "Abrir Albarán de Compra"
    Protected cnABRIR_MOVIMIENTO As String = "Abrir Movimiento"
    Protected cnABRIR_ENTRADA_VINO As String = "Abrir Entrada de Vino"
    Protected cnABRIR_ENTRADA_UVA As String = "Abrir Entrada de Uva"
    Protected cnABRIR_OPERACION As String = "Abrir Operación"
    Protected cnABRIR_ARTICULO As String = "Abrir Artículo"
    Protected cnABRIR_ARTICULO_ORIGEN As String = "Abrir Artículo Origen"
    Protected cnABRIR_ARTICULO_DESTINO As String = "Abrir Artículo Destino"
    Protected cnABRIR_ARTICULO_ENOLOGICO As String = "Abrir Artículo Enológico"
    Protected cnABRIR_EXPORTAR_EXCEL As String = "Exportar a Excel"


    Protected cnCAPTION_PROCESO As String = "PROCESO"
    Protected cnCAPTION_PRACTICA As String = "PRACTICA"
    ''' <summary>
    ''' Starts as Nothing until something assigns it.
    ''' </summary>
    Protected mZonaVitivinicola As String
#End Region

    ''' <summary>
    ''' The WithEvents control fields stay Nothing until InitializeComponent has run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose call, and only if the container
            ' was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is always disposed, even if releasing components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
