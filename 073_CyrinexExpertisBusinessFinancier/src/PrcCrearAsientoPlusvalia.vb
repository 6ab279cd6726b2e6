' Builds a revaluation accounting entry from an AsientoCab by chaining tasks over one shared
' DocumentoAsientoContable. After the document is created, three tasks each read a template line
' from group "Plusvalia" and post one entry per element for the gap between a "Teorico" value and
' its booked value. The fond and reserve tasks also split each entry into analytic rows in
' Doc.dtAnalitica, drawn from view vNegEnlaceContableFInversionAnalitico. Option Compare Text
' makes every string comparison here case-insensitive, including DH = "H" and the column-name
' checks.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class PrcCrearAsientoPlusvalia
    Inherits Process(Of AsientoCab)
    ''' <summary>
    ''' Order matters: the document must exist before the three posting tasks add entries to it, and
    ''' AñadirAResultado runs last so it sees every entry they created.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaFondoPlusvalia)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaReserva)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaFC)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)
    End Sub

    ''' <summary>
    ''' Posts ValorAmortizadoPlusvaliaTeoricoA minus ValorAmortizadoPlusvaliaA for each element on
    ''' the template's DH side, skipping zero gaps. For example, 1200 theoretical and 1000 booked
    ''' posts 200, while 900 and 1000 posts -100 on the same side rather than switching sides.
    ''' </summary>
    <Task()> Public Shared Sub CuentaFondoPlusvalia(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        'Relacion con la plantilla
        Dim Data As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaFondoPlusvalia", "Plusvalia")
        ' When no template line matches the key, Info is Nothing and the whole task posts nothing.
        Dim Info As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, Data, services)

        If Not Info Is Nothing Then
            'Rellenamos informacion por defecto
            Dim objMonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
            ' Every entry uses the rates of currency A from MonedaCache, and
            ' MantenimientoValoresImporteAyB turns the single difference into the A and B amounts.
            Dim Moneda As MonedaInfo = objMonedaCache.MonedaA

            'Cogemos la cuenta del elemento
            For Each ele As ElementoContabilizar In Doc.AsientoCabecera.Items
                'Modificamos la descripcion
                ele.DescApunte = Doc.AsientoCabecera.DescApunte
                ' The description is reset from the header before the template text is appended.
                ' Each element and each later task starts from the header text instead of growing
                ' the previous one.
                ele.DescApunte = ele.DescApunte & Info.DescApunte

                'Generalizacion de campos para el reemplazo de valores
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, ele, services)

                ' Nz turns missing values into 0, so an element with both fields null gives a zero
                ' gap and gets no entry.
                If CDbl(Nz(ele.Row("ValorAmortizadoPlusvaliaTeoricoA"), 0)) - CDbl(Nz(ele.Row("ValorAmortizadoPlusvaliaA"), 0)) <> 0 Then
                    ' The element's own CCFondoAmortizPlusvalia account takes priority, with the
                    ' template account only as fallback. It is written onto ele before the Apunte
                    ' is built from it.
                    ele.IDCContable = Nz(ele.Row("CCFondoAmortizPlusvalia"), Info.IDCContable)

                    Dim Apte As New Apunte(ele)
                    'DH
                    Apte.DH = Info.DH
                    'IDConcepto
                    Apte.IDConcepto = ele.IDConcepto

                    'Calculamos el valor del apunte
                    Dim Valor As New ValoresAyB(CDbl(Nz(ele.Row("ValorAmortizadoPlusvaliaTeoricoA"), 0)) - CDbl(Nz(ele.Row("ValorAmortizadoPlusvaliaA"), 0)), Moneda.ID, Moneda.CambioA, Moneda.CambioB)
                    Dim objfImporte As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, Valor, services)

                    Apte.ImporteApunteA = objfImporte.ImporteA
                    Apte.ImporteApunteB = objfImporte.ImporteB

                    'Creamos el apunte en el documento
                    Dim DataCrearApunte As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, Apte)
                    ' CrearApunteEnDocumento runs before the analytic task, which receives the
                    ' same DataCrearApunteEnDocumento and copies its IDApunte into each analytic
                    ' row.
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, DataCrearApunte, services)

                    'Analitica
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf CrearAnaliticaFondoPlusvalia, DataCrearApunte, services)
                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' Same flow as CuentaFondoPlusvalia, but uses the ValorNetoContablePlusvalia fields. The
    ''' account always comes from the template, with no per-element override, and the analytic split
    ''' uses the Subvencion = False rows.
    ''' </summary>
    <Task()> Public Shared Sub CuentaReserva(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        'Relacion con la plantilla
        Dim Data As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaReserva", "Plusvalia")
        Dim Info As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, Data, services)

        If Not Info Is Nothing Then
            'Rellenamos informacion por defecto
            Dim objMonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim Moneda As MonedaInfo = objMonedaCache.MonedaA

            'Cogemos la cuenta del elemento
            For Each ele As ElementoContabilizar In Doc.AsientoCabecera.Items
                'Modificamos la descripcion
                ele.DescApunte = Doc.AsientoCabecera.DescApunte
                ele.DescApunte = ele.DescApunte & Info.DescApunte

                'Generalizacion de campos para el reemplazo de valores
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, ele, services)

                If CDbl(Nz(ele.Row("ValorNetoContablePlusvaliaTeoricoA"), 0)) - CDbl(Nz(ele.Row("ValorNetoContablePlusvaliaA"), 0)) <> 0 Then
                    ' Overwrites whatever account the previous task left on ele, since all three
                    ' tasks mutate the same elements.
                    ele.IDCContable = Info.IDCContable

                    Dim Apte As New Apunte(ele)
                    'DH
                    Apte.DH = Info.DH
                    'IDConcepto
                    Apte.IDConcepto = ele.IDConcepto

                    'Calculamos el valor del apunte
                    Dim Valor As New ValoresAyB(CDbl(Nz(ele.Row("ValorNetoContablePlusvaliaTeoricoA"), 0)) - CDbl(Nz(ele.Row("ValorNetoContablePlusvaliaA"), 0)), Moneda.ID, Moneda.CambioA, Moneda.CambioB)
                    Dim objfImporte As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, Valor, services)

                    Apte.ImporteApunteA = objfImporte.ImporteA
                    Apte.ImporteApunteB = objfImporte.ImporteB

                    'Creamos el apunte en el documento
                    Dim DataCrearApunte As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, Apte)
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, DataCrearApunte, services)

                    'Analitica
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf CrearAnaliticaReservaPlusvalia, DataCrearApunte, services)
                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' Posts ValorTotalPlusvaliaTeoricoA minus ValorTotalPlusvaliaA for each element. Unlike the
    ''' other two tasks, it has no zero check, so every element gets an entry even when the gap is
    ''' 0. It creates no analytic rows.
    ''' </summary>
    <Task()> Public Shared Sub CuentaFC(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        'Relacion con la plantilla
        Dim Data As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaFC", "Plusvalia")
        Dim Info As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, Data, services)

        If Not Info Is Nothing Then
            Dim dt As New DataEngine()

            'Rellenamos informacion por defecto
            Dim objMonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim Moneda As MonedaInfo = objMonedaCache.MonedaA

            'Cogemos la cuenta del elemento
            For Each ele As ElementoContabilizar In Doc.AsientoCabecera.Items
                'Modificamos la descripcion
                ele.DescApunte = Doc.AsientoCabecera.DescApunte
                ele.DescApunte = ele.DescApunte & Info.DescApunte

                'Generalizacion de campos para el reemplazo de valores
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, ele, services)

                ' IDCContableFC on the element row wins; the template account is used only when
                ' that field is null.
                ele.IDCContable = Nz(ele.Row("IDCContableFC"), Info.IDCContable)
                Dim ImportePlusva As Double = 0

                'Creamos el apunte
                Dim Valor As New ValoresAyB(CDbl(Nz(ele.Row("ValorTotalPlusvaliaTeoricoA"), 0)) - CDbl(Nz(ele.Row("ValorTotalPlusvaliaA"), 0)), Moneda.ID, Moneda.CambioA, Moneda.CambioB)
                Dim objfImporte As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, Valor, services)

                Dim Apte As New Apunte(ele)
                Apte.ImporteApunteA = objfImporte.ImporteA
                Apte.ImporteApunteB = objfImporte.ImporteB

                'DH
                Apte.DH = Info.DH
                'IDConcepto
                Apte.IDConcepto = ele.IDConcepto

                'Creamos el apunte en el documento
                Dim DataCrearApunte As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, Apte)
                ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, DataCrearApunte, services)
            Next

        End If
    End Sub

    ''' <summary>
    ''' Splits a reserve entry into analytic rows, one per matching view row, with percentages that
    ''' sum to 100. It exits early when analytics are off, or when ImporteApunteA is 0, which would
    ''' otherwise divide by zero below. It also exits when analytics are managed per account and the
    ''' entry's account is not flagged as analytic.
    ''' </summary>
    <Task()> Public Shared Sub CrearAnaliticaReservaPlusvalia(ByVal data As ProcesoContabilizacion.DataCrearApunteEnDocumento, ByVal services As ServiceProvider)
        Dim bp As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()

        If bp.AplicarAnalitica Then
            If data.Apte.ImporteApunteA = 0 Then
                Exit Sub
            End If
            'Creamos la analitica del apunte
            Dim Pcr As EntityInfoCache(Of PlanContableInfo) = services.GetService(Of EntityInfoCache(Of PlanContableInfo))()
            ' The account is looked up by the entry's fiscal year and account, so it reflects the
            ' account assigned in CuentaReserva.
            Dim PcrInfo As PlanContableInfo = Pcr.GetEntity(data.Apte.IDEjercicio, data.Apte.IDCContable)
            If bp.AnaliticaTipo = enumGestionAnalitica.CuentaAnalitica AndAlso Not PcrInfo.Analitica Then Exit Sub

            Dim filtro As New Filter
            ' View rows are matched on element (the entry's NDocumento), the gasto account column,
            ' the header's process id and Subvencion = False. That keeps them apart from the fondo
            ' split, which uses Subvencion = True.
            filtro.Add(New StringFilterItem("IDElemento", data.Apte.NDocumento))
            filtro.Add(New StringFilterItem("IDCContableGastoPlus", data.Apte.IDCContable))
            filtro.Add(New GuidFilterItem("IDProcess", data.Doc.AsientoCabecera.IDProcess))
            filtro.Add(New BooleanFilterItem("Subvencion", False))

            Dim Dt As New DataEngine
            Dim dtE As DataTable = Dt.Filter("vNegEnlaceContableFInversionAnalitico", filtro)

            Dim porcentaje As Double
            Dim contador As Integer
            For Each dr As DataRow In dtE.Rows
                Dim drA As DataRow = data.Doc.dtAnalitica.NewRow
                For Each columna As DataColumn In data.Doc.dtAnalitica.Columns
                    If Not columna.ColumnName = "IDApunte" Then
                        If columna.ColumnName = "Porcentaje" Then
                            ' Percentage is the row's share of the entry amount, rounded to 2
                            ' decimals. For example, rows of 100 and 200 against an entry of 300
                            ' give 33.33 and 66.67.
                            drA(columna.ColumnName) = xRound((100 * Nz(dr("ImportePlusA"), 0)) / data.Apte.ImporteApunteA, 2)

                        ElseIf columna.ColumnName = "ImporteA" Then
                            If data.Apte.DH = "H" Then
                                ' Amounts on the H side are stored negated, so a 100 credit
                                ' becomes -100 in ImporteA, while the percentage keeps its sign.
                                drA(columna.ColumnName) = (-1) * dr("ImportePlusA")
                            Else
                                drA(columna.ColumnName) = dr("ImportePlusA")
                            End If


                        ElseIf columna.ColumnName = "IDCContable" Then
                            drA(columna.ColumnName) = dr("IDCContableGastoPlus")

                        ElseIf dr.Table.Columns.Contains(columna.ColumnName) AndAlso drA.Table.Columns.Contains(columna.ColumnName) Then
                            drA(columna.ColumnName) = dr(columna.ColumnName)
                        End If

                    ElseIf columna.ColumnName = "IDApunte" Then
                        drA("IDApunte") = data.IDApunte
                    End If
                Next
                ' The running sum includes the current row before any adjustment, so the last row
                ' can absorb the rounding remainder.
                porcentaje += drA("Porcentaje")
                contador += 1
                If contador = dtE.Rows.Count Then
                    ' Only on the last row: three rows of 100 on an entry of 300 each round to
                    ' 33.33, summing to 99.99, so the last one becomes 33.34 and the total is
                    ' exactly 100.
                    If Not 100 - porcentaje = 0 Then
                        drA("Porcentaje") += xRound(100 - porcentaje, 2)
                    End If
                End If
                data.Doc.dtAnalitica.Rows.Add(drA)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Mirror of CrearAnaliticaReservaPlusvalia for fondo entries. It matches the view on
    ''' IDCContableFondoPlus with Subvencion = True and writes that same fondo account into each
    ''' analytic row. The early exits, percentage rounding, H-side sign flip and last-row remainder
    ''' all work identically.
    ''' </summary>
    <Task()> Public Shared Sub CrearAnaliticaFondoPlusvalia(ByVal data As ProcesoContabilizacion.DataCrearApunteEnDocumento, ByVal services As ServiceProvider)
        Dim bp As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()

        If bp.AplicarAnalitica Then
            If data.Apte.ImporteApunteA = 0 Then
                Exit Sub
            End If
            'Creamos la analitica del apunte
            Dim Pcr As EntityInfoCache(Of PlanContableInfo) = services.GetService(Of EntityInfoCache(Of PlanContableInfo))()
            Dim PcrInfo As PlanContableInfo = Pcr.GetEntity(data.Apte.IDEjercicio, data.Apte.IDCContable)
            If bp.AnaliticaTipo = enumGestionAnalitica.CuentaAnalitica AndAlso Not PcrInfo.Analitica Then Exit Sub

            Dim filtro As New Filter
            filtro.Add(New StringFilterItem("IDElemento", data.Apte.NDocumento))
            filtro.Add(New StringFilterItem("IDCContableFondoPlus", data.Apte.IDCContable))
            filtro.Add(New GuidFilterItem("IDProcess", data.Doc.AsientoCabecera.IDProcess))
            filtro.Add(New BooleanFilterItem("Subvencion", True))

            Dim Dt As New DataEngine
            Dim dtE As DataTable = Dt.Filter("vNegEnlaceContableFInversionAnalitico", filtro)

            Dim porcentaje As Double
            Dim contador As Integer
            For Each dr As DataRow In dtE.Rows
                Dim drA As DataRow = data.Doc.dtAnalitica.NewRow
                For Each columna As DataColumn In data.Doc.dtAnalitica.Columns
                    If Not columna.ColumnName = "IDApunte" Then
                        If columna.ColumnName = "Porcentaje" Then
                            ' Divides by the A amount that CuentaFondoPlusvalia set on the entry.
                            ' The zero check above guarantees it is non-zero here.
                            drA(columna.ColumnName) = xRound((100 * Nz(dr("ImportePlusA"), 0)) / data.Apte.ImporteApunteA, 2)

                        ElseIf columna.ColumnName = "ImporteA" Then
                            If data.Apte.DH = "H" Then
                                drA(columna.ColumnName) = (-1) * dr("ImportePlusA")
                            Else
                                drA(columna.ColumnName) = dr("ImportePlusA")
                            End If


                        ElseIf columna.ColumnName = "IDCContable" Then
                            ' Each analytic row takes its account from the view row, not from the
                            ' entry, although the filter makes them equal.
                            drA(columna.ColumnName) = dr("IDCContableFondoPlus")

                        ElseIf dr.Table.Columns.Contains(columna.ColumnName) AndAlso drA.Table.Columns.Contains(columna.ColumnName) Then
                            drA(columna.ColumnName) = dr(columna.ColumnName)
                        End If

                    ElseIf columna.ColumnName = "IDApunte" Then
                        drA("IDApunte") = data.IDApunte
                    End If
                Next
                porcentaje += drA("Porcentaje")
                contador += 1
                If contador = dtE.Rows.Count Then
                    If Not 100 - porcentaje = 0 Then
                        ' The remainder is rounded to 2 decimals, so a floating-point leftover
                        ' smaller than 0.005 adds nothing.
                        drA("Porcentaje") += xRound(100 - porcentaje, 2)
                    End If
                End If
                data.Doc.dtAnalitica.Rows.Add(drA)
            Next
        End If
    End Sub

End Class

''' <summary>
''' Carries a single process identifier, set only through the constructor.
''' </summary>
Public Class ProcessInfoContaPlusvalia
    Public IDProcess As Guid
    Public Sub New(ByVal IDProcess As Guid)
        Me.IDProcess = IDProcess
    End Sub
End Class
