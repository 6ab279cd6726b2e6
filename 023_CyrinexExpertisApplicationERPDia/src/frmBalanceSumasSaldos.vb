' Declares a form derived from the engine's FormBase, holding two buttons, a tab control with two
' tab pages, panels, frames with radio-button pairs and a check box, plus protected state fields.
' The constructor builds the controls through InitializeComponent, and Dispose releases the
' designer's component container before handing off to the base class. Option Compare Text makes
' string comparisons in this file ignore case.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Application.ERP.GlobalActions
Imports Cyrinex.Expertis.Business.BusinessEnum

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
    Partial Public Class frmBalanceSumasSaldos
        Inherits Cyrinex.Expertis.Engine.UI.FormBase

        'Requerido por el Diseñador de Windows Forms
        Protected components As System.ComponentModel.IContainer

        ''' <summary>
        ''' WithEvents lets methods bind to these controls' events through Handles clauses. The
        ''' fields are public, so code outside the form can reach them too.
        ''' </summary>
        Public WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
        Public WithEvents cmbImprimir As Cyrinex.Expertis.Engine.UI.Button
        Public WithEvents tabBalanceSumaSaldos As Cyrinex.Expertis.Engine.UI.Tab
        Public WithEvents picFechas As Cyrinex.Expertis.Engine.UI.Panel
        Public WithEvents TabPagePicGrupos As Janus.Windows.UI.Tab.UITabPage
        Public WithEvents TabPagePicFechas As Janus.Windows.UI.Tab.UITabPage
        Public WithEvents PanelFechasOpciones As Cyrinex.Expertis.Engine.UI.Panel
        Public WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
        Public WithEvents FraFechas As Cyrinex.Expertis.Engine.UI.Frame
        Public WithEvents fwiFechaCierre As Cyrinex.Expertis.Engine.UI.RadioButton
        Public WithEvents fwiFechaApunte As Cyrinex.Expertis.Engine.UI.RadioButton
        Public WithEvents FraOrden As Cyrinex.Expertis.Engine.UI.Frame
        Public WithEvents FraBalances As Cyrinex.Expertis.Engine.UI.Frame
        Public WithEvents fwiBalanceAcumulado As Cyrinex.Expertis.Engine.UI.RadioButton
        Public WithEvents fwiBalanceMes As Cyrinex.Expertis.Engine.UI.RadioButton
        Public WithEvents FraMonedas As Cyrinex.Expertis.Engine.UI.Frame
        Public WithEvents fwiMonedaB As Cyrinex.Expertis.Engine.UI.RadioButton
        Public WithEvents fwiMonedaA As Cyrinex.Expertis.Engine.UI.RadioButton
        Public WithEvents PanelGruposCuentas As Cyrinex.Expertis.Engine.UI.Panel
        Public WithEvents FraNumeros As Cyrinex.Expertis.Engine.UI.Frame
        Public WithEvents fwiGrupo7 As Cyrinex.Expertis.Engine.UI.CheckBox

        ''' <summary>
        ''' These protected fields start at their defaults: 0, False or Nothing. Derived forms can
        ''' read and set them.
        ''' </summary>
        Protected mintDigitosAuxiliar As Integer
        Protected MyBlnDobleCont As Boolean
        Protected mstrEjercicioActual As String
        Protected mstrEjercicioNIIFTrib As String

        Protected mblnCancelar As Boolean
        Protected mblnEjercicioTributario As Boolean
        Protected mblnConEjercicioTributario As Boolean
        ''' <summary>
        ''' The formulas object and the DataTable stay Nothing until something assigns them.
        ''' </summary>
        Protected mobjcFormulasReport As Cyrinex.Expertis.Engine.ReportDesignObjects.Formulas
        Protected mdtReport As DataTable
        Protected mComparativaApertura As Boolean
        Protected mNumNivelesAnalitica As Integer

        ''' <summary>
        ''' InitializeComponent must run after the base constructor, so that the controls exist
        ''' before any handler or caller touches them.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            InitializeComponent()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            ' Managed components are released only on an explicit Dispose call. The base Dispose
            ' runs in either case.
            If disposing Then
                ' components is Nothing when the designer created no components, so the check
                ' avoids a null reference.
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
