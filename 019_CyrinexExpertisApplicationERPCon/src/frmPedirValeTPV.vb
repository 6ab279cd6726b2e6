' Dialog for a point-of-sale sale that asks for a card or voucher code, looks it up, and proposes
' how much of it to use. The caller sets Importe and Vale before showing it. On load a blank
' voucher row is prepared, then any preset code is looked up: the voucher must exist, must not be
' expired and must not be used up. Its balance is fetched and the proposed amount is capped at
' that balance. On accept the amount, code, balance and notes are written back for the caller to
' read, and an on-screen keypad can be used to type the amount.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class frmPedirValeTPV

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Amount requested by the caller; after accept it holds the amount entered in NtbImporte.
    ''' </summary>
    Private MDblImporte As Double
    Private MStrVale As String
    ''' <summary>
    ''' Holds the blank row from AddNewForm until a lookup succeeds, then the lookup result;
    ''' GuardarDatos always writes to its first row.
    ''' </summary>
    Private MDtVale As DataTable
    ''' <summary>
    ''' Only assigned in GuardarDatos, so it stays zero unless the dialog is accepted.
    ''' </summary>
    Private MDblImporteVale As Double

#Region " Propiedades "

    Public Property Importe() As Double
        Get
            Return MDblImporte
        End Get
        Set(ByVal Value As Double)
            MDblImporte = Value
        End Set
    End Property

    Public Property DatosVale() As DataTable
        Get
            Return MDtVale
        End Get
        Set(ByVal Value As DataTable)
            MDtVale = Value
        End Set
    End Property

    Public Property Vale() As String
        Get
            Return MStrVale
        End Get
        Set(ByVal Value As String)
            MStrVale = Value
        End Set
    End Property

    Public ReadOnly Property ImporteVale() As Double
        Get
            Return MDblImporteVale
        End Get
    End Property

#End Region

