' Collects cash-out movements for one management centre and point of sale and prepares a simulated
' accounting posting for them. The caller sets the date, operator, centre and point of sale
' through the write-only properties before showing the form. On load those values become grid
' defaults and labels, the grid is bound to an empty movement table, and the default cash bank and
' the current fiscal year are looked up. Accept saves the rows, checks them all, validates them on
' the server under a process Guid, fills DataInfoConta and closes with OK. Option Compare Text
' makes string comparisons, such as the column key tests, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Classes
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.TPV

Public Class frmSalidaMovCaja
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    ''' <summary>
    ''' These write-only values must be set before the form loads, because LoadForm copies them into
    ''' grid column defaults and header labels.
    ''' </summary>
    Private MFecha As DateTime
    Public WriteOnly Property Fecha() As DateTime
        Set(ByVal Value As DateTime)
            MFecha = Value
        End Set
    End Property

    Private MIDOperario As String
    Public WriteOnly Property IDOperario() As String
        Set(ByVal Value As String)
            MIDOperario = Value
        End Set
    End Property

    Private MDescOperario As String
    Public WriteOnly Property DescOperario() As String
        Set(ByVal Value As String)
            MDescOperario = Value
        End Set
    End Property

    Private MIDCentroGestion As String
    Public WriteOnly Property IDCentroGestion() As String
        Set(ByVal Value As String)
            MIDCentroGestion = Value
        End Set
    End Property

    Private MIDTPV As String
    Public WriteOnly Property IDTPV() As String
        Set(ByVal Value As String)
            MIDTPV = Value
        End Set
    End Property

    ''' <summary>
    ''' Stays Nothing when the centre has no default cash payment row, and is then passed on to
    ''' MSimInfo as Nothing.
    ''' </summary>
    Private MIDBancoPropio As String

    ''' <summary>
    ''' Nothing until AccionContabilizar passes validation and the user confirms.
    ''' </summary>
    Private MSimInfo As DataSimulacionContableInfoCaja
    Public ReadOnly Property DataInfoConta() As DataSimulacionContableInfoCaja
        Get
            Return MSimInfo
        End Get
    End Property

    ''' <summary>
    ''' Both are read once at load for today's fiscal year and are used only to expand account codes
    ''' typed into the grid.
    ''' </summary>
    Private MStrEjercicioActual As String
    Private MIntDigitosAuxiliar As Integer

#Region " "
    Private Sub LoadForm()
        GrdMovCaja.Columns("IDOperario").DefaultValue = MIDOperario
        GrdMovCaja.Columns("FechaApunte").DefaultValue = MFecha
        GrdMovCaja.Columns("IDTipoMovimiento").DropDown.SetDataBinding(EnumData.EnumView("enumTipoMovimientoCaja"), Nothing)
        GrdMovCaja.Columns("IDTipoMovimiento").DefaultValue = 0
        GrdMovCaja.Columns("IDCentroGestion").DefaultValue = MIDCentroGestion
        GrdMovCaja.Columns("IDTPV").DefaultValue = MIDTPV
        GrdMovCaja.Columns("ImporteA").DefaultValue = 0
        GrdMovCaja.Columns("Contabilizado").DefaultValue = False

        ULblCentroGestion.Text = MIDCentroGestion
        ULblTPV.Text = MIDTPV

        ULblFecha.Text = MFecha
        ULblOperario.Text = MIDOperario
        ULblDescOperario.Text = MDescOperario

        Dim DtCentroFPago As DataTable
        Dim fCFp As New Filter
        fCFp.Add("IDCentroGestion", FilterOperator.Equal, MIDCentroGestion)
        fCFp.Add("PredContado", FilterOperator.Equal, 1)
        ' When several default cash payment rows match, only the first one supplies the bank.
        DtCentroFPago = New CentroGestionFormaPago().Filter(fCFp)
        If DtCentroFPago IsNot Nothing AndAlso DtCentroFPago.Rows.Count > 0 Then
            MIDBancoPropio = CType(DtCentroFPago.Rows(0)("IDBancoPropio"), String)
            GrdMovCaja.Columns("IDBancoPropio").DefaultValue = MIDBancoPropio
        End If

        Dim dt As DataTable
        ' NoRowsFilterItem returns the view's columns with no rows, so the grid starts empty. The
        ' added check column is hidden below.
        dt = New DataEngine().Filter("vControlCajaMovimientos", New NoRowsFilterItem)
        GrdMovCaja.AddCheckColumnToDataSource(dt)
        GrdMovCaja.DataSource = dt

        GrdMovCaja.Columns("Expertis.Check").Visible = False

        ' Uses today's date, not MFecha, so this year can differ from the year chosen for the
        ' simulation.
        MStrEjercicioActual = ExpertisApp.ExecuteTask(Of DateTime, String)(AddressOf EjercicioContable.Predeterminado, Today.Date)
        MIntDigitosAuxiliar = New EjercicioContable().GetNDigitosAuxiliar(MStrEjercicioActual)
    End Sub

    Private Sub AccionContabilizar()
        Dim dtDatos As DataTable = GrdMovCaja.DataSource
        Dim DiarioCaja As New DiarioCaja

        ' Saves the grid's rows before checking them, so the server-side checks refer to stored
        ' movements.
        DiarioCaja.Update(dtDatos)

        ' Every on-screen row is checked, so "Debe seleccionar alguna fila." appears only when the
        ' grid has no rows.
        GrdMovCaja.CheckAllRecords()
        dtDatos = GrdMovCaja.CheckedRecords
        If dtDatos IsNot Nothing AndAlso dtDatos.Rows.Count > 0 Then
            Dim resp As DialogResult
            resp = ExpertisApp.GenerateMessage("¿Desea contabilizar los movimientos seleccionados?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If resp = Windows.Forms.DialogResult.Yes Then
                Dim gProceso As Guid
                ' The returned Guid identifies the checked rows saved on the server. The
                ' validation view is filtered by it, and any rows it returns are, per the message,
                ' already posted or in a closed year.
                gProceso = GrdMovCaja.SaveServerChecks

                Dim sCheck As String
                sCheck = gProceso.ToString
                Dim dtValCtr As DataTable
                dtValCtr = New DataEngine().Filter("CtlCIControlCajaContValidacion", New FilterItem("IDProcess", FilterOperator.Equal, sCheck, FilterType.String), , , False, False)

                If dtValCtr IsNot Nothing AndAlso dtValCtr.Rows.Count > 0 Then
                    ExpertisApp.GenerateMessage("Existen movimientos seleccionados contabilizados o pertenecientes a un ejercicio cerrado que no intervendrán en el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Exits without setting DialogResult, so the form stays open and DataInfoConta
                    ' is not filled.
                    Exit Sub
                End If

                MSimInfo = New DataSimulacionContableInfoCaja
                MSimInfo.GuidSimulacion = gProceso
                ' The simulation's fiscal year comes from the form's posting date rather than from
                ' today.
                MSimInfo.IDEjercicio = ExpertisApp.ExecuteTask(Of DateTime, String)(AddressOf EjercicioContable.Predeterminado, MFecha)
                MSimInfo.Caption = "Simulación Contable - Movimientos Caja -"
                MSimInfo.IDBancoPropio = MIDBancoPropio
                MSimInfo.FechaApunte = MFecha
                ' Setting DialogResult on a modal form closes it.
                Me.DialogResult = DialogResult.OK
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar alguna fila.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

#End Region

#Region " Comprobaciones "
    Private Function CheckData() As Boolean
        ' Only the row count is checked here; per-row values are validated when a row is added.
        If Me.GrdMovCaja.RecordCount = 0 Then
            ExpertisApp.GenerateMessage("No hay registros de salida de caja en pantalla.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        Return True
    End Function
#End Region

#Region " Eventos formulario "
    ''' <summary>
    ''' Escape and F12 cancel, and F11 gives the accept button focus before clicking it.
    ''' </summary>
    Private Sub frmSalidaMovCaja_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Case Keys.F11
                Me.BtnAceptar.Focus()
                Me.BtnAceptar.PerformClick()
            Case Keys.F12
                Me.BtnCancelar.PerformClick()
        End Select
    End Sub

    Private Sub frmSalidaMovCaja_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadForm()
    End Sub
