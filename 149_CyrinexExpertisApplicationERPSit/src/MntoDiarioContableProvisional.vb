' Maintains a provisional accounting journal in a grid. Loading the form reads the currency
' settings into fields. BusinessCalling passes the two currency IDs into the context of each
' business call. The grid handlers default new rows to debit, limit account searches to the row's
' exercise and validate the account before a row is saved. Option Compare Text makes the string
' Select Case keys compare without regard to case.
Option Compare Text
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports System.Data
Imports Cyrinex.Expertis.Engine.DM

Partial Public Class MntoDiarioContableProvisional
    ''' <summary>
    ''' Decimal places used to round ImpDebeA in Grid_KeyPress; it stays 0 when no currency row is
    ''' found.
    ''' </summary>
    Private mintDecimalesA As Integer
    Private mstrIDMonedaA As String
    Private mstrIDMonedaB As String

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Private Sub MntoDiarioContableProvisional_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDefaultCurrency()
    End Sub

#Region "Métodos Auxiliares "

    Private Sub LoadDefaultCurrency()
        Dim dtMonedas As DataTable

        dtMonedas = ExpertisApp.ExecuteTask( _
                  Of String, DataTable)( _
                  AddressOf Moneda.ObtenerMonedas, Nothing)

        ' With no rows, the fields keep their defaults, so BusinessCalling sends Nothing for both
        ' currencies.
        If (Not IsNothing(dtMonedas)) AndAlso dtMonedas.Rows.Count > 0 Then
            mstrIDMonedaA = dtMonedas.Rows(0)("IDMonedaA")
            mstrIDMonedaB = dtMonedas.Rows(0)("IDMonedaB")
            mintDecimalesA = Nz(dtMonedas.Rows(0)("NDecimalesImpA"), 0)
        End If

    End Sub

#End Region

#Region "Eventos de Grid"

    Private Sub Grid_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.GotFocus
        ' Reset on every focus, so new rows start as debit entries.
        Me.Grid.Columns("DH").DefaultValue = "D"

    End Sub

    Private Sub Grid_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles Grid.AdvSearchSetPredefinedFilter
        Select Case e.Key
            ' The account lookup shows only auxiliary accounts of the current row's exercise.
            Case "IDCContable"
                e.Filter.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, Me.Grid.Value("IDEjercicio")))
                e.Filter.Add(New BooleanFilterItem("Auxiliar", FilterOperator.Equal, True))
        End Select

    End Sub

    Private Sub Grid_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.UpdatingRecord
        Dim myAlta As AltaPlanContable

        Try
            With Me.Grid
                myAlta = New AltaPlanContable
                ' An empty account skips validation, so the row is saved without it.
                If Length(.Value("IDCContable")) > 0 Then
                    e.Cancel = Not myAlta.ValidaCuentaContable(.Value("IDCContable"), Me.Grid.Value("IDEjercicio"), "", False, "")
                End If
            End With
        Catch ex As Exception
            ' Any exception during validation blocks the save and shows its message.
            e.Cancel = True
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub Grid_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Grid.KeyPress
        Dim impDebeA As Double
        Dim impDebeAaux As String

        With Me.Grid
            Select Case .Columns.GetColumnInPosition(.Col).Key
                Case "ImpDebeA"
                    Select Case e.KeyChar
                        Case "+"
                            impDebeAaux = .GetValue("ImpDebeA")
                            ' Len used as a condition is True for any non-empty text.
                            If Len(impDebeAaux) Then
                                impDebeA = xRound(CDbl(impDebeAaux), mintDecimalesA)
                            End If
                            ' Example: ImpDebeA 50 becomes ImpHaberA 50, ImpDebeA 0 and DH "H"; a
                            ' zero or empty amount leaves the row unchanged.
                            If impDebeA Then
                                .Value("ImpHaberA") = impDebeA
                                .Value("ImpDebeA") = 0
                                .Value("DH") = "H"
                            End If
                            ' The '+' is always consumed, so it never reaches the cell.
                            e.Handled = True
                    End Select
            End Select
        End With

    End Sub

#End Region

#Region "Eventos de Formulario"

    Private Sub MntoDiarioContableProvisional_BusinessCalling(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCallingEventArgs) Handles MyBase.BusinessCalling
        e.Data.Context("MonedaA") = mstrIDMonedaA
        e.Data.Context("MonedaB") = mstrIDMonedaB
    End Sub

    Private Sub MntoDiarioContableProvisional_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles MyBase.SetPredefinedFilter
        ' Adds an equality filter on IDCContable with this literal value to every advanced search.
        e.Filter.Add("IDCContable", FilterOperator.Equal, "fddf", GetType(String))
    End Sub

#End Region


End Class
