' A dialog that asks for a voucher, fills its amount, expiry date and observations from the chosen
' search result, and on acceptance exposes Importe, Vale and a one-row DatosVale table to the
' caller. A caller may set Vale before showing the form; Load then runs CargarDatos to prefill
' from it. Aceptar runs Comprobaciones and then GuardarDatos before returning OK. Option Compare
' Text makes string comparisons here, such as the empty check on the picked voucher,
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports System.Windows.Forms

Partial Public Class frmPedirVale
    Inherits Engine.UI.FormBase

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

#Region " F10 - Vales Pendientes F11 - Aceptar F12 - Cancelar "

    ''' <summary>
    ''' Escape cancels directly, while F10, F11 and F12 go through PerformClick, so the same button
    ''' handlers and validation run as for a mouse click.
    ''' </summary>
    Private Sub frmPedirVale_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Escape
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Case System.Windows.Forms.Keys.F10
                BtnValesPend.PerformClick()
            Case Keys.F11
                BtnAceptar.PerformClick()
            Case System.Windows.Forms.Keys.F12
                BtnCancelar.PerformClick()
        End Select

    End Sub

#End Region

#Region " Propiedades "

    ''' <summary>
    ''' Set only in GuardarDatos, so Importe stays zero unless the dialog was accepted.
    ''' </summary>
    Private MDblImporte As Double
    Private MStrVale As String
    Private MDtVale As DataTable

    Public ReadOnly Property Importe() As Double
        Get
            Return MDblImporte
        End Get
    End Property

    Public Property DatosVale() As DataTable
        Get
            Return MDtVale
        End Get
        Set(ByVal value As DataTable)
            MDtVale = value
        End Set
    End Property

    Public Property Vale() As String
        Get
            Return MStrVale
        End Get
        Set(ByVal value As String)
            MStrVale = value
        End Set
    End Property

#End Region

#Region " Métodos "

    ''' <summary>
    ''' The pending list is modal; only a non-empty pick replaces the search value, so closing it
    ''' without choosing keeps what was already entered.
    ''' </summary>
    Private Sub ValesPendientes()
        Using FrmVal As New frmValesPendientes()
            FrmVal.ShowDialog()
            If FrmVal.Vale <> String.Empty Then
                Me.AdvVale.Value = FrmVal.Vale
            End If
        End Using
    End Sub

    Private Function Comprobaciones() As Boolean

        ' Returning False keeps the dialog open, because BtnAceptar_Click sets DialogResult only
        ' on success.
        If Length(Me.AdvVale.Value) = 0 Then
            ExpertisApp.GenerateMessage("El vale es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        Return True
    End Function

    Private Sub CargarDatos()
        Dim dt As DataTable
        Dim flt As Filter

        ' Length returns a number that converts to Boolean here, so any non-zero length means a
        ' voucher was passed in before loading.
        If Length(MStrVale) Then
            AdvVale.Value = MStrVale
            ' A new form row from TPVVale is the base; the code then writes Rows(0), so it relies
            ' on that table having at least one row.
            MDtVale = DirectCast(New TPVVale, BusinessHelper).AddNewForm

            flt = New Filter
            flt.Add("IDVale", FilterOperator.Equal, AdvVale.Value)

            dt = DirectCast(New TPVVale, BusinessHelper).Filter(flt, Nothing, Nothing)

            ' If no stored voucher matches the IDVale, DatosVale remains the fresh row without
            ' IDAlbaran or IDVale.
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                Me.MDtVale.Rows(0)("IDAlbaran") = dt.Rows(0)("IDAlbaran")
                Me.MDtVale.Rows(0)("IDVale") = dt.Rows(0)("IDVale")
                ' Amount, expiry and observations are taken from the controls as they stand at
                ' load time.
                Me.MDtVale.Rows(0)("Importe") = NtbImporte.Value
                Me.MDtVale.Rows(0)("FechaCaducidad") = ClbFechaCad.Value
                Me.MDtVale.Rows(0)("Observaciones") = TxtObservaciones.Text
            End If
        End If
    End Sub

    Private Sub GuardarDatos()
        Dim dt As DataTable
        Dim flt As Filter

        ' These are stored before the lookup, so Importe and Vale reach the caller even when no
        ' matching voucher is found.
        MDblImporte = NtbImporte.Value
        MStrVale = AdvVale.Value

        ' Rebuilt on every accept, discarding any table set through DatosVale or built by
        ' CargarDatos.
        MDtVale = DirectCast(New TPVVale, BusinessHelper).AddNewForm

        flt = New Filter
        flt.Add("IDVale", FilterOperator.Equal, AdvVale.Value)

        dt = DirectCast(New TPVVale, BusinessHelper).Filter(flt, Nothing, Nothing)

        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            Me.MDtVale.Rows(0)("IDAlbaran") = dt.Rows(0)("IDAlbaran")
            Me.MDtVale.Rows(0)("IDVale") = dt.Rows(0)("IDVale")
            Me.MDtVale.Rows(0)("Importe") = NtbImporte.Value
            Me.MDtVale.Rows(0)("FechaCaducidad") = ClbFechaCad.Value
            Me.MDtVale.Rows(0)("Observaciones") = TxtObservaciones.Text
        End If
    End Sub

#End Region

#Region " Eventos de los controles "

    Private Sub frmPedirVale_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CargarDatos()
    End Sub

    Private Sub BtnValesPend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValesPend.Click
        ValesPendientes()
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If Comprobaciones() Then
            GuardarDatos()
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Nothing in Selected means the selection was cleared and the controls keep their values.
    ''' </summary>
    Private Sub AdvVale_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvVale.SelectionChanged
        If Not e.Selected Is Nothing Then

            ' Each column is copied only if non-empty, so a blank field in the voucher never wipes
            ' what the user typed.
            If (Length(e.Selected.Rows(0)("Importe"))) > 0 Then
                Me.NtbImporte.Value = (e.Selected.Rows(0)("Importe"))
            End If

            If (Length(e.Selected.Rows(0)("FechaCaducidad"))) > 0 Then
                Me.ClbFechaCad.Value = (e.Selected.Rows(0)("FechaCaducidad"))
            End If

            If (Length(e.Selected.Rows(0)("Observaciones"))) > 0 Then
                Me.TxtObservaciones.Text = (e.Selected.Rows(0)("Observaciones"))
            End If
        End If
    End Sub

    Private Sub AdvVale_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvVale.SetPredefinedFilter
        ' Limits the search to vouchers whose expiry is today or later; one expiring today is
        ' still offered, one from yesterday is not.
        e.Filter.Add("FechaCaducidad", FilterOperator.GreaterThanOrEqual, Today.Date)
    End Sub

#End Region

End Class
