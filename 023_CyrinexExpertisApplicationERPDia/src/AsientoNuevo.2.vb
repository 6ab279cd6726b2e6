' Prepares a journal-entry form whose behaviour is chosen by the integer mode in
' mTipoPantallaAsiento, which is read from the form's Params. On load, form parameters,
' application settings, currency decimals and the fiscal-year record are read into fields in that
' order. CrearDTGrid then picks the grid's table for the mode, AsignarValoresPorDefecto sets
' defaults for new rows, CalcularTotales fills the debit/credit totals, and CrearGridDescuadres
' lists each entry number whose lines do not balance. Option Compare Text makes every string
' comparison here case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Windows.Forms

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DrillDown
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.DiarioContable.General

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class AsientoNuevo
    Inherits Engine.UI.FormBase

#Region "Propiedades"

    ''' <summary>
    ''' Read-only access to mSimulacion; in mode 3 the first row of its Asientos default view
    ''' supplies the grid's default document, entry number, dates, type and concept.
    ''' </summary>
    Public ReadOnly Property Simulacion() As ResultContabilizacion
        Get
            Return Me.mSimulacion
        End Get
    End Property

#End Region

#Region "Eventos del Formulario"
    ''' <summary>
    ''' Runs on every activation, not only the first. Each time the form regains focus, mode and
    ''' fiscal year are reloaded from Params, so changing the fields elsewhere does not survive
    ''' reactivation.
    ''' </summary>
    Private Sub AsientoNuevo_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Not Me.DesignMode Then

            LoadFormParams()
        End If
    End Sub

    ''' <summary>
    ''' Order matters: every later step reads the mode and fiscal year set by LoadFormParams. The
    ''' defaults need the entry number from LoadInfEjercicioContable and the data source built by
    ''' CrearDTGrid. The imbalance grid and the Accept state both need the loaded rows.
    ''' </summary>
    Protected Overridable Sub AsientoNuevo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadFormParams()
            LoadApplicationParams()
            LoadDefaultCurrency()
            LoadTitleAndToolbar()

            ' In modes 0 and 2 this also reserves an entry number in the fiscal-year record, so it
            ' runs before the defaults that use mNAsiento.
            LoadInfEjercicioContable()

            Grid.DataManager = Me
            ' CrearDTGrid must precede AsignarValoresPorDefecto: in mode 0 it sets mintTipoApunte,
            ' and the defaults read FechaApunte from row 0 of this data source.
            Grid.DataSource = CrearDTGrid()

            AsignarValoresPorDefecto()

            CalcularTotales()

            CrearGridDescuadres()

            ' Accept starts enabled only when Asientos exists and has at least one row.
            If Not Me.Asientos Is Nothing AndAlso Me.Asientos.Rows.Count > 0 Then
                Me.Aceptar1.Enabled = Janus.Windows.UI.InheritableBoolean.True
            Else
                Me.Aceptar1.Enabled = Janus.Windows.UI.InheritableBoolean.False
            End If

            ' Applies to predefined entries (mode 0) only. When some entry number is unbalanced, a
            ' counter entry is built into mdtContraPartida; otherwise Accept may be re-enabled
            ' even though Asientos was empty.
            If (Me.jngDescuadres.RowCount > 0) AndAlso (mTipoPantallaAsiento = 0) Then
                mdtContraPartida = CrearAsientoContrapartida()
            ElseIf (Me.jngDescuadres.RowCount = 0) AndAlso (mTipoPantallaAsiento = 0) Then
                'Si el asiento predefinido está descuadrado se activa el botón aceptar
                If Grid.GetTotal(Grid.Columns("ImpDebeA"), Janus.Windows.GridEX.AggregateFunction.Sum) <> 0 Then
                    Me.Aceptar1.Enabled = Janus.Windows.UI.InheritableBoolean.True
                End If
            End If

            LoadGridEnums()

            Me.Grid.Refresh()
        End If
    End Sub
#End Region

