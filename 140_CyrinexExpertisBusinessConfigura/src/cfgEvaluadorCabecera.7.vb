' Turns a configurable article into a concrete configured article. If a configured article is
' already found, its ID is reused. Otherwise a new one is created, and the result's article,
' structure, route, quality-pattern, tariff and standard-cost tables are filled in. Configurable
' components in the structure are resolved by calling the same task recursively, and each child
' result is merged into the parent's result before the parent's structure rows are copied. Prices
' go from the calculated configurable price and the component structure prices into business rules
' on the article row, then to PrecioTarifa and AddArticuloCosteEstandar. Option Compare Text makes
' string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio.ProcesoTecnico
Imports Cyrinex.Expertis.Business.Negocio.ProcesoComercial

Imports Cyrinex.Expertis.Business.Negocio

Imports Cyrinex.Expertis.Engine

Imports Cyrinex.Expertis.Engine.BE

Imports Cyrinex.Expertis.Engine.DAL

Imports Cyrinex.Expertis.Business.General


Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Partial Public Class cfgEvaluadorCabecera
    Inherits BusinessHelper

#Region " TratarArticuloConfigurable "

    ''' <summary>
    ''' Entry point, and the target of its own recursion for configurable components. The request,
    ''' the result and the shared structure, route and characteristic tables travel in data.
    ''' </summary>
    <Task()> Public Shared Sub TratarArticuloConfigurable(ByVal data As DataRecuperarArticuloConfigurado, ByVal services As ServiceProvider)
        Dim dataRA As New DataRecuperarArticuloConfigurado(data.IDArticuloConfigurable, data.infoRequest, data.infoResult)
        ' When the lookup returns a non-empty ID, only infoResult.IDArticuloConfigurado is set,
        ' and none of the result tables are touched.
        Dim strIDArticuloConfigurado As String = ProcessServer.ExecuteTask(Of DataRecuperarArticuloConfigurado, String)(AddressOf RecuperarArticuloConfigurado, dataRA, services)
        If Length(strIDArticuloConfigurado) > 0 Then
            data.infoResult.IDArticuloConfigurado = strIDArticuloConfigurado
        Else
            ' Creamos un nuevo articulo a partir del configurable
            Dim dataCA As New DataCrearArticulo(data.IDArticuloConfigurable, data.infoRequest, data.infoResult)
            ' Every later step reads infoResult.IDArticuloConfigurado and infoResult.ArticuloFinal
            ' after this call. When no article row matches that ID, the price, tariff and cost
            ' steps for the new article are skipped.
            ProcessServer.ExecuteTask(Of DataCrearArticulo)(AddressOf CrearArticulo, dataCA, services)

            Dim strSelect As String
            Dim dvArt As DataView

            ' Recuperar el Articulo Configurado creado
            Dim oArt As New Articulo
            ' One filter is shared by the component lookup and the final article lookup, so it is
            ' cleared before each use.
            Dim f As New Filter

            ' Calculo del precio del configurable original
            Dim dataCP As New DataCalcularPrecioArticuloConfigurable(data.IDArticuloConfigurable, data.infoRequest.CaracteristicasArticulo, data.infoRequest.EstructuraArticulo, data.infoRequest.RutaArticulo)
            Dim dblPrecioConfigurable As Double = ProcessServer.ExecuteTask(Of DataCalcularPrecioArticuloConfigurable, Double)(AddressOf CalcularPrecioArticuloConfigurable, dataCP, services)

            ' precioDescompuesto starts at the configurable price and adds each configurable
            ' component's full structure Precio. precioBaseConfigurado keeps the original price
            ' unchanged.
            Dim precioDescompuesto As Double = dblPrecioConfigurable
            Dim precioBaseConfigurado As Double = dblPrecioConfigurable

            ' Only used for the route step further down.
            Dim filtroEst As New Filter
            If Not data.infoRequest.EstructuraArticulo Is Nothing AndAlso data.infoRequest.EstructuraArticulo.Rows.Count > 0 Then
                ' Obtenemos los componentes del nuevo producto configurado, para ello mostramos 
                ' la estructura del producto configurable base y vemos si alguno de esos componentes
                ' es a su vez configurable
                Dim strWhere As String
                Dim f3 As New Filter
                f3.Add(New StringFilterItem("IDArticulo", data.infoRequest.IDArticuloConfigurable))
                ' The structure table can hold rows of several articles, because recursive calls
                ' get the same table. This filter keeps only rows whose IDArticulo is the
                ' requested configurable.
                strWhere = f3.Compose(New AdoFilterComposer)

                Dim dv As New DataView(data.infoRequest.EstructuraArticulo, strWhere, Nothing, DataViewRowState.CurrentRows)
                For Each rowEst As DataRowView In dv
                    Dim precioDescompComp As Double = 0
                    Dim ArtComp As Business.General.EntityInfoCache(Of ArticuloInfo) = services.GetService(Of Business.General.EntityInfoCache(Of ArticuloInfo))()
                    Dim ArtBase As ArticuloInfo = ArtComp.GetEntity(rowEst.Row("IDComponente"))
                    ' Non-configurable components skip pricing and recursion and go straight to
                    ' the structure copy below.
                    If ArtBase.Configurable Then
                        ' Si el componente es configurable tendremos que calcular su precio y
                        ' actualizaremos sus estructura con el nuevo producto configurado
                        Dim infoRequestCC As New InfoRequestCrearArticulo
                        ' Articulo Configurable original
                        infoRequestCC.IDArticuloConfigurable = rowEst.Row("IDComponente")

                        ' Articulo Configurado a partir del artículo configurable
                        If Length(ArtBase.IDArticuloConfigurado) > 0 Then
                            infoRequestCC.ArticuloConfigurado = ArtBase.IDArticuloConfigurado
                        Else
                            ' A configurable component with no configured article or no radical
                            ' counter is reported through GenerateError.
                            ApplicationService.GenerateError("El Artículo Configurable | no tiene un Artículo Configurado definido.")
                        End If

                        ' Contador Radical del Artículo Configurable
                        If Length(ArtBase.ContRadical) = 0 Then
                            ApplicationService.GenerateError("El Artículo Configurable | no tiene un Contador Radical definido.")
                        End If

                        ' Renviamos los valores tanto para el articulo configurable
                        ' base como para el configurado
                        infoRequestCC.EstructuraArticulo = data.infoRequest.EstructuraArticulo
                        ' The child request gets the same structure, route and characteristic
                        ' tables, and the recursive call filters them by the component's own ID.
                        ' Recursion depth therefore follows how deeply configurable components are
                        ' nested.
                        infoRequestCC.RutaArticulo = data.infoRequest.RutaArticulo
                        infoRequestCC.CaracteristicasArticulo = data.infoRequest.CaracteristicasArticulo

                        Dim infoResultCC As New InfoResultCrearArticulo

                        ' Llamada recursiva
                        Dim dataCC As New DataRecuperarArticuloConfigurado(rowEst.Row("IDComponente"), infoRequestCC, infoResultCC)
                        ProcessServer.ExecuteTask(Of DataRecuperarArticuloConfigurado)(AddressOf TratarArticuloConfigurable, dataCC, services)

                        ' From here on, strIDArticuloConfigurado holds this child's configured ID.
                        ' The copy step uses it for rows flagged Configurable, and it keeps the
                        ' latest child's ID on later iterations.
                        strIDArticuloConfigurado = infoResultCC.IDArticuloConfigurado

                        ' Obtener todos los elementos por parte del componente configurable
                        ' creado para sustituir al componente configurable original
                        Dim DataTI As New cfgEvaluadorCabecera.DataTraspasoInformacion(infoResultCC, data.infoResult)
                        ' Merges the child's result into the parent's result, so the lookup below
                        ' searches the parent's ArticuloFinal for the child's article row.
                        ProcessServer.ExecuteTask(Of DataTraspasoInformacion)(AddressOf TraspasoInformacion, DataTI, services)

                        ' A row with empty or zero Cantidad leaves the child price at 0 and does
                        ' not raise the parent. Example: Precio 30 and Cantidad 3 give the child a
                        ' unit price of 10, and the parent total grows by 30.
                        If Length(rowEst.Row("Cantidad")) > 0 AndAlso rowEst.Row("Cantidad") > 0 Then
                            precioDescompComp += Nz(rowEst.Row("Precio"), 0) / rowEst.Row("Cantidad")

                            precioDescompuesto += Nz(rowEst.Row("Precio"), 0)
                        End If

                        ' Actualizamos los valores de precio para el producto original y el nuevo articulo
                        Dim strW As String
                        Dim dvArtNew As DataView

                        f.Clear()
                        ' Recuperar el Articulo Configurado creado
                        f.Add(New StringFilterItem("IDArticulo", infoResultCC.IDArticuloConfigurado))
                        strW = f.Compose(New AdoFilterComposer)
                        dvArtNew = New DataView(data.infoResult.ArticuloFinal, strW, Nothing, DataViewRowState.CurrentRows)
                        If Not dvArtNew Is Nothing AndAlso dvArtNew.Count > 0 Then
                            ' The child's standard price and base price are both set to the
                            ' per-unit value from the structure row.
                            oArt.ApplyBusinessRule("PrecioEstandarA", precioDescompComp, dvArtNew(0).Row, Nothing)
                            oArt.ApplyBusinessRule("PrecioBaseConfigurado", precioDescompComp, dvArtNew(0).Row, Nothing)

                            ' Creacion de Tarifas
                            Dim dataPT As New DataPrecioTarifa(infoResultCC.IDArticuloConfigurado, Today, precioDescompComp, infoResultCC.TarifaArticulo)
                            ProcessServer.ExecuteTask(Of DataPrecioTarifa)(AddressOf PrecioTarifa, dataPT, services)

                            ' Crear/Actualizar Coste Estandar
                            Dim dataCE As New DataAddArticuloCosteEstandar(dvArtNew(0).Row, data.infoResult)
                            ' This runs after the rules because the standard cost copies
                            ' PrecioEstandarA from the article row.
                            ProcessServer.ExecuteTask(Of DataAddArticuloCosteEstandar)(AddressOf AddArticuloCosteEstandar, dataCE, services)
                        End If
                    End If

                    ' Nos llevamos una copia del registro de la estructura para el articulo original para
                    ' el articulo configurado		
                    f3.Clear()
                    f3.Add(New StringFilterItem("IDComponente", rowEst.Row("IDComponente")))
                    f3.Add(New StringFilterItem("IDArticulo", rowEst.Row("IDArticulo")))
                    If Length(rowEst.Row("Secuencia")) <> 0 Then
                        ' A row is identified by component, parent and sequence. An empty sequence
                        ' is matched with an IsNull filter, because an equality filter cannot
                        ' match null.
                        f3.Add(New StringFilterItem("Secuencia", rowEst.Row("Secuencia")))
                    Else
                        f3.Add(New IsNullFilterItem("Secuencia", True))
                    End If
                    Dim str As String = f3.Compose(New AdoFilterComposer)
                    Dim dvEst As New DataView(data.infoRequest.EstructuraArticulo, str, Nothing, DataViewRowState.CurrentRows)
                    For Each rowEstT As DataRowView In dvEst
                        If data.infoResult.EstructuraFinal Is Nothing Then
                            ' Clone copies only the schema. The result table is created on the
                            ' first copied row and reused after that.
                            data.infoResult.EstructuraFinal = data.infoRequest.EstructuraArticulo.Clone()
                        End If
                        Dim newRowEstT As DataRow = data.infoResult.EstructuraFinal.NewRow
                        newRowEstT.ItemArray = rowEstT.Row.ItemArray

                        ' Copied rows get a new IDEstrComp so they do not share keys with the
                        ' source rows, and they are moved under the new configured article.
                        newRowEstT("IDEstrComp") = AdminData.GetAutoNumeric
                        newRowEstT("IDArticulo") = data.infoResult.IDArticuloConfigurado
                        ' Rows whose Configurable column is true point to the configured component
                        ' ID from the latest recursion. Other rows keep their original component.
                        If Nz(rowEstT.Row("Configurable"), False) Then
                            newRowEstT("IDComponente") = strIDArticuloConfigurado
                        Else
                            newRowEstT("IDComponente") = rowEstT.Row("IDComponente")
                        End If

                        ' Adding the ItemArray creates a fresh row from those values. newRowEstT
                        ' itself is never attached to the table.
                        data.infoResult.EstructuraFinal.Rows.Add(newRowEstT.ItemArray)
                    Next
                Next
            End If

            f.Clear()

            f.Add(New StringFilterItem("IDArticulo", data.infoResult.IDArticuloConfigurado))
            strSelect = f.Compose(New AdoFilterComposer)

            ' Looks up the new configured article's own row in the result, which CrearArticulo and
            ' the merges from children may have filled.
            dvArt = New DataView(data.infoResult.ArticuloFinal, strSelect, Nothing, DataViewRowState.CurrentRows)

            ' Aplicar los precios al articulo nuevo
            If Not dvArt Is Nothing AndAlso dvArt.Count > 0 Then
                ' Actualizamos los valores de precio para el producto original y el nuevo articulo
                oArt.ApplyBusinessRule("PrecioEstandarA", precioDescompuesto, dvArt(0).Row, Nothing)
                ' Example: a configurable price of 100 plus one configurable component Precio of
                ' 30 gives PrecioEstandarA 130 and PrecioBaseConfigurado 100. The tariff below
                ' then uses 130.
                oArt.ApplyBusinessRule("PrecioBaseConfigurado", precioBaseConfigurado, dvArt(0).Row, Nothing)

                ' Creacion de Tarifas
                Dim dataPT As New DataPrecioTarifa(data.infoResult.IDArticuloConfigurado, Today, precioDescompuesto, data.infoResult.TarifaArticulo)
                ProcessServer.ExecuteTask(Of DataPrecioTarifa)(AddressOf PrecioTarifa, dataPT, services)

                ' Crear/Actualizar Coste Estandar                
                Dim dataCE As New DataAddArticuloCosteEstandar(dvArt(0).Row, data.infoResult)
                ProcessServer.ExecuteTask(Of DataAddArticuloCosteEstandar)(AddressOf AddArticuloCosteEstandar, dataCE, services)

            End If

            ' Si el nuevo articulo tiene una ruta. Entonces recuperamos los registros
            ' y los situamos en la ruta del nuevo articulo configurado
            If Not data.infoRequest.RutaArticulo Is Nothing AndAlso data.infoRequest.RutaArticulo.Rows.Count > 0 Then
                filtroEst.Clear()
                ' Route rows are selected by data.IDArticuloConfigurable, the same ID that was
                ' passed to the price calculation.
                filtroEst.Add(New StringFilterItem("IDArticulo", data.IDArticuloConfigurable))
                Dim str2 As String = filtroEst.Compose(New AdoFilterComposer)

                Dim dv As New DataView(data.infoRequest.RutaArticulo, str2, Nothing, DataViewRowState.CurrentRows)
                For Each rowTA As DataRowView In dv

                    If data.infoResult.RutaFinal Is Nothing Then
                        data.infoResult.RutaFinal = data.infoRequest.RutaArticulo.Clone
                    End If
                    Dim newRowTA As DataRow = data.infoResult.RutaFinal.NewRow

                    newRowTA.ItemArray = rowTA.Row.ItemArray
                    ' Each copied operation gets a new IDRutaOp and is moved to the configured
                    ' article.
                    newRowTA("IDRutaOp") = AdminData.GetAutoNumeric
                    newRowTA("IDArticulo") = data.infoResult.IDArticuloConfigurado

                    data.infoResult.RutaFinal.Rows.Add(newRowTA.ItemArray)

                Next

                ' Realizamos la copia de la pauta de calidad para el nuevo articulo en el caso de
                ' que el configurable original posee pauta de calidad
                Dim ArtBase As New Articulo.DatosArtCopia
                ArtBase.IDArticulo = data.IDArticuloConfigurable
                ArtBase.IDArticuloNew = data.infoResult.IDArticuloConfigurado
                ArtBase.dtArticuloRutaNew = data.infoResult.RutaFinal
                ' The quality-pattern copy gets the new route table, and it only runs when the
                ' request has route rows.
                ProcessServer.ExecuteTask(Of Articulo.DatosArtCopia)(AddressOf Articulo.CopiarPautaCalidad, ArtBase, services)

                If Not ArtBase.dtPautaCalidad Is Nothing AndAlso ArtBase.dtPautaCalidad.Rows.Count > 0 Then
                    If data.infoResult.PautaCalidadFinal Is Nothing Then
                        ' The schema comes from the first returned pattern table, and rows from
                        ' later calls are appended with ImportRow, which keeps their values and
                        ' row state.
                        data.infoResult.PautaCalidadFinal = ArtBase.dtPautaCalidad.Clone
                    End If
                    For Each rowC As DataRow In ArtBase.dtPautaCalidad.Rows
                        data.infoResult.PautaCalidadFinal.ImportRow(rowC)
                    Next
                End If
            End If
        End If
    End Sub

