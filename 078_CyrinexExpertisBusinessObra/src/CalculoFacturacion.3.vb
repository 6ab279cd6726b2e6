' Finds the price to charge for meter excess on a delivery note's item within a work, along with a
' readable trace of how that price was reached. It reads the work's rows from tbObraTarifaAlquiler
' whose Tipo is 4, then narrows them with one reused DataView through four levels: item, type plus
' family, type, and general. It stops at the first level that has any row. That row's
' TipoCalculoSeguro selects the formula. The result is a DataTable holding one row when the price
' is nonzero and no rows otherwise.
Option Compare Text
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL

Partial Public Class CalculoFacturacion
    ''' <summary>
    ''' Inputs come from data.infoAlbaran (IDArticulo, IDObra and the base Precio) and from
    ''' data.LimiteOcupacionDiaria. Only the first row of the matching level is used. If several
    ''' rows match at that level, the view's row order decides which one is used.
    ''' </summary>
    <Task()> Public Shared Function ObtenerPrecioExcesoContadores(ByVal data As dataConfigCalculoFacturacion, ByVal services As ServiceProvider) As DataTable
        ' Callers read the result by these column names and types. Precio holds the computed
        ' price, TipoImporteFijo marks a fixed amount, and Seguimiento carries the accumulated
        ' trace text.
        Dim dtPrecios As New DataTable
        dtPrecios.Columns.Add("IDObra", GetType(System.Int32))
        dtPrecios.Columns.Add("IDArticulo", GetType(System.String))
        dtPrecios.Columns.Add("Precio", GetType(System.Double))
        dtPrecios.Columns.Add("TipoImporteFijo", GetType(System.Boolean))
        dtPrecios.Columns.Add("Seguimiento", GetType(String))

        ' The item's family and type come from the entity cache keyed by IDArticulo. Level 2 needs
        ' both of them, and level 3 needs only the type.
        Dim infArticulo As Negocio.ArticuloInfo = services.GetService(Of General.EntityInfoCache(Of Negocio.ArticuloInfo))().GetEntity(New Object() {data.infoAlbaran.IDArticulo})

        Dim idFamilia As String = infArticulo.IDFamilia
        Dim idTipo As String = infArticulo.IDTipo

        ' The trace starts here and grows by appending a line for the level found and another for
        ' the calculation applied. It ends up in the Seguimiento column.
        Dim strSeguimiento As String = AdminData.GetMessageText("Obtención del Precio: ")
        Dim f As New Filter

        ' The query returns every rate row for this work with Tipo 4. All later narrowing happens
        ' in memory through RowFilter, so the database is queried only once.
        f.Add(New NumberFilterItem("IDObra", data.infoAlbaran.IDObra))
        f.Add(New NumberFilterItem("Tipo", 4))
        Dim dtDatos As DataTable = New DataEngine().Filter("tbObraTarifaAlquiler", f)
        ' This single view is reused for every level. Each assignment to RowFilter replaces the
        ' previous filter rather than adding to it.
        Dim dvTarifas As New DataView(dtDatos)
        If Not dtDatos Is Nothing Then
            Dim precio As Double
            Dim importeFijo As Boolean
            'El Precio se obtiene desgloado Parámetros -> Precios Exceso Contadores. En Detalle Cliente. Se trata del Artículo . No es el precio del Artículo
            'Hay cuatro niveles de Precios
            'General.
            'Por TiposdeArtículos
            'Por Familia-Articulos
            'Por Artículo.
            ' Se selecciona de más particular a más general
            'Filtramos por Artículo.
            dvTarifas.RowFilter = "TipoDato= " & otaTipoTarifaAlquiler.Articulos & " and IdArticulo='" & data.infoAlbaran.IDArticulo & "'"
            ' Any row at this level ends the search. If the row then yields a price of 0, no lower
            ' level is tried and the returned table is empty.
            If dvTarifas.Count > 0 Then
                strSeguimiento &= "Por Artículo." + vbNewLine
                strSeguimiento &= "Tipo de Cálculo:" + vbNewLine
                ' A TipoCalculoSeguro value that matches no Case leaves precio at its default of
                ' 0, so no row is added.
                Select Case CInt(dvTarifas(0).Row("TipoCalculoSeguro"))
                    Case otaCalcSeguroAlquiler.Incremento
                        strSeguimiento &= AdminData.GetMessageText(" Porcentaje de Incremento: ") + CStr(Nz(dvTarifas(0).Row("PorcentajeSeguro"), 0)) + "%." + vbNewLine
                        precio = 0
                        importeFijo = False
                        ' The base price is first spread over the daily occupancy limit and then
                        ' raised by the percentage. For example, with Precio 30, a limit of 10 and
                        ' PorcentajeSeguro 20, the price is (30 / 10) * 1.2 = 3.6. With a limit of
                        ' 0 the division is skipped, so the same inputs give 30 * 1.2 = 36. A null
                        ' percentage counts as 0, which leaves the base price unchanged.
                        If data.LimiteOcupacionDiaria <> 0 Then
                            precio = (data.infoAlbaran.Precio / data.LimiteOcupacionDiaria) * (1 + (Nz(dvTarifas(0).Row("PorcentajeSeguro"), 0) / 100))
                        Else
                            precio = data.infoAlbaran.Precio * (1 + (Nz(dvTarifas(0).Row("PorcentajeSeguro"), 0) / 100))
                        End If
                    ' The price is the row's ImporteFijo as stored, and the flag is set to True
                    ' even when the amount is null or 0. In that case precio stays 0 and the row
                    ' is not added anyway.
                    Case otaCalcSeguroAlquiler.ImporteFijo
                        strSeguimiento &= " Importe Fijo." + vbNewLine
                        precio = 0
                        importeFijo = False
                        If Nz(dvTarifas(0).Row("ImporteFijo"), 0) <> 0 Then
                            precio = dvTarifas(0).Row("ImporteFijo")
                        End If
                        importeFijo = True
                    ' The price is PrecioSeguroFactAlquiler taken as is, with no use of the base
                    ' price or the occupancy limit. The fixed-amount flag stays False.
                    Case otaCalcSeguroAlquiler.PrecioSobreExceso
                        strSeguimiento &= AdminData.GetMessageText(" Precio del Exceso por las unidades de Facturación.") + vbNewLine
                        precio = 0
                        importeFijo = False
                        If Nz(dvTarifas(0).Row("PrecioSeguroFactAlquiler"), 0) <> 0 Then
                            precio = dvTarifas(0).Row("PrecioSeguroFactAlquiler")
                        End If
                End Select
            Else
                'Segundo nivel.Por Tipo-Familia
                dvTarifas.RowFilter = "TipoDato= " & otaTipoTarifaAlquiler.FamiliaTipos & " and IdTipo='" & idTipo & "' and idFamilia='" & idFamilia & "'"
                If dvTarifas.Count > 0 Then
                    strSeguimiento &= "Por Tipo-Familia." + vbNewLine
                    strSeguimiento &= "Tipo de Cálculo:" + vbNewLine
                    Select Case CInt(dvTarifas(0).Row("TipoCalculoSeguro"))
                        Case otaCalcSeguroAlquiler.Incremento
                            strSeguimiento &= AdminData.GetMessageText(" Porcentaje de Incremento: ") + CStr(Nz(dvTarifas(0).Row("PorcentajeSeguro"), 0)) + "%." + vbNewLine
                            precio = 0
                            importeFijo = False
                            If data.LimiteOcupacionDiaria <> 0 Then
                                precio = (data.infoAlbaran.Precio / data.LimiteOcupacionDiaria) * (1 + (Nz(dvTarifas(0).Row("PorcentajeSeguro"), 0) / 100))
                            Else
                                precio = data.infoAlbaran.Precio * (1 + (Nz(dvTarifas(0).Row("PorcentajeSeguro"), 0) / 100))
                            End If
                        Case otaCalcSeguroAlquiler.ImporteFijo
                            strSeguimiento &= AdminData.GetMessageText(" Importe Fijo.") + vbNewLine
                            precio = 0
                            importeFijo = False
                            If Nz(dvTarifas(0).Row("ImporteFijo"), 0) <> 0 Then
                                precio = dvTarifas(0).Row("ImporteFijo")
                            End If
                            importeFijo = True
                        Case otaCalcSeguroAlquiler.PrecioSobreExceso
                            strSeguimiento &= AdminData.GetMessageText(" Precio del Exceso por las unidades de Facturación.") + vbNewLine
                            precio = 0
                            importeFijo = False
                            If Nz(dvTarifas(0).Row("PrecioSeguroFactAlquiler"), 0) <> 0 Then
                                precio = dvTarifas(0).Row("PrecioSeguroFactAlquiler")
                            End If
                    End Select
                Else
                    'Tercer nivel. Por Tipo de Artículo
                    dvTarifas.RowFilter = "TipoDato= " & otaTipoTarifaAlquiler.Tipo & " and IdTipo='" & idTipo & "'"
                    If dvTarifas.Count > 0 Then
                        strSeguimiento &= "Por Tipo de Artículo." + vbNewLine
                        strSeguimiento &= "Tipo de Cálculo:" + vbNewLine
                        Select Case CInt(dvTarifas(0).Row("TipoCalculoSeguro"))
                            Case otaCalcSeguroAlquiler.Incremento
                                strSeguimiento &= AdminData.GetMessageText(" Porcentaje de Incremento: ") + CStr(Nz(dvTarifas(0).Row("PorcentajeSeguro"), 0)) + "%." + vbNewLine
                                precio = 0
                                importeFijo = False
                                If data.LimiteOcupacionDiaria <> 0 Then
                                    precio = (data.infoAlbaran.Precio / data.LimiteOcupacionDiaria) * (1 + (Nz(dvTarifas(0).Row("PorcentajeSeguro"), 0) / 100))
                                Else
                                    precio = data.infoAlbaran.Precio * (1 + (Nz(dvTarifas(0).Row("PorcentajeSeguro"), 0) / 100))
                                End If
                            Case otaCalcSeguroAlquiler.ImporteFijo
                                strSeguimiento &= AdminData.GetMessageText(" Importe Fijo.") + vbNewLine
                                precio = 0
                                importeFijo = False
                                If Nz(dvTarifas(0).Row("ImporteFijo"), 0) <> 0 Then
                                    precio = dvTarifas(0).Row("ImporteFijo")
                                End If
                                importeFijo = True
                            Case otaCalcSeguroAlquiler.PrecioSobreExceso
                                strSeguimiento &= AdminData.GetMessageText(" Precio del Exceso por las unidades de Facturación.") + vbNewLine
                                precio = 0
                                importeFijo = False
                                If Nz(dvTarifas(0).Row("PrecioSeguroFactAlquiler"), 0) <> 0 Then
                                    precio = dvTarifas(0).Row("PrecioSeguroFactAlquiler")
                                End If
                        End Select
                    Else
                        'El último nivel: General
                        dvTarifas.RowFilter = "TipoDato= " & otaTipoTarifaAlquiler.General
                        If dvTarifas.Count > 0 Then
                            strSeguimiento &= AdminData.GetMessageText("General.") + vbNewLine
                            strSeguimiento &= AdminData.GetMessageText("Tipo de Cálculo:") + vbNewLine
                            ' The calculation choices and formulas here are the same as at the
                            ' three levels above. Only the trace heading differs.
                            Select Case CInt(dvTarifas(0).Row("TipoCalculoSeguro"))
                                Case otaCalcSeguroAlquiler.Incremento
                                    strSeguimiento &= AdminData.GetMessageText(" Porcentaje de Incremento: ") + CStr(Nz(dvTarifas(0).Row("PorcentajeSeguro"), 0)) + "%." + vbNewLine
                                    precio = 0
                                    importeFijo = False
                                    If data.LimiteOcupacionDiaria <> 0 Then
                                        precio = (data.infoAlbaran.Precio / data.LimiteOcupacionDiaria) * (1 + (Nz(dvTarifas(0).Row("PorcentajeSeguro"), 0) / 100))
                                    Else
                                        precio = data.infoAlbaran.Precio * (1 + (Nz(dvTarifas(0).Row("PorcentajeSeguro"), 0) / 100))
                                    End If
                                Case otaCalcSeguroAlquiler.ImporteFijo
                                    strSeguimiento &= AdminData.GetMessageText(" Importe Fijo.") + vbNewLine
                                    precio = 0
                                    importeFijo = False
                                    If Nz(dvTarifas(0).Row("ImporteFijo"), 0) <> 0 Then
                                        precio = dvTarifas(0).Row("ImporteFijo")
                                    End If
                                    importeFijo = True
                                Case otaCalcSeguroAlquiler.PrecioSobreExceso
                                    strSeguimiento &= AdminData.GetMessageText(" Precio del Exceso por las unidades de Facturación.") + vbNewLine
                                    precio = 0
                                    importeFijo = False
                                    If Nz(dvTarifas(0).Row("PrecioSeguroFactAlquiler"), 0) <> 0 Then
                                        precio = dvTarifas(0).Row("PrecioSeguroFactAlquiler")
                                    End If
                            End Select
                        End If
                    End If
                End If
            End If
            ' The row is created before the test, but it is attached to the table only when precio
            ' is nonzero. A negative price is still added.
            Dim drNewPrecio As DataRow = dtPrecios.NewRow
            If precio <> 0 Then
                drNewPrecio("IDObra") = data.infoAlbaran.IDObra
                drNewPrecio("IDArticulo") = data.infoAlbaran.IDArticulo
                drNewPrecio("Precio") = precio
                drNewPrecio("TipoImporteFijo") = importeFijo
                drNewPrecio("Seguimiento") = strSeguimiento
                dtPrecios.Rows.Add(drNewPrecio)
            End If

        End If
        ' The returned table has either no rows or exactly one row for the work and item. An empty
        ' table means that no level matched, that the calculation type was not recognised, or that
        ' the chosen calculation gave 0.
        Return dtPrecios

    End Function
End Class
