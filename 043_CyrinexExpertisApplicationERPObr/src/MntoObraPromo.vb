' A maintenance form for works records of type OProForma: it pins the record type in its search
' filter, on new records and in the business-call context. It handles three ledger-account fields
' and two grids, one of local types and one of locals. Navigating to a record works out the
' accounting exercise from the start date, and then the auxiliary digit count. The account search
' filters, the leave handlers and the save validation all read those two values, so they depend on
' Navigated having run for the current record. Option Compare Text makes every string comparison
' below case-insensitive, including tab keys, column keys and the report alias.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.General
Public Class MntoObraPromo

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' When the form is reactivated while its records may be locked, it clicks Requery so the data
    ''' is reloaded rather than edited stale.
    ''' </summary>
    Private Sub MntoObraPromo_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.PosibleLocked Then
            Requery.InvokeOnClick()
        End If
    End Sub

    Public Sub MntoObraPromo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEnums()
    End Sub

    Private Sub LoadEnums()
        ' The header combo and the grid's Estado column draw on two different enums, enumocEstado
        ' and enumoplEstado.
        cmbEstado.DataSource = New EnumData("enumocEstado")
        EnumData.PopulateValueList("enumoplEstado", GridLocales.Columns.Item("Estado"))
    End Sub

#Region "RecordAdded y SetPredefinedFilter"


    Private Sub MntoObraPromo_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles Me.SetPredefinedFilter
        ' The search shows only records of type OProForma. RecordAdded and BusinessCalling
        ' use OProForma, so all three must stay in step.
        e.Filter.Add("TipoMnto", Cyrinex.Expertis.Engine.FilterOperator.Equal, enumTipoObra.OProForma, Cyrinex.Expertis.Engine.FilterType.Numeric)
    End Sub

    Private Sub MntoObraPromo_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordAdded
        ' Setting the type on each new row keeps it visible under the predefined filter once
        ' saved.
        CurrentRow("TipoMnto") = enumTipoObra.OProForma
    End Sub

#End Region

#Region " Navigated "


    Private Sub MntoObraPromo_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        ' A pending new record has no stored start date or accounts yet, so nothing is
        ' recalculated for it.
        If RecordsState <> Cyrinex.Expertis.Engine.UI.RecordsState.PendingNew Then
            ' With an empty start date the exercise and digit count keep the previous record's
            ' values, and the three descriptions below are still refreshed using them.
            If Cyrinex.Expertis.Engine.Length(Me.cbxFechaInicio.Value) > 0 Then
                mEjercicioActual = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, CDate(Me.cbxFechaInicio.Value))
                ' The digit count is fetched only for a non-empty exercise; otherwise it keeps its
                ' previous value.
                If Cyrinex.Expertis.Engine.Length(mEjercicioActual) <> 0 Then
                    mDigitosAuxiliar = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of String, Integer)(AddressOf EjercicioContable.GetNDigitosAuxiliar, mEjercicioActual)
                End If
            End If
            ulDescCCAnticipo.Text = CommonMembers.DescripcionCContable(mEjercicioActual, AdvCCAnticipo.Text)
            ulDescCCPrestamoHip.Text = CommonMembers.DescripcionCContable(mEjercicioActual, AdvCCPrestamoHip.Text)
            ulDescCCCompCliente.Text = CommonMembers.DescripcionCContable(mEjercicioActual, AdvCCCompCliente.Text)

        End If

    End Sub

#End Region