#End Region

#Region " AddArticuloCosteEstandar "

    ''' <summary>
    ''' Adds or updates the standard-cost row for the article in data.Row. The cost is taken from
    ''' that row's PrecioEstandarA, so callers run it after setting that price.
    ''' </summary>
    <Task()> Public Shared Sub AddArticuloCosteEstandar(ByVal data As DataAddArticuloCosteEstandar, ByVal services As ServiceProvider)
        ' Si tenemos datos en ArticuloCosteEstandar o esta información proviene de 
        ' ArticuloTarifaList o ArticuloPrecioList entonces creamos o recuperamos la fila
        If data Is Nothing OrElse data.Result Is Nothing Then Exit Sub

        Dim oArtCosteEstandar As New ArticuloCosteEstandar

        If data.Result.ArticuloCosteEstandar Is Nothing Then
            ' The result's cost table is created on first use.
            data.Result.ArticuloCosteEstandar = oArtCosteEstandar.AddNew
        End If

        ' An article row with an empty IDArticulo adds nothing, even though the cost table may
        ' already have been created.
        If Length(data.Row("IDArticulo")) > 0 Then
            ' si existe el elemento en la tabla y no compartimos la plantilla entonces actualizaremos
            ' la fila existente, sino crearemos una nueva fila

            Dim dt As DataTable = oArtCosteEstandar.SelOnPrimaryKey(data.Row("IDArticulo"))

            Dim newRowACE As DataRow

            ' Según de si existe o no el articulo sacaremos una nueva fila o cojeremos el datarow 
            ' existente para su modificación
            Dim f As New Filter
            f.Add(New StringFilterItem("IDArticulo", data.Row("IDArticulo")))
            ' The same IDArticulo filter is used against both the final route table and the final
            ' structure table.
            Dim str As String = f.Compose(New AdoFilterComposer)
            Dim bNew As Boolean
            ' An existing stored cost row is edited in place. Otherwise a new row is made from the
            ' result's table.
            If dt.Rows.Count > 0 Then
                bNew = False
                newRowACE = dt.Rows(0)
            Else
                bNew = True
                newRowACE = data.Result.ArticuloCosteEstandar.NewRow
            End If

            newRowACE("IDArticulo") = data.Row("IDArticulo")
            If Not data.Result.ArticuloRutaFinal Is Nothing Then
                Dim dv As New DataView(data.Result.ArticuloRutaFinal, str, Nothing, DataViewRowState.CurrentRows)
                If Not dv Is Nothing AndAlso dv.Count > 0 Then
                    ' IDRuta and IDEstructura come from the first matching row only. When nothing
                    ' matches, the columns keep their previous or default value.
                    newRowACE("IDRuta") = dv(0).Row("IDRuta")
                End If
            End If
            newRowACE("IDTipoRuta") = data.Row("IDTipoRuta")
            If Not data.Result.ArticuloEstructuraFinal Is Nothing Then
                Dim dv As New DataView(data.Result.ArticuloEstructuraFinal, str, Nothing, DataViewRowState.CurrentRows)
                If Not dv Is Nothing AndAlso dv.Count > 0 Then
                    newRowACE("IDEstructura") = dv(0).Row("IDEstructura")
                End If
            End If
            newRowACE("IDTipoEstructura") = data.Row("IDTipoEstructura")
            newRowACE("CosteStdA") = data.Row("PrecioEstandarA")

            If Not bNew Then
                ' The existing row belongs to the table returned by SelOnPrimaryKey, and a DataRow
                ' cannot be added to a second table. ImportRow copies it instead, keeping its
                ' modified state.
                data.Result.ArticuloCosteEstandar.ImportRow(newRowACE)
            Else
                data.Result.ArticuloCosteEstandar.Rows.Add(newRowACE)
            End If

        End If
    End Sub

