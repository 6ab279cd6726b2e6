' Drives a journal-entry screen. It picks the journal type, builds the grid and toolbar actions,
' and fills a tab strip with one tab per fiscal year (ejercicio) that matches the type. It then
' loads the selected year's account length, date range and two currencies into the shared
' DiarioContableGeneral fields. DiarioContableGeneral.mstrEjercicioActual is the hub that Load,
' the tab strip, CambioEjercicio and the account lookup all read and write. The flags
' mblnCreandoTab and MBlnFormCargado keep tab rebuilding and the first load from triggering year
' reloads. Option Compare Text makes every key comparison here case-insensitive, including command
' keys, tab keys and column keys.
Option Compare Text


Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Consolidacion
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.FilterSelectionUI
Imports Cyrinex.Expertis.Engine.DataView
Imports Cyrinex.Expertis.Engine.Hooks
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BusinessDomains

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable

    Partial Public Class CIDiarioContBase
        Inherits CIMnto

#Region " Declaraciones "

#End Region

#Region " Miembros de instancia (Lógica) "

#End Region

#Region " Miembros de instancia (Interface) "

#End Region

#Region " Métodos "

        ''' <summary>
        ''' LoadToolbarActions and LoadGridActions read the mTipoDiario field directly, while other
        ''' methods go through this property; both see the same value.
        ''' </summary>
        Public Property TipoDiario() As enumdTipoDiario
            Get
                Return mTipoDiario
            End Get
            Set(ByVal value As enumdTipoDiario)
                mTipoDiario = value
            End Set
        End Property

        ''' <summary>
        ''' Only assigned in LoadERPData when Analitica is on; otherwise it keeps whatever value it
        ''' already had.
        ''' </summary>
        Public Property AnaliticaCG() As Boolean
            Get
                Return mblnAnaliticaCG
            End Get
            Set(ByVal value As Boolean)
                mblnAnaliticaCG = value
            End Set
        End Property

        Public Property Analitica() As Boolean
            Get
                Return mblnContAnalitica
            End Get
            Set(ByVal value As Boolean)
                mblnContAnalitica = value
            End Set
        End Property

        Public Property AnaliticaTipo() As Integer
            Get
                Return mintContAnaliticaTipo
            End Get
            Set(ByVal value As Integer)
                mintContAnaliticaTipo = value
            End Set
        End Property

        Public Property TotalDescuadre() As Double
            Get
                Return mdblTotalDescuadre
            End Get
            Set(ByVal value As Double)
                mdblTotalDescuadre = value
            End Set
        End Property

        ''' <summary>
        ''' InicializarTabStrip sets mCerrarVentana when no fiscal year matches the journal type.
        ''' The close is carried out here, once the form becomes visible, rather than inside Load.
        ''' </summary>
        Private Sub CIDiarioContBase_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
            If mCerrarVentana Then
                Me.Close()
                Exit Sub
            End If
        End Sub

        ''' <summary>
        ''' Runs each time the form is activated. It sets MBlnFormCargado, which from then on lets
        ''' tab changes reload the year and call Execute. It also copies the selected tab's key back
        ''' into the shared current-year field.
        ''' </summary>
        Protected Overridable Sub CIDiarioContBase_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
            If Not Me.DesignMode Then
                Me.ActivateToolbarButtons()
                Me.MBlnFormCargado = True
                If Me.tbsEjercicio.TabPages.Count = 0 Then
                    ExpertisApp.GenerateMessage("No hay ejercicios visibles para el Diario.")
                Else
                    DiarioContableGeneral.mstrEjercicioActual = Me.tbsEjercicio.SelectedTab.Key
                End If

            End If
        End Sub

        ''' <summary>
        ''' Enables the five journal-switch commands and puts the form in view mode; derived forms
        ''' can override this to change which commands are available.
        ''' </summary>
        Protected Overridable Sub ActivateToolbarButtons()
            Me.UiCommandManager1.Commands("ToggleDiario").Enabled = Janus.Windows.UI.InheritableBoolean.True
            Me.UiCommandManager1.Commands("DiarioContable").Enabled = Janus.Windows.UI.InheritableBoolean.True
            Me.UiCommandManager1.Commands("DiarioAnalitico").Enabled = Janus.Windows.UI.InheritableBoolean.True
            Me.UiCommandManager1.Commands("DiarioConsolidacion").Enabled = Janus.Windows.UI.InheritableBoolean.True
            Me.UiCommandManager1.Commands("DiarioEliminacion").Enabled = Janus.Windows.UI.InheritableBoolean.True
            Me.RecordsState = UI.RecordsState.View
        End Sub

        ''' <summary>
        ''' Empty hook that derived forms override to set TipoDiario. Load calls it before anything
        ''' branches on the type; if it is not overridden, TipoDiario keeps its default value.
        ''' </summary>
        Protected Overridable Sub EstablecerTipoDiario()

        End Sub

        ''' <summary>
        ''' The shared year and print flag are reset first, so nothing left in DiarioContableGeneral
        ''' from an earlier form is reused here. EstablecerTipoDiario must run before the type
        ''' checks and the grid and toolbar loaders, because all of them branch on TipoDiario.
        ''' </summary>
        Protected Overridable Sub CIDiarioContBase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            Me.Cursor = Cursors.WaitCursor

            DiarioContableGeneral.mstrEjercicioActual = String.Empty
            DiarioContableGeneral.mblnBotonImprimir = False

            Me.mCerrarVentana = False
            If Not Me.DesignMode Then
                EstablecerTipoDiario()

                ' Analytic support data is loaded only for the contable, apertura/cierre,
                ' presupuestario and eliminación journal types.
                If TipoDiario = enumdTipoDiario.enumdTipoDiarioContable OrElse TipoDiario = enumdTipoDiario.enumdTipoDiarioAperturaCierre _
                    OrElse TipoDiario = enumdTipoDiario.enumdTipoDiarioPresupuestario OrElse TipoDiario = enumdTipoDiario.enumdTipoDiarioEliminacion Then
                    LoadNeededDataAnalitica()
                End If

                LoadGridActions()
                LoadERPData()
                LoadToolbarActions()
                LoadFormSettings()

                ChkLimitarResul.Checked = True
            End If
            Me.Cursor = Cursors.Default
        End Sub

        ''' <summary>
        ''' Reads the analytic and SaaS parameters and rebuilds the year tabs. It resolves the
        ''' current year from, in order, the caller's Params, the date-based default and the
        ''' selected tab. It then loads that year's info and runs the query at once if a single
        ''' entry number was passed in.
        ''' </summary>
        Protected Overridable Sub LoadERPData()

            Dim strEjercicio As String
            Dim strEjercicioActual As String
            Dim strNAsiento As String
            Dim objHash As Hashtable
            Dim objParametro As Parametro
            Dim blnSaaS As Boolean

            strEjercicio = String.Empty
            objHash = New Hashtable
            objParametro = New Parametro

            ' The analytic sub-settings (gestión, tipo) are only read when analytic accounting is
            ' enabled.
            Analitica = objParametro.CAnaliticPredet()
            If Analitica Then
                AnaliticaCG = objParametro.CAnaliticGestion()
                AnaliticaTipo = objParametro.CAnaliticTipo()
            End If

            blnSaaS = objParametro.ExpertisSAAS()

            Dim uiCmdDiario As Janus.Windows.UI.CommandBars.UICommand
            ' In SaaS mode, every toggle sub-command except DiarioContable is hidden; outside SaaS
            ' they are all shown.
            For Each uiCmdDiario In Me.UiCommandManager1.Commands("ToggleDiario").Commands
                If uiCmdDiario.Key <> "DiarioContable" Then
                    uiCmdDiario.IsVisible = Not blnSaaS
                End If
            Next

            Me.InicializarTabStrip()

            ' Params is optional. When given, both entry-range fields receive the same NAsiento.
            ' For example, NAsiento "125" sets desde and hasta to 125, which later causes Execute
            ' to run.
            objHash = Me.Params
            If Not objHash Is Nothing Then
                strEjercicio = objHash("Ejercicio")
                strNAsiento = objHash("NAsiento")

                Me.fwiAsientoDesde.Text = strNAsiento
                Me.fwiAsientoHasta.Text = strNAsiento
            End If

            ' The presupuestario, consolidación and eliminación types skip the date-based default
            ' year, so strEjercicioActual is left unassigned for them.
            If TipoDiario <> enumdTipoDiario.enumdTipoDiarioPresupuestario AndAlso TipoDiario <> enumdTipoDiario.enumdTipoDiarioConsolidacion AndAlso TipoDiario <> enumdTipoDiario.enumdTipoDiarioEliminacion Then
                strEjercicioActual = ExpertisApp.ExecuteTask(Of DateTime, String) _
                                                        (AddressOf EjercicioContable.Predeterminado, Today)

                ' An Ejercicio passed in by the caller takes priority over the year that is
                ' predetermined for today's date.
                If Len(strEjercicio) > 0 Then
                    DiarioContableGeneral.mstrEjercicioActual = strEjercicio
                Else
                    DiarioContableGeneral.mstrEjercicioActual = strEjercicioActual
                End If
            End If

            Try
                If Length(DiarioContableGeneral.mstrEjercicioActual) > 0 Then
                    If Me.tbsEjercicio.TabPages.Contains(DiarioContableGeneral.mstrEjercicioActual) Then
                        Me.tbsEjercicio.TabPages(DiarioContableGeneral.mstrEjercicioActual).Selected = True
                    Else
                        ' The year is passed separately from the message text.
                        ExpertisApp.GenerateMessage("El Ejercicio " & "|" & " no es visible en el Diario.", MessageBoxButtons.OK, MessageBoxIcon.Information, DiarioContableGeneral.mstrEjercicioActual)
                    End If
                End If
            Catch ex As Exception
                ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Finally
                ' Whatever happened in the Try, the shared year ends up as the selected tab's key.
                ' If no tab is selected, it takes strEjercicioActual instead, which is Nothing for
                ' the three types that skipped the default.
                If Not Me.tbsEjercicio.SelectedTab Is Nothing Then
                    strEjercicioActual = Me.tbsEjercicio.SelectedTab.Key
                End If
                DiarioContableGeneral.mstrEjercicioActual = strEjercicioActual
            End Try

            ' CambioEjercicio must follow the year resolution above, since it loads limits and
            ' currencies for whatever year ended up as current.
            Me.CambioEjercicio()
            DiarioContableGeneral.mIDAsientoPredefinido = String.Empty
            ' Execute only runs automatically when an entry number came in through Params.
            If Length(Me.fwiAsientoDesde.Text) > 0 Then
                Me.Execute()
            End If

        End Sub

        ''' <summary>
        ''' The six shared currency fields must be filled before FormatColumnsBase and
        ''' FormatComboMonedas, because both build their text from them. The currency selector is
        ''' then reset to A.
        ''' </summary>
        Protected Overridable Sub SettingMonedas(ByVal MonInfoA As MonedaInfo, ByVal MonInfoB As MonedaInfo)
            DiarioContableGeneral.pstrAbv_A = MonInfoA.Abreviatura
            DiarioContableGeneral.plngDecimales_A = MonInfoA.NDecimalesImporte
            DiarioContableGeneral.pstrDescMonedaIntA = MonInfoA.Texto
            DiarioContableGeneral.pstrAbv_B = MonInfoB.Abreviatura
            DiarioContableGeneral.plngDecimales_B = MonInfoB.NDecimalesImporte
            DiarioContableGeneral.pstrDescMonedaIntB = MonInfoB.Texto

            'Actualizamos las cabeceras de las columnas con los textos
            Me.FormatColumnsBase()

            FormatComboMonedas()
            fwiMoneda.Value = "A"
        End Sub

        ''' <summary>
        ''' Builds a fresh two-row table, with keys A and B, from the shared currency fields. For
        ''' example, abbreviations "EUR" and "USD" give rows A/EUR and B/USD. It is rebuilt on every
        ''' year change, so the combo always reflects the current year.
        ''' </summary>
        Protected Overridable Sub FormatComboMonedas()
            Dim objRowMoneda As DataRow
            Dim objTable As DataTable = New DataTable
            With objTable
                .Columns.Add("Moneda", Type.GetType("System.String"))
                .Columns.Add("Abreviatura", Type.GetType("System.String"))
                .Columns.Add("DescMoneda", Type.GetType("System.String"))

                objRowMoneda = .NewRow
                objRowMoneda.Item("Moneda") = "A"
                objRowMoneda.Item("Abreviatura") = DiarioContableGeneral.pstrAbv_A
                objRowMoneda.Item("DescMoneda") = DiarioContableGeneral.pstrDescMonedaIntA
                .Rows.Add(objRowMoneda)

                objRowMoneda = .NewRow
                objRowMoneda.Item("Moneda") = "B"
                objRowMoneda.Item("Abreviatura") = DiarioContableGeneral.pstrAbv_B
                objRowMoneda.Item("DescMoneda") = DiarioContableGeneral.pstrDescMonedaIntB
                .Rows.Add(objRowMoneda)
            End With

            Me.fwiMoneda.DataSource = objTable
        End Sub

        ''' <summary>
        ''' Does nothing when no year is current. If GetInfoEjercicio returns Nothing, the previous
        ''' year's account length, dates and currencies stay in place.
        ''' </summary>
        Protected Overridable Sub CambioEjercicio()
            If Length(DiarioContableGeneral.mstrEjercicioActual) > 0 Then
                Dim objEjercicio As EjercicioContable.DataGetInfoEjercicio
                objEjercicio = ExpertisApp.ExecuteTask(Of String, EjercicioContable.DataGetInfoEjercicio) _
                                        (AddressOf EjercicioContable.GetInfoEjercicio, _
                                            DiarioContableGeneral.mstrEjercicioActual)

                ' Seteos previos a realizar para evitar MaxLenght automáticos por otros valores
                If Not objEjercicio Is Nothing Then
                    ' DigitosAuxiliar becomes the maximum length of both account fields. For
                    ' example, 8 digits means the fields accept at most 8 characters.
                    DiarioContableGeneral.mintDigitosAuxiliar = objEjercicio.DigitosAuxiliar
                    CType(Me.fwiCuentaDesde, Janus.Windows.GridEX.EditControls.EditBase).MaxLength = DiarioContableGeneral.mintDigitosAuxiliar
                    CType(Me.fwiCuentaHasta, Janus.Windows.GridEX.EditControls.EditBase).MaxLength = DiarioContableGeneral.mintDigitosAuxiliar
                    DiarioContableGeneral.mdatFechaIniEjercicio = objEjercicio.FechaDesde
                    DiarioContableGeneral.mdatFechaFinEjercicio = objEjercicio.FechaHasta
                    Me.SettingMonedas(objEjercicio.MonInfoA, objEjercicio.MonInfoB)
                End If
            End If
        End Sub

        ''' <summary>
        ''' LoadEnums runs before InicializarGrid.
        ''' </summary>
        Protected Overridable Sub LoadFormSettings()
            Me.LoadEnums()
            Me.InicializarGrid()
        End Sub
        ''' <summary>
        ''' Three independent checks decide the form actions. Every type except apertura/cierre and
        ''' analítica gets the full set; consolidación therefore gets that set plus the
        ''' centro-gestión action. Analítica gets only centro gestión, and apertura/cierre gets only
        ''' Exportar Asientos. Actions and separators appear in the order they are added.
        ''' </summary>
        Protected Overridable Sub LoadToolbarActions()
            If mTipoDiario <> enumdTipoDiario.enumdTipoDiarioAperturaCierre AndAlso mTipoDiario <> enumdTipoDiario.enumdTipoDiarioAnalitica Then
                Me.FormActions.Add("Asiento Nuevo", New ActionProcedure(AddressOf AccionAsientoNuevo))
                Me.FormActions.Add("Asiento Predefinido", New ActionProcedure(AddressOf AccionAsientoPredefinido))
                Me.FormActions.Add("Asiento de Reparto", New ActionProcedure(AddressOf AccionAsientoReparto))

                Me.AddSeparator()

                Me.FormActions.Add("Asiento de Regularización", New ActionProcedure(AddressOf AccionAsientoRegularizacion))
                Me.FormActions.Add("Asiento de Regularización (Grupos 8 y 9)", New ActionProcedure(AddressOf AccionAsientoRegularizacionGrupos8y9))
                Me.FormActions.Add("Asiento de Cierre", New ActionProcedure(AddressOf AccionAsientoCierre))
                Me.FormActions.Add("Asiento de Apertura", New ActionProcedure(AddressOf AccionAsientoApertura))

                Me.AddSeparator()

                Me.FormActions.Add("Cierre de Periodo", New ActionProcedure(AddressOf AccionCierrePeriodo))

                Me.AddSeparator()

                Me.FormActions.Add("Importación de Plan Contable", New ActionProcedure(AddressOf AccionImportacionPlanContable))
                Me.FormActions.Add("Copia (Ejercicio, Plan, Diario)", New ActionProcedure(AddressOf AccionCopiaEjercicioPlanDiario))


                Me.AddSeparator()
                Me.FormActions.Add("Balance Personalizado", New ActionProcedure(AddressOf AccionBalancePersonalizado))

                Me.AddSeparator()

                Me.FormActions.Add("Modificar Asiento", New ActionProcedure(AddressOf AccionModificarAsiento))
                Me.FormActions.Add("Borrar Apuntes", New ActionProcedure(AddressOf AccionBorrarApuntes))
                Me.FormActions.Add("Renumerar Asientos", New ActionProcedure(AddressOf AccionRenumerarAsientos))
                Me.FormActions.Add("Reemplazar Cuenta", New ActionProcedure(AddressOf AccionReemplazarCuenta))
                Me.FormActions.Add("Cuadrar Asientos", New ActionProcedure(AddressOf AccionCuadrarAsientos))

                Me.AddSeparator()

                Me.FormActions.Add("Exportación para el Registro Mercantil", New ActionProcedure(AddressOf AccionExportarInfoRegistroMercantil))

                Me.AddSeparator()

                Me.FormActions.Add("Regularización de Divisas", New ActionProcedure(AddressOf AccionRegularizacionDivisas))
            End If

            If mTipoDiario = enumdTipoDiario.enumdTipoDiarioAnalitica _
                OrElse mTipoDiario = enumdTipoDiario.enumdTipoDiarioConsolidacion Then
                Me.AddSeparator()
                Me.FormActions.Add("Analítica (Centro Gestión)", New ActionProcedure(AddressOf AccionAnaliticaCentroGestion))
            End If

            If mTipoDiario = enumdTipoDiario.enumdTipoDiarioAperturaCierre Then
                Me.AddSeparator()
                Me.FormActions.Add("Exportar Asientos", New ActionProcedure(AddressOf AccionExportarAsientos))
            End If
        End Sub

        ''' <summary>
        ''' The grid's actions are cleared first, so repeated calls do not duplicate entries. Modify
        ''' and copy are added only for the contable type. Every type except apertura/cierre gets
        ''' the lookup and document-opening actions, so apertura/cierre ends up with no grid
        ''' actions.
        ''' </summary>
        Protected Overridable Sub LoadGridActions()
            With Me.Grid
                .Actions.Clear()
                If mTipoDiario = enumdTipoDiario.enumdTipoDiarioContable Then
                    .Actions.Add(cnMODIFICAR_ASIENTO, New ActionProcedure(AddressOf AccionGridModificarAsiento))
                    .Actions.Add(cnCOPIAR_ASIENTO, New ActionProcedure(AddressOf AccionGridCopiarAsiento))
                End If
                If mTipoDiario <> enumdTipoDiario.enumdTipoDiarioAperturaCierre Then
                    .AddSeparator()
                    .Actions.Add(cnCONSULTA_EXTRACTOS, New ActionProcedure(AddressOf AccionGridConsultaExtractos))
                    .Actions.Add(cnACUMULADO_CUENTA, New ActionProcedure(AddressOf AccionGridAcumuladoCuenta))

                    .AddSeparator()
                    .Actions.Add(cnVER_FACTURA_VENTA, New ActionProcedure(AddressOf AccionGridAbrirFacturaVenta))
                    .Actions.Add(cnVER_FACTURA_COMPRA, New ActionProcedure(AddressOf AccionGridAbrirFacturaCompra))
                    .Actions.Add(cnVER_ALBARAN_VENTA, New ActionProcedure(AddressOf AccionGridAbrirAlbaranVenta))
                    .Actions.Add(cnVER_ALBARAN_COMPRA, New ActionProcedure(AddressOf AccionGridAbrirAlbaranCompra))
                    .Actions.Add(cnVER_ORDEN_FABRICACION, New ActionProcedure(AddressOf AccionGridAbrirOrdenFabricacion))
                    .Actions.Add(cnVER_MOVIMIENTO, New ActionProcedure(AddressOf AccionGridAbrirMovimiento))

                    .AddSeparator()
                    .Actions.Add(cnVER_OBRA, New ActionProcedure(AddressOf AccionGridAbrirObra))
                End If
            End With
        End Sub

        Protected Overridable Sub LoadEnums()
            fwiTipoGeneracion.DataSource = New EnumData("enumboolean")
            fwiTipoGeneracion.Value = enumBoolean.TodosRegistros
        End Sub

        ''' <summary>
        ''' mblnCreandoTab stays True while the tabs are rebuilt, so SelectedTabChanged does not
        ''' reload the year mid-rebuild. Only years flagged VisibleDiario are shown. The
        ''' consolidación and eliminación flags must match the journal type: presupuestario and
        ''' consolidación want Consolidacion=True, and eliminación wants Eliminacion=True.
        ''' </summary>
        Protected Overridable Sub InicializarTabStrip()
            Dim intContPos As Integer
            Dim objPageEjer As Janus.Windows.UI.Tab.UITabPage
            Dim objFilter As Filter
            Dim objTable As DataTable
            Dim objRow As DataRow
            Dim blnConsolidacion As Boolean
            Dim blnEliminacion As Boolean

            mblnCreandoTab = True
            Me.tbsEjercicio.TabPages.Clear()


            objFilter = New Filter
            objFilter.Add(New BooleanFilterItem("VisibleDiario", True))

            blnConsolidacion = (TipoDiario = enumdTipoDiario.enumdTipoDiarioPresupuestario _
                                OrElse TipoDiario = enumdTipoDiario.enumdTipoDiarioConsolidacion)

            If Not blnConsolidacion Then
                objFilter.Add(New BooleanFilterItem("Consolidacion", False))
            Else
                objFilter.Add(New BooleanFilterItem("Consolidacion", True))
            End If


            blnEliminacion = (TipoDiario = enumdTipoDiario.enumdTipoDiarioEliminacion)

            If Not blnEliminacion Then
                objFilter.Add(New BooleanFilterItem("Eliminacion", False))
            Else
                objFilter.Add(New BooleanFilterItem("Eliminacion", True))
            End If

            ' Years are sorted by IDEjercicio descending, so the first tab is the highest year id.
            objTable = New EjercicioContable().Filter(objFilter, "IDEjercicio DESC", Nothing)


            If objTable.Rows.Count > 0 Then
                For Each objRow In objTable.Rows
                    objPageEjer = New Janus.Windows.UI.Tab.UITabPage
                    objPageEjer.Key = objRow("IDEjercicio")
                    objPageEjer.Text = objRow("IDEjercicio")
                    Me.tbsEjercicio.TabPages.Add(objPageEjer)
                Next
            Else
                ' With no matching years, the window is marked for closing, which happens in
                ' VisibleChanged, and the shared year is cleared.
                Me.mCerrarVentana = True
                Me.tbsEjercicio.SelectedTab = Nothing
                DiarioContableGeneral.mstrEjercicioActual = String.Empty
            End If

            'Elegir el ejercicio
            For intCont As Integer = 0 To Me.tbsEjercicio.TabPages.Count - 1
                ' intContPos holds the last index visited. It equals the last index both when no
                ' tab matched and when only the last tab matched. Either way, the check below then
                ' makes the first tab's key current. For example, with tabs 2024, 2023, 2022 and
                ' current "2022", the current year becomes "2024".
                intContPos = intCont
                If Me.tbsEjercicio.TabPages(intCont).Key = DiarioContableGeneral.mstrEjercicioActual Then
                    Me.tbsEjercicio.TabPages(intCont).Selected = True
                    Exit For
                End If
            Next

            If Me.tbsEjercicio.TabPages.Count > 0 AndAlso intContPos = Me.tbsEjercicio.TabPages.Count - 1 Then
                DiarioContableGeneral.mstrEjercicioActual = Me.tbsEjercicio.TabPages.Item(0).Key
            End If

            mblnCreandoTab = False
        End Sub

#Region " Grid "

        ''' <summary>
        ''' Blanks zero amounts in every column whose key contains "Imp", such as ImpDebeA or
        ''' ImporteB. A value of 0 is shown empty, while 12.5 stays. The value is checked for being
        ''' non-empty and numeric before the comparison with 0. Only record rows are touched, so
        ''' other row types keep their zeros.
        ''' </summary>
        Protected Overridable Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
            Dim intColumnIndex As Integer
            If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
                For intColumnIndex = 0 To Me.Grid.Columns.Count - 1
                    If InStr(Grid.Columns(intColumnIndex).Key, "Imp", CompareMethod.Text) > 0 Then
                        If Length(e.Row.Cells.Item(intColumnIndex).Value) > 0 AndAlso IsNumeric(e.Row.Cells.Item(intColumnIndex).Value) AndAlso e.Row.Cells.Item(intColumnIndex).Value = 0 Then
                            e.Row.Cells.Item(intColumnIndex).Text = String.Empty
                        End If
                    End If
                Next
            End If
        End Sub

        ''' <summary>
        ''' Assumes the grid is bound to a DataTable. Appending String.Empty turns a Nothing account
        ''' into an empty string, which clears the description label.
        ''' </summary>
        Protected Overridable Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
            If Me.Grid.DataSource IsNot Nothing AndAlso CType(Me.Grid.DataSource, DataTable).Rows.Count > 0 Then
                Me.DisplayDescripcionCContable(Me.Grid.Value("IDCContable") & String.Empty)
            End If
        End Sub

        ''' <summary>
        ''' Looks up the plan-contable row by the key (current year, account) and shows its
        ''' description in upper case. The label is emptied when the account is empty, not found or
        ''' has a null description. Length is used as a condition, so any non-zero length counts as
        ''' true.
        ''' </summary>
        Protected Overridable Sub DisplayDescripcionCContable(ByVal strCContable As String)
            Dim strDescCContable As String = String.Empty
            Dim objPlanCont As PlanContable
            Dim objTable As DataTable
            Dim objValues(1) As Object

            If Length(strCContable) Then
                objPlanCont = New PlanContable
                objValues(0) = DiarioContableGeneral.mstrEjercicioActual
                objValues(1) = strCContable
                objTable = objPlanCont.SelOnPrimaryKey(objValues)
                If objTable.Rows.Count > 0 Then
                    strDescCContable = Nz(objTable.Rows(0).Item("DescCContable"), String.Empty)
                End If
            End If

            Me.lblDescCContable.Text = UCase(strDescCContable)
        End Sub

        ''' <summary>
        ''' Only the six amount columns are renamed, using the current abbreviations. For example,
        ''' pstrAbv_A "EUR" gives "Debe EUR", "Haber EUR" and "Importe EUR"; every other column
        ''' keeps its caption.
        ''' </summary>
        Protected Overridable Sub FormatColumnsBase()
            Dim intColumnIndex As Integer
            With Me.Grid
                For intColumnIndex = 0 To .Columns.Count - 1
                    Select Case .Columns.Item(intColumnIndex).Key
                        Case "ImpDebeA"
                            .Columns.Item(intColumnIndex).Caption = "Debe " & DiarioContableGeneral.pstrAbv_A
                        Case "ImpHaberA"
                            .Columns.Item(intColumnIndex).Caption = "Haber " & DiarioContableGeneral.pstrAbv_A
                        Case "ImporteA"
                            .Columns.Item(intColumnIndex).Caption = "Importe " & DiarioContableGeneral.pstrAbv_A

                        Case "ImpDebeB"
                            .Columns.Item(intColumnIndex).Caption = "Debe " & DiarioContableGeneral.pstrAbv_B
                        Case "ImpHaberB"
                            .Columns.Item(intColumnIndex).Caption = "Haber " & DiarioContableGeneral.pstrAbv_B
                        Case "ImporteB"
                            .Columns.Item(intColumnIndex).Caption = "Importe " & DiarioContableGeneral.pstrAbv_B
                    End Select
                Next
            End With
        End Sub

#End Region

#Region " tbsEjercicio "

        ''' <summary>
        ''' The year is switched and reloaded only after Activated has run and outside a tab
        ''' rebuild. Execute, however, runs on any tab change once the form is loaded, even during a
        ''' rebuild.
        ''' </summary>
        Protected Overridable Sub tbsEjercicio_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles tbsEjercicio.SelectedTabChanged
            If Not mblnCreandoTab AndAlso MBlnFormCargado Then
                DiarioContableGeneral.mstrEjercicioActual = e.Page.Key
                Me.CambioEjercicio()
            End If

            If MBlnFormCargado Then
                Me.Execute()
            End If
        End Sub

#End Region

#End Region

    End Class
End Namespace
