' Collects the options for printing a balance report, and the caller reads them back through the
' properties below, which return private fields or read the form's controls directly. On Load,
' outside design mode, it points the file dialogs at the application path, sets up the month/date
' panels and the tax-year checkbox, and then fills the analytic-level combos from the cost-centre
' table. Validated handlers copy a filled Desde value into an empty Hasta, and Validating handlers
' cancel the focus change when Desde is greater than Hasta. The radio buttons swap the month and
' date panels, and they enable or clear the extra-column options. Option Compare Text makes string
' comparisons in this file ignore case, including the Desde/Hasta checks when the values are
' strings.
Option Compare Text

#Region " Imports "

Imports System.ComponentModel

Imports Cyrinex.Expertis.Application.ERP.Common
Imports Cyrinex.Expertis.Application.ERP.Common.BE
Imports Cyrinex.Expertis.Application.ERP.DiarioContable.BE
Imports Cyrinex.Expertis.Application.ERP.DiarioContable.BE.Balance
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Consolidacion
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DA
Imports Cyrinex.Expertis.Engine.Exceptions
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.Rules

#End Region

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable

    Partial Public Class FrmBalancePreImpresion
        Inherits FormBase

#Region " Declaraciones "

#End Region

#Region " Declaraciones Ficheros "

#End Region

