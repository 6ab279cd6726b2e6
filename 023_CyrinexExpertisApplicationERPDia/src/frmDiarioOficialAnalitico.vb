' A filter dialog for the analytic official journal report. It collects From/To ranges for dates,
' entry numbers, management centres, cost centres and up to five analytic levels, and checks each
' pair as it is edited. On load it sets defaults and fills the analytic-level combos up to the
' configured number of levels. Choosing any cost centre clears and disables every analytic-level
' frame. Printing packs all choices into a Hashtable, hands it to
' clsReports.RecuperarInformacionReport with mdtReport, mFilter and the formulas, then closes; the
' caller reads Cancelar, FilterDiario and DataSourceReport afterwards. Option Compare Text makes
' string comparisons such as the one in ValidarCentrosG case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses.clsReports
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.Enums
Imports Microsoft.VisualBasic.CompilerServices
Imports Cyrinex.Expertis.Business.General

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class frmDiarioOficialAnalitico
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Propiedades "

    ''' <summary>
    ''' Read once in SettingNivelesAnalitica; it decides which level combos get data and which level
    ''' frames may be enabled.
    ''' </summary>
    Private mNumNivelesAnalitica As Integer 'Corresponde al numero de niveles de analítica configurados

    ''' <summary>
    ''' Handed to RecuperarInformacionReport together with mdtReport; the caller reads both back
    ''' through FilterDiario and DataSourceReport once the form has closed.
    ''' </summary>
    Private mFilter As Filter
    ''' <summary>
    ''' True when the user pressed Cancel or the report retrieval returned False; the caller should
    ''' check it before using DataSourceReport.
    ''' </summary>
    Private mblnCancelar As Boolean
    Private mdtReport As DataTable
    ''' <summary>
    ''' Set by the caller through FormulasReport before printing; it is passed both as a direct
    ''' argument and inside the parameter table under "Formulas".
    ''' </summary>
    Private mobjcFormulasReport As Cyrinex.Expertis.Engine.ReportDesignObjects.Formulas
#End Region

#Region " Propiedades Públicas "
    Public ReadOnly Property FilterDiario() As Cyrinex.Expertis.Engine.Filter
        Get
            Return mFilter
        End Get
    End Property

    Public ReadOnly Property Cancelar() As Boolean
        Get
            Return mblnCancelar
        End Get
    End Property

    Public ReadOnly Property DataSourceReport() As DataTable
        Get
            Return mdtReport
        End Get
    End Property

    Public Property FormulasReport() As Cyrinex.Expertis.Engine.ReportDesignObjects.Formulas
        Get
            Return mobjcFormulasReport
        End Get
        Set(ByVal Value As Cyrinex.Expertis.Engine.ReportDesignObjects.Formulas)
            mobjcFormulasReport = Value
        End Set
    End Property
#End Region