#End Region

#Region " Eventos grid "
    Private Sub GrdMovCaja_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GrdMovCaja.AddingRecord
        ' Both checks always run, so a row missing both amount and account shows two warnings
        ' before it is cancelled.
        If Length(GrdMovCaja.GetValue("ImporteA")) = 0 OrElse GrdMovCaja.GetValue("ImporteA") = 0 Then
            ExpertisApp.GenerateMessage("El Importe es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
        End If

        If Length(GrdMovCaja.GetValue("IDCContable")) = 0 Then
            ExpertisApp.GenerateMessage("La Cuenta Contable es obligatoria.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
        End If

        ' The journal ID is fetched and written even when the row has just been cancelled.
        Dim iID As Integer
        iID = ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf DiarioCaja.ObtenerIDDiarioCaja, Nothing)
        GrdMovCaja.SetValue("IDDiarioCaja", iID)

    End Sub

    Private Sub GrdMovCaja_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GrdMovCaja.AdvSearchSetPredefinedFilter
        ' Limits the account search to accounts of today's fiscal year.
        If e.Key = "IDCContable" Then
            Dim strEjercicioActual As String
            strEjercicioActual = ExpertisApp.ExecuteTask(Of DateTime, String)(AddressOf EjercicioContable.Predeterminado, Today.Date)
            e.Filter.Add("IDEjercicio", FilterOperator.Equal, strEjercicioActual)
        End If
    End Sub

    Private Sub GrdMovCaja_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GrdMovCaja.EditingCell
        If e.Column.Key = "Expertis.Check" Then
            ' Blocks toggling the hidden check column while the current row position is -1.
            If GrdMovCaja.Row = -1 Then
                e.Cancel = True
            End If
        ElseIf e.Column.Key = "IDBancoPropio" Then
            ' The bank and date are never edited in the grid; they come only from the defaults set
            ' in LoadForm.
            e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
            e.Cancel = True
        ElseIf e.Column.Key = "FechaApunte" Then
            e.Cancel = True
        End If
    End Sub

    Private Sub GrdMovCaja_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GrdMovCaja.UpdatingCell
        If e.Column.Key = "IDCContable" Then
            ' Non-empty account codes are replaced by the result of PuntoPorCero, using the digit
            ' count and year read at load; empty values are left untouched.
            If Length(Nz(e.Value, String.Empty)) > 0 Then
                e.Value = CommonMembers.PuntoPorCero(CType(e.Value, String), MIntDigitosAuxiliar, MStrEjercicioActual)
            End If
        End If
    End Sub

#End Region

#Region " Botones "
    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        ' Posting is skipped when the grid has no rows, and the form stays open.
        If Not CheckData() Then Exit Sub
        AccionContabilizar()
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        ' Closes without filling DataInfoConta.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
#End Region

End Class