#Region " Alta Plan Contable "


    ''' <summary>
    ''' Each check runs only while the save is still uncancelled, so the first invalid account stops
    ''' the save and later accounts are not checked. Empty account fields are skipped. Every check
    ''' uses the current exercise and the works description.
    ''' </summary>
    Private Sub MntoObraPromo_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordUpdating
        Dim alta As AltaPlanContable = New AltaPlanContable
        If Not e.Cancel AndAlso Cyrinex.Expertis.Engine.Length(Me.AdvCCAnticipo.Text) > 0 Then
            e.Cancel = Not (alta.ValidaCuentaContable(Me.AdvCCAnticipo.Text, mEjercicioActual, Me.txtDescObra.Text, False, ""))
        End If
        If Not e.Cancel AndAlso Cyrinex.Expertis.Engine.Length(Me.AdvCCPrestamoHip.Text) > 0 Then
            e.Cancel = Not (alta.ValidaCuentaContable(Me.AdvCCPrestamoHip.Text, mEjercicioActual, Me.txtDescObra.Text, False, ""))
        End If
        If Not e.Cancel AndAlso Cyrinex.Expertis.Engine.Length(Me.AdvCCCompCliente.Text) > 0 Then
            e.Cancel = Not (alta.ValidaCuentaContable(Me.AdvCCCompCliente.Text, mEjercicioActual, Me.txtDescObra.Text, False, ""))
        End If
    End Sub

#End Region

    Private Sub TabPromo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPromo.Click
        ' The grids' add, update and delete handlers also call this method, so it doubles as a
        ' refresh of whatever the selected tab shows.
        Select Case Me.TabPromo.SelectedTab.Key
            Case "CabeceraObra"
                ' A record not yet saved cannot have its contract file chosen.
                If RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.PendingNew Then
                    Me.CmdUrlContrato.Enabled = False

                Else
                    Me.CmdUrlContrato.Enabled = True
                End If
            Case "TipoLocal"
                ' The works total is the sum of TotalLocales over all rows of the local-type grid.
                Me.txtTotalObra.Value = Me.GridTipoLocal.GetTotal(Me.GridTipoLocal.Columns("TotalLocales"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Case "Locales"
                ' The sales total is the sum of ImpVentaA over all rows of the locals grid.
                Me.txtTotalVentas.Value = Me.GridLocales.GetTotal(Me.GridLocales.Columns("ImpVentaA"), Janus.Windows.GridEX.AggregateFunction.Sum)
        End Select


    End Sub


    Private Sub AdvCuentas_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvCCCompCliente.SetPredefinedFilter, AdvCCPrestamoHip.SetPredefinedFilter, AdvCCAnticipo.SetPredefinedFilter
        ' Account lookups list only accounts of the exercise worked out in Navigated.
        e.Filter.Add(New Cyrinex.Expertis.Engine.StringFilterItem("IDEjercicio", Cyrinex.Expertis.Engine.FilterOperator.Equal, mEjercicioActual))
    End Sub


    Private Sub AdvCCAnticipo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvCCAnticipo.Leave
        ' PuntoPorCero reformats the typed code using the digit count and exercise. The
        ' description is read afterwards, so it matches the reformatted code, not the raw input.
        Me.AdvCCAnticipo.Text = CommonMembers.PuntoPorCero(Me.AdvCCAnticipo.Text, mDigitosAuxiliar, mEjercicioActual)
        Me.ulDescCCAnticipo.Text = CommonMembers.DescripcionCContable(mEjercicioActual, AdvCCAnticipo.Text)
    End Sub

    Private Sub AdvCCPrestamoHip_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvCCPrestamoHip.Leave
        ' Same order as for the advance account: reformat first, then look up the description.
        Me.AdvCCPrestamoHip.Text = CommonMembers.PuntoPorCero(Me.AdvCCPrestamoHip.Text, mDigitosAuxiliar, mEjercicioActual)
        Me.ulDescCCPrestamoHip.Text = CommonMembers.DescripcionCContable(mEjercicioActual, AdvCCPrestamoHip.Text)
    End Sub

    Private Sub AdvCCCompCliente_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvCCCompCliente.Leave
        ' Same order: reformat first, then look up the description.
        Me.AdvCCCompCliente.Text = CommonMembers.PuntoPorCero(Me.AdvCCCompCliente.Text, mDigitosAuxiliar, mEjercicioActual)
        Me.ulDescCCCompCliente.Text = CommonMembers.DescripcionCContable(mEjercicioActual, AdvCCCompCliente.Text)
    End Sub

    Private Sub cmdContratoWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContratoWord.Click
        ' Opens the document whose path is in the contract URL box.
        CommonMembers.AbrirFicheroDoc(Me.txtURLContrato.Text)
    End Sub

    Private Sub CmdPathContrato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPathContrato.Click
        With FolderDialog1
            .Description = "Seleccione la carpeta en la que desea que se generen los contratos de Compra / Venta para la Obra '" & Me.txtNObra.Text & "'."
            .RootFolder = Environment.SpecialFolder.MyComputer
            ' The dialog opens at the folder already stored. On cancel SelectedPath still holds
            ' that value, so the assignment below leaves the box unchanged.
            .SelectedPath = Me.txtPathContrato.Text
            .ShowDialog()
            Me.txtPathContrato.Text = .SelectedPath
        End With
    End Sub

    Private Sub CmdUrlContrato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUrlContrato.Click
        ' The file dialog starts in the application's own folder.
        OpenDialog1.InitialDirectory = ExpertisApp.Path()
        ' The path is replaced only when the dialog is accepted with a file name.
        If OpenDialog1.ShowDialog() = DialogResult.OK AndAlso OpenDialog1.FileName <> String.Empty Then Me.txtURLContrato.Text = OpenDialog1.FileName
    End Sub

    Private Sub cmdIRPFWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIRPFWord.Click
        ' Opens the document whose path is in the IRPF URL box.
        CommonMembers.AbrirFicheroDoc(Me.txtUrlIRPF.Text)
    End Sub

    Private Sub CmdPathIRPF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPathIRPF.Click
        With FolderDialog1
            .Description = "Seleccione la carpeta en la que desea que se generen los contratos de Compra / Venta para la Obra '" & Me.txtNObra.Text & "'."
            .RootFolder = Environment.SpecialFolder.MyComputer
            ' The dialog starts at the stored IRPF folder. On cancel the assignment below writes
            ' that same folder back.
            .SelectedPath = Me.txtPathIRPF.Text
            .ShowDialog()
            Me.txtPathIRPF.Text = .SelectedPath
        End With
    End Sub

    Private Sub CmdUrlIRPF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUrlIRPF.Click
        OpenDialog1.InitialDirectory = ExpertisApp.Path()
        ' The IRPF path is replaced only when the dialog is accepted with a file name.
        If OpenDialog1.ShowDialog() = DialogResult.OK AndAlso OpenDialog1.FileName <> String.Empty Then Me.txtUrlIRPF.Text = OpenDialog1.FileName
    End Sub

    Private Sub GridTipoLocal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridTipoLocal.Click
        Dim Grid As Grid = CType(sender, Grid)
        ' Only clicks on a cell or row act. Clicks on headers or other areas are ignored, and
        ' ColumnFromPoint picks the column that was clicked.
        Dim area As Janus.Windows.GridEX.GridArea = Grid.HitTest()
        If area = Janus.Windows.GridEX.GridArea.Cell Or area = Janus.Windows.GridEX.GridArea.Row Then
            Dim col As Janus.Windows.GridEX.GridEXColumn = Grid.ColumnFromPoint()
            If Not IsNothing(col) Then
                Select Case col.Key
                    Case "Modelo"
                        ' The Modelo column opens the model sheet for the row's IDTipoLocal.
                        AbrirFichaModelo(CInt(Grid.Value("IDTipoLocal")))
                    Case "NuevaFicha"
                        AddFichaVenta()
                End Select
            End If
        End If
    End Sub

    Private Sub AddFichaVenta()
        Dim datablocks As Grid = Me.GridTipoLocal
        Dim id As Integer
        ' Sheets can be generated only while fewer exist than were built. For example, QConstruida
        ' 5 with QFichasGeneradas 3 allows another, while 5 and 5 shows the information message
        ' instead. With Option Strict Off these cell values are compared late-bound.
        If datablocks.Value("QFichasGeneradas") < datablocks.Value("QConstruida") Then
            If ExpertisApp.GenerateMessage("Se generará una nueva Ficha del Local seleccionado. " & _
                    "¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                id = CInt(ExpertisApp.ExecuteTask(Of Integer, Integer)(AddressOf ObraPromoLocal.GenerarFichaVenta, CInt(datablocks.Value("IDTipoLocal"))))
                ' A returned id of 0 means no sheet was created, so nothing is opened.
                If id <> 0 Then AbrirFichaVenta(id)
            End If
        Else
            ' The | in the message is filled with the QConstruida value passed as the last
            ' argument.
            ExpertisApp.GenerateMessage("Tiene | unidades de este Tipo Local y ya ha generado sus Fichas de Venta." _
                , MessageBoxButtons.OK, MessageBoxIcon.Information, datablocks.Value("QConstruida"))
        End If

    End Sub


    Private Sub GridTipoLocal_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridTipoLocal.GotFocus
        ' New local-type rows default their contract URL to the header's, but only when the header
        ' has one.
        If Cyrinex.Expertis.Engine.Length(Me.txtURLContrato.Text) > 0 Then
            Me.GridTipoLocal.Columns("URLContratoTipo").DefaultValue = Me.txtURLContrato.Text
        End If
    End Sub

    Private Sub GridTipoLocal_RecordAddedUpdatedDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridTipoLocal.RecordAdded, GridTipoLocal.RecordUpdated, GridTipoLocal.RecordsDeleted
        ' Recomputes the total for whichever tab is selected. If the header tab is active, only
        ' the contract button state is refreshed.
        TabPromo_Click(TabPromo, New EventArgs)

    End Sub

    Private Sub GridTipoLocal_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridTipoLocal.FormattingRow
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            ' Rows whose built count equals their generated-sheet count get a distinct style. This
            ' is the same condition under which AddFichaVenta refuses to generate more.
            If e.Row.Cells("QConstruida").Value = e.Row.Cells("QFichasGeneradas").Value Then
                e.Row.RowStyle = Me.GridTipoLocal.FormatStyles("TodosGeneradosFormatStyle")
            End If
        End If
    End Sub


    Private Sub GridLocales_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLocales.Click
        Dim Grid As Grid = CType(sender, Grid)
        Dim area As Janus.Windows.GridEX.GridArea = Grid.HitTest()
        If area = Janus.Windows.GridEX.GridArea.Cell Or area = Janus.Windows.GridEX.GridArea.Row Then
            Dim col As Janus.Windows.GridEX.GridEXColumn = Grid.ColumnFromPoint()
            If Not IsNothing(col) Then
                Select Case col.Key
                    Case "Ficha"
                        ' The Ficha column opens the sales sheet identified by the row's IDLocal.
                        AbrirFichaVenta(CInt(Grid.Value("IDLocal")))

                End Select
            End If
        End If
    End Sub

    Private Sub GridLocales_RecordUpdatedDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLocales.RecordUpdated, GridLocales.RecordsDeleted
        ' Updates and deletions of locals refresh the selected tab's total through the tab
        ' handler.
        TabPromo_Click(TabPromo, New EventArgs)
    End Sub



    Private Sub MntoObraPromo_SetReportSelectionCriteria(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportSelectionCriteriaEventArgs) Handles MyBase.SetReportSelectionCriteria
        ' Only the LSTITVENTA report is narrowed to the current works' IDObra. Other reports get
        ' no filter here.
        If e.Alias = "LSTITVENTA" Then
            e.Filter.Add(New NumberFilterItem("IDObra", CurrentRow("IDObra")))
        End If
    End Sub

    Private Sub MntoObraPromo_BusinessCalling(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCallingEventArgs) Handles MyBase.BusinessCalling
        ' Clearing the context first means the business layer receives only the TipoMnto key for
        ' this form's calls.
        e.Data.Context.Clear()
        e.Data.Context("TipoMnto") = CInt(enumTipoObra.OProForma)
    End Sub

End Class
