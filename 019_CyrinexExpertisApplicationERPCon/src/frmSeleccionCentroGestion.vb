' Shows a dialog where the operator picks a management center and a seller and sets today's
' opening cash balance for a register. On load, the register box is filled from a preset Caja
' value or the computer name. The center and machine id linked to that register are then looked
' up, and the opening balance comes from today's register record or, failing that, from a
' parameter default. On accept, the inputs are checked, the balance is written into today's record
' and saved through TPVCaja.Update. The caller can then read CentroGestion, Vendedor, Caja and
' IDMaquina.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DA
Imports Cyrinex.Expertis.Engine.UI

Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Business.General

Public Class frmSeleccionCentroGestion

#Region "Declaraciones de Variables"
    ''' <summary>
    ''' The caller may preset this before the form loads. LoadCaja may replace it from the register
    ''' lookup, and SaveData overwrites it with the selected value.
    ''' </summary>
    Private IDCentroGestion As String
    Private IDVendedor As String
    Private IDUsuario As String
    Private IDCaja As String
    ''' <summary>
    ''' Holds today's TPVCaja rows for the register. LoadTPVCaja fills it, LoadSaldoInicial reads
    ''' it, and SaveData edits and saves it.
    ''' </summary>
    Private MDtCaja As DataTable
    ''' <summary>
    ''' Comes from the register's PCCentroGestion row and stays Guid.Empty when no row is found.
    ''' </summary>
    Private MIDMaquina As Guid
#End Region

#Region "Constructores"
    Sub New()
        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
    End Sub
#End Region

#Region "Propiedades"

    Public Property CentroGestion() As String      ' Devuelve el ID del Centro de Gestión.
        Get
            Return IDCentroGestion
        End Get
        Set(ByVal Value As String)
            IDCentroGestion = Value
        End Set
    End Property

    Public ReadOnly Property Vendedor() As String      ' Devuelve el ID del Vendedor.
        Get
            Return IDVendedor
        End Get
    End Property

    Public Property Usuario() As String
        Get
            Return IDUsuario
        End Get
        Set(ByVal Value As String)
            IDUsuario = Value
        End Set
    End Property
    Public Property Caja() As String      ' Devuelve el ID de la caja.
        Get
            Return IDCaja
        End Get
        Set(ByVal Value As String)
            IDCaja = Value
        End Set
    End Property
    Public ReadOnly Property IDMaquina() As Guid
        Get
            Return MIDMaquina
        End Get
    End Property

#End Region

#Region "Cargar formulario"

    Private Sub LoadForm()
        ' A preset center locks the search box so it cannot be changed, and focus moves straight
        ' to the seller.
        If Length(IDCentroGestion) > 0 Then
            AdvCentroGestion.Enabled = False
            AdvCentroGestion.Value = IDCentroGestion
            AdvVendedor.Focus()
        Else
            AdvCentroGestion.Focus()
        End If
    End Sub

    Private Sub LoadCaja()

        ' A preset Caja wins; otherwise the computer name serves as the register id.
        If Length(IDCaja) > 0 Then
            TxtCaja.Text = IDCaja
        Else
            TxtCaja.Text = ExpertisApp.ComputerName
        End If
        Dim dtTempTPVCG As DataTable = New PCCentroGestion().Filter(New FilterItem("IDTPV", FilterOperator.Equal, TxtCaja.Text), Nothing, Nothing)

        ' When the register is linked to a center, the first row's center replaces what LoadForm
        ' set, in both the box and the field. The box's Enabled state is left as LoadForm set it.
        If Not dtTempTPVCG Is Nothing AndAlso dtTempTPVCG.Rows.Count > 0 Then
            Me.AdvCentroGestion.Value = dtTempTPVCG.Rows(0).Item("IDCentroGestion")
            Me.IDCentroGestion = dtTempTPVCG.Rows(0).Item("IDCentroGestion")
            MIDMaquina = CType(dtTempTPVCG.Rows(0).Item("IDMaquina"), Guid)
        End If

    End Sub

    Private Sub LoadTPVCaja()
        ' Restricts the lookup to the current register's record for today's date.
        Dim tempFiler As New Filter
        tempFiler.Add("IDTPV", FilterOperator.Equal, TxtCaja.Text)
        tempFiler.Add("Fecha", FilterOperator.Equal, Today.Date, FilterType.Date)

        MDtCaja = New TPVCaja().Filter(tempFiler, Nothing, Nothing)
    End Sub

    Private Sub LoadSaldoInicial()

        ' Uses the first row's SaldoInicial when today's record exists; otherwise it shows the
        ' CajaInicial default from Parametro.
        If Not MDtCaja Is Nothing AndAlso MDtCaja.Rows.Count > 0 Then
            Me.NtbSaldoInicialCaja.Value = MDtCaja.Rows(0).Item("SaldoInicial")
        Else
            NtbSaldoInicialCaja.Value = New Parametro().CajaInicial
        End If
    End Sub

#End Region

#Region "Eventos principales"

    ''' <summary>
    ''' Each later Focus call overrides the earlier ones, so the last empty field in this order ends
    ''' up focused. For example, with the register and the seller both empty, focus lands on the
    ''' seller.
    ''' </summary>
    Private Sub LoadFocus()
        If Length(TxtCaja.Text) = 0 Then
            TxtCaja.Focus()
        End If
        If Length(Me.NtbSaldoInicialCaja.Value) = 0 Then
            Me.NtbSaldoInicialCaja.Focus()
        End If
        If Length(Me.AdvCentroGestion.Value) = 0 Then
            Me.AdvCentroGestion.Focus()
        End If
        If Length(AdvVendedor.Value) = 0 Then
            Me.AdvVendedor.Focus()
        End If

    End Sub

    Private Function CheckData() As Boolean
        ' A zero balance is rejected like an empty one. The checks stop at the first failure and
        ' focus that control.
        If Length(Me.NtbSaldoInicialCaja.Value) = 0 OrElse Me.NtbSaldoInicialCaja.Value = 0 Then
            ExpertisApp.GenerateMessage("Debe insertar un Saldo inicial de Caja.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.NtbSaldoInicialCaja.Focus()
            Return False
        End If
        If Length(Me.AdvCentroGestion.Value) = 0 Then
            ExpertisApp.GenerateMessage("Debe seleccionar un Centro de Gestión.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.AdvCentroGestion.Focus()
            Return False
        End If
        If Length(Me.AdvVendedor.Value) = 0 Then
            ExpertisApp.GenerateMessage("Debe Seleccionar un Vendedor.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.AdvVendedor.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Runs only after CheckData succeeds. The exposed values are copied from the controls before
    ''' the record is saved.
    ''' </summary>
    Private Sub SaveData()

        Me.IDCentroGestion = Me.AdvCentroGestion.Value
        Me.IDVendedor = Me.AdvVendedor.Value
        Me.IDCaja = Me.TxtCaja.Text
        Dim tempTPV As New TPVCaja()

        ' With no record for today, a new row is added with the register, balance and today's
        ' date. Otherwise only the first row's SaldoInicial changes. Update then persists the
        ' table either way.
        If MDtCaja Is Nothing OrElse MDtCaja.Rows.Count = 0 Then
            Dim dtRow As DataRow = MDtCaja.NewRow
            dtRow("IDTPV") = Me.TxtCaja.Text
            dtRow("SaldoInicial") = Me.NtbSaldoInicialCaja.Value
            dtRow("Fecha") = Today.Date
            MDtCaja.Rows.Add(dtRow)
        Else
            MDtCaja.Rows(0)("SaldoInicial") = NtbSaldoInicialCaja.Value
        End If
        tempTPV.Update(MDtCaja)

    End Sub

#End Region

#Region "Eventos Windows"

    Private Sub frmSeleccionCentroGestion_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        LoadFocus()
    End Sub

    Private Sub frmSeleccionCentroGestion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The order matters: LoadCaja must fill TxtCaja before LoadTPVCaja filters by it, and
        ' LoadSaldoInicial reads what LoadTPVCaja loaded.
        Me.LoadForm()
        Me.LoadCaja()
        Me.LoadTPVCaja()

        Me.LoadSaldoInicial()


    End Sub

    Private Sub frmSeleccionCentroGestion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.DialogResult = DialogResult.Cancel
            ' F11 goes through the accept button, so it gets the same validation and save.
            Case Keys.F11
                btnAceptar.PerformClick()
        End Select
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        If Me.CheckData Then
            Me.SaveData()
            ' OK is set only after saving; a failed check keeps the dialog open.
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = DialogResult.Cancel
    End Sub

#End Region

    Private Sub AdvVendedor_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvVendedor.SetPredefinedFilter
        ' Limits the seller search to sellers whose VendedorTPV equals 1.
        e.Filter.Add("VendedorTPV", FilterOperator.Equal, 1)
    End Sub

    Private Sub CmbCaja_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Reloads today's record and balance for the current register text. The center lookup is
        ' not repeated.
        Me.LoadTPVCaja()

        Me.LoadSaldoInicial()
    End Sub
End Class
