Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DA
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.Classes
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.TPV
Imports System.IO.Ports
Imports Microsoft.PointOfService

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MntoTPVPV
    Inherits Engine.UI.SimpleMnto

#Region "Controles"

    ''' <summary>
    ''' Holds the non-control components the designer creates; Dispose releases them through
    ''' this container. It stays Nothing if none were added.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

#End Region

#Region "Constantes"
    ''' <summary>
    ''' Decremento de altura para las dimensiones del control (solo para el diseño)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CnHeightMinus As Integer = 6

    ''' <summary>
    ''' Decremento de anchura para las dimensiones del control (solo para el diseño)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CnWidthMinus As Integer = 6

    ''' <summary>
    ''' Decremento de dimensiones de la imagen respecto al control (solo para el diseño)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CnImageSizeMinus As Integer = 10

    ''' <summary>
    ''' Incremento de altura y/o anchura que se incrementa un control
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CnSpaceIncrement As Integer = 5

    ''' <summary>
    ''' Valor de distancia entre bloques principales (categorías/artículos)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CnSplCatArtDistance As Integer = 60

    ''' <summary>
    ''' Anchura del panel que contiene el botón de mas Categorias
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CnMoreCatWidth As Integer = 54

    ''' <summary>
    ''' Incremento para scroll de categorias
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CnScrollCatIncrement As Integer = 60

    ''' <summary>
    ''' Incremento para scroll de articulos
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CnScrollArtIncrement As Integer = 60

#End Region

#Region "Variables locales"

#Region "Atributos"

    ''' <summary>
    ''' Nothing until assigned, so readers must allow for a missing logo.
    ''' </summary>
    Public mLogoEmpresa As Byte()
    Protected mDatosInicio As DataPantallaInicio
    Protected mdtFormasPagoTPV As DataTable
    ''' <summary>
    ''' Starts True for each new form.
    ''' </summary>
    Protected mblnCodigoFoco As Boolean = True
    ''' <summary>
    ''' Starts empty rather than Nothing, so it can be compared before any column is assigned.
    ''' </summary>
    Protected mstrNomColGrid As String = String.Empty
    ''' <summary>
    ''' Nothing until assigned.
    ''' </summary>
    Public mLstArtCateg As List(Of DataArticleCategories)
    Public mActualCateg As DataArticleCategories
    ''' <summary>
    ''' Starts empty rather than Nothing. Under Option Compare Text, comparisons against it with
    ''' = are case-insensitive.
    ''' </summary>
    Public mActualCategID As String = String.Empty

    ''' <summary>
    ''' Every new form starts in the NoGraphic state.
    ''' </summary>
    Public mStatusForm As EnumStatusForm = EnumStatusForm.NoGraphic

    ''' <summary>
    ''' Created with the form so buttons can be added without a null check. It is public, so
    ''' code outside the form can also change it.
    ''' </summary>
    Public MainButtons As List(Of Button) = New List(Of Button)
#End Region

#Region "Objetos"

#End Region

    ''' <summary>
    ''' These three flags start False.
    ''' </summary>
    Protected mblnLoading As Boolean
    Protected mblnDeleting As Boolean
    Protected mCerrarVentana As Boolean

    ''' <summary>
    ''' One builder per form instance. Its text keeps growing across appends until something
    ''' clears it.
    ''' </summary>
    Protected Ticket As New Text.StringBuilder
    ''' <summary>
    ''' Starts True for each new form.
    ''' </summary>
    Protected mblnTicket As Boolean = True

#End Region

    ''' <summary>
    ''' The designer controls are Nothing until InitializeComponent runs, so no control may be
    ''' touched before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Base Dispose sits in Finally so it still runs if disposing the container throws. The
    ''' container is only disposed when disposing is True, never from the finalizer path, and
    ''' only if the designer created one.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
