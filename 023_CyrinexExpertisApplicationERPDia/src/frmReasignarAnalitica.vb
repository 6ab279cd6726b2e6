' Lets the user redistribute the analytic cost-centre assignment of accounting entries from one
' origin cost centre to several destination centres by percentage, within a period range of one
' exercise. The caller sets IDEjercicio before showing the form. On load, an empty in-memory table
' becomes the grid source where destination centres and percentages are typed. Accept runs
' CheckData, then ReasignarAnalitica packs the selections into a DataReasignarAnalitica and runs
' the business task through ExpertisApp.ExecuteTask. The form closes with OK only after that
' succeeds.
Imports Cyrinex.Expertis.Business.Financiero.DiarioContable
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class frmReasignarAnalitica

#Region "Atributos"

    ''' <summary>
    ''' Exercise ID shared by the period search filters and the reassignment request.
    ''' </summary>
    Private MStrEjercicio As String

#End Region

#Region "Métodos heredados"

    ''' <summary>
    ''' Write-only, so it must be set before the period searches open or the filters compare against
    ''' Nothing.
    ''' </summary>
    Public WriteOnly Property IDEjercicio() As String
        Set(ByVal Value As String)
            MStrEjercicio = Value
        End Set
    End Property

#End Region

#Region "Métodos Privados"

    ''' <summary>
    ''' Each grid row is one destination centre with the share of the amount it receives.
    ''' </summary>
    Private Sub LoadData()
        Dim dtCentrosDestino As New DataTable
        dtCentrosDestino.Columns.Add("IDCentroCoste", GetType(String))
        dtCentrosDestino.Columns.Add("DescCentroCoste", GetType(String))
        dtCentrosDestino.Columns.Add("PorcenReparto", GetType(Double))
        GrdCentros.DataSource = dtCentrosDestino
        AdvCentroOrigen.Focus()
    End Sub

    Private Sub LoadDefaultValues()
        ' New rows start at 0 percent instead of empty, so they still count toward the percentage
        ' sum.
        GrdCentros.Columns("PorcenReparto").DefaultValue = 0
    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure, showing a message and returning False.
    ''' </summary>
    Private Function CheckData() As Boolean
        Dim dtCentros As DataTable
        Dim decPorcentajeTotal As Decimal
        If [Global].Length(AdvCentroOrigen.Value) = 0 Then
            ExpertisApp.GenerateMessage("No se ha seleccionado un centro de coste de origen.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        If [Global].Length(AdvPeriodoDesde.Value) = 0 Then
            ExpertisApp.GenerateMessage("No se ha seleccionado un período desde.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        If [Global].Length(AdvPeriodoHasta.Value) = 0 Then
            ExpertisApp.GenerateMessage("No se ha seleccionado un período hasta.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        dtCentros = CType(GrdCentros.DataSource, DataTable)
        If Not dtCentros Is Nothing AndAlso dtCentros.Rows.Count > 0 Then
            ' The percentages must total exactly 100: for example 60 and 40 pass, while 60 and 30
            ' give 90 and are rejected.
            decPorcentajeTotal = CDec(dtCentros.Compute("SUM(PorcenReparto)", String.Empty))
            If decPorcentajeTotal <> 100 Then
                ExpertisApp.GenerateMessage("La suma de los porcentajes es diferente de 100%.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
            ' Runs after the sum check, so a row with a percentage but no centre is still
            ' rejected.
            If dtCentros.Select("IDCentroCoste IS NULL OR IDCentroCoste = ''").Length > 0 Then
                ExpertisApp.GenerateMessage("No se ha seleccionado un centro de coste de destino.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        Else
            ExpertisApp.GenerateMessage("No se han introducido datos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        Return True
    End Function

    Private Sub ReasignarAnalitica()
        Dim intNumApuntes As Integer
        Dim datReasignar As DataReasignarAnalitica
        Dim lsCentros As New List(Of DataCentroDestino)
        ' Select with no filter returns the current rows and leaves out deleted ones.
        For Each drwCentro As DataRow In CType(GrdCentros.DataSource, DataTable).Select()
            lsCentros.Add(New DataCentroDestino(CStr(drwCentro("IDCentroCoste")), CDbl(drwCentro("PorcenReparto"))))
        Next drwCentro
        ' The period values are converted with CInt, so the periods are expected to be numeric.
        datReasignar = New DataReasignarAnalitica(MStrEjercicio, CStr(AdvCentroOrigen.Value), CInt(AdvPeriodoDesde.Value), CInt(AdvPeriodoHasta.Value), lsCentros)
        ' The returned integer is the number of entries the business task reassigned.
        intNumApuntes = ExpertisApp.ExecuteTask(Of DataReasignarAnalitica, Integer)(AddressOf Cyrinex.Expertis.Business.Financiero.DiarioContable.ReasignarAnalitica, datReasignar)
        ExpertisApp.GenerateMessage("Se han reasignado | apunte/s.", MessageBoxButtons.OK, MessageBoxIcon.Information, intNumApuntes)
    End Sub

#End Region

#Region "Métodos asociados a controles"

    Private Sub frmReasignarAnalitica_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
        LoadDefaultValues()
    End Sub

    ''' <summary>
    ''' On validation failure DialogResult is left unset, so the form stays open for correction.
    ''' </summary>
    Private Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If CheckData() Then
            ReasignarAnalitica()
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub AdvPeriodoDesde_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvPeriodoDesde.SetPredefinedFilter
        ' Limits the lookup to periods of the exercise set through IDEjercicio.
        e.Filter.Add("IDEjercicio", FilterOperator.Equal, MStrEjercicio)
    End Sub

    Private Sub AdvPeriodoHasta_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvPeriodoHasta.SetPredefinedFilter
        e.Filter.Add("IDEjercicio", FilterOperator.Equal, MStrEjercicio)
    End Sub

#End Region

End Class
End Namespace
