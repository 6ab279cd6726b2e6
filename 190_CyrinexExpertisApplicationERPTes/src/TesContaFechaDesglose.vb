' Drives a balance-by-date screen that runs in one of two modes, collections or payments, chosen
' from the program alias. OnLoad fixes the mode before the base load, so the Load handler can set
' up the grid and filters for that mode. In collections mode each query is cancelled and the grid
' is filled from a business task instead. In payments mode the engine query runs with a filter
' built from the fields and the chosen date. Validating the date sets the exercise and the account
' length used to complete account codes, and the two audit-letter reports read the client, the
' date and the grid totals.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Financiero.DiarioContable
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class TesContaFechaDesglose
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto
    ''' <summary>
    ''' Mode set by CheckOrigen; any alias other than the two handled leaves it at its default
    ''' value.
    ''' </summary>
    Protected mintPadre As enumOrigenDetalle
    ''' <summary>
    ''' Exercise for the last validated date; stays Nothing until cbxFecha_Validated runs with a
    ''' non-empty date.
    ''' </summary>
    Protected mstrEjercicioActual As String

#Region " Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub
#End Region

    ''' <summary>
    ''' "CONSALDOFDC" selects collections and "CONSALDOFDP" selects payments; other aliases leave
    ''' mintPadre unchanged.
    ''' </summary>
    Protected Overridable Sub CheckOrigen()
        Select Case ProgramInfo.Alias
            Case "CONSALDOFDC"
                mintPadre = enumOrigenDetalle.ORIGEN_COBRO
            Case "CONSALDOFDP"
                mintPadre = enumOrigenDetalle.ORIGEN_PAGO
        End Select
    End Sub

    ''' <summary>
    ''' The grid view, entity and key must match the mode, since the payments query runs against
    ''' this view; collections keeps the client picker, payments swaps it for the supplier picker.
    ''' </summary>
    Protected Overridable Sub LoadFormConfig()
        Select Case mintPadre
            Case enumOrigenDetalle.ORIGEN_COBRO
                Me.Grid.Columns("SuFactura").Visible = False
                Me.Grid.EntityName = "Cobro"
                Me.Grid.KeyField = "IDCobro"
                Me.Grid.ViewName = "CtlCIComparacionSaldoCobroFechaDesglose"
                Me.Grid.Columns("IDClienteProveedor").Caption = "Cliente"
                Me.Grid.Columns("CCClienteProveedor").Caption = "C.C. Cliente"
                Me.Grid.Columns("Fecha").Caption = "Fecha Cobro"
            Case enumOrigenDetalle.ORIGEN_PAGO
                Me.Grid.Columns("SuFactura").Visible = True
                Me.Grid.EntityName = "Pago"
                Me.Grid.KeyField = "IDPago"
                Me.Grid.ViewName = "CtlCIComparacionSaldoPagoFechaDesglose"
                Me.advIDCliente.Visible = False
                Me.lbladvIDCliente.Visible = False
                Me.advIDProveedor.Visible = True
                Me.lbladvIDProveedor.Visible = True
                Me.Grid.Columns("IDClienteProveedor").Caption = "Proveedor"
                Me.Grid.Columns("CCClienteProveedor").Caption = "C.C. Proveedor"
                Me.Grid.Columns("Fecha").Caption = "Fecha Pago"
        End Select
    End Sub

    Protected Overridable Sub LoadEnums()
        Me.cmbEspecial.DataSource = EnumData.EnumView("enumBoolean")
    End Sub

    ''' <summary>
    ''' The blank boolean value means no Especial filter is applied.
    ''' </summary>
    Protected Overridable Sub LoadInitFilterCriteria()
        Me.cmbEspecial.Value = enumBoolean.booWhite
    End Sub

    ''' <summary>
    ''' CheckOrigen runs before MyBase.OnLoad so the mode is known when the Load handler configures
    ''' the grid.
    ''' </summary>
    Protected Overloads Overrides Sub OnLoad(ByVal e As System.EventArgs)
        CheckOrigen()

        ' Collections mode turns off dynamic filtering before the base load, because its rows come
        ' from a task and not from the engine query.
        If (mintPadre = enumOrigenDetalle.ORIGEN_COBRO) Then
            Me.AllowDynamicFilter = False
        End If
        MyBase.OnLoad(e)
    End Sub

    Protected Overridable Sub TesContaFechaDesglose_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadFormConfig()
            LoadEnums()
            LoadInitFilterCriteria()
        End If
    End Sub

    ''' <summary>
    ''' After the base handling, collections mode always forces the DataLoading state.
    ''' </summary>
    Protected Overrides Sub OnRecordStateChanged(ByVal e As EventArgs)
        MyBase.OnRecordStateChanged(e)
        If mintPadre = enumOrigenDetalle.ORIGEN_COBRO Then
            Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.DataLoading
        End If
    End Sub

    ''' <summary>
    ''' A date is required in both modes; without one the query is cancelled before any mode logic
    ''' runs.
    ''' </summary>
    Protected Overridable Sub TesContaFechaDesglose_QueryExecuting(ByVal sender As System.Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' Holds the null checks on NFactura and IDFactura; only the payments branch uses it, as
        ' one alternative inside fLevel1.
        Dim f As New Filter
        f.Add(New IsNullFilterItem("NFactura", False))
        f.Add(New IsNullFilterItem("IDFactura", True))

        If Length(Me.cbxFecha.Value) = 0 Then
            ExpertisApp.GenerateMessage("Para poder filtrar debe introducir una fecha.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            e.Cancel = True
        End If

        If Not e.Cancel Then
            If mintPadre = enumOrigenDetalle.ORIGEN_COBRO Then
                ' The engine query is cancelled; the rows come from RecuperarSaldoFechaDesglose
                ' with the client, account, title, Especial flag and date taken from the fields.
                e.Cancel = True
                Dim oDataSaldo As DataSaldoCarteraDesglose
                Dim dtResult As DataTable

                ' The blank Especial value is passed as -1; any other value is passed as it
                ' stands.
                oDataSaldo = New DataSaldoCarteraDesglose(Me.advIDCliente.Text, Me.advContable.Text, Me.txtTitulo.Text, _
                                                          IIf(Me.cmbEspecial.Value = enumBoolean.booWhite, -1, Me.cmbEspecial.Value), CType(Me.cbxFecha.Text, Date))
                dtResult = ExecuteTask(Of DataSaldoCarteraDesglose, DataTable)(AddressOf RecuperarSaldoFechaDesglose, oDataSaldo)
                Grid.DataSource = dtResult
                ' The task result is bound straight to the grid, so the state is set here rather
                ' than by the engine query.
                Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Modified
            Else
                ' Each text field adds an equality or like condition only when it is non-empty.
                If Length(Me.advIDProveedor.Text) > 0 Then
                    e.Filter.Add("IdClienteProveedor", FilterOperator.Equal, Me.advIDProveedor.Text, FilterType.String)
                End If
                If Length(Me.advContable.Text) > 0 Then
                    e.Filter.Add("CCClienteProveedor", FilterOperator.Equal, Me.advContable.Text, FilterType.String)
                End If
                If Length(Me.txtTitulo.Text) > 0 Then
                    e.Filter.Add(New LikeFilterItem("Titulo", Me.txtTitulo.Text))
                End If

                ' fLevel1 is an Or of three cases: posted on or before the date, the null checks
                ' in f, or no invoice with a payment. fLevel11 is an Or of Fecha on or after the
                ' date, or Fecha null. fSuper joins the two groups with its default union.
                Dim fSuper As Filter = New Filter()
                Dim fLevel1 As Filter = New Filter(FilterUnionOperator.Or)
                Dim fLevel11 As Filter = New Filter(FilterUnionOperator.Or)
                fLevel1.Add(New DateFilterItem("FechaContabilizacionFactura", FilterOperator.LessThanOrEqual, Me.cbxFecha.Value))
                fLevel11.Add(New DateFilterItem("Fecha", FilterOperator.GreaterThanOrEqual, Me.cbxFecha.Value))
                fLevel11.Add(New IsNullFilterItem("Fecha", True))
                fLevel1.Add(f)
                Dim fLevel2 As Filter = New Filter()
                fLevel2.Add(New IsNullFilterItem("IDFactura", True))
                fLevel2.Add(New IsNullFilterItem("NFactura", True))
                fLevel2.Add(New IsNullFilterItem("IDPago", False))
                fLevel1.Add(fLevel2)
                fSuper.Add(fLevel1)
                fSuper.Add(fLevel11)
                e.Filter.Add(fSuper)

                ' Any Especial value other than blank adds a boolean filter on that value.
                If (Me.cmbEspecial.Value <> enumBoolean.booWhite) Then
                    e.Filter.Add(New BooleanFilterItem("Especial", Me.cmbEspecial.Value))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clearing the filter resets Especial to blank, as on first load.
    ''' </summary>
    Private Sub TesContaFechaDesglose_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        LoadInitFilterCriteria()
    End Sub

    ''' <summary>
    ''' Completes the account code using the MaxLength and exercise set when the date is validated,
    ''' so it depends on the date having been validated first.
    ''' </summary>
    Protected Overridable Sub advContable_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles advContable.Validated
        Me.advContable.Text = CommonMembers.PuntoPorCero(Me.advContable.Text, Me.advContable.MaxLength, mstrEjercicioActual)
    End Sub

    Protected Overridable Sub cbxFecha_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxFecha.Validated
        If Length(Me.cbxFecha.Text) > 0 Then
            ' Looks up the default exercise for the date, then that exercise's number of auxiliary
            ' digits, which becomes the account field's MaxLength.
            mstrEjercicioActual = ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, CDate(Me.cbxFecha.Text))
            Me.advContable.MaxLength = ExecuteTask(Of String, Integer)(AddressOf EjercicioContable.GetNDigitosAuxiliar, mstrEjercicioActual)
        End If
    End Sub

    ''' <summary>
    ''' Both audit-letter aliases need a client and a date; the report source is that client's
    ''' record, and the report is cancelled with a warning if either is missing.
    ''' </summary>
    Private Sub TesContaFechaDesglose_SetReportDataSource(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDataSourceEventArgs) Handles Me.SetReportDataSource
        Select Case e.Alias
            Case "CARTAUDICLIEENG", "CARTAUDICLIECAS"
                If Length(Me.advIDCliente.Value) > 0 AndAlso Length(Me.cbxFecha.Value) > 0 Then
                    e.DataSource = New Cliente().SelOnPrimaryKey(Me.advIDCliente.Value)
                Else
                    ExpertisApp.GenerateMessage("Es necesario filtrar por Cliente y Fecha.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    e.Cancel = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Fills the audit-letter formulas from Parametro, the date, the grid and a task, using the
    ''' same client and date check as SetReportDataSource.
    ''' </summary>
    Private Sub TesContaFecha_SetReportDesignObjects(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDesignObjectsEventArgs) Handles Me.SetReportDesignObjects
        Select Case e.Alias
            Case "CARTAUDICLIEENG", "CARTAUDICLIECAS"
                If Length(Me.advIDCliente.Value) > 0 AndAlso Length(Me.cbxFecha.Value) > 0 Then
                    Dim oParam As Parametro = New Parametro()

                    e.Formulas("AuditoriaDireccion").Text = oParam.AuditoriaCompraDireccion
                    e.Formulas("AuditoriaCorreos").Text = oParam.AuditoriaCompraEMail
                    e.Formulas("AuditoriaNombre").Text = oParam.AuditoriaCompraNombre
                    e.Formulas("AuditoriaFecha").Text = CType(Me.cbxFecha.Value, Date).ToShortDateString

                    ' Sums ImpVencimientoA over the grid rows. The "#.00" pattern drops the
                    ' leading zero, so a total of 0.5 prints ".50", while "#0.00" below prints
                    ' "0.50".
                    e.Formulas("IndebtednessAmount").Text = Format(Me.Grid.GetTotal(Me.Grid.Columns("ImpVencimientoA"), Janus.Windows.GridEX.AggregateFunction.Sum), "#.00")
                    Dim oData As DataGetFacTotalClieAno = New DataGetFacTotalClieAno(CType(Me.cbxFecha.Value, Date).Year, CType(Me.advIDCliente.Value, String))
                    ' Invoiced total for the client in the calendar year of the chosen date; a
                    ' null result from the task becomes 0.
                    e.Formulas("InvoicedAmount").Text = Format(Nz(ExecuteTask(Of DataGetFacTotalClieAno, Double) _
                            (AddressOf GetTotalFacturasAnoClie, oData), 0), "#0.00")

                    ' The subreport uses the grid's current data, so it reflects the last query
                    ' that was run and not a fresh one.
                    e.Subreports("ResumenSaldo").DataSource = Me.Grid.DataSource
                Else
                    ExpertisApp.GenerateMessage("Es necesario filtrar por Cliente y Fecha.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    e.Cancel = True
                End If
        End Select
    End Sub
    
End Class
