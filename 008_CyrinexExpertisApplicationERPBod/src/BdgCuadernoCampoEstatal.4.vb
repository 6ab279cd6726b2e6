' Handles grid events for the state field-notebook maintenance form. Focus handlers on three grids
' seed a fixed IDTipoRegistro default for new rows, and edit handlers then block selection of that
' column. Column buttons open a modal text editor, and its result is written back to the current
' cell only if it changed. GridVentas search filters and the report handler both narrow data from
' values in the current row. Option Compare Text makes = and Select Case string tests
' case-insensitive here, such as the report alias and column-key checks.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class BdgCuadernoCampoEstatal
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Eventos"

#Region "Consumo Fitosanitarios"

    ''' <summary>
    ''' Each time the grid gets focus, the default is set again, so rows added here start with
    ''' record type 3.
    ''' </summary>
    Private Sub GridPostcosecha_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridPostcosecha.GotFocus
        With Me.GridPostcosecha
            .Columns("IDTipoRegistro").DefaultValue = 3
        End With
    End Sub

    ''' <summary>
    ''' The column becomes non-selectable as soon as an edit begins on IDTipoRegistro, so the user
    ''' cannot pick the seeded record-type cell.
    ''' </summary>
    Private Sub GridLocales_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridLocales.EditingCell
        With Me.GridLocales
            Select Case e.Column.Key
                Case "IDTipoRegistro"
                    .Columns(e.Column.Key).Selectable = False
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Same pattern as the postcosecha grid, but the default here is 4.
    ''' </summary>
    Private Sub GridLocales_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLocales.GotFocus
        With Me.GridLocales
            .Columns("IDTipoRegistro").DefaultValue = 4
        End With
    End Sub

    Private Sub GridTransporte_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridTransporte.EditingCell
        With Me.GridTransporte
            Select Case e.Column.Key
                Case "IDTipoRegistro"
                    .Columns(e.Column.Key).Selectable = False
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Same pattern again, with a default of 5.
    ''' </summary>
    Private Sub GridTransporte_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridTransporte.GotFocus
        With Me.GridTransporte
            .Columns("IDTipoRegistro").DefaultValue = 5
        End With
    End Sub

    Private Sub GridAnalisisFitosanitarios_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridAnalisisFitosanitarios.ColumnButtonClick
        With Me.GridAnalisisFitosanitarios
            ' Case expressions are evaluated at run time, so the clicked column's index is matched
            ' against each key's index. Concatenating String.Empty turns a Nothing or DBNull cell
            ' into "" before it reaches the editor.
            Select Case .Columns(e.Column.Index).Index
                Case .Columns("DescLaboratorio").Index
                    CargarTextoLaboratorio(.GetValue(e.Column.Index) & String.Empty)
                Case .Columns("DescSustanciasDetectadas").Index
                    CargarTextoSustanciasActivas(.GetValue(e.Column.Index) & String.Empty)
            End Select
        End With
    End Sub

    Public Sub CargarTextoLaboratorio(ByVal strTexto As String)
        Dim frm As New FormularioTexto()

        frm.Texto = strTexto
        frm.ShowDialog()

        ' Ordinal comparison is case-sensitive despite Option Compare Text. For example, a cell
        ' holding "abc" and a dialog returning "ABC" still triggers SetValue. Equal text skips the
        ' write.
        If Not String.Equals(Me.GridAnalisisFitosanitarios.GetValue("DescLaboratorio") & String.Empty, frm.Texto, System.StringComparison.Ordinal) Then
            Me.GridAnalisisFitosanitarios.SetValue("DescLaboratorio", frm.Texto)
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here
        ' after Texto has been read.
        frm.Dispose()
    End Sub

    Public Sub CargarTextoSustanciasActivas(ByVal strTexto As String)
        Dim frm As New FormularioTexto()

        frm.Texto = strTexto
        frm.ShowDialog()

        If Not String.Equals(Me.GridAnalisisFitosanitarios.GetValue("DescSustanciasDetectadas") & String.Empty, frm.Texto, System.StringComparison.Ordinal) Then
            Me.GridAnalisisFitosanitarios.SetValue("DescSustanciasDetectadas", frm.Texto)
        End If
        frm.Dispose()
    End Sub

#End Region

