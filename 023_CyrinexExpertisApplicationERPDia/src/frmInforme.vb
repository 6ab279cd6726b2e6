' Collects the filters for a budget report (ejercicio, account or grouping range, "mayor" level,
' period, cost centre, analytic levels and management centre) and prints one of eight report
' variants. Load fixes the radio state from the budget type set by the caller, then picking an
' ejercicio loads its digit counts, which enable the mayor radios, and its closing periods, which
' are kept in mdtCierre. Accept validates the inputs, and ImprimirInforme picks the report from
' Comparativo, Periodo and Agrupar, fills its formulas from mdtCierre, fetches the data through a
' business task, opens the report and closes. Closing is only allowed once mblnCerrarFormulario is
' set, and Option Compare Text makes the string comparisons below case-insensitive.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.UI

#End Region

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable

    Public Class frmInforme

        Public Sub New()
            MyBase.New()

            'El Diseñador de Windows Forms requiere esta llamada.
            InitializeComponent()

            'Agregue cualquier inicialización después de la llamada a InitializeComponent()

        End Sub

#Region " Enums, constantes "

        ''' <summary>
        ''' One file name per combination of comparative or not, single period or whole year, and
        ''' grouped by cost centre or not; ImprimirInforme picks one, and ObtenerDataBaseAliasReport
        ''' maps it to the alias with the matching suffix below.
        ''' </summary>
        Private Const NOMBRE_PRESUPUESTO_COMPARATIVO_POR_PERIODO_AGRUPADO As String = "rptPresupuestoCompPeriodoAgrup.rpt"
        Private Const NOMBRE_PRESUPUESTO_COMPARATIVO_POR_PERIODO As String = "rptPresupuestoCompPeriodo.rpt"
        Private Const NOMBRE_PRESUPUESTO_COMPARATIVO_ANUAL_AGRUPADO As String = "rptPresupuestoCompAnualAgrup.rpt"
        Private Const NOMBRE_PRESUPUESTO_COMPARATIVO_ANUAL As String = "rptPresupuestoCompAnual.rpt"
        Private Const NOMBRE_PRESUPUESTO_NO_COMPARATIVO_POR_PERIODO_AGRUPADO As String = "rptPresupuestoNoCompPeriodoAgrup.rpt"
        Private Const NOMBRE_PRESUPUESTO_NO_COMPARATIVO_POR_PERIODO As String = "rptPresupuestoNoCompPeriodo.rpt"
        Private Const NOMBRE_PRESUPUESTO_NO_COMPARATIVO_ANUAL_AGRUPADO As String = "rptPresupuestoNoCompAnualAgrup.rpt"
        Private Const NOMBRE_PRESUPUESTO_NO_COMPARATIVO_ANUAL As String = "rptPresupuestoNoCompAnual.rpt"

        ''' <summary>
        ''' Data source aliases for the Report constructor, one per report file, paired by name in
        ''' ObtenerDataBaseAliasReport.
        ''' </summary>
        Private Const DATABASEALIAS_PRESUPUESTO_COMPARATIVO_POR_PERIODO_AGRUPADO As String = "PRCPG"
        Private Const DATABASEALIAS_PRESUPUESTO_COMPARATIVO_POR_PERIODO As String = "PRCP"
        Private Const DATABASEALIAS_PRESUPUESTO_COMPARATIVO_ANUAL_AGRUPADO As String = "PRCAG"
        Private Const DATABASEALIAS_PRESUPUESTO_COMPARATIVO_ANUAL As String = "PRCA"
        Private Const DATABASEALIAS_PRESUPUESTO_NO_COMPARATIVO_POR_PERIODO_AGRUPADO As String = "PRNCPG"
        Private Const DATABASEALIAS_PRESUPUESTO_NO_COMPARATIVO_POR_PERIODO As String = "PRNCP"
        Private Const DATABASEALIAS_PRESUPUESTO_NO_COMPARATIVO_ANUAL_AGRUPADO As String = "PRNCAG"
        Private Const DATABASEALIAS_PRESUPUESTO_NO_COMPARATIVO_ANUAL As String = "PRNCA"

        ''' <summary>
        ''' Captions set on the report window, chosen in the same branch as the report file name.
        ''' </summary>
        Private Const CAPTION_PRESUPUESTO_COMPARATIVO_POR_PERIODO_AGRUPADO As String = "Informe Presupuestario Comparativo Por Periodo Agrupado"
        Private Const CAPTION_PRESUPUESTO_COMPARATIVO_POR_PERIODO As String = "Informe Presupuestario Comparativo Por Periodo"
        Private Const CAPTION_PRESUPUESTO_COMPARATIVO_ANUAL_AGRUPADO As String = "Informe Presupuestario Comparativo Anual Agrupado"
        Private Const CAPTION_PRESUPUESTO_COMPARATIVO_ANUAL As String = "Informe Presupuestario Comparativo Anual"
        Private Const CAPTION_PRESUPUESTO_NO_COMPARATIVO_POR_PERIODO_AGRUPADO As String = "Informe Presupuestario Por Periodo Agrupado"
        Private Const CAPTION_PRESUPUESTO_NO_COMPARATIVO_POR_PERIODO As String = "Informe Presupuestario Por Periodo"
        Private Const CAPTION_PRESUPUESTO_NO_COMPARATIVO_ANUAL_AGRUPADO As String = "Informe Presupuestario Anual Agrupado"
        Private Const CAPTION_PRESUPUESTO_NO_COMPARATIVO_ANUAL As String = "Informe Presupuestario Anual"

#End Region