#Region "Metodos"
    ''' <summary>
    ''' Checks only that a code was typed, not that BuscarVale found a valid voucher for it.
    ''' </summary>
    Private Function Comprobaciones() As Boolean
        If Length(TxtVale.Text) = 0 Then
            ExpertisApp.GenerateMessage("El vale es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        Return True
    End Function

    Private Sub BuscarVale(ByVal IDVale As String)
        If Length(IDVale) > 0 Then
            Dim oVale As New Business.TPV.TPVVale
            ' Sorting by creation date descending makes row 0 the most recently created record
            ' with that ID when several match.
            Dim Dt As DataTable = oVale.Filter(New FilterItem("IDVale", FilterOperator.Equal, IDVale), "FechaCreacionAudi DESC", Nothing)
            If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then
                ' Uses >= against today, so a voucher that expires today is still accepted.
                If Dt.Rows(0).Item("FechaCaducidad") >= Today.Date Then
                    If Not Dt.Rows(0).Item("Saldado") Then
                        If Length(Dt.Rows(0).Item("FechaCaducidad")) > 0 Then ClbFechaCad.Value = Dt.Rows(0).Item("FechaCaducidad")
                        If Length(Dt.Rows(0).Item("Observaciones")) > 0 Then TxtObservaciones.Text = CType(Dt.Rows(0).Item("Observaciones"), String)
                        MDtVale = Dt
                        ' The balance comes from ObtenerSaldoTarjetaVale, run through ExecuteTask
                        ' with the voucher ID.
                        NtbImporteVale.Value = ExpertisApp.ExecuteTask(Of String, Double)(AddressOf Business.TPV.TPVVale.ObtenerSaldoTarjetaVale, CType(Dt.Rows(0).Item("IDVale"), String))
                        ' The proposed amount is the lower of the request and the balance: a
                        ' request of 50 with a balance of 30 proposes 30, and a request of 20
                        ' proposes 20.
                        If MDblImporte > NtbImporteVale.Value Then
                            NtbImporte.Value = NtbImporteVale.Value
                        Else
                            NtbImporte.Value = MDblImporte
                        End If
                    Else
                        ExpertisApp.GenerateMessage("La Tarjeta/Vale introducida está ya consumida.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        ' Clearing the code makes Comprobaciones refuse acceptance until another
                        ' code is typed; the same applies in the two branches below.
                        TxtVale.Text = String.Empty
                    End If
                Else
                    ExpertisApp.GenerateMessage("La Tarjeta/Vale introducida está caducada.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    TxtVale.Text = String.Empty
                End If
            Else
                ExpertisApp.GenerateMessage("La Tarjeta/Vale introducida no existe.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                TxtVale.Text = String.Empty
            End If
        End If
    End Sub

    Private Sub CargarDatos()
        TxtVale.Text = MStrVale
        ' A blank row is created up front so GuardarDatos has a Rows(0) to fill even if no lookup
        ' succeeds.
        MDtVale = New Business.TPV.TPVVale().AddNewForm()
        TxtVale.Focus()
    End Sub

    Private Sub GuardarDatos()
        MDblImporte = CType(NtbImporte.Value, Double)
        MStrVale = TxtVale.Text
        MDblImporteVale = CType(NtbImporteVale.Value, Double)
        ' The amount and notes are copied into the voucher row, which the caller receives through
        ' DatosVale.
        MDtVale.Rows(0).Item("Importe") = NtbImporte.Value
        MDtVale.Rows(0).Item("Observaciones") = TxtObservaciones.Text
    End Sub

    Private Sub frmPedirValeTPV_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CargarDatos()
        ' An empty preset code does nothing here, because BuscarVale ignores empty IDs.
        BuscarVale(MStrVale)
    End Sub

#End Region

    Private Sub frmPedirValeTPV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Case Keys.F11
                ' F11 and F12 go through PerformClick, so they run the same validation and results
                ' as the buttons.
                BtnAceptar.PerformClick()
            Case Keys.F12
                BtnCancelar.PerformClick()
        End Select
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If Comprobaciones() Then
            GuardarDatos()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Protected Sub BtnNumPad_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnNum9.Click, BtnNum8.Click, BtnNum7.Click, BtnNum6.Click, BtnNum5.Click, BtnNum4.Click, BtnNum3.Click, BtnNum2.Click, BtnNum1.Click, BtnNum0.Click, BtnComa.Click, BtnClearE.Click, BtnClear.Click, BtnAceptarDatos.Click
        ' The button's Tag identifies the key. Under Option Compare Text the comparisons below
        ' ignore case.
        Dim SCommand As Object = CType(sender, Cyrinex.Expertis.Engine.UI.Button).Tag
        If SCommand = "1" OrElse SCommand = "2" OrElse SCommand = "3" OrElse SCommand = "4" OrElse SCommand = "5" OrElse SCommand = "6" OrElse SCommand = "7" OrElse SCommand = "8" OrElse SCommand = "9" OrElse SCommand = "0" OrElse SCommand = "," Then
            TxtInputData.Text &= CType(sender, Cyrinex.Expertis.Engine.UI.Button).Tag
        ElseIf SCommand = "C" Then
            If Me.TxtInputData.Text.Length > 0 Then
                ' "C" deletes the last typed character and "CE" clears the whole buffer.
                Me.TxtInputData.Text = Strings.Left(Me.TxtInputData.Text, Me.TxtInputData.Text.Length - 1)
            End If
        ElseIf SCommand = "CE" Then
            Me.TxtInputData.Text = String.Empty
        ElseIf SCommand = "ACEPTARDATOS" Then
            ' An empty buffer leaves the amount unchanged. Focusing NtbImporte refills the buffer
            ' through its GotFocus handler, which is why the buffer is cleared afterwards.
            If Length(TxtInputData.Text) > 0 Then NtbImporte.Value = CType(TxtInputData.Text, Double)
            NtbImporte.Focus()
            TxtInputData.Text = String.Empty
        End If
    End Sub

    Private Sub NtbImporte_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbImporte.GotFocus
        ' Seeds the keypad buffer with the current amount, so "C" edits the existing value instead
        ' of starting from empty.
        TxtInputData.Text = CStr(NtbImporte.Value)
    End Sub

    Private Sub TxtVale_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtVale.Validated
        ' Runs when focus leaves a non-empty code field, so typing a new code repeats the lookup
        ' and refreshes the balance and the proposed amount.
        If Length(TxtVale.Text) > 0 Then
            BuscarVale(TxtVale.Text)
        End If
    End Sub
End Class