#Region " Métodos Protegidos "
    ''' <summary>
    ''' Params is treated as a Hashtable. A missing key yields Nothing, and CType(Nothing, Integer)
    ''' gives 0, so an absent TipoPantallaAsiento means mode 0.
    ''' </summary>
    Protected Overridable Sub LoadFormParams()
        If Not (Params Is Nothing) Then
            With CType(Params, Hashtable)
                Me.mTipoPantallaAsiento = CType(.Item("TipoPantallaAsiento"), Integer)
                mstrEjercicioActual = .Item("IDEjercicio")

            End With
        End If
    End Sub

    ''' <summary>
    ''' The CuentaAnalitica column is shown only when the analytic default parameter is on. The
    ''' system entry types are kept in mTiposApuntesSistema.
    ''' </summary>
    Protected Overridable Sub LoadApplicationParams()
        Dim objParametro As New Business.General.Parametro
        mintContAnaliticaTipo = objParametro.CAnaliticTipo()
        mblnAnalitica = objParametro.CAnaliticPredet()

        Me.Grid.Columns("CuentaAnalitica").Visible = Me.mblnAnalitica

        mTiposApuntesSistema = New Business.Negocio.TipoApunte().Filter(New BooleanFilterItem("Sistema", True), Nothing, "IDTipoApunte")
    End Sub

    Protected Overridable Sub LoadDefaultCurrency()
        Dim dtMonedas As DataTable

        ' Decimals come from the first currency row only. A null value becomes 0, and an empty
        ' result leaves mlngDecimalesA/B at their current values, which later rounding uses.
        dtMonedas = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf Moneda.ObtenerMonedas, String.Empty)
        If Not (dtMonedas Is Nothing) AndAlso (dtMonedas.Rows.Count > 0) Then
            mlngDecimalesA = Nz(dtMonedas.Rows(0).Item("NDecimalesImpA"), 0)
            mlngDecimalesB = Nz(dtMonedas.Rows(0).Item("NDecimalesImpB"), 0)
        End If
    End Sub

    ''' <summary>
    ''' Reads the fiscal year by primary key. It fills the entry number, currency, date range,
    ''' auxiliary digits and elimination flag, and sets whether the Eliminacion grid column is
    ''' visible.
    ''' </summary>
    Protected Overridable Sub LoadInfEjercicioContable()
        Dim dt As DataTable
        Dim Ejercicio As New EjercicioContable

        dt = Ejercicio.SelOnPrimaryKey(mstrEjercicioActual)
        If dt.Rows.Count > 0 Then

            ' Modes 0 and 2 take the stored counter as this entry's number and write back the next
            ' one; for example, a stored 57 gives mNAsiento 57 and saves 58. Other modes leave the
            ' counter untouched.
            Select Case Me.mTipoPantallaAsiento
                Case 0, 2
                    mNAsiento = CType(dt.Rows(0)("Nasiento"), Integer)
                    dt.Rows(0)("Nasiento") = dt.Rows(0)("Nasiento") + 1
                    Ejercicio.Update(dt)
            End Select
            mstrMonedaIntA = dt.Rows(0)("MonedaA")
            mdatFechaIniEjercicio = dt.Rows(0)("FechaDesde")
            mdatFechaFinEjercicio = dt.Rows(0)("FechaHasta")

            mintDigitosAuxiliar = dt.Rows(0)("DigitosAuxiliar")

            ' The Eliminacion column may be absent from the table. In that case
            ' mblnEjercicioEliminacion keeps its current value, and that value still controls
            ' column visibility.
            If dt.Columns.Contains("Eliminacion") Then
                mblnEjercicioEliminacion = Nz(dt.Rows(0)("Eliminacion"), False)
            End If
            Me.Grid.Columns("Eliminacion").Visible = mblnEjercicioEliminacion
        Else
            ' When the fiscal year is not found, only a message is shown and every fiscal-year
            ' field keeps its previous value.
            ExpertisApp.GenerateMessage("El Ejercicio Contable | no existe.", MessageBoxButtons.OK, MessageBoxIcon.Information, Quoted(mstrEjercicioActual))
        End If
    End Sub

    ''' <summary>
    ''' Binds the entry-type enumeration to the IDTipoApunte column as a drop-down list, only when
    ''' the table could be built.
    ''' </summary>
    Protected Overridable Sub LoadGridEnums()
        'Chapuza para poder trabajar con tablas virtuales y que funcione el drop del comboDD
        Dim dtcacheTipoApunte As DataTable = CommonClasses.CommonMembers.ConstruirEnumeradoTipoApunte(False).Table

        If Not dtcacheTipoApunte Is Nothing Then
            Me.Grid.Columns("IDTipoApunte").DropDown.SetDataBinding(dtcacheTipoApunte, Nothing)
            Me.Grid.Columns("IDTipoApunte").EditType = Janus.Windows.GridEX.EditType.DropDownList
        End If

    End Sub

    ''' <summary>
    ''' Sets the caption for modes 0, 5 and 1. Mode 3 instead hides IncrementarNAsiento, and any
    ''' other mode keeps the designer's title and toolbar.
    ''' </summary>
    Protected Overridable Sub LoadTitleAndToolbar()

        Select Case Me.mTipoPantallaAsiento
            Case 0
                Me.Text = ExpertisApp.Traslate("Asiento Predefinido")
            Case 5
                Me.Text = ExpertisApp.Traslate("Copiar Asiento")
            Case 1
                Me.Text = ExpertisApp.Traslate("Modificación de Asiento")
            Case 3
                Me.IncrementarNAsiento.Visible = Janus.Windows.UI.InheritableBoolean.False
        End Select
    End Sub

    ''' <summary>
    ''' Sums both currencies' debit and credit columns through the grid. The totals are shown
    ''' rounded to each currency's decimals, but each imbalance is the unrounded difference. For
    ''' example, DebeA 150 and HaberA 170 show an imbalance of -20 in cnColorNegativo, while zero or
    ''' positive values use cnColorPositivo.
    ''' </summary>
    Protected Overridable Sub CalcularTotales()
        Dim DebeA As Decimal, HaberA As Decimal
        Dim DebeB As Decimal, HaberB As Decimal

        DebeA = Me.Grid.GetTotal(Me.Grid.Columns("ImpDebeA"), Janus.Windows.GridEX.AggregateFunction.Sum)
        Me.fwiTotalDebe.Value = xRound(DebeA, mlngDecimalesA)
        HaberA = Me.Grid.GetTotal(Me.Grid.Columns("ImpHaberA"), Janus.Windows.GridEX.AggregateFunction.Sum)
        Me.fwiTotalHaber.Value = xRound(HaberA, mlngDecimalesA)
        Me.fwiTotalDescuadre.Value = DebeA - HaberA

        DebeB = Me.Grid.GetTotal(Me.Grid.Columns("ImpDebeB"), Janus.Windows.GridEX.AggregateFunction.Sum)
        Me.fwiTotalDebeB.Value = xRound(DebeB, mlngDecimalesB)
        HaberB = Me.Grid.GetTotal(Me.Grid.Columns("ImpHaberB"), Janus.Windows.GridEX.AggregateFunction.Sum)
        Me.fwiTotalHaberB.Value = xRound(HaberB, mlngDecimalesB)
        Me.fwiTotalDescuadreB.Value = DebeB - HaberB

        Me.fwiTotalDebe.ForeColor = IIf(DebeA < 0, cnColorNegativo, cnColorPositivo)
        Me.fwiTotalHaber.ForeColor = IIf(HaberA < 0, cnColorNegativo, cnColorPositivo)
        Me.fwiTotalDescuadre.ForeColor = IIf((DebeA - HaberA) < 0, cnColorNegativo, cnColorPositivo)
        Me.fwiTotalDebeB.ForeColor = IIf(DebeB < 0, cnColorNegativo, cnColorPositivo)
        Me.fwiTotalHaberB.ForeColor = IIf(HaberB < 0, cnColorNegativo, cnColorPositivo)
        Me.fwiTotalDescuadreB.ForeColor = IIf((DebeB - HaberB) < 0, cnColorNegativo, cnColorPositivo)
    End Sub

    ''' <summary>
    ''' Sets column defaults for rows the user adds, by mode: fiscal year, generation type and
    ''' elimination flag always, then entry number, dates and type from the mode's source.
    ''' </summary>
    Protected Overridable Sub AsignarValoresPorDefecto()
        With Grid
            .Columns("IDEjercicio").DefaultValue = mstrEjercicioActual
            .Columns("TipoGeneracion").DefaultValue = Business.BusinessEnum.enumTipoGeneracionApunte.Asiento
            .Columns("Eliminacion").DefaultValue = mblnEjercicioEliminacion

            Dim drAsiento As DataRow
            Dim drSimulacion As DataRow
            Dim drAsientoC As DataRow

            ' Modification keeps the first existing row's entry number, posting date, type and
            ' document, and stamps today as the entry date. An empty Asientos table makes Rows(0)
            ' throw.
            If (mTipoPantallaAsiento = 1) Then
                drAsiento = Me.Asientos.Rows(0)
                .Columns("NAsiento").DefaultValue = drAsiento("NAsiento")
                .Columns("FechaIntroduccion").DefaultValue = Today
                .Columns("FechaApunte").DefaultValue = drAsiento("FechaApunte")
                .Columns("IDTipoApunte").DefaultValue = drAsiento("IDTipoApunte")
                .Columns("NDocumento").DefaultValue = drAsiento("NDocumento")
                .Columns("IdDocumento").DefaultValue = drAsiento("IdDocumento")

            ElseIf (mTipoPantallaAsiento = 3) Then
                ' Uses the first row of the DefaultView, so that view's sort and filter decide
                ' which simulated line gives the defaults.
                drSimulacion = Me.mSimulacion.Asientos.DefaultView(0).Row
                .Columns("NDocumento").DefaultValue = drSimulacion("NDocumento")
                .Columns("IdDocumento").DefaultValue = drSimulacion("IdDocumento")
                .Columns("NAsiento").DefaultValue = drSimulacion("NAsiento")
                .Columns("FechaIntroduccion").DefaultValue = Today
                .Columns("FechaApunte").DefaultValue = drSimulacion("FechaApunte")
                .Columns("IDTipoApunte").DefaultValue = drSimulacion("IDTipoApunte")
                .Columns("IDConcepto").DefaultValue = drSimulacion("IDConcepto")

            ElseIf (mTipoPantallaAsiento = 2) Then
                ' New entries get a fixed entry type, the reserved number and today's date for
                ' both dates.
                .Columns("IDTipoApunte").DefaultValue = 6
                .Columns("NAsiento").DefaultValue = mNAsiento
                .Columns("FechaIntroduccion").DefaultValue = Date.Today
                .Columns("FechaApunte").DefaultValue = Date.Today

            ElseIf (mTipoPantallaAsiento = 0) Then
                .Columns("NAsiento").DefaultValue = mNAsiento
                .Columns("FechaIntroduccion").DefaultValue = Today
                ' The posting date is taken from the predefined entry's first loaded row, so the
                ' data source must hold at least one row here.
                .Columns("FechaApunte").DefaultValue = CType(Me.Grid.DataSource, DataTable).Rows(0).Item("FechaApunte")
                .Columns("IDTipoApunte").DefaultValue = mintTipoApunte

            ElseIf (mTipoPantallaAsiento = 5) Then
                ' Copy mode reuses the source entry's posting date and type but takes the freshly
                ' reserved mNAsiento.
                drAsientoC = Me.Asientos.Rows(0)

                .Columns("NAsiento").DefaultValue = mNAsiento
                .Columns("FechaIntroduccion").DefaultValue = Today
                .Columns("FechaApunte").DefaultValue = drAsientoC("FechaApunte")
                .Columns("IDTipoApunte").DefaultValue = drAsientoC("IDTipoApunte")

            Else
                ' Fallback for any other mode: reserved number, today's dates and mintTipoApunte.
                .Columns("NAsiento").DefaultValue = mNAsiento
                .Columns("FechaIntroduccion").DefaultValue = Date.Today
                .Columns("FechaApunte").DefaultValue = Date.Today
                .Columns("IDTipoApunte").DefaultValue = mintTipoApunte
            End If
        End With
    End Sub

    ''' <summary>
    ''' Builds the imbalance table, one row per entry number whose rounded debit minus credit is not
    ''' zero in either currency.
    ''' </summary>
    Protected Overridable Sub CrearGridDescuadres()
        Dim Descuadres As New DataTable
        Descuadres.Columns.Add("NAsiento", GetType(System.Int32))
        Descuadres.Columns.Add("Fecha", GetType(System.DateTime))
        Descuadres.Columns.Add("Descuadre", GetType(System.Double))
        Descuadres.Columns.Add("DescuadreB", GetType(System.Double))

        If Not Me.Grid.DataSource Is Nothing AndAlso _
            CType(Me.Grid.DataSource, DataTable).Rows.Count > 0 Then

            Dim dt As DataTable = CType(Me.Grid.DataSource, DataTable)

            ' Entry numbers are taken only from rows with a non-empty IDTipoApunte, and Distinct
            ' removes repeats.
            Dim lstAsientos As List(Of Object) = (From dr As DataRow In dt Where Nz(dr.Item("IDTipoApunte")) <> String.Empty _
                                              Select dr.Item("NAsiento")).Distinct().ToList()

            If lstAsientos.Count > 0 Then
                For Each nAsiento As Integer In lstAsientos
                    Dim dblDebeDescuadre As Double = 0
                    Dim dblHaberDescuadre As Double = 0
                    Dim dblDebeDescuadreB As Double = 0
                    Dim dblHaberDescuadreB As Double = 0
                    Dim nAsientoActual As Integer = nAsiento
                    ' The sums include every row with this number, even rows whose IDTipoApunte is
                    ' empty.
                    Dim drAsientos As List(Of DataRow) = (From dr In dt Where dr.Item("NAsiento") = nAsientoActual Select dr).ToList()

                    If drAsientos.Count > 0 Then
                        dblDebeDescuadre = (From dr As DataRow In drAsientos Where CType(dr.Item("ImpDebeA"), Double) <> 0.0R Select CType(dr.Item("ImpDebeA"), Double)).Sum()
                        dblHaberDescuadre = (From dr As DataRow In drAsientos Where CType(dr.Item("ImpHaberA"), Double) <> 0.0R Select CType(dr.Item("ImpHaberA"), Double)).Sum()
                        dblDebeDescuadreB = (From dr As DataRow In drAsientos Where CType(dr.Item("ImpDebeB"), Double) <> 0.0R Select CType(dr.Item("ImpDebeB"), Double)).Sum()
                        dblHaberDescuadreB = (From dr As DataRow In drAsientos Where CType(dr.Item("ImpHaberB"), Double) <> 0.0R Select CType(dr.Item("ImpHaberB"), Double)).Sum()
                        ' Rounding to the currency's decimals keeps tiny floating remainders from
                        ' counting as imbalance. For example, 100 + 50 debit against 140 credit
                        ' with 2 decimals gives 10, which is listed; 100.001 against 100 gives 0,
                        ' which is not.
                        Dim dblDescuadre = xRound(dblDebeDescuadre - dblHaberDescuadre, mlngDecimalesA)
                        Dim dblDescuadreB = xRound(dblDebeDescuadreB - dblHaberDescuadreB, mlngDecimalesB)

                        If Not dblDescuadre = 0.0R OrElse Not dblDescuadreB = 0.0R Then
                            Dim drDE = Descuadres.NewRow()

                            drDE("NAsiento") = drAsientos(0).Item("NAsiento")
                            drDE("Fecha") = drAsientos(0).Item("FechaApunte")
                            drDE("Descuadre") = dblDescuadre
                            drDE("DescuadreB") = dblDescuadreB

                            Descuadres.Rows.Add(drDE)
                        End If
                    End If
                Next
            End If
        End If

        ' The grid always receives the table, even when it is empty, so a RowCount of 0 in the
        ' load handler means every entry balances.
        With jngDescuadres
            .DataSource = Descuadres
            .Enabled = True
            .Columns("NAsiento").Width = 100
            .Columns("Fecha").Width = 120
            .Columns("Descuadre").Width = 120
            .Columns("Descuadre").FormatString = "#,0.0###"
            .Columns("DescuadreB").FormatString = "#,0.0###"
        End With
    End Sub

    ''' <summary>
    ''' Returns the grid's table for the current mode. Mode 0 also reads the entry type, the
    ''' predefined code and its date from Params. Any mode not listed returns Nothing.
    ''' </summary>
    Protected Overridable Function CrearDTGrid() As System.Data.DataTable
        Dim dtAsientoC As DataTable

        Select Case mTipoPantallaAsiento
            Case 2
                dtAsientoC = CargarAsientoNuevo()
                ' Mode 2 locks NAsiento editing, because the number was reserved from the fiscal
                ' year.
                Me.Grid.Columns("NAsiento").EditType = 0

            Case 0
                Dim mstrCodAsiento As String = String.Empty
                Dim datFechaPredefinido As Date
                If Not (Params Is Nothing) Then
                    Me.mintTipoApunte = Params("TipoApunte")
                    mstrCodAsiento = Params("AsientoPredeterminado")
                    datFechaPredefinido = Params("FechaPredefinido")
                End If

                dtAsientoC = CargarAsientoPredefinido(mstrCodAsiento, datFechaPredefinido)
                ' In this mode the grid is bound to Asientos, not to the table returned by
                ' CargarAsientoPredefinido.
                dtAsientoC = Asientos

            Case 1
                CargarModificarAsiento()
                dtAsientoC = Asientos

            Case 3
                CargarModificarSimulacion()
                dtAsientoC = Asientos

            Case 5
                CargarCopiarAsiento()
                dtAsientoC = Asientos
        End Select
        Return dtAsientoC
    End Function

    ''' <summary>
    ''' NoRowsFilterItem returns the view's schema with no rows, giving an empty Asientos table to
    ''' type into. The analytic table is loaded the same way only when analytic accounting is on.
    ''' </summary>
    Protected Overridable Function CargarAsientoNuevo() As DataTable
        Dim dt As DataTable
        Me.Asientos = (New DataEngine).Filter("vFrmAsientoNuevo", New NoRowsFilterItem, Nothing, Nothing, False, False)
        If mblnAnalitica Then
            Me.Analitica = New DiarioContableCentro().Filter(New NoRowsFilterItem, Nothing, Nothing)
        End If

        dt = Me.Asientos

        Return dt
    End Function

#End Region

End Class
End Namespace
