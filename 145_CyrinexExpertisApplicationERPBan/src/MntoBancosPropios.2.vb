' Drives a bank-account maintenance form and keeps the ledger-account fields consistent with the
' accounting setup. On load it reads whether accounting is enabled, the default fiscal year and
' the auxiliary digit count into mContabilidad, mstrIDEjercicio and mintDigitosAux. It then hides
' features under a SaaS parameter and fills the grid's entry-type list. Every later handler reads
' those three fields, so LoadERPData must run first. Each navigation refreshes the account
' descriptions and balance figures, and account fields are normalized and validated on leave and
' checked again before saving. Option Compare Text makes the Select Case key comparisons below
' case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On 
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DA
Imports Cyrinex.Expertis.Engine.DM
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Negocio

Partial Public Class MntoBancosPropios
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Funcionalidad Empresas FVP "
    ''' <summary>
    ''' Builds the request from the current record's bank ID and ledger account and runs
    ''' GetDispenBancos through ExecuteTask. It fills the five balance boxes from the first returned
    ''' row only.
    ''' </summary>
    Private Sub LoadDispBancos()
        Dim dtDatos As DataTable
        Dim objDispBan As New BancoPropio.DatosGetDispenBancos
        ' Concatenating String.Empty turns a DBNull column into an empty string under Option
        ' Strict Off, instead of failing on assignment.
        objDispBan.IDBancoPropio = CurrentRow.Item("IDBancoPropio") & String.Empty
        objDispBan.CContable = CurrentRow.Item("CContable") & String.Empty

        dtDatos = ExecuteTask(Of BancoPropio.DatosGetDispenBancos, DataTable)(AddressOf BancoPropio.GetDispenBancos, objDispBan)

        If Not dtDatos Is Nothing AndAlso dtDatos.Rows.Count > 0 Then
            With dtDatos
                ' Nz shows a null figure as 0, so a bank with no movements displays zeros rather
                ' than blanks.
                Me.ntbSaldoCtble.Text = Nz(.Rows(0).Item("SaldoContable"), 0)
                Me.ntbLimiteCred.Text = Nz(.Rows(0).Item("LimiteCredito"), 0)
                Me.ntbCargosPend.Text = Nz(.Rows(0).Item("CargosPendientes"), 0)
                Me.ntbDisponibleHoy.Text = Nz(.Rows(0).Item("DisponibleHoy"), 0)
                Me.ntbAbonosPend.Text = Nz(.Rows(0).Item("AbonosPendientes"), 0)
            End With
        Else
            ' A null or empty result clears the boxes so the previous record's figures do not stay
            ' on screen.
            ntbSaldoCtble.TextBox.Clear()
            ntbLimiteCred.TextBox.Clear()
            ntbCargosPend.TextBox.Clear()
            ntbDisponibleHoy.TextBox.Clear()
            ntbAbonosPend.TextBox.Clear()
        End If

    End Sub
#End Region

    Private Sub MntoBancosPropios_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The DesignMode guard keeps the designer from running data tasks. LoadERPData precedes
        ' LoadParams because LoadParams reads mContabilidad to show or hide the account panel.
        If Not Me.DesignMode Then
            Me.LoadERPData()
            Me.LoadParams()
            Me.LoadEnums()
        End If
    End Sub

    ''' <summary>
    ''' Only when accounting is enabled does this fetch the fiscal year for Date.MinValue and that
    ''' year's auxiliary digit count. It caps the four account inputs at that length. Otherwise the
    ''' two fields are left untouched here.
    ''' </summary>
    Private Sub LoadERPData()
        Dim parametro As New ParametroContabilidad
        Me.mContabilidad = parametro.Contabilidad

        If Me.mContabilidad Then
            Me.mstrIDEjercicio = ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Date.MinValue)
            Me.mintDigitosAux = ExecuteTask(Of String, Integer)(AddressOf EjercicioContable.GetNDigitosAuxiliar, Me.mstrIDEjercicio)
            Me.fwiCContable.MaxLength = Me.mintDigitosAux
            Me.fwiCEfectos.MaxLength = Me.mintDigitosAux
            Me.FwiCTalon.MaxLength = Me.mintDigitosAux
            Me.AdvIDContableAnticipo.MaxLength = Me.mintDigitosAux
        End If

        'Habilitado SOLO para el caso de leasing
        CmbBaseCalculo.DataSource = EnumData.EnumView("enumpaBaseCalculoLeasing")
    End Sub

    ''' <summary>
    ''' Turns the IDTipoApunte column into a combo whose value list maps IDs to descriptions from
    ''' ConstruirEnumeradoTipoApunte. The checks avoid resetting properties that are already set.
    ''' </summary>
    Private Sub LoadEnums()
        'Carga filtro de la columna tipoapunte
        With Me.GridConceptosConcilBancaria.Columns("IDTipoApunte")
            If Not .HasValueList Then .HasValueList = True
            If .EditType <> Janus.Windows.GridEX.EditType.Combo Then .EditType = Janus.Windows.GridEX.EditType.Combo
            .ValueList.PopulateValueList(CommonMembers.ConstruirEnumeradoTipoApunte(False), "IDTipoApunte", "DescTipoApunte")
        End With
    End Sub

    Private Sub LoadParams()
        ' Under the SaaS parameter, four tabs and the confirming, factoring and certified-payment
        ' controls are hidden. The final selection and focus land on the general tab.
        If (New Parametro).ExpertisSAAS Then
            Me.TabDispBancos.TabVisible = False
            Me.TabLeasing.TabVisible = False
            Me.TabPagePicRendimiento.TabVisible = False
            Me.TabPolizas.TabVisible = False
            Me.TabBancosPropios.SelectedTab = Me.TabPagePicBancaElec
            Me.TabBancosPropios.SelectedTab = Me.TabPagePicGeneral
            Me.TabPagePicGeneral.Focus()
            Me.FraPagosCertificados.Visible = False
            Me.lblFwIModeloConfirming.Visible = False
            Me.FwIModeloConfirming.Visible = False
            Me.advTipoFactoring.Visible = False
            Me.lblTipoFactoring.Visible = False
        End If
        'El panel de cuentas contables lo mostramos o no dependiendo de si tiene
        'instalado el módulo de contabilidad o no
        Me.PnlCContables.Visible = Me.mContabilidad
    End Sub

    ''' <summary>
    ''' Descriptions are looked up for the fiscal year read at load, so with accounting off they are
    ''' looked up against whatever mstrIDEjercicio holds.
    ''' </summary>
    Private Sub MntoBancosPropios_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        Me.lblcfwiCContable.Text = CommonMembers.DescripcionCContable(Me.mstrIDEjercicio, Me.fwiCContable.Text)
        Me.lblcfwiCEfectos.Text = CommonMembers.DescripcionCContable(Me.mstrIDEjercicio, Me.fwiCEfectos.Text)
        Me.lblcFwiCTalon.Text = CommonMembers.DescripcionCContable(Me.mstrIDEjercicio, Me.FwiCTalon.Text)
        Me.lblcDescCCAnticipo.Text = CommonMembers.DescripcionCContable(Me.mstrIDEjercicio, Me.AdvIDContableAnticipo.Text)

        ' Balances are only queried when the record has a bank ID.
        If Length(CurrentRow("IDBancoPropio")) > 0 Then
            Me.LoadDispBancos()
        End If

        ' Re-points the concepts grid default at the newly shown bank.
        LoadDefaultaValuesGridConceptos()
    End Sub


    ''' <summary>
    ''' Runs only with accounting enabled. Each non-empty account is validated in turn against the
    ''' fiscal year, bank description and currency. Because each check first tests e.Cancel, the
    ''' first failure stops the rest, and a cancel set earlier is kept.
    ''' </summary>
    Private Sub MntoBancosPropios_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordUpdating
        If Not Me.mContabilidad Then
            Exit Sub
        End If
        Dim strIDMoneda As String = String.Empty
        ' An empty currency is passed as an empty string rather than the control's raw value.
        If Length(Me.AdvIDMoneda.Value) > 0 Then
            strIDMoneda = Me.AdvIDMoneda.Value
        End If
        Dim cc As New Cyrinex.Expertis.Application.ERP.CommonClasses.AltaPlanContable
        If Not e.Cancel AndAlso Length(Me.fwiCContable.Text) > 0 Then
            e.Cancel = Not cc.ValidaCuentaContable(Me.fwiCContable.Text, Me.mstrIDEjercicio, Me.fwiDescBancoPropio.Text, False, strIDMoneda)
        End If
        If Not e.Cancel AndAlso Length(Me.fwiCEfectos.Text) > 0 Then
            e.Cancel = Not cc.ValidaCuentaContable(Me.fwiCEfectos.Text, Me.mstrIDEjercicio, Me.fwiDescBancoPropio.Text, False, strIDMoneda)
        End If
        If Not e.Cancel AndAlso Length(Me.FwiCTalon.Text) > 0 Then
            e.Cancel = Not cc.ValidaCuentaContable(Me.FwiCTalon.Text, Me.mstrIDEjercicio, Me.fwiDescBancoPropio.Text, False, strIDMoneda)
        End If
        If Not e.Cancel AndAlso Length(Me.AdvIDContableAnticipo.Value) > 0 Then
            e.Cancel = Not cc.ValidaCuentaContable(Me.AdvIDContableAnticipo.Value, Me.mstrIDEjercicio, Me.fwiDescBancoPropio.Text, False, strIDMoneda)
        End If

    End Sub

    ''' <summary>
    ''' Shared by all four account lookups, so they offer only auxiliary accounts of the active
    ''' fiscal year, the same scope RecordUpdating validates against.
    ''' </summary>
    Private Sub CuentasContables_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles FwiCTalon.SetPredefinedFilter, fwiCEfectos.SetPredefinedFilter, fwiCContable.SetPredefinedFilter, AdvIDContableAnticipo.SetPredefinedFilter
        'Filtra por el ejercicio activo
        e.Filter.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, Me.mstrIDEjercicio))
        'Solo cuentas Auxiliares
        e.Filter.Add(New BooleanFilterItem("Auxiliar", FilterOperator.Equal, True))
    End Sub

    ''' <summary>
    ''' PuntoPorCero first normalizes the typed account using the digit count and fiscal year.
    ''' Sender is the same control and is read late-bound. The description label changes only when
    ''' validation succeeds, so an invalid entry leaves the old label.
    ''' </summary>
    Private Sub fwiCContable_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiCContable.Leave
        Me.fwiCContable.Text = CommonMembers.PuntoPorCero(Me.fwiCContable.Text, Me.mintDigitosAux, Me.mstrIDEjercicio)
        'Si se ha informado alguna cuenta contable y existe el plan contable en el ejercicio activo la informamos en el control
        If Length(sender.Text) > 0 Then
            Dim cc As New Cyrinex.Expertis.Application.ERP.CommonClasses.AltaPlanContable
            If cc.ValidaCuentaContable(sender.Text, Me.mstrIDEjercicio, Me.fwiDescBancoPropio.Text, False, Me.AdvIDMoneda.Value & String.Empty) Then
                Me.lblcfwiCContable.Text = CommonMembers.DescripcionCContable(Me.mstrIDEjercicio, Me.fwiCContable.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same normalize-validate-describe sequence as for the main ledger account, applied to the
    ''' cheque account field.
    ''' </summary>
    Private Sub FwiCTalon_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FwiCTalon.Leave
        Me.FwiCTalon.Text = CommonMembers.PuntoPorCero(Me.FwiCTalon.Text, Me.mintDigitosAux, Me.mstrIDEjercicio)
        If Length(sender.Text) > 0 Then
            Dim cc As New Cyrinex.Expertis.Application.ERP.CommonClasses.AltaPlanContable
            If cc.ValidaCuentaContable(sender.Text, Me.mstrIDEjercicio, Me.fwiDescBancoPropio.Text, False, Me.AdvIDMoneda.Value & String.Empty) Then
                Me.lblcFwiCTalon.Text = CommonMembers.DescripcionCContable(Me.mstrIDEjercicio, Me.FwiCTalon.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same sequence for the advance account; here Text is used, while RecordUpdating validates
    ''' this control's Value.
    ''' </summary>
    Private Sub AdvIDContableAnticipo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvIDContableAnticipo.Leave
        Me.AdvIDContableAnticipo.Text = CommonMembers.PuntoPorCero(Me.AdvIDContableAnticipo.Text, Me.mintDigitosAux, Me.mstrIDEjercicio)
        If Length(sender.Text) > 0 Then
            Dim cc As New Cyrinex.Expertis.Application.ERP.CommonClasses.AltaPlanContable
            If cc.ValidaCuentaContable(sender.Text, Me.mstrIDEjercicio, Me.fwiDescBancoPropio.Text, False, Me.AdvIDMoneda.Value & String.Empty) Then
                Me.lblcDescCCAnticipo.Text = CommonMembers.DescripcionCContable(Me.mstrIDEjercicio, Me.AdvIDContableAnticipo.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same sequence for the bills account field.
    ''' </summary>
    Private Sub fwiCEfectos_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiCEfectos.Leave
        Me.fwiCEfectos.Text = CommonMembers.PuntoPorCero(Me.fwiCEfectos.Text, Me.mintDigitosAux, Me.mstrIDEjercicio)
        If Length(sender.Text) > 0 Then
            Dim cc As New Cyrinex.Expertis.Application.ERP.CommonClasses.AltaPlanContable
            If cc.ValidaCuentaContable(sender.Text, Me.mstrIDEjercicio, Me.fwiDescBancoPropio.Text, False, Me.AdvIDMoneda.Value & String.Empty) Then
                Me.lblcfwiCEfectos.Text = CommonMembers.DescripcionCContable(Me.mstrIDEjercicio, Me.fwiCEfectos.Text)
            End If
        End If
    End Sub

    Private Sub CuentasContables_NotInList(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NotInListEventArgs) Handles FwiCTalon.NotInList, fwiCEfectos.NotInList, fwiCContable.NotInList, AdvIDContableAnticipo.NotInList
        'Evita los mensajes de alerta cuando no se encuentra el valor en la lista
        e.Cancel = False
    End Sub

    ''' <summary>
    ''' Double-clicking an empty field generates an account from the bank ID with the
    ''' DesglRangoBanco code type. A filled field is never overwritten.
    ''' </summary>
    Private Sub fwiCContable_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiCContable.DoubleClick
        If Length(Me.fwiCContable.Text) = 0 Then
            Me.fwiCContable.Text = CommonMembers.GeneraCContable(Me.fwiIdBancoPropio.Text, Me.mstrIDEjercicio, enumTipoCodigo.DesglRangoBanco)
        End If
    End Sub
    ''' <summary>
    ''' Same generation for the cheque account; the advance account has no such handler.
    ''' </summary>
    Private Sub FwiCTalon_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FwiCTalon.DoubleClick
        If Length(Me.FwiCTalon.Text) = 0 Then
            Me.FwiCTalon.Text = CommonMembers.GeneraCContable(fwiIdBancoPropio.Text, Me.mstrIDEjercicio, enumTipoCodigo.DesglRangoBanco)
        End If
    End Sub

    ''' <summary>
    ''' Same generation for the bills account field.
    ''' </summary>
    Private Sub fwiCCCliente_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiCEfectos.DoubleClick
        If Length(Me.fwiCEfectos.Text) = 0 Then
            Me.fwiCEfectos.Text = CommonMembers.GeneraCContable(fwiIdBancoPropio.Text, Me.mstrIDEjercicio, enumTipoCodigo.DesglRangoBanco)
        End If
    End Sub

    ''' <summary>
    ''' Refreshing the default on focus too makes rows added in the grid carry the current bank's
    ''' ID.
    ''' </summary>
    Private Sub GridConceptosConcilBancaria_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridConceptosConcilBancaria.GotFocus
        LoadDefaultaValuesGridConceptos()
    End Sub

    Private Sub LoadDefaultaValuesGridConceptos()
        ' No current row exists when the form has no record, so there is nothing to copy.
        If CurrentRow Is Nothing Then Exit Sub

        Me.GridConceptosConcilBancaria.Columns("IDBancoPropio").DefaultValue = CurrentRow.Item("IDBancoPropio")
    End Sub

    Private Sub GridConceptosConcilBancaria_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridConceptosConcilBancaria.AdvSearchSetPredefinedFilter
        ' Only the contra-account column is filtered, with the same year and auxiliary rules as
        ' the header lookups.
        Select Case e.Key
            Case "CContableContrapartida"
                e.Filter.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, Me.mstrIDEjercicio))
                e.Filter.Add(New BooleanFilterItem("Auxiliar", FilterOperator.Equal, True))
        End Select

    End Sub

    Private Sub GridConceptosConcilBancaria_RecordAdding(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridConceptosConcilBancaria.AddingRecord
        ' Concept, entry type and contra account are checked in that order and only the first
        ' missing one is reported. The cancel flag comes from CBool of the message result, so
        ' whether the row is rejected depends on what GenerateMessage returns.
        If Length(Me.GridConceptosConcilBancaria.GetValue("IDConceptoComun")) <= 0 Then
            e.Cancel = CBool(ExpertisApp.GenerateMessage("El Concepto es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation))
        ElseIf Length(Me.GridConceptosConcilBancaria.GetValue("IDTipoApunte")) <= 0 Then
            e.Cancel = CBool(ExpertisApp.GenerateMessage("El Tipo Apunte a generar es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation))
        ElseIf Length(Me.GridConceptosConcilBancaria.GetValue("CContableContrapartida")) <= 0 Then
            e.Cancel = CBool(ExpertisApp.GenerateMessage("La C.Contable es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation))
        Else

        End If

    End Sub

    Private Sub GridConceptosConcilBancaria_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GridConceptosConcilBancaria.UpdatingCell
        Select Case e.Column.Key
            Case "CContableContrapartida"
                ' Normalization needs a fiscal year; without one the typed value is stored as
                ' entered. Nz turns a null cell into an empty string before expanding.
                If Length(Me.mstrIDEjercicio) > 0 Then
                    e.Value = CommonMembers.PuntoPorCero(Nz(e.Value, String.Empty), Me.mintDigitosAux, Me.mstrIDEjercicio)
                End If
        End Select
    End Sub

    Private Sub grxIntereses_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles grxIntereses.EditingCell
        Select Case e.Column.Key
            Case "FechaDesde"
                ' A negative Row marks the new-row line, where the start date gets a calendar
                ' editor. On existing rows the edit is cancelled, so a saved start date cannot be
                ' changed in the grid.
                If Me.grxIntereses.Row < 0 Then 'estamos en una nueva fila
                    Me.grxIntereses.Columns("FechaDesde").EditType = Janus.Windows.GridEX.EditType.CalendarCombo
                Else
                    e.Cancel = True
                End If
        End Select
    End Sub

End Class
