' Lets the user pick one open cash closure for a given TPV and date. Callers set IDTPV and Fecha,
' then call LoadForm. LoadForm queries TPVCaja for matching rows with Cerrado false and shows the
' grid modally only when some exist. After an OK result, IDCierre holds the ID of the chosen row.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class frmSelCierreSincronizacion
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region "Constuctor"
    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

    End Sub
#End Region

#Region "Variables miembro"
    Private MIDTPV As String
    Private MFecha As Date
    ''' <summary>
    ''' Remains 0 unless a row is accepted in BtnAceptar_Click.
    ''' </summary>
    Private MIDCierre As Integer = 0
#End Region

#Region "Propiedades"
    Public WriteOnly Property IDTPV() As String
        Set(ByVal value As String)
            MIDTPV = value
        End Set
    End Property

    Public WriteOnly Property Fecha() As Date
        Set(ByVal value As Date)
            MFecha = value
        End Set
    End Property

    Public ReadOnly Property IDCierre() As Integer
        Get
            Return MIDCierre
        End Get
    End Property
#End Region

#Region "Métodos Públicos"
    Public Function LoadForm() As DialogResult
        Dim dtCierresAbiertos As DataTable
        Dim objFilter As New Filter

        objFilter.Add("IDTPV", FilterOperator.Equal, MIDTPV)
        objFilter.Add("Fecha", FilterOperator.Equal, MFecha)
        objFilter.Add("Cerrado", FilterOperator.Equal, False)

        dtCierresAbiertos = New Lornezo.Business.TPV.TPVCaja().Filter(objFilter)

        If Not dtCierresAbiertos Is Nothing AndAlso dtCierresAbiertos.Rows.Count > 0 Then
            GrdCierres.AddCheckColumnToDataSource(dtCierresAbiertos)
            GrdCierres.DataSource = dtCierresAbiertos

            ' Retorna el Result obtenido por el modal Form
            Return Me.ShowDialog
        Else
            ' With no open closure, OK is returned without showing the form, so IDCierre is still
            ' 0.
            Return DialogResult.OK
        End If
    End Function
#End Region

#Region "Métodos privados"


    Private Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        Dim dtRegistros As DataTable

        ' With nothing checked, DialogResult is not set, so the modal form stays open after the
        ' message.
        If GrdCierres.CheckedRecordsCount > 0 Then
            dtRegistros = GrdCierres.CheckedRecords

            If Not dtRegistros Is Nothing AndAlso dtRegistros.Rows.Count > 0 Then
                ' RecordChecked allows at most one checked row, so row 0 is the selection.
                MIDCierre = CType(dtRegistros.Rows(0).Item("ID"), Integer)
                Me.DialogResult = DialogResult.OK
            End If
        Else
            ExpertisApp.GenerateMessage("No se ha seleccionado ningún registro.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
    Private Sub GrdCierres_RecordChecked(ByVal sender As Object, ByVal e As Expertis.Engine.UI.CheckedEventArgs) Handles GrdCierres.RecordChecked
        If e.CheckState = Expertis.Engine.UI.CheckStates.Checked Then
            Dim lrowEntity As Janus.Windows.GridEX.GridEXRow

            ' Unchecks every other checked row, turning the check column into a single choice; for
            ' example, checking ID 7 while ID 3 is checked leaves only 7 checked.
            For Each lrowEntity In GrdCierres.GetCheckedRows
                If lrowEntity.Cells.Item("ID").Value <> e.Row.Cells("ID").Value Then
                    lrowEntity.CheckState = Janus.Windows.GridEX.RowCheckState.Unchecked
                    lrowEntity.IsChecked = False
                End If
            Next lrowEntity
        End If
    End Sub

#End Region

End Class
