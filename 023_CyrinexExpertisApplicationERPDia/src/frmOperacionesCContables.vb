' Shows a dialog that adds, deletes or copies budget accounts over an account range for one fiscal
' year, choosing the action from OperacionCContable. The caller must set OperacionCContable and
' Ejercicio before the form loads, because Load reads the operation for the caption and the digit
' count fetched by the Ejercicio setter for the range boxes' MaxLength. The range boxes rewrite
' their text on validation and limit their searches to a year. Aceptar sends the range to one
' action, which validates it, runs a CuentaPresupuestaria task with a data object and closes the
' dialog with OK. Option Compare Text makes the string comparisons here text-based rather than
' binary.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.UI

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class frmOperacionesCContables
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Public Enum enumTipoOperacion
        Alta
        Copia
        Baja
    End Enum

#End Region

#Region " Propiedades "

    ''' <summary>
    ''' Defaults to Alta, the enum's zero member, if the caller never sets the operation.
    ''' </summary>
    Private mintOperacionCContable As enumTipoOperacion
    ''' <summary>
    ''' Stays 0 when Ejercicio is never set or is set to an empty string.
    ''' </summary>
    Private mintDigitosAuxiliar As Integer
    Private mstrIDEjercicio As String

#End Region

#Region " Propiedades Públicas "

    Public Property OperacionCContable() As enumTipoOperacion
        Get
            Return mintOperacionCContable
        End Get
        Set(ByVal Value As enumTipoOperacion)
            mintOperacionCContable = Value
        End Set
    End Property

    Public WriteOnly Property Ejercicio() As String
        Set(ByVal Value As String)
            mstrIDEjercicio = Value
            ' The digit count is fetched only for a non-empty year, so an empty value keeps the
            ' previous count.
            If Length(mstrIDEjercicio) > 0 Then _
                mintDigitosAuxiliar = ExpertisApp.ExecuteTask(Of String, Integer)(AddressOf EjercicioContable.GetNDigitosAuxiliar, mstrIDEjercicio)
        End Set
    End Property

#End Region

