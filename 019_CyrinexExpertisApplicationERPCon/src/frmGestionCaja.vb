' Lets the user reserve a percentage of the total of cash delivery notes and mark the matching
' notes, with string comparisons case-insensitive under Option Compare Text. Callers set the
' write-only properties before showing the form. On load, the non-empty values become conditions
' in a filter, and a business task totals the given table. Validating a percentage sends the
' filter and reserved amount to a task that returns lines and an accumulated amount. Accept then
' sends those lines for modification and closes with OK.
Option Compare Text

Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI


Public Class frmGestionCaja

    ''' <summary>
    ''' Stays Nothing until a percentage validates, and is replaced by each later validation.
    ''' </summary>
    Private dtLineasATratar As DataTable

    ''' <summary>
    ''' These four values are read only once, on Load, so they must be set before the form is shown;
    ''' an empty value adds no condition.
    ''' </summary>
    Private MIDCentroGestion As String
    Private MIDTPV As String
    Private MFechaDesde As String
    Private MFechaHasta As String
    ''' <summary>
    ''' Built once in LoadForm and later handed, unchanged, to the business task on each percentage
    ''' validation.
    ''' </summary>
    Private MFilter As New Engine.Filter
    Private MDtDatos As DataTable

    Public WriteOnly Property IDCentroGestion() As String
        Set(ByVal value As String)
            MIDCentroGestion = value
        End Set
    End Property

    Public WriteOnly Property IDTPV() As String
        Set(ByVal value As String)
            MIDTPV = value
        End Set
    End Property

    Public WriteOnly Property FechaDesde() As String
        Set(ByVal value As String)
            MFechaDesde = value
        End Set
    End Property

    Public WriteOnly Property FechaHasta() As String
        Set(ByVal value As String)
            MFechaHasta = value
        End Set
    End Property

    Public WriteOnly Property DtDatos() As DataTable
        Set(ByVal value As DataTable)
            MDtDatos = value
        End Set
    End Property

#Region "Métodos Privados"
    ''' <summary>
    ''' With only FechaDesde set the date range is open-ended, and with no values the filter stays
    ''' empty.
    ''' </summary>
    Private Sub LoadForm()

        If Length(MIDCentroGestion) > 0 Then
            MFilter.Add("IDCentroGestion", FilterOperator.Equal, MIDCentroGestion)
        End If

        If Length(MIDTPV) > 0 Then
            MFilter.Add("IDTPV", FilterOperator.Equal, MIDTPV)
        End If

        If Length(MFechaDesde) > 0 Then
            ' Both date bounds are converted to dates, so the range is compared in date order.
            MFilter.Add("FechaAlbaran", FilterOperator.MoreThanOrEqual, CDate(MFechaDesde), FilterType.DateTime)
        End If

        If Length(MFechaHasta) > 0 Then
            MFilter.Add("FechaAlbaran", FilterOperator.LessThanOrEqual, CDate(MFechaHasta), FilterType.DateTime)
        End If

        ' The total comes from the table passed through DtDatos; the filter built above is not
        ' applied here.
        NtbTotalAlbaranContado.Value = ExpertisApp.ExecuteTask(Of DataTable, Double)(AddressOf Business.TPV.General.ImporteAlbaranesContado, MDtDatos)

    End Sub
#End Region


    Private Sub frmGestionCaja_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        LoadForm()
    End Sub

    Private Sub NtbPorcentaje_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles NtbPorcentaje.Validating
        ' An empty or zero percentage skips everything, so the previous assigned amount and lines
        ' remain.
        If Length(NtbPorcentaje.Value) > 0 AndAlso NtbPorcentaje.Value <> 0 Then
            'se obtiene el valor correspondiente al porcentaje indicado del importe total del contado
            NtbImporteReservado.Value = (NtbTotalAlbaranContado.Value * NtbPorcentaje.Value) / 100
            ' The same product is what the business task receives as the reserved amount.
            Dim impMonetaRedondeada As Double = CDbl(NtbTotalAlbaranContado.Value * NtbPorcentaje.Value / 100)
            Dim datainfoCaja As New Business.TPV.General.DataInfoCajaB
            datainfoCaja.Filtro = MFilter
            datainfoCaja.ImpReservado = impMonetaRedondeada
            datainfoCaja = ExpertisApp.ExecuteTask(Of Business.TPV.General.DataInfoCajaB, _
                                                   Business.TPV.General.DataInfoCajaB) _
                                                   (AddressOf Business.TPV.General.ImporteAsignadoCajaB, datainfoCaja)
            dtLineasATratar = datainfoCaja.DtLineasAlbaran

            ' Shows the amount accumulated by the task, not the reserved amount computed above.
            NtbImporteAsignado.Value = datainfoCaja.ImpAcumulado
        End If
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAceptar.Click
        If Length(NtbPorcentaje.Value) > 0 AndAlso NtbPorcentaje.Value <> 0 Then
            If Length(NtbImporteAsignado.Value) > 0 AndAlso NtbImporteAsignado.Value <> 0 Then
                ' With an assigned amount but no lines, the form still closes with OK without
                ' modifying anything.
                If Not dtLineasATratar Is Nothing AndAlso dtLineasATratar.Rows.Count > 0 Then
                    ExpertisApp.ExecuteTask(Of DataTable)(AddressOf Business.TPV.General.ModificarAlbaranesPorCajaB, dtLineasATratar)
                End If

                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                ExpertisApp.GenerateMessage("No hay importe para asignar.", MessageBoxButtons.OK, _
                                                    MessageBoxIcon.Exclamation)
            End If
        Else
            ExpertisApp.GenerateMessage("No se ha seleccionado ningún porcentaje.", MessageBoxButtons.OK, _
                                                MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Any lines gathered during validation are dropped and no business task runs.
    ''' </summary>
    Private Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
