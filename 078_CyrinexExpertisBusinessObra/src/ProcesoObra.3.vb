' Task methods of ProcesoObra that maintain job rows. They set a rental job's hierarchy level and
' origin job, and copy the order number from the cached work header. When a job's billing type
' changes, they push it down to its materials, labour, centres, expenses, miscellaneous items and
' sub-jobs. TratarConceptosFacturables and ActualizarFacturable call each other through
' ProcessServer, so a change can cascade down a job tree. CalcularImportesTrabajo rebuilds a job's
' totals, compares them with the row's original version, and only on a difference runs
' CalcularMargenes and then rounding. Option Compare Text makes the string comparisons below
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio

Partial Public Class ProcesoObra

    'Este método asigna a la obra de alquiler el siguiente:
    '       · Si tiene padre:  Se busca un trabajo cuyo IDO sea el "abuelo" 
    '       · Si no tiene padre, se pone nivel 0 y el IDO será el IDTrabajo (él mismo)
    <Task()> Public Shared Sub AsignarNivelTrabajoAlquiler(ByVal data As DataDocRow, ByVal services As ServiceProvider)
        ' Stays 0 unless a value is found; 0 is later replaced by the row's own IDTrabajo.
        Dim intIDOOrigen As Integer
        Dim strFiltro As String
        Dim arrTrabajos() As DataRow


        ' Length treats a null or empty parent ID as "no parent", so the row is handled as a root
        ' job.
        If Length(data.Row("IDTrabajoPadre")) = 0 Then
            'Si no tiene padre, se pone nivel 0 y el IDO será el IDTrabajo (él mismo)
            data.Row("Nivel") = 0
            ' A null IDTrabajo gives 0 here, which the fallback below turns back into the row's
            ' own IDTrabajo.
            intIDOOrigen = Nz(data.Row("IDTrabajo"), 0)

        Else
            ' The parent is looked up in the document's in-memory dtTrabajos table, not the
            ' database, so the parent must already be loaded in the same document.
            strFiltro = New NumberFilterItem("IDTrabajo", data.Row("IDTrabajoPadre")).Compose(New AdoFilterComposer)
            arrTrabajos = CType(data.Doc, DocumentoObraAlquiler).dtTrabajos.Select(strFiltro)

            ' Example: a parent with Nivel 2 and IDOrigen 10 gives this row Nivel 3 and IDOrigen
            ' 10. A parent with null IDOrigen leaves 0, so the row becomes its own origin.
            If arrTrabajos.Length > 0 Then
                data.Row("Nivel") = Nz(arrTrabajos(0)("Nivel"), 0) + 1
                intIDOOrigen = Nz(arrTrabajos(0)("IDOrigen"), 0)

            Else
                ' If the parent is not in the table, the row is treated as a root and intIDOOrigen
                ' stays 0.
                data.Row("Nivel") = 0
            End If

        End If

        'Se actualiza el IDO y nivel
        If intIDOOrigen = 0 Then intIDOOrigen = data.Row("IDTrabajo")
        ' Example: a root job with IDTrabajo 57 ends with Nivel 0 and IDOrigen 57.
        data.Row("IDOrigen") = intIDOOrigen

    End Sub


    '********* PROCESO ********************************************************
    '
    ' NIVEL: PRESENTACIÓN
    ' DESCRIPCIÓN: 
    '********* PROCESO ********************************************************
    <Task()> Public Shared Sub AsignarNumeroPedido(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim objObra As ObraCabeceraInfo
        Dim objObrainfoCache As EntityInfoCache(Of ObraCabeceraInfo)

        ' Fills the order number only when it is empty, so a value already on the row is kept.
        If Length(data("NumeroPedido")) = 0 Then
            ' The header comes from the shared entity cache in the service provider, keyed by the
            ' row's IDObra. An empty NumeroPedido on the header leaves the row unchanged.
            objObrainfoCache = services.GetService(Of EntityInfoCache(Of ObraCabeceraInfo))()
            objObra = objObrainfoCache.GetEntity(data("IDObra"))

            If Length(objObra.NumeroPedido) > 0 Then
                data("NumeroPedido") = objObra.NumeroPedido
            End If
        End If

    End Sub

    <Task()> Public Shared Sub TratarConceptosFacturables(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim obj As datosActualizacionFacturable


        ' Runs only for modified rows whose billing type text differs from the original version.
        ' Added rows and rows with an unchanged type do nothing here.
        If data.RowState = DataRowState.Modified AndAlso data("TipoFacturacion").ToString() <> data("TipoFacturacion", DataRowVersion.Original).ToString() Then

            ' One object is reused for all six calls; only Entidad changes between them, and each
            ' call reads the same source row through data.dr.
            obj = New datosActualizacionFacturable(data)

            'Obra Materiales
            obj.Entidad = enumottfClaseVencimiento.ObraMaterial
            ProcessServer.ExecuteTask(Of datosActualizacionFacturable)(AddressOf ActualizarFacturable, obj, services)

            'Obra Mano Obra
            obj.Entidad = enumottfClaseVencimiento.ObraMOD
            ProcessServer.ExecuteTask(Of datosActualizacionFacturable)(AddressOf ActualizarFacturable, obj, services)

            'Obra Centro
            obj.Entidad = enumottfClaseVencimiento.ObraCentro
            ProcessServer.ExecuteTask(Of datosActualizacionFacturable)(AddressOf ActualizarFacturable, obj, services)

            'Obra Gasto
            obj.Entidad = enumottfClaseVencimiento.ObraGasto
            ProcessServer.ExecuteTask(Of datosActualizacionFacturable)(AddressOf ActualizarFacturable, obj, services)

            'Obra Vario
            obj.Entidad = enumottfClaseVencimiento.ObraVarios
            ProcessServer.ExecuteTask(Of datosActualizacionFacturable)(AddressOf ActualizarFacturable, obj, services)

            'Obra Trabajo
            obj.Entidad = enumottfClaseVencimiento.ObraTrabajo
            ' Sub-jobs come last, and each may start the same processing again for its own
            ' children.
            ProcessServer.ExecuteTask(Of datosActualizacionFacturable)(AddressOf ActualizarFacturable, obj, services)

        End If

    End Sub
    ''' <summary>
    ''' Builds the entity for the requested class, loads the rows that belong to the job, and marks
    ''' them not billable when the job's type is "from criteria" or "nothing to bill". Any other
    ''' type leaves the rows untouched.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarFacturable(ByVal data As datosActualizacionFacturable, ByVal services As ServiceProvider)
        ' Starting at Nothing means an Entidad outside the six handled classes skips all work.
        Dim objEntidad As Object = Nothing
        Dim dt As DataTable
        Dim dr As DataRow
        Dim blnUpdate As Boolean

        'Entidades
        Select Case data.Entidad
            Case enumottfClaseVencimiento.ObraMaterial
                objEntidad = New Obra.ObraMaterial
            Case enumottfClaseVencimiento.ObraMOD
                objEntidad = New Obra.ObraMOD
            Case enumottfClaseVencimiento.ObraCentro
                objEntidad = New Obra.ObraCentro
            Case enumottfClaseVencimiento.ObraGasto
                objEntidad = New Obra.ObraGasto
            Case enumottfClaseVencimiento.ObraVarios
                objEntidad = New Obra.ObraVarios
            Case enumottfClaseVencimiento.ObraTrabajo
                objEntidad = New Obra.ObraTrabajo
        End Select

        If Not objEntidad Is Nothing Then
            'Recupera datos
            If data.Entidad = enumottfClaseVencimiento.ObraTrabajo Then
                ' For sub-jobs the filter is on IDTrabajoPadre, selecting the job's children; the
                ' other classes match rows whose own IDTrabajo is the job's.
                dt = objEntidad.Filter(New NumberFilterItem("IDTrabajoPadre", data.dr("IDTrabajo")))
            Else
                dt = objEntidad.Filter(New NumberFilterItem("IDTrabajo", data.dr("IDTrabajo")))
            End If


            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                blnUpdate = False

                For Each dr In dt.Rows
                    ' An empty billing type on the job changes nothing in its child rows.
                    If Length(data.dr("TipoFacturacion")) > 0 Then
                        Select Case CType(data.dr("TipoFacturacion"), enumotTipoFacturacion)
                            Case enumotTipoFacturacion.enumotImpDesdeCriterios, enumotTipoFacturacion.enumotNoHayQueFacturar
                                dr("Facturable") = enumotFacturable.NoFacturable
                                ' Of the six classes handled, only ObraMaterial passes this test,
                                ' so only material rows lose their own billing type.
                                If data.Entidad <> enumottfClaseVencimiento.ObraMOD And _
                                        data.Entidad <> enumottfClaseVencimiento.ObraCentro And _
                                        data.Entidad <> enumottfClaseVencimiento.ObraGasto And _
                                        data.Entidad <> enumottfClaseVencimiento.ObraVarios And _
                                        data.Entidad <> enumottfClaseVencimiento.ObraTrabajo Then

                                    dr("TipoFacturacion") = DBNull.Value
                                End If
                                If data.Entidad = enumottfClaseVencimiento.ObraTrabajo Then
                                    ' Child jobs take the parent's billing type instead of having
                                    ' it cleared.
                                    dr("TipoFacturacion") = data.dr("TipoFacturacion")
                                End If

                                blnUpdate = True

                                If data.Entidad = enumottfClaseVencimiento.ObraTrabajo Then
                                    ' Recursion: if the child job's type really changed, it is now
                                    ' a modified row with a different original value, so its own
                                    ' materials, labour and sub-jobs are processed too. A child
                                    ' that already had the same type is not recursed into.
                                    ProcessServer.ExecuteTask(Of DataRow)(AddressOf ProcesoObra.TratarConceptosFacturables, dr, services)
                                End If

                        End Select

                    End If
                Next

                ' The table is saved once after the loop, and only if at least one row was
                ' changed.
                If blnUpdate Then BusinessHelper.UpdateTable(dt)

            End If

        End If

    End Sub
    '********* PROCESO ********************************************************
    '
    ' NIVEL: Negocio
    ' DESCRIPCIÓN: Calcula los Importes Previstos y Reales en función 
    '              de los cambios producidos en el documento
    '              Retorna un valor TRUE si se ha realizado el cálculo de los campos
    '              para que se trate el proceso de márgenes 
    '********* PROCESO ********************************************************
    <Task()> Public Shared Function CalcularImportesTrabajo(ByVal data As DataRow, ByVal services As ServiceProvider) As Boolean
        Dim blnExisteCambio As Boolean
        Dim dImpPrevCantReal As Double
        Dim dImpPrevImpReal As Double
        Dim dImpPrevCantOrig As Double
        Dim dImpPrevImpOrig As Double
        Dim dImpRealOrig As Double
        Dim dImpFactOrig As Double


        ' Original values are read only for modified rows. For other rows they stay 0, so any
        ' non-zero computed total counts as a change below.
        If data.RowState = DataRowState.Modified Then

            'Valores originales
            dImpPrevImpOrig = Nz(data("ImpPrevTrabajoA", DataRowVersion.Original), 0)
            dImpPrevImpReal = Nz(data("ImpPrevTrabajoVentaA", DataRowVersion.Original), 0)
            dImpPrevCantOrig = Nz(data("ImpPrevQTrabajoA", DataRowVersion.Original), 0)
            dImpPrevCantReal = Nz(data("ImpPrevQTrabajoVentaA", DataRowVersion.Original), 0)
            dImpRealOrig = Nz(data("ImpRealTrabajoA", DataRowVersion.Original), 0)
            dImpFactOrig = Nz(data("ImpFactTrabajoA", DataRowVersion.Original), 0)

        End If

        'Cálculo de los Importes Previstos
        If Not Nz(data("NoAcumular"), False) Then

            ' Nz turns null components into 0. Example: materials 100, labour 50 and the rest null
            ' give ImpPrevTrabajoA = 150.
            data("ImpPrevTrabajoA") = Nz(data("ImpPrevMatA"), 0) + Nz(data("ImpPrevModA"), 0) + Nz(data("ImpPrevCentrosA"), 0) + Nz(data("ImpPrevGastosA"), 0) + Nz(data("ImpPrevVariosA"), 0)
            data("ImpPrevTrabajoVentaA") = Nz(data("ImpPrevMatVentaA"), 0) + Nz(data("ImpPrevModVentaA"), 0) + Nz(data("ImpPrevCentrosVentaA"), 0) + Nz(data("ImpPrevGastosVentaA"), 0) + Nz(data("ImpPrevVariosVentaA"), 0)

            'Cálculo de las Cantidades Previstas
            data("ImpPrevQTrabajoA") = Nz(data("ImpPrevQMatA"), 0) + Nz(data("ImpPrevQModA"), 0) + Nz(data("ImpPrevQCentrosA"), 0) + Nz(data("ImpPrevQGastosA"), 0) + Nz(data("ImpPrevQVariosA"), 0)
            data("ImpPrevQTrabajoVentaA") = Nz(data("ImpPrevQMatVentaA"), 0) + Nz(data("ImpPrevQModVentaA"), 0) + Nz(data("ImpPrevQCentrosVentaA"), 0) + Nz(data("ImpPrevQGastosVentaA"), 0) + Nz(data("ImpPrevQVariosVentaA"), 0)

        Else
            ' With NoAcumular the planned unit amounts are kept as entered and only the quantity
            ' totals are derived. Example: ImpPrevTrabajoA 20 and QPrev 3 give ImpPrevQTrabajoA =
            ' 60.
            data("ImpPrevQTrabajoA") = Nz(data("ImpPrevTrabajoA"), 0) * Nz(data("QPrev"), 0)
            data("ImpPrevQTrabajoVentaA") = Nz(data("ImpPrevTrabajoVentaA"), 0) * Nz(data("QPrev"), 0)

        End If

        ' The real total is rebuilt from its components whether or not NoAcumular is set.
        data("ImpRealTrabajoA") = Nz(data("ImpRealMatA"), 0) + Nz(data("ImpRealModA"), 0) + Nz(data("ImpRealCentrosA"), 0) + Nz(data("ImpRealGastosA"), 0) + Nz(data("ImpRealVariosA"), 0)

        'Si el importe Facturado se determina de forma automática, se calcula en función de los importes aprobados
        If data.RowState = DataRowState.Modified Then

            ' In automatic mode the billed total is rebuilt only when at least one component's
            ' billed amount differs from its original. Otherwise the stored total is kept.
            If Length(data("TipoFacturacion")) > 0 AndAlso data("TipoFacturacion") = enumotTipoFacturacion.enumotImpAutomatico Then


                If Nz(data("ImpFactMatA"), 0) <> Nz(data("ImpFactMatA", DataRowVersion.Original), 0) Or _
                Nz(data("ImpFactModA"), 0) <> Nz(data("ImpFactModA", DataRowVersion.Original), 0) Or _
                Nz(data("ImpFactCentrosA"), 0) <> Nz(data("ImpFactCentrosA", DataRowVersion.Original), 0) Or _
                Nz(data("ImpFactGastosA"), 0) <> Nz(data("ImpFactGastosA", DataRowVersion.Original), 0) Or _
                Nz(data("ImpFactVariosA"), 0) <> Nz(data("ImpFactVariosA", DataRowVersion.Original), 0) Then

                    data("ImpFactTrabajoA") = Nz(data("ImpFactMatA"), 0) + Nz(data("ImpFactModA"), 0) + Nz(data("ImpFactCentrosA"), 0) + Nz(data("ImpFactGastosA"), 0) + Nz(data("ImpFactVariosA"), 0)
                End If
            End If
        Else
            ' This Else belongs to the RowState check, so any row that is not modified, such as a
            ' new one, gets a billed total of 0.
            data("ImpFactTrabajoA") = 0
        End If

        ' Any difference from the originals triggers the margin calculation and then rounding. The
        ' margin is computed before the amounts are rounded.
        If Nz(data("ImpPrevTrabajoA"), 0) <> dImpPrevImpOrig _
        Or Nz(data("ImpPrevTrabajoVentaA"), 0) <> dImpPrevImpReal _
        Or Nz(data("ImpPrevQTrabajoA"), 0) <> dImpPrevCantOrig _
        Or Nz(data("ImpPrevQTrabajoVentaA"), 0) <> dImpPrevCantReal _
        Or Nz(data("ImpRealTrabajoA"), 0) <> dImpRealOrig _
        Or Nz(data("ImpFactTrabajoA"), 0) <> dImpFactOrig Then


            ProcessServer.ExecuteTask(Of DataRow)(AddressOf CalcularMargenes, data, services)
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, New DataRowPropertyAccessor(data), services)

            blnExisteCambio = True
        End If

        ' False tells the caller that no total changed and no margins were recalculated.
        Return blnExisteCambio

    End Function

    '********* PROCESO ********************************************************
    '
    ' NIVEL: Negocio
    ' DESCRIPCIÓN: 
    '********* PROCESO ********************************************************
    <Task()> Public Shared Sub CalcularMargenes(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The margin data is built from the planned sale quantity total first and the planned cost
        ' quantity total second. Comunes.CalcularMargen's result is stored as MargenPrevTrabajo.
        Dim datos As New Comunes.DatosCalculoMargen(Nz(data("ImpPrevQTrabajoVentaA"), 0), Nz(data("ImpPrevQTrabajoA"), 0))

        data("MargenPrevTrabajo") = ProcessServer.ExecuteTask(Of Comunes.DatosCalculoMargen, Double)(AddressOf Comunes.CalcularMargen, datos, services)

    End Sub

End Class
