' Collects the filters for a trial balance report and, on print, packs them into a Hashtable that
' clsReports turns into report data and formulas. The filters cover the account range, ledger
' levels and groups, the month or date range, the project range, analytic levels and currency. The
' caller sets EjercicioActual before the form loads, because Load reads that exercise to enable
' ledger levels, cap account length and, under multiple accounting, find the paired tax or NIIF
' exercise. After the form closes, the caller reads Cancelar, DataSourceReport, FormulasReport and
' the exercise flags. Option Compare Text makes every string range check below a text comparison
' that ignores case.
Option Compare Text

#Region " Imports "

Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BE
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.ReportDesignObjects
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Consolidacion
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.UI.WinControls


#End Region

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable


    Partial Public Class frmBalanceSumasSaldos
        Inherits Engine.UI.FormBase


        ''' <summary>
        ''' Write-only, so callers must set it. The value scopes account and month lookups, selects
        ''' the exercise row read in Load and is sent as the EjercicioActual report parameter.
        ''' </summary>
        Public WriteOnly Property EjercicioActual() As String
            Set(ByVal Value As String)
                mstrEjercicioActual = Value
            End Set
        End Property

        ''' <summary>
        ''' Holds the paired exercise found in Load: the tax exercise named by a NIIF one, or the
        ''' first open NIIF exercise that points at a tax one. It is not assigned when multiple
        ''' accounting is off or no pair exists.
        ''' </summary>
        Public ReadOnly Property EjercicioNIIFTrib() As String
            Get
                Return mstrEjercicioNIIFTrib
            End Get
        End Property

        ''' <summary>
        ''' True when the user cancels, a required field is missing, the report call returns False
        ''' or printing throws. The caller should check it before using DataSourceReport.
        ''' </summary>
        Public ReadOnly Property Cancelar() As Boolean
            Get
                Return Me.mblnCancelar
            End Get
        End Property

        ''' <summary>
        ''' Set to True only in cmbImprimir_Click, and only when the paired exercise was actually
        ''' sent as the EjercicioTributario parameter.
        ''' </summary>
        Public ReadOnly Property EjercicioTributario() As Boolean
            Get
                Return mblnEjercicioTributario
            End Get
        End Property

        ''' <summary>
        ''' Set in Load: True when the current exercise carries an IDEjercicioTributario link, False
        ''' when the current exercise is itself the tax one.
        ''' </summary>
        Public ReadOnly Property ConEjercicioTributario() As Boolean
            Get
                Return mblnConEjercicioTributario
            End Get
        End Property

        ''' <summary>
        ''' Passed both inside the Formulas parameter and as its own argument to
        ''' RecuperarInformacionReport, so a caller may preset formulas before printing.
        ''' </summary>
        Public Property FormulasReport() As Formulas
            Get
                Return mobjcFormulasReport
            End Get
            Set(ByVal value As Formulas)
                mobjcFormulasReport = value
            End Set
        End Property

        ''' <summary>
        ''' Set to Nothing whenever a required-field check stops printing; otherwise it is whatever
        ''' RecuperarInformacionReport leaves in mdtReport.
        ''' </summary>
        Public ReadOnly Property DataSourceReport() As DataTable
            Get
                Return mdtReport
            End Get
        End Property
#Region "Balance comparativo con Apertura"
        ''' <summary>
        ''' Para preparar el filtro del informe del Balance Sumas Saldos con apertura
        ''' </summary>
        ''' <remarks></remarks>
        Public Property ComparativaApertura() As Boolean
            Get
                Return mComparativaApertura
            End Get
            Set(ByVal value As Boolean)
                mComparativaApertura = value
                ' Only True changes the layout: date mode is unchecked and hidden, Mes desde
                ' becomes read-only and the monthly-balance option is hidden. Setting False
                ' afterwards restores none of these. Load forces Mes desde to 1 only if the flag
                ' is already set when it runs.
                If mComparativaApertura = True Then
                    Me.rbtFechas.Checked = False
                    Me.rbtFechas.Visible = False
                    fwiMesDesde.ReadOnly = True
                    fwiBalanceMes.Visible = False
                End If
            End Set
        End Property

#End Region

#Region "Métodos Redefinidos"

#Region " Cuentas Contables "

        ''' <summary>
        ''' Both account lookups share one filter, so the Desde and Hasta lists offer the same
        ''' accounts.
        ''' </summary>
        Protected Overridable Sub fwiCuentaHasta_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles fwiCuentaHasta.SetPredefinedFilter
            FiltroCuentas(e.Filter)
        End Sub

        Protected Overridable Sub fwiCuentaDesde_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles fwiCuentaDesde.SetPredefinedFilter
            FiltroCuentas(e.Filter)
        End Sub

        ''' <summary>
        ''' The incoming filter is cleared first, so any predefined conditions are replaced by the
        ''' single exercise condition.
        ''' </summary>
        Protected Overridable Sub FiltroCuentas(ByRef objFilter As Engine.Filter)
            objFilter.Clear()
            objFilter.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, mstrEjercicioActual))
        End Sub

        Protected Overridable Sub fwiCuentaDesde_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles fwiCuentaDesde.Validated
            ' The account is expanded with the exercise's digit count before being copied.
            Me.fwiCuentaDesde.Text = CommonMembers.PuntoPorCero(Me.fwiCuentaDesde.Text, Me.fwiCuentaDesde.MaxLength, mstrEjercicioActual)
            ' The copy overwrites whatever Hasta held, so entering Desde resets the range to a
            ' single account. Desde has no Validating handler, so the order check runs only when
            ' Hasta is validated.
            If Len(fwiCuentaDesde.Text) > 0 Then
                Me.fwiCuentaHasta.Text = Me.fwiCuentaDesde.Text
            End If
        End Sub

        ''' <summary>
        ''' Cancelling keeps focus in Hasta until the range is in order or one end is emptied.
        ''' </summary>
        Protected Overridable Sub fwiCuentaHasta_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles fwiCuentaHasta.Validating
            e.Cancel = Not Me.ValidarCuentas(Me.fwiCuentaDesde.Text, Me.fwiCuentaHasta.Text)
        End Sub

        ''' <summary>
        ''' Returns True when either end is empty, so open-ended ranges pass and only a filled pair
        ''' can be rejected.
        ''' </summary>
        Protected Overridable Function ValidarCuentas(ByVal strCuentaDesde As String, ByVal strCuentaHasta As String) As Boolean

            ValidarCuentas = True
            Dim blnDatosCompletos As Boolean
            If ((Len(strCuentaDesde) > 0) AndAlso (Len(strCuentaHasta) > 0)) Then blnDatosCompletos = True
            If blnDatosCompletos Then
                ' Under Option Compare Text this compares character by character, not numerically:
                ' Desde "572" against Hasta "4300" is rejected because '5' sorts after '4', even
                ' though 572 is shorter.
                If strCuentaDesde > strCuentaHasta Then
                    ValidarCuentas = False
                    ExpertisApp.GenerateMessage("La Cuenta Desde debe ser menor que la Cuenta Hasta.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        End Function

        ''' <summary>
        ''' Runs after Hasta's Validating, so the order check above sees Hasta as typed, before this
        ''' expansion.
        ''' </summary>
        Protected Overridable Sub fwiCuentaHasta_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles fwiCuentaHasta.Validated
            Me.fwiCuentaHasta.Text = CommonMembers.PuntoPorCero(Me.fwiCuentaHasta.Text, Me.fwiCuentaHasta.MaxLength, mstrEjercicioActual)
        End Sub

#End Region

#Region " Obras "

        ''' <summary>
        ''' Validated follows a successful Validating, so Desde was compared with the Hasta value
        ''' held before this copy.
        ''' </summary>
        Protected Overridable Sub FwiIDObraDesde_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles FwiIDObraDesde.Validated
            If Len(FwiIDObraDesde.Value) > 0 Then
                FwiIDObraHasta.Value = FwiIDObraDesde.Value
            End If
        End Sub

        ''' <summary>
        ''' Both project boxes run the same check, so the order is enforced whichever end the user
        ''' leaves last. A Value of Nothing becomes a Nothing string, whose Len is 0, so that end
        ''' passes.
        ''' </summary>
        Protected Overridable Sub FwiIDObraDesde_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles FwiIDObraDesde.Validating
            e.Cancel = Not Me.ValidarObras(CType(FwiIDObraDesde.Value, String), CType(FwiIDObraHasta.Value, String))
        End Sub

        Protected Overridable Sub FwiIDObraHasta_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles FwiIDObraHasta.Validating
            e.Cancel = Not Me.ValidarObras(CType(FwiIDObraDesde.Value, String), CType(FwiIDObraHasta.Value, String))
        End Sub

        Protected Overridable Function ValidarObras(ByVal strIDObraDesde As String, ByVal strIDObraHasta As String) As Boolean

            ValidarObras = True
            Dim blnDatosCompletos As Boolean
            If ((Len(strIDObraDesde) > 0) AndAlso (Len(strIDObraHasta) > 0)) Then _
                blnDatosCompletos = True
            If blnDatosCompletos Then
                ' Text order, not numeric: Desde "OB10" with Hasta "OB9" passes because '1' sorts
                ' before '9'. Under Option Compare Text, "ob1" and "OB1" compare equal.
                If strIDObraDesde > strIDObraHasta Then
                    ValidarObras = False
                    ExpertisApp.GenerateMessage("Obra Desde ha de ser menor que Obra Hasta.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        End Function

#End Region

#Region " Mes "

        ''' <summary>
        ''' Month lookups are restricted like accounts, to the months of the current exercise.
        ''' </summary>
        Protected Overridable Sub fwiMesHasta_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles fwiMesHasta.SetPredefinedFilter
            FiltroMesCierre(e.Filter)
        End Sub

        Protected Overridable Sub fwiMesDesde_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles fwiMesDesde.SetPredefinedFilter
            FiltroMesCierre(e.Filter)
        End Sub

        Protected Overridable Sub FiltroMesCierre(ByRef objFilter As Engine.Filter)
            objFilter.Clear()
            objFilter.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, mstrEjercicioActual))
        End Sub

        ''' <summary>
        ''' Same single-value shortcut as the account and project ranges: choosing Mes desde
        ''' overwrites Mes hasta.
        ''' </summary>
        Protected Overridable Sub fwiMesDesde_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles fwiMesDesde.Validated
            If Len(fwiMesDesde.Value) > 0 Then
                fwiMesHasta.Value = fwiMesDesde.Value
            End If
        End Sub

        ''' <summary>
        ''' Only a pair of filled months is checked; with either side empty the handler leaves
        ''' e.Cancel untouched. Both Values are passed into Integer parameters.
        ''' </summary>
        Protected Overridable Sub fwiMesDesde_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles fwiMesDesde.Validating
            If Length(Me.fwiMesDesde.Value) > 0 AndAlso Length(Me.fwiMesHasta.Value) > 0 Then
                e.Cancel = Not Me.ValidarMes(Me.fwiMesDesde.Value, Me.fwiMesHasta.Value)
            End If
        End Sub

        Protected Overridable Sub fwiMesHasta_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles fwiMesHasta.Validating
            If Length(Me.fwiMesDesde.Value) > 0 AndAlso Length(Me.fwiMesHasta.Value) > 0 Then
                e.Cancel = Not Me.ValidarMes(Me.fwiMesDesde.Value, Me.fwiMesHasta.Value)
            End If
        End Sub

        ''' <summary>
        ''' Returns True for every pair, so the two month handlers never cancel. A derived form can
        ''' override it to add an order rule.
        ''' </summary>
        Protected Overridable Function ValidarMes(ByVal intMesDesde As Integer, ByVal intMesHasta As Integer) As Boolean

            ValidarMes = True
        End Function