#Region " Propiedades "

        Public ReadOnly Property NombreInforme() As String
            Get
                Return mstrNombreInforme
            End Get
        End Property

        Public ReadOnly Property DataBaseAliasInforme() As String
            Get
                Return mstrDataBaseAliasInforme
            End Get
        End Property

        ''' <summary>
        ''' Set this before the form loads. When multiple accounting is on, SettingControls looks
        ''' the year up by this key, and FiltroPeriodos limits both period searches to it.
        ''' </summary>
        Public WriteOnly Property EjercicioActual() As String
            Set(ByVal Value As String)
                mstrEjercicioActual = Value
            End Set
        End Property

        Public ReadOnly Property Cancelar() As Boolean
            Get
                Return mblnCancelar
            End Get
        End Property

        Public ReadOnly Property TituloInforme() As String
            Get
                Return mstrTituloInforme
            End Get
        End Property

        Public ReadOnly Property TituloColDcha() As String
            Get
                Return mstrTituloColDcha
            End Get
        End Property

        Public ReadOnly Property TituloColIzq() As String
            Get
                Return mstrTituloColIzq
            End Get
        End Property

        Public ReadOnly Property CentroGestionDesde() As String
            Get
                Return mstrCGestionD
            End Get
        End Property

        Public ReadOnly Property CentroGestionHasta() As String
            Get
                Return mstrCGestionH
            End Get
        End Property

        Public ReadOnly Property CentroGestionDesdeDesc() As String
            Get
                Return mstrCGestionDDesc
            End Get
        End Property

        Public ReadOnly Property CentroGestionHastaDesc() As String
            Get
                Return mstrCGestionHDesc
            End Get
        End Property

        Public ReadOnly Property ObraDesde() As String
            Get
                Return mstrObraDesde
            End Get
        End Property

        Public ReadOnly Property ObraHasta() As String
            Get
                Return mstrObraHasta
            End Get
        End Property

        Public ReadOnly Property CentroCosteDesde() As String
            Get
                Return mstrCCosteD
            End Get
        End Property

        Public ReadOnly Property CentroCosteHasta() As String
            Get
                Return mstrCCosteH
            End Get
        End Property

        Public ReadOnly Property CentroCosteDesdeDesc() As String
            Get
                Return mstrCCosteDDesc
            End Get
        End Property

        Public ReadOnly Property CentroCosteHastaDesc() As String
            Get
                Return mstrCCosteHDesc
            End Get
        End Property

        Public ReadOnly Property Desde() As String
            Get
                Return mstrPeriodoDesde
            End Get
        End Property

        Public ReadOnly Property Hasta() As String
            Get
                Return mstrPeriodoHasta
            End Get
        End Property

        ''' <summary>
        ''' Returns a copy, so the caller can change the table without touching the form's own
        ''' table. When mdtDebe is Nothing, the getter reaches End Get and returns Nothing, the
        ''' default for a reference type.
        ''' </summary>
        Public ReadOnly Property Debe() As DataTable
            Get
                If Not mdtDebe Is Nothing Then
                    Return CType(mdtDebe.Copy, DataTable)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Same as Debe: gives back a copy of mdtHaber, or Nothing when that table was never
        ''' filled.
        ''' </summary>
        Public ReadOnly Property Haber() As DataTable
            Get
                If Not mdtHaber Is Nothing Then
                    Return CType(mdtHaber.Copy, DataTable)
                End If
            End Get
        End Property

        Public ReadOnly Property Decimales() As Integer
            Get
                Return mintNumDecimales
            End Get
        End Property

        Public ReadOnly Property NumColumnas() As Integer
            Get
                Return mintNumColumnas
            End Get
        End Property

        Public ReadOnly Property Moneda() As String
            Get
                Return mstrDescMoneda
            End Get
        End Property

        ''' <summary>
        ''' Reads the checkbox live, so it reflects the current state.
        ''' HabilitarColumnasAdicionales(False) forces it to False when the user leaves accumulated
        ''' mode.
        ''' </summary>
        Public ReadOnly Property AñoAnterior() As Boolean
            Get
                Return Me.chkComparaAñoAnterior.Checked
            End Get
        End Property

        Public ReadOnly Property EjercicioNIIF() As Boolean
            Get
                Return Me.ChkEjercicioTributario.Checked
            End Get
        End Property

        Public ReadOnly Property EtiquetasColumnas() As Array
            Get
                Return maEtiquetasColumnas
            End Get
        End Property

        Public ReadOnly Property VistaPrevia() As Boolean
            Get
                Return mblnVistaPrevia
            End Get
        End Property

        Public ReadOnly Property MostrarDetalle() As Boolean
            Get
                Return chkMostrarDetalle.Checked
            End Get
        End Property

        ''' <summary>
        ''' Clamps a negative position to zero, so -1 gives 0 and 3 stays 3. IIf evaluates both
        ''' branches, and that is harmless here because both are plain values.
        ''' </summary>
        Public ReadOnly Property PosicionColumnaNotas() As Integer
            Get
                Return IIf(mPosColumnaNotas < 0, 0, mPosColumnaNotas)
            End Get
        End Property

        Public ReadOnly Property MostrarNotasMemoria() As Boolean
            Get
                Return chkMostrarNotasMemoria.Checked
            End Get
        End Property

        Public Property EtiquetasDetalle() As Array
            Get
                Return mEtiquetasDetalle
            End Get
            Set(ByVal Value As Array)
                mEtiquetasDetalle = Value
            End Set
        End Property

        Public Property MensajeError() As String
            Get
                Return mMensajeError
            End Get
            Set(ByVal Value As String)
                mMensajeError = Value
            End Set
        End Property

        ''' <summary>
        ''' The report identifier chosen in the advIDInforme search box, returned as it stands.
        ''' </summary>
        Public ReadOnly Property TipoBalance() As String
            Get
                Return advIDInforme.Value
            End Get
        End Property

        ''' <summary>
        ''' Appending "" turns a Nothing or DBNull value into an empty string. A level combo that
        ''' HabilitarControlesNivelAnalitica has cleared therefore reads as "" here and in the nine
        ''' sibling properties.
        ''' </summary>
        Public ReadOnly Property NivelAnalitica1D() As String
            Get
                Return cboNivel1AnalitD.Value & ""
            End Get
        End Property

        Public ReadOnly Property NivelAnalitica1H() As String
            Get
                Return cboNivel1AnalitH.Value & ""
            End Get
        End Property

        Public ReadOnly Property NivelAnalitica2D() As String
            Get
                Return cboNivel2AnalitD.Value & ""
            End Get
        End Property

        Public ReadOnly Property NivelAnalitica2H() As String
            Get
                Return cboNivel2AnalitH.Value & ""
            End Get
        End Property

        Public ReadOnly Property NivelAnalitica3D() As String
            Get
                Return cboNivel3AnalitD.Value & ""
            End Get
        End Property

        Public ReadOnly Property NivelAnalitica3H() As String
            Get
                Return cboNivel3AnalitH.Value & ""
            End Get
        End Property

        Public ReadOnly Property NivelAnalitica4D() As String
            Get
                Return cboNivel4AnalitD.Value & ""
            End Get
        End Property

        Public ReadOnly Property NivelAnalitica4H() As String
            Get
                Return cboNivel4AnalitH.Value & ""
            End Get
        End Property

        Public ReadOnly Property NivelAnalitica5D() As String
            Get
                Return cboNivel5AnalitD.Value & ""
            End Get
        End Property

        Public ReadOnly Property NivelAnalitica5H() As String
            Get
                Return cboNivel5AnalitH.Value & ""
            End Get
        End Property