#Region "Grid Ventas"

    Private Sub GridVentas_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles GridVentas.AdvSearchSetPredefinedFilter
        With GridVentas
            Select Case e.Key
                Case "IDLineaAlbaran"

                    ' The line lookup always requires a non-null IDObra. The IDAlbaran condition
                    ' is added only when the row has one. With an empty IDAlbaran, only the IDObra
                    ' condition applies.
                    Dim flt As New Filter
                    flt.Add(New IsNullFilterItem("IDObra", False))
                    If Length(.GetValue("IDAlbaran")) > 0 Then
                        flt.Add("IDAlbaran", FilterOperator.Equal, .GetValue("IDAlbaran"))
                    End If
                    e.Filter.Add(flt)

                Case "IDLineaFactura"
                    ' Mirrors the IDLineaAlbaran case, keyed on IDFactura instead.
                    Dim flt As New Filter
                    flt.Add(New IsNullFilterItem("IDObra", False))
                    If Length(.GetValue("IDFactura")) > 0 Then
                        flt.Add("IDFactura", FilterOperator.Equal, .GetValue("IDFactura"))
                    End If
                    e.Filter.Add(flt)

            End Select
        End With
    End Sub

#End Region

#Region "GridFertilizacion"

    Private Sub GridFertilizacion_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridFertilizacion.ColumnButtonClick
        With Me.GridFertilizacion
            Select Case .Columns(e.Column.Index).Index
                Case .Columns("Texto").Index
                    ' Uses the same read, edit and write-back cycle as the fitosanitarios text
                    ' columns, on the Texto column.
                    CargarObservacionesFertilizacion(.GetValue(e.Column.Index) & String.Empty)
            End Select
        End With
    End Sub

    Public Sub CargarObservacionesFertilizacion(ByVal strTexto As String)
        Dim frm As New FormularioTexto()

        frm.Texto = strTexto
        frm.ShowDialog()

        ' The ordinal check means a case-only change is still saved, and an unchanged text causes
        ' no write.
        If Not String.Equals(Me.GridFertilizacion.GetValue("Texto") & String.Empty, frm.Texto, System.StringComparison.Ordinal) Then
            Me.GridFertilizacion.SetValue("Texto", frm.Texto)
        End If
        frm.Dispose()

    End Sub
#End Region


#Region "Reporting"

    Private Sub BdgCuadernoCampoEstatal_SetReportDesignObjects(sender As Object, e As Engine.UI.ReportDesignObjectsEventArgs) Handles Me.SetReportDesignObjects
        ' Applies only to the CUADEXPL report. A single filter on the current row's IDCuaderno is
        ' added to each named subreport, so every section prints data for the same notebook.
        If (e.Alias = "CUADEXPL") Then
            Dim flt As New Filter
            flt.Add("IDCuaderno", FilterOperator.Equal, Me.CurrentRow("IDCuaderno"))
            e.Subreports("DatosGeneralesExplotación.rpt").Filter.Add(flt)
            e.Subreports("RptBdgCuadernoCampoEstatalMOD.rpt").Filter.Add(flt)
            e.Subreports("RptBdgCuadernoCampoEstatalCentros.rpt").Filter.Add(flt)
            e.Subreports("RptBdgCuadernoCampoEstatalAsesor.rpt").Filter.Add(flt)
            e.Subreports("RptBdgCuadernoCampoEstatalParcelasAgro.rpt").Filter.Add(flt)
            e.Subreports("RptBdgCuadernoCampoEstatalParcelasAmb.rpt").Filter.Add(flt)
            e.Subreports("RptRegistroActuacionesFitosanitarias.rpt").Filter.Add(flt)
            e.Subreports("RptRegistroActuacionesFitosanitariasBis.rpt").Filter.Add(flt)
            e.Subreports("RptRegistroUsoSemillaTratada.rpt").Filter.Add(flt)
            e.Subreports("RptRegistroTratamientosPostcosecha.rpt").Filter.Add(flt)
            e.Subreports("RptRegistroTratamientosLocalesAlmacenamiento.rpt").Filter.Add(flt)
            e.Subreports("RptRegistroTratamientosMediosTransporte.rpt").Filter.Add(flt)
            e.Subreports("RptAnalisisProdFitoanitRealizados.rpt").Filter.Add(flt)
            e.Subreports("RptRegistroCosechaComercializada.rpt").Filter.Add(flt)
            e.Subreports("RptRegistroDeFertilizacion.rpt").Filter.Add(flt)
        End If
    End Sub

#End Region

#End Region

End Class
