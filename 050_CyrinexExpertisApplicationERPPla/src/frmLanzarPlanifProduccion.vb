' Loads the current user's production-planning parameters into the form's checkboxes and fields,
' lets the user change them, and launches planning with them. On load, LoadChecks clears every
' option before LoadDatos fills them from the first row of DtParams, which it fetches by user ID
' or creates when none exists. LanzarPlanif asks for confirmation and checks that a forecast
' number and a date are present when their sources are included. It then writes every control back
' into that same row and passes the whole table to the business task that updates the
' manufacturing parameters. The two CheckedChanged handlers clear the forecast and date fields as
' soon as their sources are unchecked.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class frmLanzarPlanifProduccion

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region

#Region " Código agregado manualmente "

    ''' <summary>
    ''' Shared between loading and launching: LoadDatos fills controls from Rows(0), and
    ''' LanzarPlanif overwrites Rows(0) before sending the whole table to the task.
    ''' </summary>
    Dim DtParams As New DataTable

#End Region

    ''' <summary>
    ''' Runs before LoadDatos, so every source starts excluded when there is no saved row to
    ''' override these defaults.
    ''' </summary>
    Private Sub LoadChecks()
        Me.ChkPrevVenta.CheckState = CheckState.Unchecked
        Me.ChkProgVenta.CheckState = CheckState.Unchecked
        Me.chkNecPT.CheckState = CheckState.Unchecked
        Me.ChkPedVenta.CheckState = CheckState.Unchecked
        Me.ChkOrdenesTerm.CheckState = CheckState.Unchecked
        Me.ChkOrdenesInterm.CheckState = CheckState.Unchecked
        Me.chkNecInter.CheckState = CheckState.Unchecked
        Me.ChkObras.CheckState = CheckState.Unchecked
        Me.ChkMantenimiento.CheckState = CheckState.Unchecked
        Me.ChkStockSeg.CheckState = CheckState.Unchecked
        Me.ChkLote.CheckState = CheckState.Unchecked
        Me.ChkSencillo.CheckState = CheckState.Unchecked
        Me.ChkPorcenRechazo.CheckState = CheckState.Unchecked
        Me.chkSolicitudesTransferenciaPT.CheckState = CheckState.Unchecked
        Me.chkSolicitudesTransferenciaInt.CheckState = CheckState.Unchecked
    End Sub

    Private Sub LoadDatos()
        Dim BPParam As New Business.Planificacion.ParamPlanifFabricacion()
        ' Parameters are keyed by the logged-in user's ID, so each user reopens the form with
        ' their own last saved choices.
        Me.DtParams = BPParam.SelOnPrimaryKey(ExpertisApp.Token.UserID)

        ' Only the first row is read; a stored flag of 1 checks its box, and any other value, such
        ' as 0, leaves it unchecked.
        If Not Me.DtParams Is Nothing AndAlso Me.DtParams.Rows.Count > 0 Then
            Dim drParam As DataRow = Me.DtParams.Rows(0)
            Me.ChkPrevVenta.Checked = IIf(drParam("IncluirPrevisionesVenta") = 1, True, False)
            Me.ChkProgVenta.Checked = IIf(drParam("IncluirProgramasVenta") = 1, True, False)
            Me.ChkPedVenta.Checked = IIf(drParam("IncluirPedidosVenta") = 1, True, False)
            Me.AdvPrevision.Text = Nz(drParam("NumeroPrevision"), Nothing)
            Me.ChkOrdenesTerm.Checked = IIf(drParam("IncluirOfs") = 1, True, False)
            Me.ChkOrdenesInterm.Checked = IIf(drParam("IncluirOfsIntermedios") = 1, True, False)
            Me.ChkObras.Checked = IIf(drParam("IncluirNecesidadesObra") = 1, True, False)
            Me.ChkMantenimiento.Checked = IIf(drParam("IncluirNecesidadesMantenimiento") = 1, True, False)
            Me.ChkStockSeg.Checked = IIf(drParam("StockSeguridad") = 1, True, False)
            Me.ChkLote.Checked = IIf(drParam("ConsiderarLote") = 1, True, False)
            Me.ChkSencillo.Checked = IIf(drParam("CalculoSencillo") = 1, True, False)
            Me.ChkPorcenRechazo.Checked = IIf(drParam("PorcentajeRechazo") = 1, True, False)
            ' The date is assigned only when the stored value is non-empty, so the calendar keeps
            ' its default otherwise.
            If Length(drParam("FechaHasta")) > 0 Then Me.ClbFechaHasta.Value = drParam("FechaHasta")
            Me.chkNecPT.Checked = IIf(drParam("IncluirNecesidadesPT") = 1, True, False)
            Me.chkNecInter.Checked = IIf(drParam("IncluirNecesidadesInt") = 1, True, False)
            Me.chkSolicitudesTransferenciaPT.Checked = IIf(drParam("IncluirSolicitudesTransferenciaPT") = 1, True, False)
            Me.chkSolicitudesTransferenciaInt.Checked = IIf(drParam("IncluirSolicitudesTransferenciaIntermedios") = 1, True, False)
        Else
            ' With no saved row, DtParams is replaced by the table AddNewForm returns, and
            ' LanzarPlanif later writes into its Rows(0).
            Me.DtParams = BPParam.AddNewForm()
        End If

        ' The delivery lead time is always taken from the general parameter, not from the saved
        ' row, even though LanzarPlanif stores it in Pec.
        Me.NtbPlazoEntrega.Text = New Business.General.Parametro().PecPredeterminado()
        CmdLanzar.Focus()
    End Sub

    Private Sub LanzarPlanif()

        Dim strQuestion As String = "Se va a prodecer a procesar la Planificación. El Proceso tardará unos minutos." & _
                      Chr(13) & Chr(10) & "¿Desea Continuar?"

        ' Nothing is validated or written unless the user answers Yes.
        If ExpertisApp.GenerateMessage(strQuestion, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' A forecast number is required only when forecasts are included; Exit Sub returns
            ' before any row is changed and leaves the form open. When forecasts are excluded, the
            ' field is cleared instead.
            If Me.ChkPrevVenta.Checked Then
                If Length(Me.AdvPrevision.Text) = 0 Then
                    ExpertisApp.GenerateMessage("Debe introducir un Número de Previsión", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            Else
                Me.AdvPrevision.TextBox.Clear()
            End If

            ' This mirrors the forecast check: a sales-order cut-off date is required only when
            ' sales orders are included, and is otherwise blanked.
            If Me.ChkPedVenta.Checked Then
                If Length(Me.ClbFechaHasta.Value) = 0 Then
                    ExpertisApp.GenerateMessage("Debe introducir una Fecha", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            Else
                Me.ClbFechaHasta.Value = Nothing
                Me.ClbFechaHasta.TextBox.Clear()
            End If

            ' Each checkbox is written back as 1 or 0, the inverse of the mapping LoadDatos reads.
            With Me.DtParams.Rows(0)

                .Item("IncluirPrevisionesVenta") = IIf(Me.ChkPrevVenta.Checked, 1, 0)
                .Item("IncluirProgramasVenta") = IIf(Me.ChkProgVenta.Checked, 1, 0)
                .Item("IncluirPedidosVenta") = IIf(Me.ChkPedVenta.Checked, 1, 0)
                .Item("IncluirOfs") = IIf(Me.ChkOrdenesTerm.Checked, 1, 0)
                .Item("IncluirOfsIntermedios") = IIf(Me.ChkOrdenesInterm.Checked, 1, 0)
                .Item("IncluirNecesidadesObra") = IIf(Me.ChkObras.Checked, 1, 0)
                .Item("IncluirNecesidadesMantenimiento") = IIf(Me.ChkMantenimiento.Checked, 1, 0)
                .Item("StockSeguridad") = IIf(Me.ChkStockSeg.Checked, 1, 0)
                .Item("ConsiderarLote") = IIf(Me.ChkLote.Checked, 1, 0)
                .Item("CalculoSencillo") = IIf(Me.ChkSencillo.Checked, 1, 0)
                .Item("PorcentajeRechazo") = IIf(Me.ChkPorcenRechazo.Checked, 1, 0)

                ' Values tied to an unchecked source are stored as DBNull; for example, with
                ' ChkPedVenta off, FechaHasta saves as DBNull whatever the calendar shows.
                .Item("NumeroPrevision") = IIf(Not Me.ChkPrevVenta.Checked, DBNull.Value, Me.AdvPrevision.Text)
                .Item("FechaHasta") = IIf(Not Me.ChkPedVenta.Checked, DBNull.Value, Me.ClbFechaHasta.Value)
                .Item("IncluirNecesidadesPT") = IIf(Me.chkNecPT.Checked, 1, 0)
                .Item("IncluirNecesidadesInt") = IIf(Me.chkNecInter.Checked, 1, 0)
                ' Pec is overwritten only when the lead-time box has text; if it is empty, the row
                ' keeps its previous value.
                If Length(Me.NtbPlazoEntrega.Text) > 0 Then .Item("Pec") = Me.NtbPlazoEntrega.Value
                .Item("IncluirSolicitudesTransferenciaPT") = IIf(Me.chkSolicitudesTransferenciaPT.Checked, 1, 0)
                .Item("IncluirSolicitudesTransferenciaIntermedios") = IIf(Me.chkSolicitudesTransferenciaInt.Checked, 1, 0)
            End With

            ' The table is handed to ActualizarParamFabricacion through ExecuteTask, and only
            ' afterwards is DialogResult set to OK, which closes a form shown modally.
            ExpertisApp.ExecuteTask(Of DataTable)(AddressOf Cyrinex.Expertis.Business.Planificacion.ParamPlanifFabricacion.ActualizarParamFabricacion, Me.DtParams)
            Me.DialogResult = DialogResult.OK

        End If
    End Sub

    Private Sub frmLanzarPlanifProduccion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadChecks()
        LoadDatos()
    End Sub

    Private Sub AdvPrevision_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvPrevision.SetPredefinedFilter
        ' Limits the forecast search to forecasts of type Terminados.
        e.Filter.Add("TipoPrevision", FilterOperator.Equal, enumtpTipoPrevision.Terminados)
    End Sub

    Private Sub AdvPrevision_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvPrevision.SelectionChanged
        ' Takes IDPrevision from the first selected row; appending String.Empty turns a DBNull
        ' into an empty string.
        Me.AdvPrevision.Text = e.Selected.Rows(0).Item("IDPrevision") & String.Empty
    End Sub

    Private Sub CmdLanzar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdLanzar.Click
        LanzarPlanif()
    End Sub

    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        ' Closes without touching DtParams, so nothing is saved or launched.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Blanks the date immediately when sales orders are excluded, so a stale date is neither shown
    ''' nor saved.
    ''' </summary>
    Private Sub ChkPedidosVenta_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPedVenta.CheckedChanged
        If Not Me.ChkPedVenta.Checked Then
            Me.ClbFechaHasta.Value = Nothing
            Me.ClbFechaHasta.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Clears the forecast number when forecasts are excluded, matching what LanzarPlanif does on
    ''' launch.
    ''' </summary>
    Private Sub ChkPrevVenta_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPrevVenta.CheckedChanged
        If Not Me.ChkPrevVenta.Checked Then
            Me.AdvPrevision.Text = String.Empty
        End If
    End Sub

End Class