#Region " Eventos de Windows "

    Private Sub frmOperacionesCContables_Load( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles MyBase.Load

        LoadCaption()
        SettingsControls()

    End Sub

#End Region

#Region " Métodos Privados "

    Private Sub LoadCaption()

        Dim strCaption As String

        ' There is no Case Else, so a value outside the enum leaves the caption as Nothing.
        Select Case mintOperacionCContable
            Case enumTipoOperacion.Alta
                strCaption = "Alta Cuentas Presupuestarias"
            Case enumTipoOperacion.Baja
                strCaption = "Baja Cuentas Presupuestarias"
            Case enumTipoOperacion.Copia
                strCaption = "Alta Cuentas Presupuestarias con Presupuesto"
        End Select

        Me.Text = strCaption

    End Sub

    Private Sub SettingsControls()

        Dim blnMuestraCopia As Boolean
        ' The source-year selector and the overwrite option apply only to copying, so they are
        ' hidden for Alta and Baja.
        blnMuestraCopia = (mintOperacionCContable = enumTipoOperacion.Copia)

        Me.lblfwiDesdeEjercicio.Visible = blnMuestraCopia
        Me.fwiDesdeEjercicio.Visible = blnMuestraCopia
        Me.lblcfwiDesdeEjercicio.Visible = blnMuestraCopia
        Me.fwiSobreescribir.Visible = blnMuestraCopia

        Me.fwiCuentaDesde.MaxLength = mintDigitosAuxiliar
        Me.fwiCuentaHasta.MaxLength = mintDigitosAuxiliar

    End Sub

    Private Sub fwiCuentaDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles fwiCuentaDesde.Validated

        ' PuntoPorCero rewrites the entry using the box's MaxLength and the year. A non-empty
        ' result is then copied to Hasta, so one account becomes a one-account range, and any
        ' Hasta typed earlier is replaced.
        Me.fwiCuentaDesde.Text = CommonMembers.PuntoPorCero(Me.fwiCuentaDesde.Text, Me.fwiCuentaDesde.MaxLength, mstrIDEjercicio)
        If Length(Me.fwiCuentaDesde.Text) > 0 Then _
            Me.fwiCuentaHasta.Text = Me.fwiCuentaDesde.Text

    End Sub

    Private Sub fwiCuentaHasta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles fwiCuentaHasta.Validated

        Me.fwiCuentaHasta.Text = CommonMembers.PuntoPorCero(Me.fwiCuentaHasta.Text, Me.fwiCuentaHasta.MaxLength, mstrIDEjercicio)

    End Sub

    ''' <summary>
    ''' One handler serves both range boxes, so their searches always use the same year filter.
    ''' </summary>
    Private Sub fwiCuentas_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) _
            Handles fwiCuentaDesde.SetPredefinedFilter, fwiCuentaHasta.SetPredefinedFilter

        FiltroCuentas(e.Filter)

    End Sub

    ''' <summary>
    ''' ByRef lets a Filter created here for a Nothing argument be written back to the event's
    ''' Filter property.
    ''' </summary>
    Private Sub FiltroCuentas(ByRef objFilter As Engine.Filter)

        If objFilter Is Nothing Then objFilter = New Engine.Filter
        objFilter.Clear()

        ' When copying, the search looks in the source year typed on the form, because the chosen
        ' accounts must exist there and not in the target year.
        If mintOperacionCContable = enumTipoOperacion.Copia Then

            objFilter.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, Me.fwiDesdeEjercicio.Text))

        Else

            objFilter.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, mstrIDEjercicio))

        End If

    End Sub

    ''' <summary>
    ''' Fails with a warning when both bounds are empty or Desde sorts after Hasta. If only one
    ''' bound is filled, it passes.
    ''' </summary>
    Private Function ValidarCuentas() As Boolean

        ValidarCuentas = True
        ' Concatenating String.Empty treats a Nothing Text as an empty string.
        If (Me.fwiCuentaDesde.Text + String.Empty = String.Empty) _
            AndAlso (Me.fwiCuentaHasta.Text + String.Empty = String.Empty) Then

            ValidarCuentas = False
            ExpertisApp.GenerateMessage("Debe introducir al menos una Cuenta.", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Warning)

        ElseIf (Me.fwiCuentaDesde.Text + String.Empty <> String.Empty) _
            AndAlso (Me.fwiCuentaHasta.Text + String.Empty <> String.Empty) Then

            ' The comparison is by text, not by number: "7" against "60" is rejected because "7"
            ' sorts after "6", even though 7 is less than 60.
            If Me.fwiCuentaDesde.Text > Me.fwiCuentaHasta.Text Then

                ValidarCuentas = False
                ExpertisApp.GenerateMessage("La Cuenta Desde debe ser menor que la Cuenta Hasta.", _
                                            MessageBoxButtons.OK, MessageBoxIcon.Warning)

            End If

        End If

    End Function

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        Select Case mintOperacionCContable
            Case enumTipoOperacion.Alta
                AccionAltaCContable()
            Case enumTipoOperacion.Baja
                AccionBajaCContable()
            Case enumTipoOperacion.Copia
                AccionCopiaCContable()
        End Select

    End Sub

    Private Sub AccionAltaCContable()

        If ValidarCuentas() Then

            Me.Cursor = Cursors.WaitCursor

            'Alta Cuenta para todos los elementos del Ejercicio Contable

            Dim objAltaCuentas As New CuentaPresupuestaria.DataCuentasPresupuestarias(mstrIDEjercicio, Me.fwiCuentaDesde.Text, Me.fwiCuentaHasta.Text)
            ' The success message appears only when the task returns True. The cursor reset and
            ' the close with OK run either way.
            If ExpertisApp.ExecuteTask(Of CuentaPresupuestaria.DataCuentasPresupuestarias, Boolean)(AddressOf CuentaPresupuestaria.AddCuentasPresupuestarias, objAltaCuentas) Then _
                ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Me.Cursor = Cursors.Default
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Sub AccionCopiaCContable()

        ' When the source year equals the target year, the form closes without copying and without
        ' setting DialogResult to OK.
        If Me.fwiDesdeEjercicio.Text <> mstrIDEjercicio Then

            'Copia Cuentas de un Ejercicio Contable a otro
            If ValidarCuentas() Then

                ' The source year is checked only after the range passes validation.
                If Me.fwiDesdeEjercicio.Text + String.Empty <> String.Empty Then

                    Me.Cursor = Cursors.WaitCursor

                    ' The arguments are source year, target year, both range bounds and the
                    ' overwrite flag.
                    Dim objCopiaCuentas As New CuentaPresupuestaria.DataCopiarCuentas( _
                        Me.fwiDesdeEjercicio.Text, mstrIDEjercicio, Me.fwiCuentaDesde.Text, _
                        Me.fwiCuentaHasta.Text, Me.fwiSobreescribir.Checked)
                    If ExpertisApp.ExecuteTask(Of CuentaPresupuestaria.DataCopiarCuentas, Boolean) _
                            (AddressOf CuentaPresupuestaria.CopiarCuentasPresupuestarias, objCopiaCuentas) Then _
                        ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Me.Cursor = Cursors.Default
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()

                Else

                    ExpertisApp.GenerateMessage("Debe introducir el Ejercicio Contable.", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                End If

            End If

        Else

            Me.Close()

        End If

    End Sub

    Private Sub AccionBajaCContable()

        If ValidarCuentas() Then

            Me.Cursor = Cursors.WaitCursor

            ' Baja Cuenta para todos los elementos del Ejercicio Contable

            Dim objBajaCuentas As New CuentaPresupuestaria.DataCuentasPresupuestarias(mstrIDEjercicio, Me.fwiCuentaDesde.Text, Me.fwiCuentaHasta.Text)
            ' As with adding, the success message depends on the result, but the form closes with
            ' OK regardless.
            If ExpertisApp.ExecuteTask(Of CuentaPresupuestaria.DataCuentasPresupuestarias, Boolean) _
                    (AddressOf CuentaPresupuestaria.DeleteCuentasPresupuestarias, objBajaCuentas) Then _
                ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Me.Cursor = Cursors.Default
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Closes without setting DialogResult to OK, so the caller can tell a cancel from a finished
    ''' action.
    ''' </summary>
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click

        Me.Close()

    End Sub

#End Region

End Class
End Namespace