#End Region

#Region " Métodos de Inicialización "
        ''' <summary>
        ''' The DesignMode guard keeps the designer from running parameter and database queries. The
        ''' order matters: SettingNivelesAnalitica ends by calling HabilitarControlesNivelAnalitica,
        ''' which reads the cost-centre combos it has just bound.
        ''' </summary>
        Protected Overridable Sub FwBalancePriImpresion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            If Not DesignMode Then
                SettingFicheros()
                SettingControls()
                SettingNivelesAnalitica()
            End If
        End Sub

        ''' <summary>
        ''' Forgets any remembered read/save file names and starts both file dialogs in the
        ''' application folder.
        ''' </summary>
        Protected Overridable Sub SettingFicheros()
            mstrFicheroRead = String.Empty
            mstrFicheroSave = String.Empty
            OpenFileDialog1.InitialDirectory = ExpertisApp.Path
            SaveFileDialog1.InitialDirectory = ExpertisApp.Path

        End Sub

        ''' <summary>
        ''' The form always opens in month mode, with the month panel shown, the date panel hidden
        ''' and the month option selected.
        ''' </summary>
        Protected Overridable Sub SettingControls()
            picFechas.Visible = False
            picMeses.Visible = True
            rbtOptMeses.Checked = True

            ' The tax-year checkbox can only appear when multiple accounting is enabled. Otherwise
            ' it is hidden unconditionally.
            If CBool(New Parametro().ContabilidadMultiple) Then
                Dim nEjercicioContable As New EjercicioContable
                ' The current year is fetched by primary key through BusinessHelper. If no row
                ' comes back, the checkbox keeps whatever visibility the designer gave it.
                Dim dtEjercicio As DataTable = DirectCast( _
                    nEjercicioContable, _
                    BusinessHelper).SelOnPrimaryKey(mstrEjercicioActual)
                If dtEjercicio.Rows.Count > 0 Then
                    ' Hidden when this year is itself flagged EjercicioTributario (null counts as
                    ' 0) or when no IDEjercicioTributario is linked. Or is not short-circuiting,
                    ' so both columns are always read.
                    If Nz(dtEjercicio.Rows(0)("EjercicioTributario"), 0) _
                    Or Length(dtEjercicio.Rows(0)("IDEjercicioTributario")) = 0 Then
                        ChkEjercicioTributario.Visible = False
                    Else
                        ChkEjercicioTributario.Visible = True
                    End If
                End If
            Else
                ChkEjercicioTributario.Visible = False
            End If
        End Sub

        ''' <summary>
        ''' Loads every cost-centre analytic row with an empty filter, then splits them by NumNivel
        ''' into one table per level for the Desde/Hasta combo pairs.
        ''' </summary>
        Protected Overridable Sub SettingNivelesAnalitica()
            Dim objCC As New CentroCosteAnalitica
            Dim dt As DataTable = objCC.Filter(New Filter)

            ' With no rows, nothing is bound and HabilitarControlesNivelAnalitica is skipped, so
            ' the level frames keep their designer state.
            If dt.Rows.Count = 0 Then
                Return
            End If

            ' Both cost-centre combos share the same unfiltered table, which holds every level.
            cboCCosteD.DataSource = dt
            cboCCosteH.DataSource = dt

            ' The NivelesDeAnalitica parameter decides how many level pairs get filled. For
            ' example, 3 fills levels 1 to 3 and leaves levels 4 and 5 unbound.
            mNumNivelesAnalitica = New Parametro().NivelesDeAnalitica
            If mNumNivelesAnalitica >= 1 Then
                ' The Count check is needed because CopyToDataTable throws on an empty sequence. A
                ' configured level with no rows simply stays unbound.
                Dim rowsNiv1 = (From n As DataRow In dt Where n.Item("NumNivel") = 1 Select n).ToList
                If rowsNiv1.Count > 0 Then
                    Dim dtNiv1 As DataTable = rowsNiv1.CopyToDataTable()
                    cboNivel1AnalitD.DataSource = dtNiv1
                    cboNivel1AnalitH.DataSource = dtNiv1
                End If
            End If

            If mNumNivelesAnalitica >= 2 Then
                Dim rowsNiv2 = (From n As DataRow In dt Where n.Item("NumNivel") = 2 Select n).ToList
                If rowsNiv2.Count > 0 Then
                    Dim dtNiv2 As DataTable = rowsNiv2.CopyToDataTable()
                    cboNivel2AnalitD.DataSource = dtNiv2
                    cboNivel2AnalitH.DataSource = dtNiv2
                End If
            End If

            If mNumNivelesAnalitica >= 3 Then
                Dim rowsNiv3 = (From n As DataRow In dt Where n.Item("NumNivel") = 3 Select n).ToList
                If rowsNiv3.Count > 0 Then
                    Dim dtNiv3 As DataTable = rowsNiv3.CopyToDataTable()
                    cboNivel3AnalitD.DataSource = dtNiv3
                    cboNivel3AnalitH.DataSource = dtNiv3
                End If
            End If

            If mNumNivelesAnalitica >= 4 Then
                Dim rowsNiv4 = (From n As DataRow In dt Where n.Item("NumNivel") = 4 Select n).ToList
                If rowsNiv4.Count > 0 Then
                    Dim dtNiv4 As DataTable = rowsNiv4.CopyToDataTable()
                    cboNivel4AnalitD.DataSource = dtNiv4
                    cboNivel4AnalitH.DataSource = dtNiv4
                End If
            End If

            If mNumNivelesAnalitica >= 5 Then
                Dim rowsNiv5 = (From n As DataRow In dt Where n.Item("NumNivel") = 5 Select n).ToList
                If rowsNiv5.Count > 0 Then
                    Dim dtNiv5 As DataTable = rowsNiv5.CopyToDataTable()
                    cboNivel5AnalitD.DataSource = dtNiv5
                    cboNivel5AnalitH.DataSource = dtNiv5
                End If
            End If

            ' Runs last so the frame states match both the configured level count and the current
            ' cost-centre values.
            HabilitarControlesNivelAnalitica()
        End Sub

        ''' <summary>
        ''' Deshabilita los niveles de analítica del informe si los centros de coste han sido informados
        ''' </summary>
        Protected Overridable Sub HabilitarControlesNivelAnalitica()
            ' With no cost centre chosen, frames are enabled up to the configured count. For
            ' example, 2 enables frames 1 and 2 and disables frames 3 to 5.
            If Length(Me.cboCCosteD.Value) = 0 AndAlso Length(Me.cboCCosteH.Value) = 0 Then
                Me.FraNivelAnalit1.Enabled = (mNumNivelesAnalitica >= 1)
                Me.FraNivelAnalit2.Enabled = (mNumNivelesAnalitica >= 2)
                Me.FraNivelAnalit3.Enabled = (mNumNivelesAnalitica >= 3)
                Me.FraNivelAnalit4.Enabled = (mNumNivelesAnalitica >= 4)
                Me.FraNivelAnalit5.Enabled = (mNumNivelesAnalitica = 5)
            Else
                ' When either cost centre is filled, every level value is cleared to DBNull and
                ' every frame is disabled. Cost-centre and level filters are therefore never
                ' offered together, and the NivelAnalitica properties all return "".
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