#Region " Campos "

        ''' <summary>
        ''' Written only through the Ejercicio property and copied into advIdEjercicio once, in
        ''' Load, so it must be set before the form is shown.
        ''' </summary>
        Private mstrIdEjercicio As String
        ''' <summary>
        ''' Decides in Load which of the account or grouping range radios is forced and locked.
        ''' </summary>
        Private mintTipoPresupuesto As Cyrinex.Expertis.Business.BusinessEnum.enumTipoPresup

        ''' <summary>
        ''' Closing periods of the selected ejercicio, ordered by Secuencia, from ObtenerPeriodos;
        ''' SetReportFormulas reads them for whole-year reports, and Closing clears them when the
        ''' dialog really closes.
        ''' </summary>
        Private mdtCierre As DataTable
        ''' <summary>
        ''' Number of mayor radios to enable; zero when no ejercicio is chosen or it is not found,
        ''' which disables all seven.
        ''' </summary>
        Private mintDigitosPresup As Integer
        ''' <summary>
        ''' Account length used when neither of rbtMayor1 to rbtMayor6 is checked, and the digit
        ''' count passed to PuntoPorCero on the account boxes.
        ''' </summary>
        Private mintDigitosAuxiliar As Integer
        ''' <summary>
        ''' Gate read by Closing; Accept sets it and clears it again on a validation error, and
        ''' Cancel sets it.
        ''' </summary>
        Private mblnCerrarFormulario As Boolean
        ''' <summary>
        ''' Analytic level count from the Parametro setting, which decides how many level combos are
        ''' loaded and enabled.
        ''' </summary>
        Private mNumNivelesAnalitica As Integer

#End Region

#Region " Properties "

        ''' <summary>
        ''' Write-only; Load copies it into the ejercicio lookup, so setting it after the form loads
        ''' has no effect on the screen.
        ''' </summary>
        Public WriteOnly Property Ejercicio() As String
            Set(ByVal Value As String)
                mstrIdEjercicio = Value
            End Set
        End Property

        ''' <summary>
        ''' Write-only; read only in Load, where it locks the range type.
        ''' </summary>
        Public WriteOnly Property TipoPresupuesto() As Cyrinex.Expertis.Business.BusinessEnum.enumTipoPresup
            Set(ByVal Value As Cyrinex.Expertis.Business.BusinessEnum.enumTipoPresup)
                mintTipoPresupuesto = Value
            End Set
        End Property

#End Region

#Region " Construcción "

        ''' <summary>
        ''' Load copies the caller's values into the controls, then sets the state that depends on
        ''' them; the handlers are called directly because CheckedChanged does not fire when a check
        ''' box is set to the value it already has.
        ''' </summary>
        Private Sub frmInforme_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
            advIdEjercicio.Text = mstrIdEjercicio

            ' Contable and Agrupación force their radio and disable both so the user cannot
            ' switch; Ambos leaves both unchecked, which SetReportParams treats as sending both
            ' ranges.
            Select Case mintTipoPresupuesto
                Case Cyrinex.Expertis.Business.BusinessEnum.enumTipoPresup.Contable
                    rbtCContable.Checked = True
                    rbtCContable.Enabled = False
                    rbtAgrupacion.Enabled = False
                Case Cyrinex.Expertis.Business.BusinessEnum.enumTipoPresup.Ambos
                    rbtCContable.Checked = False
                    rbtAgrupacion.Checked = False
                Case Cyrinex.Expertis.Business.BusinessEnum.enumTipoPresup.Agrupación
                    rbtAgrupacion.Checked = True
                    rbtCContable.Enabled = False
                    rbtAgrupacion.Enabled = False
            End Select

            ' Runs before any ejercicio digits are known, so with no mayor checked the account
            ' boxes fall back to the current auxiliary length, which stays 0 unless an ejercicio
            ' lookup has already run.
            SettingsLongitudCuentas()
            LoadERPData()

            ' Syncs chkSoloPresupuestados with chkComparativo and the cost-centre frame with
            ' chkAgrupar, which LoadERPData has just set to False.
            fwiComparativo_CheckedChanged(Me.chkComparativo, New System.EventArgs)
            fwiAgrupar_CheckedChanged(Me.chkAgrupar, New System.EventArgs)

            ' Fills the analytic level combos last, after the cost-centre combos have been
            ' cleared, so that all enabled levels are open.
            SettingNivelesAnalitica()
        End Sub

#End Region

