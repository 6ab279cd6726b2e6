' Validates and records an adjustment of seal-number ranges for a lot, using a grid of ranges
' bound to a table from GetDatatableLotesPrecintas. Each row the user adds is copied into
' RangoPrecintas and flagged as Nuevo. When the result is validated, the quantity is totalled
' first and the seal check is run. Then a positive adjustment is rejected if a typed range falls
' inside a range already in stock. A negative one is rejected unless ValidarSalidaPrecinta accepts
' it. Setting ClaseMovimiento and AjustePositivo both change whether rows can be added, so the one
' set last decides.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.Shared
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class AjustePrecintasStockableUserDialog
    Inherits Cyrinex.Expertis.Application.ERP.CommonClasses.LoteStockableUserDialog

    Public Overrides Property ClaseMovimiento As Cyrinex.Expertis.Application.ERP.CommonClasses.Shared.ClaseMovimiento
        Get
            Return MyBase.ClaseMovimiento
        End Get
        Set(ByVal value As Cyrinex.Expertis.Application.ERP.CommonClasses.Shared.ClaseMovimiento)
            ' Adding and deleting rows are turned off after the base setter runs; a later
            ' AjustePositivo = True turns adding back on.
            MyBase.ClaseMovimiento = value
            Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
            Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        End Set
    End Property

    Private mblnAjustePositivo As Boolean
    Public Property AjustePositivo() As Boolean
        Get
            Return mblnAjustePositivo
        End Get
        Set(ByVal value As Boolean)
            mblnAjustePositivo = value
            Grid.AllowAddNew = IIf(mblnAjustePositivo, Janus.Windows.GridEX.InheritableBoolean.True, Janus.Windows.GridEX.InheritableBoolean.False)
        End Set
    End Property

    Protected Overrides Function ValidarResultado(ByVal dttLotes As System.Data.DataTable) As Boolean
        ' The total is stored on Lote before any check, so it stays set even when validation then
        ' returns False.
        Lote.Cantidad = SumaCantidad(False)

        ' This seal check runs before the adjustment checks; if it fails, neither of them is run.
        If Not ValidarPrecinta() Then
            ExpertisApp.GenerateMessage("El rango de valores de la precinta no coincide con la cantidad.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        ' The two branches read their results in opposite senses: a True from
        ' ValidarAjustePositivo means a conflict, while a True from ValidarAjusteNegativo means
        ' the ranges are acceptable.
        If AjustePositivo Then
            If ValidarAjustePositivo(dttLotes) Then
                ExpertisApp.GenerateMessage("El rango de valores de la indicados ya existe en stock.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        Else
            If Not ValidarAjusteNegativo(dttLotes) Then
                ExpertisApp.GenerateMessage("El desglose de precintas indicado ya está siendo utilizado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Returns True as soon as one row with both bounds lies inside a range in stock of the same lot
    ''' (ranges added in the dialog left out). Rows missing either bound are skipped. With no such
    ''' row it returns False.
    ''' </summary>
    Protected Function ValidarAjustePositivo(ByVal dttLotes As DataTable) As Boolean
        Dim flt As Filter

        Dim rwNew As DataRow
        For Each rwNew In dttLotes.Rows
            If Length(rwNew("NDesde")) > 0 AndAlso Length(rwNew("NHasta")) > 0 Then

                flt = New Filter
                flt.Add("Lote", rwNew("Lote"))
                ' The view is narrowed to the ranges of the current row's lot, replacing the
                ' filter set for the previous row.
                Me.RangoPrecintas.RowFilter = flt.Compose(New Cyrinex.Expertis.Engine.AdoFilterComposer)
                Dim vrwRango As DataRowView
                For Each vrwRango In Me.RangoPrecintas
                    ' Nuevo rows are the ones copied in by LoteRecordAdded, so typed ranges are
                    ' not matched against themselves. For example, 150-160 against a stock range
                    ' of 100-200 matches, but 150-250 does not.
                    If Not CBool(vrwRango("Nuevo")) AndAlso rwNew("NDesde") >= vrwRango("NPrecintaDesde") AndAlso rwNew("NHasta") <= vrwRango("NPrecintaHasta") Then
                        Return True
                    End If
                Next
            End If
        Next


        ' Clears the lot filter so the view shows every range again.
        Me.RangoPrecintas.RowFilter = String.Empty
        Return False
    End Function

    Protected Function ValidarAjusteNegativo(ByVal dttLotes As DataTable) As Boolean
        Return ValidarSalidaPrecinta(dttLotes)
    End Function

    Protected Overrides Function GetDatatableLotes() As System.Data.DataTable
        Return GetDatatableLotesPrecintas()
    End Function


    ''' <summary>
    ''' After the base handling, the new grid row is mirrored into the RangoPrecintas table so the
    ''' range checks can see it.
    ''' </summary>
    Protected Overrides Sub LoteRecordAdded(ByVal gridRow As Janus.Windows.GridEX.GridEXRow)

        MyBase.LoteRecordAdded(gridRow)

        Dim rwNew As System.Data.DataRow = RangoPrecintas.Table.NewRow
        rwNew("Lote") = gridRow.Cells("Lote").Value
        rwNew("NPrecintaDesde") = gridRow.Cells("NDesdePrecinta").Value
        rwNew("NPrecintaHasta") = gridRow.Cells("NHastaPrecinta").Value
        ' Both bounds are inclusive, so a range from 100 to 109 gives a Cantidad of 10.
        rwNew("Cantidad") = rwNew("NPrecintaHasta") - rwNew("NPrecintaDesde") + 1
        rwNew("Nuevo") = True

        RangoPrecintas.Table.Rows.Add(rwNew)

    End Sub

End Class
