' Collects the parameters for a report: a date range, an entry-number range, a report date,
' display flags and a choice between currency A and B. Validating handlers reject inverted ranges,
' and Validated handlers copy a lower bound into an empty upper bound. The print button puts every
' choice into a Hashtable and passes it, together with the report table, filter and formulas
' fields, to clsReports.RecuperarInformacionReport. It then closes the form. Those fields and the
' cancel flag are exposed read-only for the code that opens the form.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DA
Imports Cyrinex.Expertis.Engine.DN
Imports Cyrinex.Expertis.Engine.Extensibility
Imports Cyrinex.Expertis.Engine.LE
Imports Cyrinex.Expertis.Engine.UI
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine.ReportDesignObjects

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class frmDiarioOficial

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub


    Dim mFilter As Cyrinex.Expertis.Engine.Filter
    ''' <summary>
    ''' Starts False. It becomes True when the user cancels or when the report retrieval returns
    ''' False.
    ''' </summary>
    Dim mblnCancelar As Boolean
    Dim mdtReport As DataTable
    Dim mobjcFormulasReport As Formulas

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

    ''' <summary>
    ''' Settable so the opener can supply formulas before printing; the same object is passed to the
    ''' report retrieval and stored in the parameter table.
    ''' </summary>
    Public Property FormulasReport() As Formulas
        Get
            Return mobjcFormulasReport
        End Get
        Set(ByVal Value As Formulas)
            mobjcFormulasReport = Value
        End Set
    End Property

    Private Sub fwiFechaHasta_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles fwiFechaHasta.Validating
        ' Cancelling keeps focus in the control until the range is valid; both date handlers run
        ' the same check, so the order in which the dates are entered does not matter.
        e.Cancel = Not ValidarFechas(Nz(fwiFechaDesde.Value, String.Empty), Nz(fwiFechaHasta.Value, String.Empty))
    End Sub

    Private Sub fwiFechaDesde_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles fwiFechaDesde.Validating
        e.Cancel = Not ValidarFechas(Nz(fwiFechaDesde.Value, String.Empty), Nz(fwiFechaHasta.Value, String.Empty))
    End Sub

    Private Function ValidarFechas(ByVal strFechaDesde As String, ByVal strFechaHasta As String) As Boolean
        Dim mblnResult As Boolean = True

        ' If either bound is empty, the range is accepted, so a partial range never blocks focus.
        If Len(strFechaDesde) > 0 AndAlso Len(strFechaHasta) > 0 Then
            ' Compared as dates, not text: from 15/03 and to 10/03 gives 15/03 > 10/03, so the
            ' range is rejected and the warning is shown.
            If CDate(strFechaDesde) > CDate(strFechaHasta) Then
                mblnResult = False
                ExpertisApp.GenerateMessage("La Fecha Hasta no puede ser más pequeña que la Fecha Desde.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

        Return mblnResult
    End Function

    Private Sub fwiFechaDesde_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles fwiFechaDesde.Validated
        ' Fills the upper date only while it is still DBNull, so an upper date the user already
        ' entered is never overwritten.
        If Len(fwiFechaDesde.Value & String.Empty) > 0 AndAlso IsDBNull(fwiFechaHasta.Value) Then
            fwiFechaHasta.Value = fwiFechaDesde.Value
        End If
    End Sub

    Private Sub fwiAsientoHasta_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles fwiAsientoHasta.Validating
        e.Cancel = Not ValidarAsientos(fwiAsientoDesde.Text, fwiAsientoHasta.Text)
    End Sub

    Private Sub fwiAsientoDesde_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles fwiAsientoDesde.Validating
        e.Cancel = Not ValidarAsientos(fwiAsientoDesde.Text, fwiAsientoHasta.Text)
    End Sub

    Private Function ValidarAsientos(ByVal strAsientoDesde As String, ByVal strAsientoHasta As String) As Boolean
        Dim mblnResult As Boolean = True

        ' Empty bounds skip the check. Non-numeric text makes CLng throw an InvalidCastException.
        If Len(strAsientoDesde) > 0 AndAlso Len(strAsientoHasta) > 0 Then
            ' Compared as Long, because Option Compare Text would order the strings "120" before
            ' "95"; from 120 and to 95 gives 120 > 95, so the range is rejected.
            If CLng(strAsientoDesde) > CLng(strAsientoHasta) Then
                mblnResult = False
                ExpertisApp.GenerateMessage("El Asiento Hasta no puede ser más pequeño que el Asiento Desde.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

        Return mblnResult
    End Function

    Private Sub fwiAsientoDesde_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles fwiAsientoDesde.Validated
        ' Copies the lower entry number into an empty upper one, so entering only 120 gives the
        ' range 120 to 120.
        If Len(fwiAsientoDesde.Text) > 0 AndAlso Len(fwiAsientoHasta.Text) = 0 Then
            fwiAsientoHasta.Text = fwiAsientoDesde.Text
        End If
    End Sub

    Private Sub fwiAsientoDesde_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Sets the defaults: today's date as the report date, currency A, and the entry-number
        ' flag checked.
        fwiFechaDiario.Value = Today
        fwiMonedaA.Checked = True
        fwiMonedaB.Checked = False
        fwiNasiento.Checked = True
    End Sub

    Private Sub cmbImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbImprimir.Click
        Dim htFiltros As Hashtable
        Dim objReports As clsReports

        Try
            'Cargar la Coleccion de Parametros
            htFiltros = New Hashtable
            htFiltros.Item("EjercicioActual") = DiarioContableGeneral.mstrEjercicioActual
            ' Date values are concatenated into strings before they are stored in the parameter
            ' table.
            htFiltros.Item("FechaDesde") = fwiFechaDesde.Value & Nothing
            htFiltros.Item("FechaHasta") = fwiFechaHasta.Value & Nothing
            htFiltros.Item("AsientoDesde") = fwiAsientoDesde.Text
            htFiltros.Item("AsientoHasta") = fwiAsientoHasta.Text
            htFiltros.Item("TotalAsientoChecked") = fwiTotalAsiento.Checked
            htFiltros.Item("FechaIntroduccionChecked") = fwiFechaIntroduccion.Checked
            htFiltros.Item("OmitirAsientosNoOficialesChecked") = fwiOmitirNoOficial.Checked
            htFiltros.Item("FechaDiario") = fwiFechaDiario.Value & Nothing
            htFiltros.Item("FechaNAsientoChecked") = fwiFechaNasiento.Checked
            htFiltros.Item("NAsientoChecked") = fwiNasiento.Checked
            ' The two currency controls are treated as exclusive; anything other than A checked is
            ' sent as "B".
            If fwiMonedaA.Checked Then
                htFiltros.Item("Moneda") = ("A")
            Else
                htFiltros.Item("Moneda") = ("B")
            End If
            htFiltros.Item("Formulas") = mobjcFormulasReport

            objReports = New clsReports()
            ' The flag is the negation of the retrieval result, so a False return leaves the form
            ' closing in the cancelled state.
            mblnCancelar = Not objReports.RecuperarInformacionReport(clsReports.ALIAS_DIARIO_OFICIAL, mdtReport, mFilter, mobjcFormulasReport, htFiltros)

            If fwiNasiento.Checked And Not mblnCancelar Then
                mblnCancelar = False
            End If
            If fwiFechaNasiento.Checked And Not mblnCancelar Then
                mblnCancelar = False
            End If
            ' Closes after any retrieval result. An exception skips this line, so the form stays
            ' open after the error message and the flag keeps its previous value.
            Me.Close()

        Catch ex As Exception
            ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            objReports = Nothing
            htFiltros = Nothing
        End Try
    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        ' Marks the dialog as cancelled before closing, so the opener can tell it apart from a
        ' successful print.
        mblnCancelar = True
        Me.Close()
    End Sub
End Class
End Namespace