#Region " Métodos "

    ''' <summary>
    ''' Level N is loaded only while N does not exceed the configured count, so with 3 levels combos
    ''' 1 to 3 are bound, 4 and 5 stay empty, and the final call disables frames 4 and 5.
    ''' </summary>
    Private Sub SettingNivelesAnalitica()
        Dim tbCentroCoste As DataTable
        Dim cCosteFilter As Filter

        ' A fresh Parametro is created here, so the level count is fixed for the life of the form.
        mNumNivelesAnalitica = New Business.General.Parametro().NivelesDeAnalitica

        If mNumNivelesAnalitica >= 1 Then
            cCosteFilter = New Filter
            ' Loads only the centre rows whose IDAnalitica1 is not null, which are the ones usable
            ' at this level.
            cCosteFilter.Add(New IsNullFilterItem("IDAnalitica1", False))
            tbCentroCoste = New Business.Financiero.CentroCosteAnalitica().Filter(cCosteFilter, Nothing, Nothing)
            ' The From and To combos share one DataTable, so both offer exactly the same list.
            cboNivel1AnalitD.DataSource = tbCentroCoste
            cboNivel1AnalitH.DataSource = tbCentroCoste
        End If

        If mNumNivelesAnalitica >= 2 Then
            cCosteFilter = New Filter
            cCosteFilter.Add(New IsNullFilterItem("IDAnalitica2", False))
            tbCentroCoste = New Business.Financiero.CentroCosteAnalitica().Filter(cCosteFilter, Nothing, Nothing)
            cboNivel2AnalitD.DataSource = tbCentroCoste
            cboNivel2AnalitH.DataSource = tbCentroCoste
        End If

        If mNumNivelesAnalitica >= 3 Then
            cCosteFilter = New Filter
            cCosteFilter.Add(New IsNullFilterItem("IDAnalitica3", False))
            tbCentroCoste = New Business.Financiero.CentroCosteAnalitica().Filter(cCosteFilter, Nothing, Nothing)
            cboNivel3AnalitD.DataSource = tbCentroCoste
            cboNivel3AnalitH.DataSource = tbCentroCoste
        End If

        If mNumNivelesAnalitica >= 4 Then
            cCosteFilter = New Filter
            cCosteFilter.Add(New IsNullFilterItem("IDAnalitica4", False))
            tbCentroCoste = New Business.Financiero.CentroCosteAnalitica().Filter(cCosteFilter, Nothing, Nothing)
            cboNivel4AnalitD.DataSource = tbCentroCoste
            cboNivel4AnalitH.DataSource = tbCentroCoste
        End If

        If mNumNivelesAnalitica >= 5 Then
            cCosteFilter = New Filter
            cCosteFilter.Add(New IsNullFilterItem("IDAnalitica5", False))
            tbCentroCoste = New Business.Financiero.CentroCosteAnalitica().Filter(cCosteFilter, Nothing, Nothing)
            cboNivel5AnalitD.DataSource = tbCentroCoste
            cboNivel5AnalitH.DataSource = tbCentroCoste
        End If

        HabilitarControlesNivelAnalitica()
    End Sub

    Private Sub HabilitarControlesNivelAnalitica()
        Dim boolRange As Boolean

        ' Either end of the cost-centre range counts as a selection; [Global].Length lets an empty
        ' or DBNull value count as zero length.
        boolRange = ([Global].Length(cboCCosteD.Value) <> 0 OrElse [Global].Length(cboCCosteH.Value) <> 0)

        ' Cost centre and analytic levels are mutually exclusive. Values are cleared before the
        ' frames are disabled, so a level chosen earlier is not sent to the report once a cost
        ' centre is picked.
        If boolRange = True Then
            cboNivel1AnalitD.Value = DBNull.Value
            cboNivel1AnalitH.Value = DBNull.Value

            cboNivel2AnalitD.Value = DBNull.Value
            cboNivel2AnalitH.Value = DBNull.Value

            cboNivel3AnalitD.Value = DBNull.Value
            cboNivel3AnalitH.Value = DBNull.Value

            cboNivel4AnalitD.Value = DBNull.Value
            cboNivel4AnalitH.Value = DBNull.Value

            cboNivel5AnalitD.Value = DBNull.Value
            cboNivel5AnalitH.Value = DBNull.Value

            FraNivelAnalit1.Enabled = False
            FraNivelAnalit2.Enabled = False
            FraNivelAnalit3.Enabled = False
            FraNivelAnalit4.Enabled = False
            FraNivelAnalit5.Enabled = False
        Else
            FraNivelAnalit1.Enabled = (mNumNivelesAnalitica >= 1)
            FraNivelAnalit2.Enabled = (mNumNivelesAnalitica >= 2)
            FraNivelAnalit3.Enabled = (mNumNivelesAnalitica >= 3)
            FraNivelAnalit4.Enabled = (mNumNivelesAnalitica >= 4)
            ' Level 5 uses an equality test, so its frame is enabled only when exactly five levels
            ' are configured.
            FraNivelAnalit5.Enabled = (mNumNivelesAnalitica = 5)
        End If
    End Sub

    Private Sub fwiFechaHasta_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fwiFechaHasta.Validating
        ' Nz turns a null date into an empty string, so ValidarFechas skips the check while either
        ' end is blank; setting Cancel keeps focus on the control.
        e.Cancel = Not ValidarFechas([Global].Nz(fwiFechaDesde.Value, String.Empty), [Global].Nz(fwiFechaHasta.Value, String.Empty))
    End Sub

    Private Sub fwiFechaDesde_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fwiFechaDesde.Validating
        e.Cancel = Not ValidarFechas([Global].Nz(fwiFechaDesde.Value, String.Empty), [Global].Nz(fwiFechaHasta.Value, String.Empty))
    End Sub

    ''' <summary>
    ''' Both date Validating handlers call this, so editing either end rechecks the whole pair. For
    ''' example, From 15/03 and To 01/03 returns False and shows the warning, while a blank end
    ''' returns True.
    ''' </summary>
    Private Function ValidarFechas(ByVal strFechaDesde As String, ByVal strFechaHasta As String) As Boolean
        ValidarFechas = True

        If Len(strFechaDesde) > 0 AndAlso Len(strFechaHasta) > 0 Then
            ' Compares the dates after CDate conversion rather than as text, so the check follows
            ' the calendar order and not the character order.
            If CDate(strFechaDesde) > CDate(strFechaHasta) Then
                ValidarFechas = False
                UI.ExpertisApp.GenerateMessage("La Fecha Hasta no puede ser más pequeña que la Fecha Desde.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Function

    Private Sub fwiFechaDesde_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fwiFechaDesde.Validated
        ' Copying From into an empty To turns a single date into a one-day range, for example
        ' 10/05 to 10/05.
        If Len(fwiFechaDesde.Value & String.Empty) > 0 AndAlso Len(fwiFechaHasta.Value & String.Empty) = 0 Then
            fwiFechaHasta.Value = fwiFechaDesde.Value
        End If
    End Sub

    Private Sub fwiAsientoHasta_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fwiAsientoHasta.Validating
        e.Cancel = Not ValidarAsientos(fwiAsientoDesde.Text, fwiAsientoHasta.Text)
    End Sub

    Private Sub fwiAsientoDesde_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fwiAsientoDesde.Validating
        e.Cancel = Not ValidarAsientos(fwiAsientoDesde.Text, fwiAsientoHasta.Text)
    End Sub

    Private Function ValidarAsientos(ByVal strAsientoDesde As String, ByVal strAsientoHasta As String) As Boolean
        ValidarAsientos = True

        If Len(strAsientoDesde) > 0 AndAlso Len(strAsientoHasta) > 0 Then
            ' The comparison is numeric, so "9" to "10" passes. As strings, "9" would sort after
            ' "10" and the pair would be rejected.
            If CLng(strAsientoDesde) > CLng(strAsientoHasta) Then
                ValidarAsientos = False
                UI.ExpertisApp.GenerateMessage("El Asiento Hasta no puede ser más pequeño que el Asiento Desde.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Function

    Private Sub fwiAsientoDesde_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fwiAsientoDesde.Validated
        If Len(fwiAsientoDesde.Text) > 0 AndAlso Len(fwiAsientoHasta.Text) = 0 Then
            fwiAsientoHasta.Text = fwiAsientoDesde.Text
        End If
    End Sub

    Private Sub FwiCentroGestionH_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles FwiCentroGestionH.Validating
        e.Cancel = Not ValidarCentrosG(FwiCentroGestionD.Text, FwiCentroGestionH.Text)
    End Sub

    Private Sub FwiCentroGestionD_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles FwiCentroGestionD.Validating
        e.Cancel = Not ValidarCentrosG(FwiCentroGestionD.Text, FwiCentroGestionH.Text)
    End Sub

    Private Function ValidarCentrosG(ByVal strCentroGDesde As String, ByVal strCentroGHasta As String) As Boolean
        ValidarCentrosG = True

        If Len(strCentroGDesde) > 0 AndAlso Len(strCentroGHasta) > 0 Then
            ' This is a text comparison under Option Compare Text: case is ignored and order is by
            ' character, so "C9" to "C10" is rejected because "C9" sorts after "C10".
            If strCentroGDesde > strCentroGHasta Then
                ValidarCentrosG = False
                UI.ExpertisApp.GenerateMessage("El Centro Gestión Desde no puede ser mayor que el Centro Gestión Hasta.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Function

    ''' <summary>
    ''' As with the other ranges, filling only From makes the range cover a single management
    ''' centre.
    ''' </summary>
    Private Sub FwiCentroGestionD_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FwiCentroGestionD.Validated
        If Len(FwiCentroGestionD.Text) > 0 AndAlso Len(FwiCentroGestionH.Text) = 0 Then
            FwiCentroGestionH.Text = FwiCentroGestionD.Text
        End If
    End Sub

    'Delegado que controla el ValueChangued del cboCentroCosteAnalitica.
    Private Sub cboCCosteD_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCCosteD.ValueChanged
        ' Either end of the cost-centre range changing re-runs the enable and clear logic for the
        ' analytic levels.
        HabilitarControlesNivelAnalitica()
    End Sub

    Private Sub cboCCosteH_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCCosteH.ValueChanged
        HabilitarControlesNivelAnalitica()
    End Sub

    ''' <summary>
    ''' Runs on the form's Load event despite its name. Defaults are set first, and the analytic
    ''' combos and frames are prepared last.
    ''' </summary>
    Private Sub fwiCentroDesde_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fwiFechaDiario.Value = System.DateTime.Today
        fwiMonedaA.Checked = True
        fwiMonedaB.Checked = False
        fwiNasiento.Checked = True
        SettingNivelesAnalitica()
    End Sub

    Private Sub cmbImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbImprimir.Click
        Dim ht As Hashtable
        Dim rptDiarioOficialAnalitico As clsReports

        Try
            'Añadirmos un hashems con los parámetros obligatorios necesarios para el Query:
            ht = New Hashtable

            'Enviamos parámetros obligatorios para el correcto funcionamientos.
            ht("EjercicioActual") = DiarioContableGeneral.mstrEjercicioActual
            'Cargamos los parámetros necesarios
            ht("FechaDesde") = fwiFechaDesde.Value & String.Empty
            ' Appending String.Empty turns a Nothing value into "", so an unset date reaches the
            ' report as an empty string.
            ht("FechaHasta") = fwiFechaHasta.Value & String.Empty
            ht("AsientoDesde") = fwiAsientoDesde.Text
            ht("AsientoHasta") = fwiAsientoHasta.Text
            ' The cost-centre values are passed as the combo values, not as text, so an empty
            ' selection keeps whatever value the combo holds.
            ht("CCosteDesde") = cboCCosteD.Value
            ht("CCosteHasta") = cboCCosteH.Value

            ' These are DBNull whenever a cost centre was chosen, because
            ' HabilitarControlesNivelAnalitica cleared them.
            ht("AnaliticaNivel1Desde") = cboNivel1AnalitD.Value
            ht("AnaliticaNivel1Hasta") = cboNivel1AnalitH.Value
            ht("AnaliticaNivel2Desde") = cboNivel2AnalitD.Value
            ht("AnaliticaNivel2Hasta") = cboNivel2AnalitH.Value
            ht("AnaliticaNivel3Desde") = cboNivel3AnalitD.Value
            ht("AnaliticaNivel3Hasta") = cboNivel3AnalitH.Value
            ht("AnaliticaNivel4Desde") = cboNivel4AnalitD.Value
            ht("AnaliticaNivel4Hasta") = cboNivel4AnalitH.Value
            ht("AnaliticaNivel5Desde") = cboNivel5AnalitD.Value
            ht("AnaliticaNivel5Hasta") = cboNivel5AnalitH.Value

            ht("CGestionDesde") = FwiCentroGestionD.Text
            ht("CGestionHasta") = FwiCentroGestionH.Text
            ht("TotalAsientoChecked") = fwiTotalAsiento.Checked
            ht("OmitirAsientosNoOficialesChecked") = fwiOmitirNoOficial.Checked
            ht("FechaDiario") = fwiFechaDiario.Value & String.Empty
            ht("FechaNAsientoChecked") = fwiFechaNasiento.Checked
            ht("NAsientoChecked") = fwiNasiento.Checked

            ' Currency is passed as the code "A" or "B"; any state other than A checked sends "B".
            If fwiMonedaA.Checked = True Then
                ht("Moneda") = "A"
            Else
                ht("Moneda") = "B"
            End If

            'Parámetros no filtrables que no se pueden cargar antes del informe, sólo durante:
            ht("Formulas") = mobjcFormulasReport

            'Generamos el objeto para el envio del informe seleccionado.
            rptDiarioOficialAnalitico = New clsReports

            ' The cancel flag is the negation of the retrieval result, so a failed or empty
            ' retrieval marks the dialog as cancelled even though it still closes.
            mblnCancelar = Not rptDiarioOficialAnalitico.RecuperarInformacionReport(clsReports.ALIAS_DIARIO_OFICIAL_ANALITICO, mdtReport, mFilter, mobjcFormulasReport, ht)

            If fwiNasiento.Checked = True And mblnCancelar = False Then
                mblnCancelar = False
            End If
            If fwiFechaNasiento.Checked = True And mblnCancelar = False Then
                mblnCancelar = False
            End If

            ' Reached only when nothing above threw. On an exception the message is shown, the
            ' form stays open, and mblnCancelar keeps its earlier value.
            Close()

        Catch ex As Exception
            UI.ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Releases the local report object and parameter table whether or not retrieval
            ' succeeded.
            rptDiarioOficialAnalitico = Nothing
            ht = Nothing
        End Try

    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        ' Sets the flag before closing so the caller knows not to use DataSourceReport.
        mblnCancelar = True
        Close()
    End Sub
#End Region

End Class
End Namespace