#Region " Eventos consola "

        ''' <summary>
        ''' Grouping by cost centre always starts unchecked and can only be turned on when the
        ''' CAnaliticPredet parameter allows it.
        ''' </summary>
        Private Sub LoadERPData()
            Me.chkAgrupar.Checked = False
            Me.chkAgrupar.Enabled = New Cyrinex.Expertis.Business.General.Parametro().CAnaliticPredet
        End Sub


        Private Sub frmInforme_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
            ' Mono raises Closing as soon as the OK button sets DialogResult, before its click prints:
            ' the periods, which the report's formulas read, are cleared only when the dialog closes.
            If mblnCerrarFormulario AndAlso mdtCierre IsNot Nothing Then mdtCierre.Clear()

            ' Any close request made while the flag is clear is cancelled, including the window's
            ' close box and an Accept that failed validation.
            e.Cancel = Not mblnCerrarFormulario
        End Sub

        ''' <summary>
        ''' Wired only to rbtCContable; it reads both radios so that when neither is checked, as
        ''' Load leaves them for Ambos, both range panels stay enabled.
        ''' </summary>
        Private Sub optCContable_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtCContable.CheckedChanged
            If rbtCContable.Checked Then
                pnlCContable.Enabled = True
                pnlAgrupacion.Enabled = False
            ElseIf rbtAgrupacion.Checked Then
                pnlCContable.Enabled = False
                pnlAgrupacion.Enabled = True
            Else
                pnlCContable.Enabled = True
                pnlAgrupacion.Enabled = True
            End If
        End Sub

        ''' <summary>
        ''' Supplies the period lookup's filter each time it is opened.
        ''' </summary>
        Private Sub FwiPeriodo_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles FwiPeriodo.SetPredefinedFilter
            ConstruirFiltroPeriodos(e.Filter)
        End Sub

        ''' <summary>
        ''' ByRef so that a missing filter is replaced by a new one; it is cleared first so criteria
        ''' from an earlier opening do not pile up.
        ''' </summary>
        Private Sub ConstruirFiltroPeriodos(ByRef objFilter As Cyrinex.Expertis.Engine.Filter)
            If objFilter Is Nothing Then
                objFilter = New Cyrinex.Expertis.Engine.Filter
            End If
            objFilter.Clear()

            If Length(Me.advIdEjercicio.Text) > 0 Then
                ' Uses the same ejercicio and FechaDesde tests as ObtenerPeriodos, so the lookup
                ' lists the same periods that mdtCierre holds.
                objFilter.Add(New StringFilterItem("IDEjercicio", Me.advIdEjercicio.Text))
                objFilter.Add(New IsNullFilterItem("FechaDesde", False))
            Else
                ' Without an ejercicio the lookup is forced to show no rows at all rather than
                ' periods of every year.
                objFilter.Add(New NoRowsFilterItem)
            End If
        End Sub

        ''' <summary>
        ''' SoloPresupuestados follows Comparativo: checking it checks and enables the option, and
        ''' unchecking clears and disables it, so it is only ever sent as True together with
        ''' Comparativo.
        ''' </summary>
        Private Sub fwiComparativo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkComparativo.CheckedChanged
            chkSoloPresupuestados.Checked = chkComparativo.Checked
            chkSoloPresupuestados.Enabled = chkComparativo.Checked
        End Sub

        ''' <summary>
        ''' Every toggle clears the cost-centre range and all five analytic level ranges, so values
        ''' picked under the other mode are not sent; the cost-centre frame is only usable while
        ''' grouping is on.
        ''' </summary>
        Private Sub fwiAgrupar_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAgrupar.CheckedChanged
            Me.cboCCosteD.Value = DBNull.Value
            Me.cboCCosteH.Value = DBNull.Value

            Me.cboNivel1AnalitD.Value = DBNull.Value
            Me.cboNivel1AnalitH.Value = DBNull.Value
            Me.cboNivel2AnalitD.Value = DBNull.Value
            Me.cboNivel2AnalitH.Value = DBNull.Value
            Me.cboNivel3AnalitD.Value = DBNull.Value
            Me.cboNivel3AnalitH.Value = DBNull.Value
            Me.cboNivel4AnalitD.Value = DBNull.Value
            Me.cboNivel4AnalitH.Value = DBNull.Value
            Me.cboNivel5AnalitD.Value = DBNull.Value
            Me.cboNivel5AnalitH.Value = DBNull.Value

            Me.FraCCoste.Enabled = Me.chkAgrupar.Checked
        End Sub

        Private Sub fwiCCDesde_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advCCDesde.SetPredefinedFilter
            ConstruirFiltroCuentasContables(e.Filter)
        End Sub

        Private Sub fwiCCHasta_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advCCHasta.SetPredefinedFilter
            ConstruirFiltroCuentasContables(e.Filter)
        End Sub

        ''' <summary>
        ''' Shared by both account lookups; the length test uses advCCDesde's MaxLength for both,
        ''' which works because SettingsLongitudCuentas always gives both boxes the same length.
        ''' </summary>
        Private Sub ConstruirFiltroCuentasContables(ByRef objFilter As Cyrinex.Expertis.Engine.Filter)
            If objFilter Is Nothing Then
                objFilter = New Cyrinex.Expertis.Engine.Filter
            End If
            objFilter.Clear()

            If Length(Me.advIdEjercicio.Text) > 0 Then
                objFilter.Add(New StringFilterItem("IDEjercicio", Me.advIdEjercicio.Text))
                ' Lists only accounts whose ID length matches the mayor level; for example, with
                ' rbtMayor3 checked the MaxLength is 3, so only three-character accounts are
                ' offered.
                objFilter.Add(New NumberFilterItem("LEN(IDCContable)", CDbl(advCCDesde.MaxLength)))
            Else
                objFilter.Add(New NoRowsFilterItem)
            End If
        End Sub

        ''' <summary>
        ''' With an ejercicio chosen, the typed account is rewritten by PuntoPorCero using the
        ''' auxiliary digit count of that ejercicio.
        ''' </summary>
        Private Sub fwiCCHasta_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles advCCHasta.Leave

            If Length(Me.advIdEjercicio.Text) > 0 Then
                advCCHasta.Text = ERP.CommonClasses.CommonMembers.PuntoPorCero(advCCHasta.Text, mintDigitosAuxiliar, Me.advIdEjercicio.Text)
            End If

        End Sub

        ''' <summary>
        ''' Same rewrite as the To box; after it, a non-empty From overwrites To each time the box
        ''' is left, so a single account is the default range.
        ''' </summary>
        Private Sub fwiCCDesde_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles advCCDesde.Leave

            If Length(Me.advIdEjercicio.Text) > 0 Then
                advCCDesde.Text = ERP.CommonClasses.CommonMembers.PuntoPorCero(advCCDesde.Text, mintDigitosAuxiliar, Me.advIdEjercicio.Text)
            End If

            If Length(Me.advCCDesde.Text) > 0 Then
                advCCHasta.Text = advCCDesde.Text
            End If

        End Sub
        ''' <summary>
        ''' A non-empty From centre is copied to To, replacing what was there, so one centre is the
        ''' default range.
        ''' </summary>
        Private Sub fwiCGestionDesde_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCentroGestionDesde.Leave
            If Length(Me.cboCentroGestionDesde.Value) > 0 Then
                Me.cboCentroGestionHasta.Value = Me.cboCentroGestionDesde.Value
            End If
        End Sub

        ''' <summary>
        ''' Digits first, since they enable the mayor radios, then the periods that whole-year
        ''' reports print as formulas.
        ''' </summary>
        Private Sub fwiIdEjercicio_SelectionChanged(ByVal sender As Object, ByVal e As Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advIdEjercicio.SelectionChanged
            ObtenerDigitosPresupuestos()
            ObtenerPeriodos()
        End Sub

        ''' <summary>
        ''' A chosen ejercicio replaces mdtCierre with a fresh table; clearing the ejercicio empties
        ''' the existing table instead, so SetReportFormulas then sees zero rows.
        ''' </summary>
        Private Sub ObtenerPeriodos()
            If (Length(Me.advIdEjercicio.Text) > 0) Then
                Dim objFilter As New Engine.Filter

                objFilter.Add(New StringFilterItem("IDEjercicio", Me.advIdEjercicio.Text))
                objFilter.Add(New IsNullFilterItem("FechaDesde", False))

                mdtCierre = New Business.Financiero.Cierre().Filter(objFilter, "Secuencia")

            Else
                If mdtCierre IsNot Nothing Then mdtCierre.Clear()
            End If
        End Sub

        ''' <summary>
        ''' Always ends by returning True; a missing or unknown ejercicio zeroes both digit counts,
        ''' and HabilitarMayores then disables every mayor radio.
        ''' </summary>
        Private Function ObtenerDigitosPresupuestos() As Boolean
            ObtenerDigitosPresupuestos = False

            If (Length(Me.advIdEjercicio.Text) > 0) Then
                Dim dt As DataTable

                dt = New Business.Financiero.EjercicioContable().SelOnPrimaryKey(New Object() {advIdEjercicio.Text})
                If (dt.Rows.Count > 0) Then
                    Me.mintDigitosPresup = CType(dt.Rows(0)("DigitosPresupuestos"), Integer)
                    Me.mintDigitosAuxiliar = CType(dt.Rows(0)("DigitosAuxiliar"), Integer)
                Else
                    Me.mintDigitosPresup = 0
                    Me.mintDigitosAuxiliar = 0
                End If
            Else
                Me.mintDigitosPresup = 0
                Me.mintDigitosAuxiliar = 0
            End If

            HabilitarMayores()

            ObtenerDigitosPresupuestos = True
        End Function

        ''' <summary>
        ''' Maps each number from 1 to 7 to the radio whose Name ends in that digit, so every radio
        ''' name must end in its own digit or CInt fails; the first mintDigitosPresup radios are
        ''' enabled. For example, with 4 digits, Mayor1 to Mayor4 are enabled and Mayor5 to Mayor7
        ''' disabled.
        ''' </summary>
        Private Sub HabilitarMayores()
            Dim objControlVisto As Cyrinex.Expertis.Engine.UI.RadioButton
            Dim lngI As Integer

            For lngI = 1 To 7
                Select Case lngI
                    Case CInt(Strings.Right(rbtMayor1.Name, 1))
                        objControlVisto = Me.rbtMayor1
                    Case CInt(Strings.Right(rbtMayor2.Name, 1))
                        objControlVisto = Me.rbtMayor2
                    Case CInt(Strings.Right(rbtMayor3.Name, 1))
                        objControlVisto = Me.rbtMayor3
                    Case CInt(Strings.Right(rbtMayor4.Name, 1))
                        objControlVisto = Me.rbtMayor4
                    Case CInt(Strings.Right(rbtMayor5.Name, 1))
                        objControlVisto = Me.rbtMayor5
                    Case CInt(Strings.Right(rbtMayor6.Name, 1))
                        objControlVisto = Me.rbtMayor6
                    Case CInt(Strings.Right(rbtMayor7.Name, 1))
                        objControlVisto = Me.rbtMayor7
                End Select

                ' A zero digit count fails the first test, so every radio is disabled in that
                ' case.
                Select Case True
                    Case (Me.mintDigitosPresup <> 0) AndAlso (lngI <= Me.mintDigitosPresup)
                        HabilitarControles(objControlVisto, True)
                    Case Else
                        HabilitarControles(objControlVisto, False)
                End Select
            Next

        End Sub

        ''' <summary>
        ''' TabStop follows Enabled so disabled radios are skipped by the keyboard; disabling any
        ''' radio whose Name is not "FwiMayor1" moves the selection to rbtMayor1, so a level above
        ''' the new digit count is never left checked.
        ''' </summary>
        Private Sub HabilitarControles(ByVal objControl As Cyrinex.Expertis.Engine.UI.RadioButton, ByVal blnHabilitar As Boolean)
            objControl.Enabled = blnHabilitar
            objControl.TabStop = blnHabilitar

            If Not ((blnHabilitar) OrElse (objControl.Name = "FwiMayor1")) Then
                Me.rbtMayor1.Checked = True
            End If

        End Sub

        ''' <summary>
        ''' rbtMayor7 is not in this list; SettingsLongitudCuentas treats it, like having no
        ''' selection, as the auxiliary length.
        ''' </summary>
        Private Sub Mayores_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtMayor6.CheckedChanged, rbtMayor5.CheckedChanged, rbtMayor4.CheckedChanged, rbtMayor3.CheckedChanged, rbtMayor2.CheckedChanged, rbtMayor1.CheckedChanged
            SettingsLongitudCuentas()
        End Sub

        ''' <summary>
        ''' Example: rbtMayor4 checked gives both account boxes a MaxLength of 4; rbtMayor7 or no
        ''' selection gives mintDigitosAuxiliar. Both boxes always get the same value, which the
        ''' account lookup filter relies on.
        ''' </summary>
        Private Sub SettingsLongitudCuentas()
            Dim intLongitud As Integer

            intLongitud = Me.mintDigitosAuxiliar

            If rbtMayor1.Checked Then intLongitud = 1
            If rbtMayor2.Checked Then intLongitud = 2
            If rbtMayor3.Checked Then intLongitud = 3
            If rbtMayor4.Checked Then intLongitud = 4
            If rbtMayor5.Checked Then intLongitud = 5
            If rbtMayor6.Checked Then intLongitud = 6

            Me.advCCDesde.MaxLength = intLongitud
            Me.advCCHasta.MaxLength = intLongitud

        End Sub

        ''' <summary>
        ''' The flag is set before validating and cleared on each error, so Closing keeps the dialog
        ''' open until a report is actually printed or Cancel is pressed.
        ''' </summary>
        Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
            Dim blnError As Boolean = False
            mblnCerrarFormulario = True

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            ' The ejercicio is checked first; the mayor test only runs when one is present, so at
            ' most one message is shown.
            If Length(Me.advIdEjercicio.Text) = 0 Then
                blnError = True
                mblnCerrarFormulario = False

                ExpertisApp.GenerateMessage("Debe introducir el Ejercicio Contable.", _
                                 System.Windows.Forms.MessageBoxButtons.OK, _
                                 System.Windows.Forms.MessageBoxIcon.Exclamation, _
                                 ExpertisApp.Title())

            Else
                If Not (rbtMayor1.Checked OrElse rbtMayor2.Checked OrElse rbtMayor3.Checked OrElse rbtMayor4.Checked OrElse rbtMayor5.Checked OrElse rbtMayor6.Checked OrElse rbtMayor7.Checked) Then
                    blnError = True
                    mblnCerrarFormulario = False

                    ExpertisApp.GenerateMessage("Debe seleccionar un Mayor", _
                                System.Windows.Forms.MessageBoxButtons.OK, _
                                System.Windows.Forms.MessageBoxIcon.Exclamation)
                End If
            End If

            If Not blnError Then
                ' If there is no data, ImprimirInforme does not close the form, so the dialog
                ' stays open with the flag already set.
                ImprimirInforme()
            End If

            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Sub


#End Region

#Region " Métodos privados "

        ''' <summary>
        ''' Picks the report from three inputs: Comparativo, whether a period is chosen, and
        ''' Agrupar. For example, Comparativo on, period 3 and no grouping gives
        ''' rptPresupuestoCompPeriodo.rpt with alias PRCP, while no Comparativo, no period and
        ''' grouping gives rptPresupuestoNoCompAnualAgrup.rpt with alias PRNCAG.
        ''' </summary>
        Private Sub ImprimirInforme()
            Dim strReportName As String
            Dim dtCabecera As DataTable
            Dim dtDetalle As DataTable
            Dim rptPresupuestos As Cyrinex.Expertis.Engine.UI.Report
            Dim strCaption As String
            Dim strDatabaseAlias As String
            Dim blnCancel As Boolean

            'Asignamos el nombre del report en función de los datos del formulario
            If Me.chkComparativo.Checked Then
                If Length(Me.FwiPeriodo.Value) > 0 Then
                    If Me.chkAgrupar.Checked Then
                        strReportName = NOMBRE_PRESUPUESTO_COMPARATIVO_POR_PERIODO_AGRUPADO
                        strCaption = CAPTION_PRESUPUESTO_COMPARATIVO_POR_PERIODO_AGRUPADO
                    Else
                        strReportName = NOMBRE_PRESUPUESTO_COMPARATIVO_POR_PERIODO
                        strCaption = CAPTION_PRESUPUESTO_COMPARATIVO_POR_PERIODO
                    End If
                Else
                    If Me.chkAgrupar.Checked Then
                        strReportName = NOMBRE_PRESUPUESTO_COMPARATIVO_ANUAL_AGRUPADO
                        strCaption = CAPTION_PRESUPUESTO_COMPARATIVO_ANUAL_AGRUPADO
                    Else
                        strReportName = NOMBRE_PRESUPUESTO_COMPARATIVO_ANUAL
                        strCaption = CAPTION_PRESUPUESTO_COMPARATIVO_ANUAL
                    End If
                End If
            Else
                If Length(Me.FwiPeriodo.Value) = 0 Then
                    If Me.chkAgrupar.Checked Then
                        strReportName = NOMBRE_PRESUPUESTO_NO_COMPARATIVO_ANUAL_AGRUPADO
                        strCaption = CAPTION_PRESUPUESTO_NO_COMPARATIVO_ANUAL_AGRUPADO
                    Else
                        strReportName = NOMBRE_PRESUPUESTO_NO_COMPARATIVO_ANUAL
                        strCaption = CAPTION_PRESUPUESTO_NO_COMPARATIVO_ANUAL
                    End If
                Else
                    If Me.chkAgrupar.Checked Then
                        strReportName = NOMBRE_PRESUPUESTO_NO_COMPARATIVO_POR_PERIODO_AGRUPADO
                        strCaption = CAPTION_PRESUPUESTO_NO_COMPARATIVO_POR_PERIODO_AGRUPADO
                    Else
                        strReportName = NOMBRE_PRESUPUESTO_NO_COMPARATIVO_POR_PERIODO
                        strCaption = CAPTION_PRESUPUESTO_NO_COMPARATIVO_POR_PERIODO
                    End If
                End If
            End If

            'Obtenemos con que fuente de datos vamos a trabajar
            strDatabaseAlias = ObtenerDataBaseAliasReport(strReportName)

            'Instanciamos el report y asignamos las formulas
            rptPresupuestos = New Cyrinex.Expertis.Engine.UI.Report(strDatabaseAlias)
            ' Formulas are set before the data is fetched; SetReportFormulas either returns True
            ' or throws, and SetDataSourceReportPresupuestos then sets blnCancel itself.
            blnCancel = Not SetReportFormulas(strReportName, rptPresupuestos.Formulas)

            'Asignamos la fuente de datos del report
            SetDataSourceReportPresupuestos(dtCabecera, dtDetalle, blnCancel)

            'Imprimimos el report
            If Not blnCancel Then
                ' The header table feeds the subreport named SubRptPresupuestoCabecera and the
                ' detail table feeds the main report; closing afterwards succeeds because Accept
                ' left the flag set.
                rptPresupuestos.Subreports.Item("SubRptPresupuestoCabecera").DataSource = dtCabecera
                rptPresupuestos.Caption = strCaption
                rptPresupuestos.DataSource = dtDetalle
                ExpertisApp.OpenReport(rptPresupuestos)
                Me.Close()
            End If
        End Sub

        ''' <summary>
        ''' Only the eight name constants are handled; any other name leaves the function's default,
        ''' Nothing, as the result.
        ''' </summary>
        Private Function ObtenerDataBaseAliasReport(ByVal strReportName As String) As String
            Select Case strReportName
                Case NOMBRE_PRESUPUESTO_COMPARATIVO_POR_PERIODO_AGRUPADO
                    ObtenerDataBaseAliasReport = DATABASEALIAS_PRESUPUESTO_COMPARATIVO_POR_PERIODO_AGRUPADO
                Case NOMBRE_PRESUPUESTO_COMPARATIVO_POR_PERIODO
                    ObtenerDataBaseAliasReport = DATABASEALIAS_PRESUPUESTO_COMPARATIVO_POR_PERIODO
                Case NOMBRE_PRESUPUESTO_COMPARATIVO_ANUAL_AGRUPADO
                    ObtenerDataBaseAliasReport = DATABASEALIAS_PRESUPUESTO_COMPARATIVO_ANUAL_AGRUPADO
                Case NOMBRE_PRESUPUESTO_COMPARATIVO_ANUAL
                    ObtenerDataBaseAliasReport = DATABASEALIAS_PRESUPUESTO_COMPARATIVO_ANUAL
                Case NOMBRE_PRESUPUESTO_NO_COMPARATIVO_POR_PERIODO_AGRUPADO
                    ObtenerDataBaseAliasReport = DATABASEALIAS_PRESUPUESTO_NO_COMPARATIVO_POR_PERIODO_AGRUPADO
                Case NOMBRE_PRESUPUESTO_NO_COMPARATIVO_POR_PERIODO
                    ObtenerDataBaseAliasReport = DATABASEALIAS_PRESUPUESTO_NO_COMPARATIVO_POR_PERIODO
                Case NOMBRE_PRESUPUESTO_NO_COMPARATIVO_ANUAL_AGRUPADO
                    ObtenerDataBaseAliasReport = DATABASEALIAS_PRESUPUESTO_NO_COMPARATIVO_ANUAL_AGRUPADO
                Case NOMBRE_PRESUPUESTO_NO_COMPARATIVO_ANUAL
                    ObtenerDataBaseAliasReport = DATABASEALIAS_PRESUPUESTO_NO_COMPARATIVO_ANUAL
            End Select
        End Function

        ''' <summary>
        ''' Builds the parameter object for the data task from the form; the period value goes
        ''' through Nz with -1, and every range field is set only when its control is non-empty, so
        ''' blank ends keep the object's own defaults.
        ''' </summary>
        Private Function SetReportParams() As Cyrinex.Expertis.Business.Financiero.PresupuestoAnaliticoCont.DataGetPresupuestosReports
            'Instancimos la clase donde seteamos los parámetros que paramos al report
            Dim reportParams As Cyrinex.Expertis.Business.Financiero.PresupuestoAnaliticoCont.DataGetPresupuestosReports
            reportParams = New Cyrinex.Expertis.Business.Financiero.PresupuestoAnaliticoCont.DataGetPresupuestosReports(Me.advIdEjercicio.Text, _
                                                                                                                          Nothing, _
                                                                                                                          rbtCContable.Checked, _
                                                                                                                          rbtAgrupacion.Checked, _
                                                                                                                          rbtMayor1.Checked, _
                                                                                                                          rbtMayor2.Checked, _
                                                                                                                          rbtMayor3.Checked, _
                                                                                                                          rbtMayor4.Checked, _
                                                                                                                          rbtMayor5.Checked, _
                                                                                                                          rbtMayor6.Checked, _
                                                                                                                          rbtMayor7.Checked, _
                                                                                                                          Nz(Me.FwiPeriodo.Value, -1))
            ' The range type decides what is sent: account radio gives accounts only, grouping
            ' radio gives groupings only, and neither checked gives both ranges.
            If Me.rbtCContable.Checked Then
                If Length(Me.advCCDesde.Text) > 0 Then reportParams.CContableDesde = Me.advCCDesde.Text
                If Length(Me.advCCHasta.Text) > 0 Then reportParams.CContableHasta = Me.advCCHasta.Text
            ElseIf Me.rbtAgrupacion.Checked Then
                If Length(Me.advIDAgrupacionDesde.Text) > 0 Then reportParams.IDAgrupacionDesde = Me.advIDAgrupacionDesde.Text
                If Length(Me.advIDAgrupacionHasta.Text) > 0 Then reportParams.IDAgrupacionHasta = Me.advIDAgrupacionHasta.Text
            Else
                If Length(Me.advCCDesde.Text) > 0 Then reportParams.CContableDesde = Me.advCCDesde.Text
                If Length(Me.advCCHasta.Text) > 0 Then reportParams.CContableHasta = Me.advCCHasta.Text
                If Length(Me.advIDAgrupacionDesde.Text) > 0 Then reportParams.IDAgrupacionDesde = Me.advIDAgrupacionDesde.Text
                If Length(Me.advIDAgrupacionHasta.Text) > 0 Then reportParams.IDAgrupacionHasta = Me.advIDAgrupacionHasta.Text
            End If
            If Length(Me.cboCCosteD.Value) > 0 Then reportParams.CCosteDesde = CStr(Me.cboCCosteD.Value)
            If Length(Me.cboCCosteH.Value) > 0 Then reportParams.CCosteHasta = CStr(Me.cboCCosteH.Value)
            'niveles de analítica
            If Length(Me.cboNivel1AnalitD.Value) > 0 Then reportParams.NivelAnalitica1Desde = CStr(Me.cboNivel1AnalitD.Value)
            If Length(Me.cboNivel1AnalitH.Value) > 0 Then reportParams.NivelAnalitica1Hasta = CStr(Me.cboNivel1AnalitH.Value)
            If Length(Me.cboNivel2AnalitD.Value) > 0 Then reportParams.NivelAnalitica2Desde = CStr(Me.cboNivel2AnalitD.Value)
            If Length(Me.cboNivel2AnalitH.Value) > 0 Then reportParams.NivelAnalitica2Hasta = CStr(Me.cboNivel2AnalitH.Value)
            If Length(Me.cboNivel3AnalitD.Value) > 0 Then reportParams.NivelAnalitica3Desde = CStr(Me.cboNivel3AnalitD.Value)
            If Length(Me.cboNivel3AnalitH.Value) > 0 Then reportParams.NivelAnalitica3Hasta = CStr(Me.cboNivel3AnalitH.Value)
            If Length(Me.cboNivel4AnalitD.Value) > 0 Then reportParams.NivelAnalitica4Desde = CStr(Me.cboNivel4AnalitD.Value)
            If Length(Me.cboNivel4AnalitH.Value) > 0 Then reportParams.NivelAnalitica4Hasta = CStr(Me.cboNivel4AnalitH.Value)
            If Length(Me.cboNivel5AnalitD.Value) > 0 Then reportParams.NivelAnalitica5Desde = CStr(Me.cboNivel5AnalitD.Value)
            If Length(Me.cboNivel5AnalitH.Value) > 0 Then reportParams.NivelAnalitica5Hasta = CStr(Me.cboNivel5AnalitH.Value)
            If Length(Me.cboCentroGestionDesde.Value) > 0 Then reportParams.CGestionDesde = CStr(Me.cboCentroGestionDesde.Value)
            If Length(Me.cboCentroGestionHasta.Value) > 0 Then reportParams.CGestionHasta = CStr(Me.cboCentroGestionHasta.Value)
            ' These three flags are always sent, unlike the ranges, so they reflect the check
            ' boxes even when unchecked.
            reportParams.AgruparPorCCoste = Me.chkAgrupar.Checked
            reportParams.Comparativo = Me.chkComparativo.Checked
            reportParams.SoloPresupuestados = Me.chkSoloPresupuestados.Checked

            SetReportParams = reportParams
        End Function

        ''' <summary>
        ''' Runs DataSourceReportsPresupuestos as a task with the parameters from SetReportParams
        ''' and hands back the header and detail tables through ByRef arguments.
        ''' </summary>
        Private Sub SetDataSourceReportPresupuestos(ByRef dtCabecera As DataTable, _
                                                    ByRef dtDetalle As DataTable, _
                                                    ByRef blnCancel As Boolean)

            'Obtenemos los datos que se van a utilizar para generar el report de presupuestos
            Dim objData As DataSet

            objData = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Financiero.PresupuestoAnaliticoCont.DataGetPresupuestosReports, DataSet) _
                        (AddressOf Cyrinex.Expertis.Business.Financiero.PresupuestoAnaliticoCont.DataSourceReportsPresupuestos, _
                        SetReportParams())

            ' blnCancel is reset here, so only an empty detail table, checked below, cancels
            ' printing.
            blnCancel = False

            If Not objData Is Nothing AndAlso objData.Tables.Count > 0 Then
                'Seteamos la fuente de datos del report
                dtCabecera = objData.Tables("Cabecera").Copy()
                dtDetalle = objData.Tables("DetalleReport").Copy()

                If dtDetalle Is Nothing OrElse dtDetalle.Rows.Count = 0 Then
                    'Asignamos que cancele la impresión del report
                    blnCancel = True
                    ExpertisApp.GenerateMessage("No hay datos para mostrar. Cancelar la impresión")
                End If
            End If
        End Sub

        ''' <summary>
        ''' Fills the period, period count and currency decimal formulas the chosen report expects;
        ''' it depends on mdtCierre having been loaded by an ejercicio selection.
        ''' </summary>
        Private Function SetReportFormulas(ByVal strReportName As String, _
                                           ByVal objFormulas As Expertis.Engine.ReportDesignObjects.Formulas) As Boolean
            Dim intDecimalesMoneda As Integer
            Dim dtMoneda As DataTable
            Dim strNombreFormula As String
            Dim strNameReportFormula As String
            Dim drCierre As DataRow
            Dim intNumPeriodos As Integer

            SetReportFormulas = False

            If Length(Me.FwiPeriodo.Value) > 0 Then
                ' Of the single-period reports, only the non-comparative ones get Periodo1; for
                ' period 5 its text becomes "Periodo 5". The comparative period reports get no
                ' period formula here.
                If Not (strReportName = NOMBRE_PRESUPUESTO_COMPARATIVO_POR_PERIODO OrElse strReportName = NOMBRE_PRESUPUESTO_COMPARATIVO_POR_PERIODO_AGRUPADO) Then
                    objFormulas.Item("Periodo1").Text = "Periodo " & Me.FwiPeriodo.Value
                End If
            Else
                ' Whole-year reports get one formula per closing period, plus NumPeriodos with the
                ' row count, which stays 0 when no periods are loaded.
                If Me.mdtCierre IsNot Nothing AndAlso Me.mdtCierre.Rows.Count > 0 Then
                    intNumPeriodos = Me.mdtCierre.Rows.Count
                    For Each drCierre In Me.mdtCierre.Rows
                        ' Trim drops the trailing space, so the formula name has no space while
                        ' the shown text keeps it; IDMesCierre 3 sets formula Periodo3 to "Periodo
                        ' 3".
                        strNombreFormula = Trim("Periodo ") & drCierre("IDMesCierre") & String.Empty
                        strNameReportFormula = "Periodo " & drCierre("IDMesCierre") & String.Empty

                        objFormulas.Item(strNombreFormula).Text = strNameReportFormula
                    Next
                End If

                objFormulas.Item("NumPeriodos").Text = intNumPeriodos
            End If

            'obtenemos los decimales de impresión de la moneda
            dtMoneda = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Business.General.Moneda.ObtenerMonedaA, New Object())

            ' Printing decimals come from the first row of the currency lookup; with no row
            ' NDecimalesA is set to 0.
            If Not dtMoneda Is Nothing AndAlso dtMoneda.Rows.Count > 0 Then
                intDecimalesMoneda = dtMoneda.Rows(0)("NDecimalesImp")
            End If
            objFormulas.Item("NDecimalesA").Text = intDecimalesMoneda

            SetReportFormulas = True
        End Function

        ''' <summary>
        ''' Setting the flag lets Closing accept the close and clear the loaded periods.
        ''' </summary>
        Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
            mblnCerrarFormulario = True
            Me.Close()
        End Sub

        ''' <summary>
        ''' Binds each analytic level combo pair, up to the configured count and at most five, to
        ''' the CentroCosteAnalitica rows filtered on that level's IDAnalitica column; for example,
        ''' a count of 3 fills levels 1 to 3 and leaves 4 and 5 unbound.
        ''' </summary>
        Private Sub SettingNivelesAnalitica()
            Dim dt As DataTable
            Dim filter As Cyrinex.Expertis.Engine.Filter
            Dim dt2 As DataTable
            Dim filter2 As Cyrinex.Expertis.Engine.Filter
            Dim dt3 As DataTable
            Dim filter3 As Cyrinex.Expertis.Engine.Filter
            Dim dt4 As DataTable
            Dim filter4 As Cyrinex.Expertis.Engine.Filter
            Dim dt5 As DataTable
            Dim filter5 As Cyrinex.Expertis.Engine.Filter

            mNumNivelesAnalitica = CType(New Business.General.Parametro().NivelesDeAnalitica, Integer)

            If (mNumNivelesAnalitica >= 1) Then

                filter = New Expertis.Engine.Filter
                filter.Add(New Expertis.Engine.IsNullFilterItem("IDAnalitica1", False))
                ' The From and To combos of each level share one DataTable.
                dt = New Business.Financiero.CentroCosteAnalitica().Filter(filter, Nothing, Nothing)

                Me.cboNivel1AnalitD.DataSource = dt
                Me.cboNivel1AnalitH.DataSource = dt

            End If


            If (mNumNivelesAnalitica >= 2) Then

                filter2 = New Expertis.Engine.Filter
                filter2.Add(New Expertis.Engine.IsNullFilterItem("IDAnalitica2", False))
                dt2 = New Business.Financiero.CentroCosteAnalitica().Filter(filter2, Nothing, Nothing)

                Me.cboNivel2AnalitD.DataSource = dt2
                Me.cboNivel2AnalitH.DataSource = dt2
            End If


            If (mNumNivelesAnalitica >= 3) Then

                filter3 = New Expertis.Engine.Filter
                filter3.Add(New Expertis.Engine.IsNullFilterItem("IDAnalitica3", False))
                dt3 = New Business.Financiero.CentroCosteAnalitica().Filter(filter3, Nothing, Nothing)

                Me.cboNivel3AnalitD.DataSource = dt3
                Me.cboNivel3AnalitH.DataSource = dt3
            End If


            If (mNumNivelesAnalitica >= 4) Then

                filter4 = New Expertis.Engine.Filter
                filter4.Add(New Expertis.Engine.IsNullFilterItem("IDAnalitica4", False))
                dt4 = New Business.Financiero.CentroCosteAnalitica().Filter(filter4, Nothing, Nothing)

                Me.cboNivel4AnalitD.DataSource = dt4
                Me.cboNivel4AnalitH.DataSource = dt4
            End If


            If (mNumNivelesAnalitica >= 5) Then

                filter5 = New Expertis.Engine.Filter
                filter5.Add(New Expertis.Engine.IsNullFilterItem("IDAnalitica5", False))
                dt5 = New Business.Financiero.CentroCosteAnalitica().Filter(filter5, Nothing, Nothing)

                Me.cboNivel5AnalitD.DataSource = dt5
                Me.cboNivel5AnalitH.DataSource = dt5
            End If


            HabilitarControlesNivelAnalitica()

        End Sub

        ''' <summary>
        ''' Cost centre and analytic levels exclude each other: any cost-centre value clears every
        ''' level range and disables all five frames, and with both cost-centre combos empty the
        ''' frames are enabled up to the configured count.
        ''' </summary>
        Private Sub HabilitarControlesNivelAnalitica()

            If Length(Me.cboCCosteD.Value) = 0 AndAlso Length(Me.cboCCosteH.Value) = 0 Then
                Me.FraNivelAnalit1.Enabled = (mNumNivelesAnalitica >= 1)
                Me.FraNivelAnalit2.Enabled = (mNumNivelesAnalitica >= 2)
                Me.FraNivelAnalit3.Enabled = (mNumNivelesAnalitica >= 3)
                Me.FraNivelAnalit4.Enabled = (mNumNivelesAnalitica >= 4)
                ' Level 5 uses equality, so its frame is enabled only when the count is exactly 5.
                Me.FraNivelAnalit5.Enabled = (mNumNivelesAnalitica = 5)
            Else
                Me.cboNivel1AnalitD.Value = DBNull.Value
                Me.cboNivel1AnalitH.Value = DBNull.Value
                Me.cboNivel2AnalitD.Value = DBNull.Value
                Me.cboNivel2AnalitH.Value = DBNull.Value
                Me.cboNivel3AnalitD.Value = DBNull.Value
                Me.cboNivel3AnalitH.Value = DBNull.Value
                Me.cboNivel4AnalitD.Value = DBNull.Value
                Me.cboNivel4AnalitH.Value = DBNull.Value
                Me.cboNivel5AnalitD.Value = DBNull.Value
                Me.cboNivel5AnalitH.Value = DBNull.Value

                Me.FraNivelAnalit1.Enabled = False
                Me.FraNivelAnalit2.Enabled = False
                Me.FraNivelAnalit3.Enabled = False
                Me.FraNivelAnalit4.Enabled = False
                Me.FraNivelAnalit5.Enabled = False
            End If
        End Sub

        ''' <summary>
        ''' The enabling logic runs first, then a non-empty From centre is copied to To so a single
        ''' centre is the default range.
        ''' </summary>
        Private Sub cboCCosteD_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCCosteD.ValueChanged
            HabilitarControlesNivelAnalitica()

            If Length(Me.cboCCosteD.Value) > 0 Then
                Me.cboCCosteH.Value = Me.cboCCosteD.Value
            End If
        End Sub

        ''' <summary>
        ''' Clearing or setting the To centre also switches the analytic level frames.
        ''' </summary>
        Private Sub cboCCosteH_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCCosteH.ValueChanged
            HabilitarControlesNivelAnalitica()
        End Sub
#End Region

    End Class

End Namespace
