' Declares a maintenance form built on SimpleMnto: a header panel for a forecast's counter
' identifier, description and date, a grid, a criteria frame of search boxes with description
' labels, a forecast type combo, filter commands and a master plan check box. The constructor runs
' the base constructor and then InitializeComponent, and Dispose releases the components container
' before the base cleanup. Option Compare Text makes every string comparison in this file ignore
' case.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.Prevision
Namespace Global.Cyrinex.Expertis.Application.ERP
Namespace Prevision
    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Interoperability", "CA1405:ComVisibleTypeBaseTypesShouldBeComVisible")> _
    Partial Public Class MntoPrevisionCTF : Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets any handler with a Handles clause bind to their
    ''' events, and rebinds when a field is reassigned.
    ''' </summary>
    Friend WithEvents PicCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FwiIDPrevision As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Friend WithEvents lblFwiIDPrevision As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiDescPrevision As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FwiFechaPrevision As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFwiFechaPrevision As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Grid As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents frmCriterios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblcfwiFamilia As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblcfwiTipo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblTipoPrevision As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbTipoPrevision As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents fwiIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiIDZona As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiIDSubFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblDescArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblZona As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblDescZona As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblSubFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblDescSubFamilia As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    ''' <summary>
    ''' These are Janus command bar items rather than engine controls.
    ''' </summary>
    Friend WithEvents Separator8 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents FilterExec As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents FilterDel As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents FilterExec1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents FilterDel1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ULblDescFormatoEnvase As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvFormatoEnvase As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblFormato As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ChkPlanMaestro As Cyrinex.Expertis.Engine.UI.CheckBox

    'PARAMETROS CTF
    Private Const cMonthPrfx = "M"

    'Vamos a gestionar las áreas de variación funcional
    Private _Options As New CTFOptions

    'Tratamiento de datos
    Private OPrevLin As Cyrinex.Expertis.Engine.UI.NeededData
    ''' <summary>
    ''' DtGrid is created as the field is initialised, so it is never Nothing once the constructor
    ''' starts; blnIsCancel starts as False.
    ''' </summary>
    Private DtGrid As New DataTable
    Private blnIsCancel As Boolean

    ''' <summary>
    ''' The base constructor runs first, so the SimpleMnto setup exists before InitializeComponent
    ''' creates and places the controls.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' The container can still be Nothing if no component was ever added to it, so the
            ' check avoids a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base Dispose runs whether or not disposing is True, so both explicit disposal and
        ' finalization reach the inherited cleanup.
        MyBase.Dispose(disposing)
    End Sub

    End Class
End Namespace
End Namespace