#End Region

#Region " Métodos de Validación y Fuciones de control "
        ''' <summary>
        ''' Fills an empty Hasta with the Desde value so that a single entry selects exactly one
        ''' item. A Hasta that is already filled is left unchanged, even if it is lower than Desde.
        ''' </summary>
        Protected Overridable Sub cboCentroGestionDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCentroGestionDesde.Validated
            If Len(cboCentroGestionDesde.Value & String.Empty) > 0 AndAlso Len(cboCentroGestionHasta.Value & String.Empty) = 0 Then
                cboCentroGestionHasta.Value = cboCentroGestionDesde.Value
            End If
        End Sub

        ''' <summary>
        ''' Same Desde-to-Hasta copy for the project range, using Length to test for empty values.
        ''' </summary>
        Protected Overridable Sub advIDObraDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles advIDObraDesde.Validated
            If Length(advIDObraDesde.Value) > 0 AndAlso Length(advIDObraHasta.Value) = 0 Then
                advIDObraHasta.Value = advIDObraDesde.Value
            End If
        End Sub

        ''' <summary>
        ''' Despite its name, this handler is wired to the level-1 Desde combo, and it copies that
        ''' combo's value into an empty level-1 Hasta.
        ''' </summary>
        Protected Overridable Sub cboCCosteD_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboNivel1AnalitD.Validated
            If Len(cboNivel1AnalitD.Value & String.Empty) > 0 AndAlso Len(cboNivel1AnalitH.Value & String.Empty) = 0 Then
                cboNivel1AnalitH.Value = cboNivel1AnalitD.Value
            End If
        End Sub

        ''' <summary>
        ''' Works on Text rather than Value, so it copies whatever the user typed into the period
        ''' box.
        ''' </summary>
        Protected Overridable Sub advPeriodoDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles advPeriodoDesde.Validated
            If Len(advPeriodoDesde.Text & String.Empty) > 0 AndAlso Len(advPeriodoHasta.Text & String.Empty) = 0 Then
                advPeriodoHasta.Text = advPeriodoDesde.Text
            End If
        End Sub

        ''' <summary>
        ''' Checks only when both periods are filled. Setting Cancel keeps focus on Hasta until the
        ''' range is in order.
        ''' </summary>
        Protected Overridable Sub advPeriodoHasta_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles advPeriodoHasta.Validating
            If Len(advPeriodoDesde.Value & String.Empty) > 0 AndAlso Len(advPeriodoHasta.Value & String.Empty) > 0 Then
                If advPeriodoDesde.Value > advPeriodoHasta.Value Then
                    e.Cancel = True
                    ExpertisApp.GenerateMessage("Desde no puede ser mayor que Hasta.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Both period search boxes use the same predefined filter, so they only offer periods of
        ''' the current year.
        ''' </summary>
        Protected Overridable Sub advPeriodoDesde_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advPeriodoDesde.SetPredefinedFilter
            FiltroPeriodos(e.Filter)
        End Sub

        Protected Overridable Sub advPeriodoHasta_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advPeriodoHasta.SetPredefinedFilter
            FiltroPeriodos(e.Filter)
        End Sub

        ''' <summary>
        ''' Clears any filter the search box brought and replaces it with a single condition:
        ''' IDEjercicio equal to the year set through EjercicioActual.
        ''' </summary>
        Protected Overridable Sub FiltroPeriodos(ByRef objFilter As Cyrinex.Expertis.Engine.Filter)
            objFilter.Clear()
            objFilter.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, mstrEjercicioActual))
        End Sub

        ''' <summary>
        ''' The date is copied only when Desde parses as a date, so invalid text is never copied
        ''' into Hasta.
        ''' </summary>
        Protected Overridable Sub cbxFechaDesde_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles cbxFechaDesde.Validated
            If Len(cbxFechaDesde.Value & String.Empty) > 0 AndAlso IsDate(cbxFechaDesde.Value) AndAlso Len(cbxFechaHasta.Value & String.Empty) = 0 Then
                cbxFechaHasta.Value = cbxFechaDesde.Value
            End If
        End Sub

        ''' <summary>
        ''' Same rule as the period check, applied to the dates. The condition relies on AndAlso
        ''' short-circuiting, so the comparison runs only when both dates are filled.
        ''' </summary>
        Protected Overridable Sub cbxFechaHasta_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles cbxFechaHasta.Validating
            If Len(cbxFechaDesde.Value & String.Empty) > 0 AndAlso Len(cbxFechaHasta.Value & String.Empty) > 0 AndAlso cbxFechaDesde.Value > cbxFechaHasta.Value Then
                e.Cancel = True
                Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Desde no puede ser mayor que Hasta.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End Sub

        ''' <summary>
        ''' Fires on both check and uncheck. Whenever the month option is not selected, the date
        ''' panel replaces the month panel.
        ''' </summary>
        Protected Overridable Sub rbtOptMeses_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbtOptMeses.CheckedChanged
            If Me.rbtOptMeses.Checked Then
                Me.picFechas.Visible = False
                Me.picMeses.Visible = True
            Else
                Me.picFechas.Visible = True
                Me.picMeses.Visible = False

            End If
        End Sub

        ''' <summary>
        ''' Runs on both check and uncheck, and it always disables and clears the extra-column
        ''' options and the date/period ranges first. The detail checkbox is forced off and locked
        ''' while the by-months option is selected, and it is re-enabled otherwise.
        ''' </summary>
        Protected Overridable Sub rbtPorMeses_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbtPorMeses.CheckedChanged
            Call HabilitarColumnasAdicionales(False)
            If Me.rbtPorMeses.Checked Then
                Me.chkMostrarDetalle.Enabled = False
                Me.chkMostrarDetalle.Checked = False
            Else
                Me.chkMostrarDetalle.Enabled = True
            End If

        End Sub

        ''' <summary>
        ''' Only re-enables the options. Boxes that were unchecked and ranges that were cleared when
        ''' the user left this mode are not restored.
        ''' </summary>
        Protected Overridable Sub rbtAcumulado_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbtAcumulado.CheckedChanged
            Call HabilitarColumnasAdicionales(True)
        End Sub


        ''' <summary>
        ''' True only enables the option checkboxes and both panels. False disables them, unchecks
        ''' every option and empties the four range fields.
        ''' </summary>
        Protected Overridable Sub HabilitarColumnasAdicionales(ByVal blnEnabled As Boolean)
            If blnEnabled Then
                Me.chkComparaAñoAnterior.Enabled = blnEnabled
                Me.ChkEjercicioTributario.Enabled = blnEnabled
                Me.chkComparaPresupuesto.Enabled = blnEnabled
                Me.chkAñadirColumnaPorcentaje.Enabled = blnEnabled
                Me.chkAñadirColAcumulados.Enabled = blnEnabled
                Me.chkMostrarVariaciones.Enabled = blnEnabled
                Me.chkMostrarNotasMemoria.Enabled = blnEnabled
                Me.picFechas.Enabled = blnEnabled
                Me.picMeses.Enabled = blnEnabled
            Else
                Me.chkComparaAñoAnterior.Enabled = blnEnabled
                Me.ChkEjercicioTributario.Enabled = blnEnabled
                Me.chkComparaAñoAnterior.Checked = blnEnabled
                Me.ChkEjercicioTributario.Checked = blnEnabled
                Me.chkComparaPresupuesto.Enabled = blnEnabled
                Me.chkComparaPresupuesto.Checked = blnEnabled
                Me.chkAñadirColumnaPorcentaje.Enabled = blnEnabled
                Me.chkAñadirColumnaPorcentaje.Checked = blnEnabled
                Me.chkAñadirColAcumulados.Enabled = blnEnabled
                Me.chkAñadirColAcumulados.Checked = blnEnabled
                Me.chkMostrarVariaciones.Enabled = blnEnabled
                Me.chkMostrarVariaciones.Checked = blnEnabled
                Me.chkMostrarNotasMemoria.Enabled = blnEnabled
                Me.chkMostrarNotasMemoria.Checked = blnEnabled

                Me.picFechas.Enabled = blnEnabled
                Me.picMeses.Enabled = blnEnabled

                ' Clearing the dates and periods here means a later switch back to accumulated
                ' mode starts with empty ranges.
                Me.cbxFechaHasta.Value = DBNull.Value
                Me.cbxFechaDesde.Value = DBNull.Value
                Me.advPeriodoHasta.Value = DBNull.Value
                Me.advPeriodoDesde.Value = DBNull.Value
            End If
        End Sub


#End Region

#Region " Declaraciones Control"

#End Region

    End Class

End Namespace
