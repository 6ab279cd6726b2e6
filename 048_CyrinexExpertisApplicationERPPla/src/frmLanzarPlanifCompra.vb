' Dialog that loads the current user's purchase-planning parameters into check boxes and fields,
' lets the user change them, and on confirmation writes them back through
' ParamPlanifCompras.ActualizarParamCompras. On Load, LoadChecks first clears every check box,
' then LoadDatos fills DtParams with the user's stored row, or a new one, and copies its values
' into the controls. LanzarPlanif asks for confirmation and validates the forecast number and date
' when their boxes are ticked. It then copies each control back into the first row of DtParams as
' 1/0 flags and runs the update through ExecuteTask. The dialog closes with OK after a launch, or
' with Cancel from the exit button.
Option Compare Text

Imports Cyrinex.Expertis.Business.Planificacion
Imports Cyrinex.Expertis.Business.General.Parametro
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.UI

Public Class frmLanzarPlanifCompra
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    ''' <summary>
    ''' State shared by LoadDatos and LanzarPlanif. LanzarPlanif writes into Rows(0), so it depends
    ''' on LoadDatos having left a table with at least one row, either the stored one or the one
    ''' from AddNewForm.
    ''' </summary>
    Private DtParams As DataTable = New DataTable


    ''' <summary>
    ''' Sets all 21 option check boxes to unchecked. When the user has no stored parameters,
    ''' LoadDatos leaves them this way, so unchecked is the default for a first run.
    ''' </summary>
    Private Sub LoadChecks()

        Me.ChkPrevVenta.CheckState = CheckState.Unchecked
        Me.ChkProgVenta.CheckState = CheckState.Unchecked
        Me.ChkPedidosVenta.CheckState = CheckState.Unchecked
        Me.ChkOrdenesCompraInterm.CheckState = CheckState.Unchecked
        Me.ChkOrdenesTerm.CheckState = CheckState.Unchecked
        Me.ChkPedidosCompra.CheckState = CheckState.Unchecked
        Me.ChkOrdenesInterm.CheckState = CheckState.Unchecked
        Me.ChkObras.CheckState = CheckState.Unchecked
        Me.ChkMantenimiento.CheckState = CheckState.Unchecked
        Me.ChkSolicitud.CheckState = CheckState.Unchecked
        Me.ChkStockSeg.CheckState = CheckState.Unchecked
        Me.ChkLote.CheckState = CheckState.Unchecked
        Me.ChkSencillo.CheckState = CheckState.Unchecked
        Me.ChkProgCompraInter.CheckState = CheckState.Unchecked
        Me.ChkProgCompra.CheckState = CheckState.Unchecked
        Me.chkNecPT.CheckState = CheckState.Unchecked
        Me.chkNecInter.CheckState = CheckState.Unchecked
        Me.chkNecCompra.CheckState = CheckState.Unchecked
        Me.chkSolicitudesTransferenciaPT.CheckState = CheckState.Unchecked
        Me.chkSolicitudesTransferenciaInt.CheckState = CheckState.Unchecked
        Me.chkSolicitudesTransferenciaCompra.CheckState = CheckState.Unchecked

    End Sub

    Private Sub LoadDatos()
        Dim PEC As New Cyrinex.Expertis.Business.General.Parametro
        Dim paQ As New ParamPlanifCompras

        ' Parameters are keyed by the logged-on user's ID, so each user keeps a separate set of
        ' planning options.
        DtParams = paQ.SelOnPrimaryKey(ExpertisApp.Token.UserID)

        If Not DtParams Is Nothing AndAlso DtParams.Rows.Count > 0 Then
            With DtParams.Rows(0)
                ' Flags are stored as numbers, and only the value 1 shows as checked; any other
                ' value leaves the box unchecked.
                Me.ChkPrevVenta.Checked = IIf(.Item("IncluirPrevisionesVenta") = 1, True, False)
                Me.ChkProgVenta.Checked = IIf(.Item("IncluirProgramasVenta") = 1, True, False)
                Me.ChkPedidosVenta.Checked = IIf(.Item("IncluirPedidosVenta") = 1, True, False)
                Me.ChkOrdenesCompraInterm.Checked = IIf(.Item("IncluirOrdenesCompraIntermedios") = 1, True, False)
                Me.AdvPrevision.Text = CType(Nz(.Item("NumeroPrevision"), Nothing), String)
                Me.ClbFechaHasta.Value = Nz(.Item("FechaHasta"), Nothing)
                Me.ChkOrdenesTerm.Checked = IIf(.Item("IncluirOfs") = 1, True, False)
                Me.ChkPedidosCompra.Checked = IIf(.Item("IncluirOrdenesCompra") = 1, True, False)
                Me.ChkOrdenesInterm.Checked = IIf(.Item("IncluirOfsIntermedios") = 1, True, False)
                Me.ChkObras.Checked = IIf(.Item("IncluirNecesidadesObra") = 1, True, False)
                Me.ChkMantenimiento.Checked = IIf(.Item("IncluirNecesidadesMantenimiento") = 1, True, False)
                Me.ChkSolicitud.Checked = IIf(.Item("IncluirSolicitudesCompra") = 1, True, False)
                Me.ChkStockSeg.Checked = IIf(.Item("StockSeguridad") = 1, True, False)
                Me.ChkLote.Checked = IIf(.Item("ConsiderarLote") = 1, True, False)
                Me.ChkSencillo.Checked = IIf(.Item("CalculoSencillo") = 1, True, False)
                Me.ChkProgCompraInter.Checked = IIf(.Item("IncluirProgramasCompraIntermedios") = 1, True, False)
                Me.ChkProgCompra.Checked = IIf(.Item("IncluirProgramasCompra") = 1, True, False)
                Me.chkNecInter.Checked = IIf(.Item("IncluirNecesidadesInt") = 1, True, False)
                Me.chkNecPT.Checked = IIf(.Item("IncluirNecesidadesPT") = 1, True, False)
                Me.chkNecCompra.Checked = IIf(.Item("IncluirNecesidadesCompra") = 1, True, False)
                Me.chkSolicitudesTransferenciaPT.Checked = IIf(.Item("IncluirSolicitudesTransferenciaPT") = 1, True, False)
                Me.chkSolicitudesTransferenciaInt.Checked = IIf(.Item("IncluirSolicitudesTransferenciaIntermedios") = 1, True, False)
                Me.chkSolicitudesTransferenciaCompra.Checked = IIf(.Item("IncluirSolicitudesTransferenciaCompra") = 1, True, False)
            End With
        Else
            ' With no stored row, the table from AddNewForm becomes the one that LanzarPlanif
            ' fills and saves. The check boxes keep the unchecked state set by LoadChecks.
            Me.DtParams = paQ.AddNewForm
        End If
        ' The lead-time field always starts at PecPredeterminado, for both stored and new
        ' parameters. The row's Pec column is not read back into it.
        Me.NtbPlazoEntrega.Text = PEC.PecPredeterminado
        Me.CmdLanzar.Focus()


    End Sub

    Private Sub LanzarPlanif()
        Dim dr As DataRow
        Dim Mensaje As String = "Se va a prodecer a procesar la Planificación. El Proceso tardará unos minutos." & vbNewLine & _
        "¿Desea Continuar?"
        ' Only a Yes answer continues. No leaves the form open and DialogResult unchanged.
        If ExpertisApp.GenerateMessage( _
        Mensaje, _
        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            ' A forecast number is required only when sales forecasts are included. Exit Sub
            ' returns before the row is touched, so nothing is saved and the form stays open.
            If Me.ChkPrevVenta.Checked Then
                If Length(AdvPrevision.Text) = 0 Then
                    ExpertisApp.GenerateMessage("Debe introducir un Número de Previsión", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            Else
                ' With forecasts excluded, the search box is emptied so the screen matches the
                ' DBNull that is stored below.
                Me.AdvPrevision.TextBox.Clear()
            End If

            If Me.ChkPedidosVenta.Checked Then
                ' Same rule for the sales-order cut-off date: required when that box is ticked,
                ' otherwise cleared.
                If Length(Me.ClbFechaHasta.Value) = 0 Then
                    ExpertisApp.GenerateMessage("Debe introducir una Fecha", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            Else
                Me.ClbFechaHasta.Value = Nothing
                Me.ClbFechaHasta.TextBox.Clear()
            End If
            ' Only the first row of DtParams is written. Every flag is overwritten from its
            ' control, so values loaded earlier do not survive unless their box still shows them.
            dr = DtParams.Rows(0)
            dr.Item("IncluirPrevisionesVenta") = IIf(Me.ChkPrevVenta.Checked, 1, 0)
            dr.Item("IncluirProgramasVenta") = IIf(Me.ChkProgVenta.Checked, 1, 0)
            dr.Item("IncluirPedidosVenta") = IIf(Me.ChkPedidosVenta.Checked, 1, 0)
            dr.Item("IncluirOfs") = IIf(Me.ChkOrdenesTerm.Checked, 1, 0)
            dr.Item("IncluirOrdenesCompra") = IIf(Me.ChkPedidosCompra.Checked, 1, 0)
            dr.Item("IncluirOfsIntermedios") = IIf(Me.ChkOrdenesInterm.Checked, 1, 0)
            dr.Item("IncluirOrdenesCompraIntermedios") = IIf(Me.ChkOrdenesCompraInterm.Checked, 1, 0)
            dr.Item("IncluirSolicitudesCompra") = IIf(Me.ChkSolicitud.Checked, 1, 0)
            dr.Item("IncluirNecesidadesObra") = IIf(Me.ChkObras.Checked, 1, 0)
            dr.Item("IncluirNecesidadesMantenimiento") = IIf(Me.ChkMantenimiento.Checked, 1, 0)
            dr.Item("IncluirNecesidadesInt") = IIf(Me.chkNecInter.Checked, 1, 0)
            dr.Item("IncluirNecesidadesPT") = IIf(Me.chkNecPT.Checked, 1, 0)
            dr.Item("IncluirNecesidadesCompra") = IIf(Me.chkNecCompra.Checked, 1, 0)
            dr.Item("IncluirProgramasCompraIntermedios") = IIf(Me.ChkProgCompraInter.Checked, 1, 0)
            dr.Item("IncluirProgramasCompra") = IIf(Me.ChkProgCompra.Checked, 1, 0)
            dr.Item("StockSeguridad") = IIf(Me.ChkStockSeg.Checked, 1, 0)
            dr.Item("ConsiderarLote") = IIf(Me.ChkLote.Checked, 1, 0)
            dr.Item("CalculoSencillo") = IIf(Me.ChkSencillo.Checked, 1, 0)
            ' NumeroPrevision and FechaHasta become DBNull whenever their box is unchecked,
            ' whatever the controls hold.
            dr.Item("NumeroPrevision") = IIf(Not Me.ChkPrevVenta.Checked, DBNull.Value, Me.AdvPrevision.Text)
            dr.Item("FechaHasta") = IIf(Not Me.ChkPedidosVenta.Checked, DBNull.Value, Me.ClbFechaHasta.Value)
            ' Pec is overwritten only when the field has text. If the field is empty, the row
            ' keeps whatever Pec value it already had.
            If Length(Me.NtbPlazoEntrega.Text) > 0 Then dr.Item("Pec") = Me.NtbPlazoEntrega.Value
            dr.Item("IncluirSolicitudesTransferenciaPT") = IIf(Me.chkSolicitudesTransferenciaPT.Checked, 1, 0)
            dr.Item("IncluirSolicitudesTransferenciaIntermedios") = IIf(Me.chkSolicitudesTransferenciaInt.Checked, 1, 0)
            dr.Item("IncluirSolicitudesTransferenciaCompra") = IIf(Me.chkSolicitudesTransferenciaCompra.Checked, 1, 0)
            ' The edited table is handed to ActualizarParamCompras through ExecuteTask.
            ' DialogResult is set to OK only after this call returns.
            ExpertisApp.ExecuteTask(Of DataTable)(AddressOf ParamPlanifCompras.ActualizarParamCompras, DtParams)

            Me.DialogResult = DialogResult.OK
        End If

    End Sub

    Private Sub frmLanzarPlanifCompra_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadChecks()
        LoadDatos()
    End Sub

    Private Sub AdvPrevision_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvPrevision.SetPredefinedFilter
        ' Limits the forecast search to forecasts whose TipoPrevision is the client type.
        e.Filter.Add("TipoPrevision", FilterOperator.Equal, enumtpTipoPrevision.tpTipoPrevisionCliente)

    End Sub

    Private Sub AdvPrevision_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvPrevision.SelectionChanged
        ' Shows the IDPrevision of the first selected row. Concatenating String.Empty turns a
        ' DBNull ID into empty text instead of failing the cast.
        AdvPrevision.Text = CType(e.Selected.Rows(0).Item("IDPrevision") & String.Empty, String)
    End Sub


    Private Sub CmdLanzar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdLanzar.Click

        LanzarPlanif()

    End Sub

    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        ' Closes the dialog without saving; DtParams changes are only written by LanzarPlanif.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub ChkPedidosVenta_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPedidosVenta.CheckedChanged
        ' Unticking sales orders clears the date at once, matching the DBNull that LanzarPlanif
        ' stores for that case.
        If Not Me.ChkPedidosVenta.Checked Then
            Me.ClbFechaHasta.Value = Nothing
            Me.ClbFechaHasta.Text = String.Empty
        End If
    End Sub

    Private Sub ChkPrevVenta_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPrevVenta.CheckedChanged
        ' Unticking forecasts clears the forecast number for the same reason.
        If Not Me.ChkPrevVenta.Checked Then
            Me.AdvPrevision.Text = String.Empty
        End If
    End Sub
End Class