#End Region

#End Region

#Region " Form Utilities "

        ''' <summary>
        ''' Defaults are set before the exercise is read, so a failed lookup still leaves them in
        ''' place. All nine groups start on, ledger levels off, and auxiliary accounts, currency A,
        ''' entry date, code order, cumulative balance and month mode on.
        ''' </summary>
        Protected Overridable Sub fwiBalances_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

            ' Skipped in the designer, so it never reaches the exercise and parameter lookups
            ' below.
            If Not Me.DesignMode Then

                Try

                    fwiGrupo1.Checked = True
                    fwiGrupo2.Checked = True
                    fwiGrupo3.Checked = True
                    fwiGrupo4.Checked = True
                    fwiGrupo5.Checked = True
                    fwiGrupo6.Checked = True
                    fwiGrupo7.Checked = True
                    fwiGrupo8.Checked = True
                    fwiGrupo9.Checked = True

                    ' Each ledger level starts disabled and is enabled only if the exercise row
                    ' flags it, so an exercise with no row leaves all six off.
                    fwiMayor1.Enabled = False
                    fwiMayor2.Enabled = False
                    fwiMayor3.Enabled = False
                    fwiMayor4.Enabled = False
                    fwiMayor5.Enabled = False
                    fwiMayor6.Enabled = False
                    fwiMes.Checked = True

                    fwiAuxiliares.Checked = True

                    fwiMonedaA.Checked = True
                    fwiMonedaB.Checked = False

                    fwiFechaApunte.Checked = True
                    fwiOrdenarCodigo.Checked = True
                    fwiBalanceAcumulado.Checked = True

                    ' If this changes the check state, rbtMesPeriodo_CheckedChanged shows the
                    ' month panel and hides the date panel.
                    rbtMesPeriodo.Checked = True

                    Dim dtEjercicio As DataTable = New EjercicioContable().SelOnPrimaryKey(mstrEjercicioActual)
                    If dtEjercicio.Rows.Count > 0 Then
                        Dim dr As DataRow = dtEjercicio.Rows(0)

                        ' The auxiliary digit count is also sent as the DigitosAuxiliar report
                        ' parameter.
                        mintDigitosAuxiliar = CType(dr("DigitosAuxiliar"), Integer)

                        If CType(dr("DigitosMayor1"), Boolean) = True Then
                            fwiMayor1.Enabled = True
                        End If
                        If CType(dr("DigitosMayor2"), Boolean) = True Then
                            fwiMayor2.Enabled = True
                        End If
                        If CType(dr("DigitosMayor3"), Boolean) = True Then
                            fwiMayor3.Enabled = True
                        End If
                        If CType(dr("DigitosMayor4"), Boolean) = True Then
                            fwiMayor4.Enabled = True
                        End If
                        If CType(dr("DigitosMayor5"), Boolean) = True Then
                            fwiMayor5.Enabled = True
                        End If
                        If CType(dr("DigitosMayor6"), Boolean) = True Then
                            fwiMayor6.Enabled = True
                        End If
                    End If

                    ' A count of 0 leaves the designer's MaxLength in place. Either way, MaxLength
                    ' is the length handed to PuntoPorCero when an account box is validated.
                    If mintDigitosAuxiliar <> 0 Then
                        Me.fwiCuentaDesde.MaxLength = mintDigitosAuxiliar
                        Me.fwiCuentaHasta.MaxLength = mintDigitosAuxiliar
                    End If

                    ' Dobles contabilidades
                    Dim objParametro As New Parametro()
                    ' Multiple accounting decides whether the NIIF/tax option is shown at all.
                    ' When it is off, cmbImprimir_Click never sends EjercicioTributario.
                    MyBlnDobleCont = objParametro.ContabilidadMultiple()
                    If MyBlnDobleCont Then
                        fraEjercicioNIIF.Visible = True
                        'comprobamos que ejercicio actual tiene el ejercicio tributario
                        Dim dtEjercicio2 As DataTable = New EjercicioContable().SelOnPrimaryKey(mstrEjercicioActual)
                        ' There are two cases. A NIIF exercise names its tax exercise directly,
                        ' while a tax exercise has to be found from the NIIF side. An exercise
                        ' that is neither leaves the checkbox text and the pair fields untouched.
                        If dtEjercicio2.Rows.Count > 0 Then
                            'viene de un ejerc actual NIIF
                            If Length(dtEjercicio2.Rows(0).Item("IDEjercicioTributario")) > 0 Then
                                ChkEjercicioNIIF.Text = "Ver con Ejercicio Tributario"
                                mstrEjercicioNIIFTrib = dtEjercicio2.Rows(0).Item("IDEjercicioTributario")
                                mblnConEjercicioTributario = True
                            ElseIf CBool(dtEjercicio2.Rows(0).Item("EjercicioTributario")) = True Then

                                'viene de un ejerc actual Tributario
                                ChkEjercicioNIIF.Text = "Ver con Ejercicio NIIF"

                                ' Looks for still-open exercises whose tax link is the current
                                ' one. Only the first row is used when several match, and no match
                                ' leaves mstrEjercicioNIIFTrib unassigned.
                                Dim f As New Filter
                                f.Add("IDEjercicioTributario", FilterOperator.Equal, mstrEjercicioActual)
                                f.Add("EjercicioCerrado", FilterOperator.Equal, False)
                                Dim dtEjercicioNIFF As DataTable = New EjercicioContable().Filter(f, Nothing, Nothing)
                                If dtEjercicioNIFF.Rows.Count > 0 Then mstrEjercicioNIIFTrib = dtEjercicioNIFF.Rows(0).Item("IDEjercicio")
                                mblnConEjercicioTributario = False
                            End If
                        End If
                    Else
                        fraEjercicioNIIF.Visible = False
                    End If


                    'En caso de que vayamos a hacer una balance de comparativa apertura, no podrá ver por fechas
                    If ComparativaApertura = True Then
                        ' Opening comparisons start at month 1. Because the ComparativaApertura
                        ' setter made Mes desde read-only, the user can only choose Mes hasta.
                        fwiMesDesde.Value = 1
                    End If

                Catch ex As Exception
                    ' Any failure above stops the rest of the setup, but the analytic level setup
                    ' after the Try still runs.
                    ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

                'gestión de los niveles analíticos
                SettingNivelesAnalitica()

            End If

        End Sub

        ''' <summary>
        ''' Checks required fields, builds the parameter table, picks the report alias and asks
        ''' clsReports for the data. The form closes after the call, and the caller reads the
        ''' outcome through the properties.
        ''' </summary>
        Protected Overridable Sub cmbImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbImprimir.Click

            Dim htbParametros As Hashtable
            Dim f As Filter
            Dim objReports As clsReports

            Try

                ' At least one ledger level or auxiliary accounts must be chosen. Each failed
                ' check here and below sets Cancelar and clears the data but leaves the form open.
                If Not (fwiMayor1.Checked OrElse fwiMayor2.Checked OrElse fwiMayor3.Checked OrElse fwiMayor4.Checked OrElse fwiMayor5.Checked OrElse fwiMayor6.Checked OrElse fwiAuxiliares.Checked) Then
                    ExpertisApp.GenerateMessage("Los campos Dígitos y Cuentas Auxiliares son obligatorios.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    mblnCancelar = True
                    mdtReport = Nothing
                    Exit Sub
                End If

                ' Month mode needs both months; date mode, checked next, needs both dates.
                If rbtMesPeriodo.Checked AndAlso (Length(fwiMesDesde.value) = 0 OrElse Length(fwiMesHasta.value) = 0) Then
                    ExpertisApp.GenerateMessage("Los campos Mes desde y Mes hasta son obligatorios.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    mblnCancelar = True
                    mdtReport = Nothing
                    Exit Sub
                End If

                ' A date equal to the Date.MinValue fallback counts as missing.
                If rbtFechas.Checked AndAlso (Nz(cbxFechaD.Value, Date.MinValue) = Date.MinValue OrElse Nz(cbxFechaH.Value, Date.MinValue) = Date.MinValue) Then
                    ExpertisApp.GenerateMessage("Los campos Fecha desde y Fecha hasta son obligatorios.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    mblnCancelar = True
                    mdtReport = Nothing
                    Exit Sub
                End If

                htbParametros = New Hashtable

                htbParametros.Clear()

                htbParametros("EjercicioActual") = mstrEjercicioActual

                ' The pair is sent only when multiple accounting is on, the box is checked and
                ' Load found a partner. EjercicioNIIFTrib below still sends the raw checkbox state
                ' either way.
                If MyBlnDobleCont AndAlso ChkEjercicioNIIF.Checked Then
                    If Length(mstrEjercicioNIIFTrib) > 0 Then
                        htbParametros("EjercicioTributario") = mstrEjercicioNIIFTrib
                        mblnEjercicioTributario = True
                    End If
                End If
                htbParametros("EjercicioNIIFTrib") = ChkEjercicioNIIF.Checked
                htbParametros("ConEjercicioTributario") = mblnConEjercicioTributario

                ' Appending String.Empty turns a Nothing Text into "", so these parameters are
                ' never Nothing.
                htbParametros("CuentaDesde") = fwiCuentaDesde.Text & String.Empty

                htbParametros("CuentaHasta") = fwiCuentaHasta.Text & String.Empty

                htbParametros("Mayor1Checked") = fwiMayor1.Checked
                htbParametros("Mayor2Checked") = fwiMayor2.Checked
                htbParametros("Mayor3Checked") = fwiMayor3.Checked
                htbParametros("Mayor4Checked") = fwiMayor4.Checked
                htbParametros("Mayor5Checked") = fwiMayor5.Checked
                htbParametros("Mayor6Checked") = fwiMayor6.Checked
                htbParametros("DigitosAuxiliarChecked") = fwiAuxiliares.Checked
                htbParametros("DigitosAuxiliar") = mintDigitosAuxiliar
                htbParametros("Grupo1Checked") = fwiGrupo1.Checked
                htbParametros("Grupo2Checked") = fwiGrupo2.Checked
                htbParametros("Grupo3Checked") = fwiGrupo3.Checked
                htbParametros("Grupo4Checked") = fwiGrupo4.Checked
                htbParametros("Grupo5Checked") = fwiGrupo5.Checked
                htbParametros("Grupo6Checked") = fwiGrupo6.Checked
                htbParametros("Grupo7Checked") = fwiGrupo7.Checked
                htbParametros("Grupo8Checked") = fwiGrupo8.Checked
                htbParametros("Grupo9Checked") = fwiGrupo9.Checked
                htbParametros("BalanceMesChecked") = fwiBalanceMes.Checked
                htbParametros("FechaApunteChecked") = fwiFechaApunte.Checked
                ' Only one set of keys is added: month numbers and names in month mode, or the two
                ' dates in date mode. The report side therefore sees just the chosen period type.
                If rbtMesPeriodo.Checked = True Then
                    htbParametros("MesDesde") = fwiMesDesde.Value
                    htbParametros("MesDesdeNombre") = lblcfwiMesDesde.Text
                    htbParametros("MesHasta") = fwiMesHasta.Value
                    htbParametros("MesHastaNombre") = lblcfwiMesHasta.Text
                ElseIf rbtFechas.Checked Then
                    htbParametros("FechaDesde") = cbxFechaD.value
                    htbParametros("FechaHasta") = cbxFechaH.value
                End If
                ' Projects are sent both as IDs from Value and as the displayed Text.
                htbParametros("IDObraDesde") = FwiIDObraDesde.Value
                htbParametros("IDObraHasta") = FwiIDObraHasta.Value
                htbParametros("NObraDesde") = FwiIDObraDesde.Text
                htbParametros("NObraHasta") = FwiIDObraHasta.Text

                htbParametros("OrdenarCodigoChecked") = fwiOrdenarCodigo.Checked
                htbParametros("OmitirAsientosNoOficialesChecked") = fwiOmitirNoOficial.Checked
                htbParametros("AgruparPorEmpresaChecked") = fwiAgruparPorEmpresa.Checked

                'Parámetros niveles analíticos 
                htbParametros("PorCentroCosteChecked") = chkPorCentroCoste.Checked
                htbParametros("CGestionDesde") = cboCentroGestionDesde.Value
                htbParametros("CGestionHasta") = cboCentroGestionHasta.Value

                htbParametros("CCosteDesde") = cboCCosteD.Text
                htbParametros("CCosteHasta") = cboCCosteH.Text

                htbParametros("AnaliticaNivel1Desde") = cboNivel1AnalitD.Value
                htbParametros("AnaliticaNivel1Hasta") = cboNivel1AnalitH.Value
                htbParametros("AnaliticaNivel2Desde") = cboNivel2AnalitD.Value
                htbParametros("AnaliticaNivel2Hasta") = cboNivel2AnalitH.Value
                htbParametros("AnaliticaNivel3Desde") = cboNivel3AnalitD.Value
                htbParametros("AnaliticaNivel3Hasta") = cboNivel3AnalitH.Value
                htbParametros("AnaliticaNivel4Desde") = cboNivel4AnalitD.Value
                htbParametros("AnaliticaNivel4Hasta") = cboNivel4AnalitH.Value
                htbParametros("AnaliticaNivel5Desde") = cboNivel5AnalitD.Value
                htbParametros("AnaliticaNivel5Hasta") = cboNivel5AnalitH.Value


                ' Any state other than A being checked sends currency B.
                If fwiMonedaA.Checked() Then
                    htbParametros("Moneda") = "A"
                Else
                    htbParametros("Moneda") = "B"
                End If

                htbParametros("Formulas") = mobjcFormulasReport

                objReports = New clsReports()

                ' Opening comparisons use their own report alias; every other parameter is the
                ' same.
                Dim strAliasReportBalance As String = clsReports.ALIAS_BALANCE_SUMAS_SALDOS

                If ComparativaApertura = True Then
                    strAliasReportBalance = clsReports.ALIAS_BALANCE_SUMAS_SALDOS_APERTURA
                End If

                ' Cancelar is the negation of the call's result, so a False return makes the
                ' caller skip the report even though the form still closes below.
                mblnCancelar = Not objReports.RecuperarInformacionReport(strAliasReportBalance, mdtReport, f, mobjcFormulasReport, htbParametros)

                objReports = Nothing

                ' Reached only without an exception. On an exception, the message is shown and the
                ' form stays open with Cancelar set.
                Me.Close()

            Catch ex As Exception

                mblnCancelar = True
                ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally

                f = Nothing
                objReports = Nothing
                htbParametros = Nothing
            End Try

        End Sub

        ''' <summary>
        ''' Sets Cancelar before closing so the caller can tell a cancelled dialog from a finished
        ''' one.
        ''' </summary>
        Protected Overridable Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click

            mblnCancelar = True
            Me.Close()

        End Sub

        ''' <summary>
        ''' Leaving month mode clears both months, so only the visible period type carries values
        ''' into cmbImprimir_Click.
        ''' </summary>
        Protected Overridable Sub rbtMesPeriodo_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbtMesPeriodo.CheckedChanged
            If rbtMesPeriodo.Checked Then
                pnlMesPeriodo.Visible = True
                pnlFecha.Visible = False
            Else
                fwiMesDesde.Value = Nothing
                fwiMesHasta.Value = Nothing
            End If
        End Sub

        Protected Overridable Sub rbtFechas_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbtFechas.CheckedChanged
            If rbtFechas.Checked Then
                pnlMesPeriodo.Visible = False
                pnlFecha.Visible = True
                ' Date mode forces the entry-date option on; leaving date mode, below, clears both
                ' dates.
                fwiFechaApunte.Checked = True
            Else
                cbxFechaD.Value = Nothing
                cbxFechaH.Value = Nothing
            End If
        End Sub

        ''' <summary>
        ''' Any change to this option, checked or unchecked, switches back to month mode, which in
        ''' turn clears the dates.
        ''' </summary>
        Protected Overridable Sub fwiFechaCierre_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles fwiFechaCierre.CheckedChanged
            rbtMesPeriodo.Checked = True
        End Sub

#Region "Niveles analíticos"
        ''' <summary>
        ''' Both cost-centre boxes run the same check on their Text, so the order is enforced from
        ''' either end.
        ''' </summary>
        Protected Overridable Sub cboCCosteD_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles cboCCosteD.Validating
            e.Cancel = Not Me.ValidarCentrosG(Me.cboCCosteD.Text, Me.cboCCosteH.Text)
        End Sub

        Protected Overridable Sub cboCCosteH_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles cboCCosteH.Validating
            e.Cancel = Not Me.ValidarCentrosG(Me.cboCCosteD.Text, Me.cboCCosteH.Text)
        End Sub

        ''' <summary>
        ''' Same text-comparison rule as ValidarCuentas: an empty end passes, and equal values pass.
        ''' Otherwise Desde must not sort after Hasta.
        ''' </summary>
        Protected Overridable Function ValidarCentrosG(ByVal strCentroGDesde As String, ByVal strCentroGHasta As String) As Boolean

            ValidarCentrosG = True
            Dim blnDatosCompletos As Boolean
            If ((Len(strCentroGDesde) > 0) AndAlso (Len(strCentroGHasta) > 0)) Then blnDatosCompletos = True
            If blnDatosCompletos Then

                If strCentroGDesde > strCentroGHasta Then
                    ValidarCentrosG = False
                    ExpertisApp.GenerateMessage("El Centro Gestión Desde no puede ser mayor que el Centro Gestión Hasta.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If

            End If

        End Function

        ''' <summary>
        ''' Unlike accounts and projects, Hasta is filled only while it is empty, so an existing
        ''' upper bound is kept. Appending String.Empty treats a Nothing Value as empty.
        ''' </summary>
        Protected Overridable Sub cboNivel1AnalitD_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles cboNivel1AnalitD.Validated
            If Len(cboNivel1AnalitD.Value & String.Empty) > 0 AndAlso Len(cboNivel1AnalitH.Value & String.Empty) = 0 Then
                cboNivel1AnalitH.Value = cboNivel1AnalitD.Value
            End If
        End Sub

        ''' <summary>
        ''' Any change to either cost-centre box re-runs HabilitarControlesNivelAnalitica, so the
        ''' analytic controls are re-evaluated on every edit, not only when the box is left.
        ''' </summary>
        Protected Overridable Sub cboCCosteD_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboCCosteD.ValueChanged
            HabilitarControlesNivelAnalitica()
        End Sub

        Protected Overridable Sub cboCCosteH_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboCCosteH.ValueChanged
            HabilitarControlesNivelAnalitica()
        End Sub

#End Region

#End Region

    End Class

End Namespace