#End Region

#Region "PrecioTarifa"

    ''' <summary>
    ''' Adds a single tariff price for the article. The tariff chosen is the one with the highest
    ''' Orden that is valid on the given date.
    ''' </summary>
    <Task()> Public Shared Sub PrecioTarifa(ByVal data As DataPrecioTarifa, ByVal services As ServiceProvider)
        Dim dt As DataTable = New TarifaOrden().Filter(New Filter, Nothing, Nothing)
        ' With no tariff-order rows, no tariff row is produced.
        If dt.Rows.Count = 0 Then Exit Sub

        Dim ft As New Filter
        ' A descending Orden sort puts the tariff with the highest priority first.
        Dim dv As New DataView(dt, Nothing, "Orden DESC", DataViewRowState.CurrentRows)
        For Each dr As DataRowView In dv
            ' Comprobar que la tarifa sea vigente
            Dim dataTV As New ProcesoComercial.DataTarifaVigente(dr.Row("IDTarifa"), data.dFechaCreacion)
            If ProcessServer.ExecuteTask(Of ProcesoComercial.DataTarifaVigente, Boolean)(AddressOf ProcesoComercial.TarifaVigente, dataTV, services) Then
                ' The tariff-article table is created when the first valid tariff is found.
                If data.dtTarifaArticulo Is Nothing Then data.dtTarifaArticulo = New TarifaArticulo().AddNew
                Dim dr2 As DataRow, ok As Boolean
                ft.Clear()
                ft.Add(New StringFilterItem("IDArticulo", data.IDArticulo))
                ft.Add(New StringFilterItem("IDTarifa", dr.Row("IDTarifa")))
                Dim str As String = ft.Compose(New AdoFilterComposer)
                Dim dv2 As DataView = New DataView(data.dtTarifaArticulo, str, Nothing, DataViewRowState.CurrentRows)
                ' ok is true only when the table has no row for this article and tariff yet. An
                ' existing row is left unchanged, with its own price.
                ok = (dv2 Is Nothing OrElse dv2.Count = 0)

                If ok Then
                    dr2 = data.dtTarifaArticulo.NewRow
                    dr2("IDTarifa") = dr.Row("IDTarifa")
                    dr2("IDArticulo") = data.IDArticulo
                    dr2("Precio") = data.dblPrecio
                    ' The list price and the selling price are both set to the single price passed
                    ' in.
                    dr2("PVP") = data.dblPrecio
                    data.dtTarifaArticulo.Rows.Add(dr2)
                End If
                ' The method returns after the first valid tariff whether or not a row was added,
                ' so lower-ordered tariffs never get a row.
                Exit Sub
            End If
        Next
    End Sub

#End Region

End Class
