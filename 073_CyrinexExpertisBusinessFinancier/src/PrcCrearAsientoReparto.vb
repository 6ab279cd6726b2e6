' Fills an allocation entry's accounting document with one line per row of the header's
' AsientoOrigen table, with each amount converted to both currencies. When analytic accounting
' applies, it also loads the year's predefined analytic lines sharing those rows' IDLinea values
' and adds cost-centre splits for each created line. RegisterTasks passes the same
' DocumentoAsientoContable through document creation, this step and the add-to-result step, in
' that order.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses


Public Class PrcCrearAsientoReparto
    Inherits Process(Of AsientoCab)

    Public Overrides Sub RegisterTasks()

        AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)

        AddTask(Of DocumentoAsientoContable)(AddressOf CrearAsientoPredeterminado)

        AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)

    End Sub

    <Task()> Public Shared Sub CrearAsientoPredeterminado(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        ' Without a header nothing is added; the header must be an AsientoCabReparto, or the casts
        ' below fail.
        If Doc.AsientoCabecera Is Nothing Then Exit Sub

        Dim oParametroAnalitica As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()

        Dim AsientoOrigen As DataTable = CType(Doc.AsientoCabecera, AsientoCabReparto).AsientoOrigen

        If Not AsientoOrigen Is Nothing AndAlso AsientoOrigen.Rows.Count > 0 Then

            Dim dtAsientoPredefinido As DataTable

            ' dtAsientoPredefinido is loaded only when analytics apply and at least one source row
            ' has an IDLinea; otherwise it stays Nothing and the analytic block below is skipped.
            If oParametroAnalitica.AplicarAnalitica Then

                Dim flt As New Filter(FilterUnionOperator.Or)

                For Each oDataRow As DataRow In AsientoOrigen.Rows
                    If Length(oDataRow("IDLinea")) > 0 Then
                        flt.Add(New NumberFilterItem("IDLinea", oDataRow("IDLinea")))
                    End If
                Next

                If flt.Count > 0 Then

                    Dim fltGet As New Filter
                    ' The OR group of line ids is combined with the year, for example the year's
                    ' rows with IDLinea 1 or IDLinea 4.
                    fltGet.Add(New StringFilterItem("IDEjercicio", Doc.AsientoCabecera.IDEjercicio))
                    fltGet.Add(flt)

                    dtAsientoPredefinido = New BE.DataEngine().Filter("vFrmAsientoPredefinidoAnalitica", fltGet)

                End If

            End If

            ' Both currencies are resolved at the posting date. B is also needed later to
            ' round the analytic amounts.
            Dim oMoneda As MonedaInfo = ProcessServer.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Doc.AsientoCabecera.FechaApunte, services)
            Dim oMonedaB As MonedaInfo = ProcessServer.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaB, Doc.AsientoCabecera.FechaApunte, services)

            For Each oDataRow As DataRow In AsientoOrigen.Rows

                Dim Elto As New ElementoContabilizar()

                Elto.IDEjercicio = (CType(Doc.AsientoCabecera, AsientoCabReparto)).IDEjercicio
                Elto.IDCContable = oDataRow("IDCContable") & String.Empty
                Elto.DescApunte = oDataRow("DescApunte") & String.Empty
                Elto.Row = oDataRow

                Dim Importe As Double = 0
                Dim strDH As String
                ' A non-zero debit gives a D line; otherwise the credit amount is taken as an H
                ' line, even when it is also zero.
                If oDataRow("ImpDebe") <> 0 Then
                    Importe = CType(oDataRow("ImpDebe"), Double)
                    strDH = "D"
                Else
                    Importe = CType(oDataRow("ImpHaber"), Double)
                    strDH = "H"
                End If

                Dim importes As New Negocio.ValoresAyB(Importe, oMoneda.ID, oMoneda.CambioA, oMoneda.CambioB)
                ' The amount is taken in currency A and converted to A and B values using the
                ' rates resolved at the posting date.
                Dim oImp As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, importes, services)

                Dim oApunte As New Apunte(Elto)

                oApunte.ImporteApunteA = oImp.ImporteA
                oApunte.ImporteApunteB = oImp.ImporteB
                oApunte.DH = strDH

                Dim d As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, oApunte)

                ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, d, services)


                If Not oParametroAnalitica Is Nothing AndAlso Not dtAsientoPredefinido Is Nothing AndAlso dtAsientoPredefinido.Rows.Count > 0 Then

                    'Obtenemos las lineas de SAP que se utiilizan con la cuenta del asiento
                    Dim lstDtAna = (From c In dtAsientoPredefinido Where Length(oDataRow("IDLinea")) > 0 AndAlso c("IDLinea") = oDataRow("IDLinea")).ToList
                    If lstDtAna.Count > 0 Then

                        Dim bConImporte As Boolean
                        ' For SAP analytics, only rows flagged Analitica are used, and a null flag
                        ' counts as false; any other type uses every matching row.
                        If oParametroAnalitica.AnaliticaTipo = enumGestionAnalitica.SAP Then
                            bConImporte = True
                        End If

                        For Each dr As DataRow In lstDtAna

                            If (bConImporte AndAlso CType(Nz(dr("Analitica"), False), Boolean)) OrElse Not bConImporte Then

                                Dim dtAnalitica = Doc.dtAnalitica.NewRow

                                ' d.IDApunte is read after CrearApunteEnDocumento has run with d,
                                ' linking each split to the line just created.
                                dtAnalitica("IDApunte") = d.IDApunte
                                dtAnalitica("IDCentroCoste") = dr("IDCentroCoste")
                                dtAnalitica("IDCentroGestion") = dr("IDCentroGestion")
                                dtAnalitica("Porcentaje") = dr("Porcentaje")

                                dtAnalitica("ImporteA") = dr("Importe")
                                ' ImporteA keeps the predefined amount; for example, 100 with a B
                                ' rate of 1.1664 and 2 decimals gives an ImporteB of 116.64.
                                dtAnalitica("ImporteB") = xRound(CType(CType(dr("Importe"), Double) * oMoneda.CambioB, Double), oMonedaB.NDecimalesImporte)

                                ' Rows.Add with ItemArray adds a new row holding the values; the
                                ' row from NewRow is not itself attached.
                                Doc.dtAnalitica.Rows.Add(dtAnalitica.ItemArray)

                            End If

                        Next

                    End If
                End If

            Next
        End If

    End Sub

End Class
