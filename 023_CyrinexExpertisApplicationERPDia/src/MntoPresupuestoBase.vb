' A grid maintenance form shared by the budget screens by account, centre and grouping, with the
' protected mintTipoPresupuesto field picking which variant runs in every branch. On load it takes
' the fiscal year from Params, and the three switch commands carry the current year text into
' another budget form through OpenForm before closing this one. Entering or validating the year
' runs the overridable QueryExecutingBaseCuentas hook, but only for the account variant.
' AbrirPresupuesto and the print command open modal dialogs that take the current year plus the ID
' and description fields that derived forms fill in first.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class MntoPresupuestoBase
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    ''' <summary>
    ''' Nothing in this class assigns this field, so a derived form must set it before the events
    ''' below fire. It drives the query hook, the detail dialog chosen by AbrirPresupuesto, the
    ''' report type and the guards on the switch commands.
    ''' </summary>
    Protected mintTipoPresupuesto As Cyrinex.Expertis.Business.BusinessEnum.enumTipoPresup

    ''' <summary>
    ''' Written from Params on load and again from FwiEjercicio just before switching forms.
    ''' AbrirPresupuesto and AccionImprimir read the year from FwiEjercicio instead of this field.
    ''' </summary>
    Protected mstrIDEjercicio As String
    ''' <summary>
    ''' These six fields are read only by AbrirPresupuesto, which copies the pair matching the
    ''' current type into the dialog; derived forms fill them before calling it.
    ''' </summary>
    Protected mstrIDCentro As String
    Protected mstrDescrCentro As String
    Protected mstrIDCContable As String
    Protected mstrDescCContable As String
    Protected mstrIDAgrupacion As String
    Protected mstrDescAgrupacion As String

    ''' <summary>
    ''' Form keys handed to OpenForm by the three switch commands.
    ''' </summary>
    Private Const MNTO_PRESUPUESTO_CUENTA As String = "MPRC"
    Private Const MNTO_PRESUPUESTO_CENTRO As String = "MCENPR"
    Private Const MNTO_PRESUPUESTO_AGRUPACION As String = "MAGRPR"

    ''' <summary>
    ''' The constructor hides seven commands through their component fields, while Load hides
    ''' FindText, Find and Search again through the command manager collection.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

        Me.TogglePresupuesto.Icon = Engine.UI.Resources.ExchangeIcon
        ' Modificamos alguna propiedadd de algunos comandos
        Me.FindText.Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.Find.Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.Search.Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.Requery.Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.Ok.Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.Cancel.Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.Print.Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub MntoPresupuestoBase_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        If Not Me.DesignMode Then
            Me.UiCommandManager1.Commands("FindText").Visible = Janus.Windows.UI.InheritableBoolean.False
            Me.UiCommandManager1.Commands("Find").Visible = Janus.Windows.UI.InheritableBoolean.False
            Me.UiCommandManager1.Commands("Search").Visible = Janus.Windows.UI.InheritableBoolean.False
            ' Fills in the year only when the budget screen that opened this one passed it in
            ' Params. Appending "" lets a Nothing value count as length 0.
            Me.mstrIDEjercicio = Me.Params
            ' Option Compare Text applies to string comparisons in this file, but Len here only
            ' counts characters.
            If Len(Me.mstrIDEjercicio + "") > 0 Then
                Me.FwiEjercicio.Text = Me.mstrIDEjercicio
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter runs the query hook for the account variant without checking whether the year is
    ''' empty, unlike Validated, and then always moves focus to the year description label.
    ''' </summary>
    Private Sub FwiEjercicio_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FwiEjercicio.KeyUp
        If e.KeyCode = Keys.Enter Then
            Select Case mintTipoPresupuesto
                Case Cyrinex.Expertis.Business.BusinessEnum.enumTipoPresup.PresupCta
                    Call QueryExecutingBaseCuentas()
            End Select
            Me.lblcFwiEjercicio.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Empty by default; derived forms override it to load their grid for the typed year.
    ''' </summary>
    Protected Overridable Sub QueryExecutingBaseCuentas()
    End Sub

    Private Sub FwiEjercicio_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FwiEjercicio.Validated
        ' An empty year skips the query, so clearing the field leaves the grid as it was.
        If Cyrinex.Expertis.Engine.Length(Me.FwiEjercicio.Text) > 0 Then
            Select Case mintTipoPresupuesto
                Case Cyrinex.Expertis.Business.BusinessEnum.enumTipoPresup.PresupCta
                    Call QueryExecutingBaseCuentas()
            End Select
        End If
    End Sub

    Private Sub PresupuestoAgrupacion_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles PresupuestoAgrupacion.Click
        ' Clicking the button of the variant already shown does nothing; otherwise the typed year
        ' is passed to OpenForm and this form closes.
        If mintTipoPresupuesto <> Business.BusinessEnum.enumTipoPresup.PresupAgr Then
            mstrIDEjercicio = Me.FwiEjercicio.Text
            Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenForm(MNTO_PRESUPUESTO_AGRUPACION, Nothing, mstrIDEjercicio, Nothing)
            Me.Close()
        End If
    End Sub

    Private Sub PresupuestoCentro_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles PresupuestoCentro.Click
        If mintTipoPresupuesto <> Business.BusinessEnum.enumTipoPresup.PresupCen Then
            mstrIDEjercicio = Me.FwiEjercicio.Text
            Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenForm(MNTO_PRESUPUESTO_CENTRO, Nothing, mstrIDEjercicio, Nothing)
            Me.Close()
        End If
    End Sub

    Private Sub PresupuestoCuenta_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles PresupuestoCuenta.Click
        If mintTipoPresupuesto <> Business.BusinessEnum.enumTipoPresup.PresupCta Then
            mstrIDEjercicio = Me.FwiEjercicio.Text
            Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenForm(MNTO_PRESUPUESTO_CUENTA, Nothing, mstrIDEjercicio, Nothing)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Each case builds a different dialog, passing the ID and description fields plus the year and
    ''' its description as they are shown now. The dialog is disposed after ShowDialog because a
    ''' modal form is not disposed when it closes. A type outside the three cases opens nothing.
    ''' </summary>
    Protected Sub AbrirPresupuesto()
        Select Case mintTipoPresupuesto
            Case Cyrinex.Expertis.Business.BusinessEnum.enumTipoPresup.PresupCen
                Dim frm As New frmPresupuestoCentro
                frm.IDCentro = mstrIDCentro
                frm.DescCentro = mstrDescrCentro
                frm.Ejercicio = Me.FwiEjercicio.Text
                frm.DescEjercicio = Me.lblcFwiEjercicio.Text
                frm.ShowDialog()
                frm.Dispose()
            Case Cyrinex.Expertis.Business.BusinessEnum.enumTipoPresup.PresupCta
                Dim frm As New frmPresupuestoCuenta
                frm.IDCContable = mstrIDCContable
                frm.DescCContable = mstrDescCContable
                frm.Ejercicio = Me.FwiEjercicio.Text
                frm.DescEjercicio = Me.lblcFwiEjercicio.Text
                frm.ShowDialog()
                frm.Dispose()
            Case Cyrinex.Expertis.Business.BusinessEnum.enumTipoPresup.PresupAgr
                Dim frm As New frmPresupuestoAgrupacion
                frm.IDAgrupacion = mstrIDAgrupacion
                frm.DescAgrupacion = mstrDescAgrupacion
                frm.Ejercicio = Me.FwiEjercicio.Text
                frm.DescEjercicio = Me.lblcFwiEjercicio.Text
                frm.ShowDialog()
                frm.Dispose()
        End Select
    End Sub

    Private Sub Imprimir_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Imprimir.Click
        Call AccionImprimir()
    End Sub

    ''' <summary>
    ''' The report dialog gets the typed year and the current budget type, and it is disposed once
    ''' closed.
    ''' </summary>
    Private Sub AccionImprimir()
        Dim frm As New frmInforme
        frm.Ejercicio = Me.FwiEjercicio.Text
        frm.TipoPresupuesto = mintTipoPresupuesto
        frm.ShowDialog()
        frm.Dispose()
        frm = Nothing
    End Sub

End Class
End Namespace
