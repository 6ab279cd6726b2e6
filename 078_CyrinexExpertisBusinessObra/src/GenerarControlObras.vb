' Turns purchase delivery-note lines assigned to an obra into material, gasto or varios control
' lines on cached DocumentoObra documents, then refreshes each document and marks the source lines
' as processed. GenerarControl is the entry point. It checks each input line, hands it to one of
' the three Insert tasks by TipoGastoObra, and collects its IDLineaAlbaran in an Or filter. Each
' Insert task builds a row with its NuevaLineaControl builder, copies it into the document table,
' and sets up recalculation when the line has an IDTrabajo. The DocumentInfoCache taken from
' services is shared state: it keeps documents alive between the per-line phase and the final
' recalculation phase.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Partial Public Class GenerarControlObras

#Region "Métodos Públicos"

    ''' <summary>
    ''' Null or empty data does nothing, and rows with an empty IDObra are skipped.
    ''' </summary>
    <Task()> Public Shared Sub GenerarControl(ByVal data As DataTable, ByVal services As ServiceProvider)
        If Not IsNothing(data) AndAlso data.Rows.Count > 0 Then

            Dim fltControlMat As New Filter(FilterUnionOperator.Or)

            ' Documents are fetched per IDObra from this cache. The later loop walks every key it
            ' holds, so each obra touched here is recalculated only once, however many lines it
            ' received.
            Dim objCache As DocumentInfoCache(Of DocumentoObra) = services.GetService(Of DocumentInfoCache(Of DocumentoObra))()

            For Each drLinea As DataRow In data.Rows

                If Length(drLinea("IDObra")) > 0 Then
                    ' Filtramos la línea de albarán ya que no queremos generar dos veces control de material con el mismo albarán
                    Dim fltAlbaranLin As New Filter
                    ' A line passes only if it is not yet marked GeneradoControl and is not
                    ' invoiced. A rerun over the same data finds nothing and adds no duplicate
                    ' control lines.
                    fltAlbaranLin.Add("GeneradoControl", False)
                    fltAlbaranLin.Add("EstadoFactura", enumaclEstadoFactura.NoFacturado)
                    fltAlbaranLin.Add("IDLineaAlbaran", FilterOperator.Equal, drLinea("IDLineaAlbaran"))
                    Dim dtLineaAlbaran As DataTable = New AlbaranCompraLinea().Filter(fltAlbaranLin)

                    If dtLineaAlbaran.Rows.Count > 0 Then

                        Dim datadoc As DataDocRow

                        Dim doc As DocumentoObra = objCache.GetDocument(drLinea("IDObra"))

                        datadoc = New DataDocRow(doc, drLinea)

                        ' A TipoGastoObra value outside the three cases adds no control line. Its
                        ' IDLineaAlbaran is still added to the filter below and gets marked as
                        ' generated.
                        Select Case CInt(drLinea("TipoGastoObra"))

                            Case enumfclTipoGastoObra.Material
                                ProcessServer.ExecuteTask(Of DataDocRow)(AddressOf InsertObraMaterialControl, datadoc, services)

                            Case enumfclTipoGastoObra.OtroGasto
                                ProcessServer.ExecuteTask(Of DataDocRow)(AddressOf InsertObraGastoControl, datadoc, services)

                            Case enumfclTipoGastoObra.Varios
                                ProcessServer.ExecuteTask(Of DataDocRow)(AddressOf InsertObraVariosControl, datadoc, services)

                        End Select

                        fltControlMat.Add("IDLineaAlbaran", FilterOperator.Equal, drLinea("IDLineaAlbaran"))

                    End If

                End If
            Next

            ' A count of zero means no line qualified, so no document is recalculated and nothing
            ' is written back.
            If fltControlMat.Count > 0 Then

                For Each clave As Integer In objCache.Keys
                    ' Actualizar precios a la fecha
                    Dim doc As DocumentoObra = objCache.GetDocument(clave)
                    ' The three checks run first, then SetData copies the business data into the
                    ' document, and only after that are the amounts recalculated.
                    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ProcesoObra.ComprobarActualizacionesMaterialControl, doc, services)
                    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ProcesoObra.ComprobarActualizacionesGastoControl, doc, services)
                    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ProcesoObra.ComprobarActualizacionesVariosControl, doc, services)
                    ' actualizar los datos del business al document
                    doc.SetData()

                    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ProcesoObra.RecalcularImportes, doc, services)
                Next

                ' The lines are read again from storage instead of reusing the input rows.
                ' GeneradoControl is then set and saved, which is the flag the filter above tests
                ' on later runs.
                Dim dtLineas As DataTable = New AlbaranCompraLinea().Filter(fltControlMat)

                If Not IsNothing(dtLineas) AndAlso dtLineas.Rows.Count > 0 Then
                    For Each drLinea As DataRow In dtLineas.Rows
                        drLinea("GeneradoControl") = True
                    Next

                    BusinessHelper.UpdateTable(dtLineas)
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Values are copied through ItemArray because the built row belongs to a separate table from
    ''' AddNew and cannot be added to dtMaterialControl directly. With an IDTrabajo, the document
    ''' must also be convertible to DocumentoPrevistos for the recalculation setup.
    ''' </summary>
    <Task()> Public Shared Sub InsertObraMaterialControl(ByVal data As DataDocRow, ByVal services As ServiceProvider)

        Dim drDetail As DataRow = ProcessServer.ExecuteTask(Of DataRow, DataRow)(AddressOf NuevaLineaControlMaterial, data.Row, services)

        CType(data.Doc, DocumentoObra).dtMaterialControl.Rows.Add(drDetail.ItemArray)

        ' Para poder imputar el Tipo de Gasto Previsto si hay trabajo previsto
        If Length(data.Row("IDTrabajo")) > 0 Then
            Dim DatosRecalculo As New GeneralObras.DatosRecalcularImportes(CType(data.Doc, DocumentoPrevistos), CType(data.Doc, DocumentoObra).dtMaterialControl.TableName, data.Row("IDTrabajo"))

            ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, DatosRecalculo, services)
        End If

    End Sub

    ''' <summary>
    ''' Same sequence as the material case, targeting dtGastoControl and NuevaLineaControlGasto.
    ''' </summary>
    <Task()> Public Shared Sub InsertObraGastoControl(ByVal data As DataDocRow, ByVal services As ServiceProvider)

        Dim drDetail As DataRow = ProcessServer.ExecuteTask(Of DataRow, DataRow)(AddressOf NuevaLineaControlGasto, data.Row, services)

        CType(data.Doc, DocumentoObra).dtGastoControl.Rows.Add(drDetail.ItemArray)

        ' Para poder imputar el Tipo de Gasto Previsto si hay trabajo previsto
        If Length(data.Row("IDTrabajo")) > 0 Then
            Dim DatosRecalculo As New GeneralObras.DatosRecalcularImportes(CType(data.Doc, DocumentoPrevistos), CType(data.Doc, DocumentoObra).dtGastoControl.TableName, data.Row("IDTrabajo"))

            ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, DatosRecalculo, services)
        End If

    End Sub

    ''' <summary>
    ''' Builds a detached row from the ObraGastoControl schema; the caller copies its values into
    ''' the document. IDGasto is taken from the parent ObraGasto line if there is one, otherwise
    ''' from IDConcepto, otherwise from the first row of the ConceptoGastosProyectos parameter. If
    ''' that parameter returns no rows, IDGasto and DescGasto stay unset.
    ''' </summary>
    <Task()> Public Shared Function NuevaLineaControlGasto(ByVal drLinea As DataRow, ByVal services As ServiceProvider) As DataRow

        Dim dtGastos As DataTable = New ObraGastoControl().AddNew
        Dim drGasto As DataRow = dtGastos.NewRow


        ' Each control line gets a new identifier from AdminData.GetAutoNumeric rather than one
        ' derived from the delivery-note line.
        drGasto("IDLineaGastoControl") = AdminData.GetAutoNumeric
        drGasto("IDObra") = drLinea("IDObra")
        drGasto("IDTrabajo") = drLinea("IDTrabajo")
        ' Copied even when IDLineaPadre is empty, in which case the gasto line reference is empty
        ' too.
        drGasto("IDLineaGasto") = drLinea("IDLineaPadre")

        If Length(drLinea("IDLineaPadre")) > 0 Then
            Dim obraGasto As DataRow = New ObraGasto().GetItemRow(drLinea("IDLineaPadre"))

            drGasto("IDGasto") = obraGasto("IDGasto")
            drGasto("DescGasto") = obraGasto("DescGasto")
        Else
            If Length(drLinea("IDConcepto")) > 0 Then
                drGasto("IDGasto") = drLinea("IDConcepto")
                Dim drGastoPadre As DataRow = New Gasto().GetItemRow(drGasto("IDGasto"))
                drGasto("DescGasto") = drGastoPadre("DescGasto")
            Else
                Dim dt As DataTable = New Cyrinex.Expertis.Business.General.Parametro().ConceptoGastosProyectos
                If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                    drGasto("IDGasto") = dt.Rows(0)("IDGasto")
                    drGasto("DescGasto") = dt.Rows(0)("DescGasto")
                End If
            End If
        End If

        drGasto("IDLineaAlbaran") = drLinea("IDLineaAlbaran")
        ' The date and real amount come straight from the delivery note. Gasto control lines are
        ' always created as Facturable.
        drGasto("Fecha") = drLinea("FechaAlbaran")
        drGasto("ImpRealGastoA") = drLinea("ImporteA")
        drGasto("Facturable") = True

        Return drGasto

    End Function
    ''' <summary>
    ''' Same sequence as the material case, targeting dtVariosControl and NuevaLineaControlVarios.
    ''' </summary>
    <Task()> Public Shared Sub InsertObraVariosControl(ByVal data As DataDocRow, ByVal services As ServiceProvider)

        Dim drDetail As DataRow = ProcessServer.ExecuteTask(Of DataRow, DataRow)(AddressOf NuevaLineaControlVarios, data.Row, services)

        CType(data.Doc, DocumentoObra).dtVariosControl.Rows.Add(drDetail.ItemArray)

        ' Para poder imputar el Tipo de Gasto Previsto si hay trabajo previsto
        If Length(data.Row("IDTrabajo")) > 0 Then
            Dim DatosRecalculo As New GeneralObras.DatosRecalcularImportes(CType(data.Doc, DocumentoPrevistos), CType(data.Doc, DocumentoObra).dtVariosControl.TableName, data.Row("IDTrabajo"))

            ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, DatosRecalculo, services)
        End If

    End Sub

    ''' <summary>
    ''' Mirrors NuevaLineaControlGasto for varios. The fallback is parent ObraVarios line, then
    ''' IDConcepto, then the first row of ConceptoVariosProyectos, and no Facturable value is set
    ''' here.
    ''' </summary>
    <Task()> Public Shared Function NuevaLineaControlVarios(ByVal drLinea As DataRow, ByVal services As ServiceProvider) As DataRow

        Dim dtVarios As DataTable = New ObraVariosControl().AddNew
        Dim drVarios As DataRow = dtVarios.NewRow


        drVarios("IDLineaVariosControl") = AdminData.GetAutoNumeric
        drVarios("IDObra") = drLinea("IDObra")
        drVarios("IDTrabajo") = drLinea("IDTrabajo")
        drVarios("IDLineaVarios") = drLinea("IDLineaPadre")

        If Length(drLinea("IDLineaPadre")) > 0 Then
            Dim ObraVariosDR As DataRow = New ObraVarios().GetItemRow(drLinea("IDLineaPadre"))

            drVarios("IDVarios") = ObraVariosDR("IDVarios")
            drVarios("DescVarios") = ObraVariosDR("DescVarios")
        Else
            If Length(drLinea("IDConcepto")) > 0 Then
                drVarios("IDVarios") = drLinea("IDConcepto")
                Dim drVariosPadre As DataRow = New Varios().GetItemRow(drVarios("IDVarios"))
                drVarios("DescVarios") = drVariosPadre("DescVarios")
            Else
                Dim dt As DataTable = New Cyrinex.Expertis.Business.General.Parametro().ConceptoVariosProyectos
                If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                    drVarios("IDVarios") = dt.Rows(0)("IDVarios")
                    drVarios("DescVarios") = dt.Rows(0)("DescVarios")
                End If
            End If
        End If

        drVarios("IDLineaAlbaran") = drLinea("IDLineaAlbaran")
        drVarios("Fecha") = drLinea("FechaAlbaran")
        ' ImporteA becomes the real varios amount, so later recalculation of the obra works from
        ' the delivery-note value.
        drVarios("ImpRealVariosA") = drLinea("ImporteA")

        Return drVarios

    End Function

#End Region

End Class
