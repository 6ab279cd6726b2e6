' A dialog that asks for an account range and account levels within one fiscal year, runs a query
' on the chart of accounts (PlanContable) and keeps the result and the range labels for the caller
' to read once it closes. The caller sets Ejercicio before showing the form, because Load uses it
' to look up the year's settings, fix the account length and disable unusable level boxes.
' Validating either account box rewrites its text with PuntoPorCero. Accept builds the filter,
' runs the query, records the labels and closes. Cancel only closes.
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Financiero

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class frmPreInforme
    Inherits FormBase

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Set only by accept. Cancel leaves it unchanged, which is Nothing on a fresh form.
    ''' </summary>
    Private mdtReport As DataTable
    Private mstrEjercicio As String
    Private mstrCuentaDesde As String
    Private mstrCuentaHasta As String

    Public ReadOnly Property DataSourceReport() As System.Data.DataTable
        Get
            Return mdtReport
        End Get
    End Property

    ''' <summary>
    ''' Must be assigned before Load runs. Otherwise Load sees an empty year and disables accept and
    ''' both account boxes.
    ''' </summary>
    Public WriteOnly Property Ejercicio() As String
        Set(ByVal Value As String)
            mstrEjercicio = Value
        End Set
    End Property

    ''' <summary>
    ''' After accept, holds the typed lower bound or the label "Inicio".
    ''' </summary>
    Public ReadOnly Property CuentaDesde() As String
        Get
            Return mstrCuentaDesde
        End Get
    End Property

    Public ReadOnly Property CuentaHasta() As String
        Get
            Return mstrCuentaHasta
        End Get
    End Property

    ''' <summary>
    ''' Restricts the search list to accounts of the current year; the Desde handler does the same.
    ''' </summary>
    Private Sub advCuentaHasta_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advCuentaHasta.SetPredefinedFilter
        e.Filter.Add(New StringFilterItem("IdEjercicio", mstrEjercicio))
    End Sub

    Private Sub advCuentaHasta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles advCuentaHasta.Validated
        Me.advCuentaHasta.Text = PuntoPorCero(Me.advCuentaHasta.Text, Me.advCuentaHasta.MaxLength, mstrEjercicio)
    End Sub

    Private Sub advCuentaDesde_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advCuentaDesde.SetPredefinedFilter
        e.Filter.Add(New StringFilterItem("IdEjercicio", mstrEjercicio))
    End Sub

    Private Sub advCuentaDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles advCuentaDesde.Validated
        Me.advCuentaDesde.Text = PuntoPorCero(Me.advCuentaDesde.Text, Me.advCuentaDesde.MaxLength, mstrEjercicio)

        ' Length returns a number used as a Boolean here, so any non-empty Desde overwrites Hasta.
        ' Typing "430" in Desde gives a single-account range 430–430 unless Hasta is edited
        ' afterwards.
        If Length(Me.advCuentaDesde.Text) Then Me.advCuentaHasta.Text = Me.advCuentaDesde.Text

    End Sub

    Private Sub frmPreInforme_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
     Dim dt As System.Data.DataTable
        If Length(mstrEjercicio) > 0 Then
            Dim business As New EjercicioContable
            dt = business.SelOnPrimaryKey(mstrEjercicio)
            If dt.Rows.Count > 0 Then
                ' Both boxes take the year's DigitosAuxiliar as their MaxLength; Nz turns a null
                ' into 0. PuntoPorCero also receives this length.
                advCuentaDesde.MaxLength = Nz(dt.Rows(0).Item("DigitosAuxiliar"), 0)
                advCuentaHasta.MaxLength = Nz(dt.Rows(0).Item("DigitosAuxiliar"), 0)

                ' Each DigitosMayorN value is tested as a Boolean, so a zero disables the matching
                ' level checkbox and that account length can't be chosen.
                If Not dt.Rows(0).Item("DigitosMayor1") Then
                    Me.chkMayor1.Enabled = False
                End If

                If Not dt.Rows(0).Item("DigitosMayor2") Then
                    Me.chkMayor2.Enabled = False
                End If

                If Not dt.Rows(0).Item("DigitosMayor3") Then
                    Me.chkMayor3.Enabled = False
                End If

                If Not dt.Rows(0).Item("DigitosMayor4") Then
                    Me.chkMayor4.Enabled = False
                End If

                If Not dt.Rows(0).Item("DigitosMayor5") Then
                    Me.chkMayor5.Enabled = False
                End If

                If Not dt.Rows(0).Item("DigitosMayor6") Then
                    Me.chkMayor6.Enabled = False
                End If

            End If
        Else
            ' With no year there is nothing to filter on, so the query can't be started.
            cmbAceptar.Enabled = False
            advCuentaDesde.Enabled = False
            advCuentaHasta.Enabled = False
        End If

    End Sub

    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        Me.Cursor = Cursors.WaitCursor
        Dim filter As New Filter
        ' Every query is limited to the chosen year; the range bounds below are added only when
        ' typed.
        filter.Add(New StringFilterItem("IDEjercicio", mstrEjercicio))

        If Length(Me.advCuentaDesde.Text) > 0 Then
            ' The bounds compare account codes as strings, not numbers.
            filter.Add(New StringFilterItem("IDCContable", FilterOperator.GreaterThanOrEqual, Me.advCuentaDesde.Text))
        End If

        If Length(Me.advCuentaHasta.Text) > 0 Then
            filter.Add(New StringFilterItem("IDCContable", FilterOperator.LessThanOrEqual, Me.advCuentaHasta.Text))
        End If

        ' The checked options go into a nested Or filter, so a row needs to match only one of
        ' them. With Mayor3 and Auxiliar checked, a row passes if its code has 3 characters or its
        ' Auxiliar flag is True.
        Dim filtroIndependiente As New Filter(FilterUnionOperator.Or)

        If chkMayor1.Checked Then filtroIndependiente.Add(New NumberFilterItem("LEN(IDCContable)", 1))
        If chkMayor2.Checked Then filtroIndependiente.Add(New NumberFilterItem("LEN(IDCContable)", 2))
        If chkMayor3.Checked Then filtroIndependiente.Add(New NumberFilterItem("LEN(IDCContable)", 3))
        If chkMayor4.Checked Then filtroIndependiente.Add(New NumberFilterItem("LEN(IDCContable)", 4))
        If chkMayor5.Checked Then filtroIndependiente.Add(New NumberFilterItem("LEN(IDCContable)", 5))
        If chkMayor6.Checked Then filtroIndependiente.Add(New NumberFilterItem("LEN(IDCContable)", 6))
        If chkAuxiliar.Checked Then filtroIndependiente.Add(New BooleanFilterItem("Auxiliar", True))
        filter.Add(filtroIndependiente)

        'datasource del informe
        Me.mdtReport = New PlanContable().Filter(filter, Nothing, Nothing)


        'la ponemos en home para que en la imprension salgan rotuladas las cuentas
        If Length(Me.advCuentaDesde.Text) = 0 Then
            ' An open lower bound is given the label "Inicio" so the printed report still shows a
            ' range.
            mstrCuentaDesde = "Inicio"
        Else
            mstrCuentaDesde = Me.advCuentaDesde.Text
        End If

        If Length(Me.advCuentaHasta.Text) = 0 Then
            mstrCuentaHasta = "Final"
        Else
            mstrCuentaHasta = Me.advCuentaHasta.Text
        End If


        Me.Cursor = Cursors.Default
        ' The caller reads DataSourceReport, CuentaDesde and CuentaHasta after the form closes.
        Me.Close()


    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        ' Closes without touching mdtReport or the range labels.
        Me.Close()
    End Sub
End Class
End Namespace
