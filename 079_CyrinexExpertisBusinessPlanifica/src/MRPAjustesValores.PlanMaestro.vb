' The production planning's orders to create (050 CIPlanifProduccion, CIOrdenesACrear): the user's
' adjustments (tbMRPAjustesValores) made from the needs chosen in the plan, and the master plan
' (a forecast's lines) made from them.
Partial Public Class MRPAjustesValores

    ''' <summary>The needs chosen (IDNecesidad, or IDGrupo when the plan is grouped); none clears them.</summary>
    <Serializable()> Public Class DataAddTablaMRP
        Public IDs() As Integer
        Public Agrupado As Boolean
        Public Sub New(ByVal IDs() As Integer, ByVal Agrupado As Boolean)
            Me.IDs = IDs
            Me.Agrupado = Agrupado
        End Sub
    End Class

    ''' <summary>The adjustments chosen (IDArticulo, IDAlmacen, QAFabricar, FechaInicio, FechaFin) and the forecast of the master plan.</summary>
    <Serializable()> Public Class DataGenerarNuevoPlan
        Public Ajustes As DataTable
        Public IDPrevision As String
        Public Sub New(ByVal Ajustes As DataTable, ByVal IDPrevision As String)
            Me.Ajustes = Ajustes
            Me.IDPrevision = IDPrevision
        End Sub
    End Class

    ''' <summary>
    ''' Replaces the session user's adjustments with one for each need chosen (needs of 0 or an id of 0
    ''' are skipped): the item, its warehouse, levels and lead times from the user's work store, the
    ''' quantity to make (the need) between its manufacturing and need dates, and the origin of an
    ''' ungrouped need. With no needs, the user's adjustments are only cleared.
    ''' </summary>
    <Task()> Public Shared Sub AddTablaMRPAjustesValores(ByVal data As DataAddTablaMRP, ByVal services As ServiceProvider)
        Dim IDUsuario As Guid = AdminData.GetSessionInfo.UserID
        Dim ajustes As New MRPAjustesValores
        Dim fUsuario As New Filter
        fUsuario.Add(New GuidFilterItem("IDUsuario", IDUsuario))
        Dim dtPrevios As DataTable = ajustes.Filter(fUsuario)
        If dtPrevios.Rows.Count > 0 Then ajustes.Delete(dtPrevios)
        If data Is Nothing OrElse data.IDs Is Nothing Then Exit Sub

        Dim dtAjustes As DataTable = ajustes.AddNew()
        Dim almacen As New AlmacenTrabajoFabricacion
        For Each id As Integer In data.IDs
            If id = 0 Then Continue For
            Dim f As New Filter
            f.Add(New GuidFilterItem("IDUsuario", IDUsuario))
            Dim dtNec As DataTable
            If data.Agrupado Then
                f.Add(New NumberFilterItem("IDGrupo", id))
                dtNec = New NecesidadesFabricacionAgrup().Filter(f)
            Else
                f.Add(New NumberFilterItem("IDNecesidad", id))
                dtNec = New NecesidadesFabricacion().Filter(f)
            End If
            For Each nec As DataRow In dtNec.Rows
                If Nz(nec("Necesidad"), 0) <= 0 Then Continue For
                Dim dr As DataRow = dtAjustes.NewRow
                dr("IDAjuste") = AdminData.GetAutoNumeric
                dr("IDUsuario") = IDUsuario
                dr("IDNecesidad") = id
                dr("Agrupado") = data.Agrupado
                dr("IDArticulo") = nec("IDArticulo")
                dr("QAFabricar") = nec("Necesidad")
                dr("FechaInicio") = nec("FechaFabricacion")
                dr("FechaFin") = nec("FechaNecesidad")
                dr("Plazo") = Nz(nec("Plazo"), 0)
                If Not data.Agrupado Then
                    dr("Origen") = nec("Origen")
                    dr("Identificador") = nec("Identificador")
                    dr("IDDocumento") = nec("IDDocumento")
                    dr("NDocumento") = nec("NDocumento")
                    dr("IDArticuloAnterior") = nec("IDArticuloAnterior")
                    dr("IDArticuloInicial") = nec("IDArticuloInicial")
                End If
                Dim fAlm As New Filter
                fAlm.Add(New GuidFilterItem("IDUsuario", IDUsuario))
                fAlm.Add(New StringFilterItem("IDArticulo", nec("IDArticulo")))
                Dim dtAlm As DataTable = almacen.Filter(fAlm)
                If dtAlm.Rows.Count > 0 Then
                    dr("IDAlmacen") = dtAlm.Rows(0)("IDAlmacen")
                    dr("PlazoFabrica") = dtAlm.Rows(0)("PlazoFabrica")
                    dr("NivelMaximo") = dtAlm.Rows(0)("NivelMaximo")
                End If
                dtAjustes.Rows.Add(dr)
            Next
        Next
        If dtAjustes.Rows.Count > 0 Then ajustes.Update(dtAjustes)
    End Sub

    ''' <summary>The forecast's lines are replaced by the adjustments chosen (the master production plan made anew).</summary>
    <Task()> Public Shared Sub GenerarNuevoPlanMaestro(ByVal data As DataGenerarNuevoPlan, ByVal services As ServiceProvider)
        Dim lineas As New PrevisionLinea
        Dim dt As DataTable = lineas.Filter(New StringFilterItem("IDPrevision", data.IDPrevision))
        If dt.Rows.Count > 0 Then lineas.Delete(dt)
        ProcessServer.ExecuteTask(Of DataGenerarNuevoPlan)(AddressOf GenerarAñadirPlanMaestro, data, services)
    End Sub

    ''' <summary>
    ''' One line of the forecast for each adjustment chosen: the item, the quantity to make as the
    ''' quantity forecast, for the date the need ends (its warehouse when it has one).
    ''' </summary>
    <Task()> Public Shared Sub GenerarAñadirPlanMaestro(ByVal data As DataGenerarNuevoPlan, ByVal services As ServiceProvider)
        If New PrevisionCabecera().SelOnPrimaryKey(data.IDPrevision).Rows.Count = 0 Then
            ApplicationService.GenerateError("La Previsión | no existe.", Quoted(data.IDPrevision))
        End If
        Dim lineas As New PrevisionLinea
        Dim dt As DataTable = lineas.AddNew()
        For Each aj As DataRow In data.Ajustes.Rows
            Dim dr As DataRow = dt.NewRow
            dr("IDPrevision") = data.IDPrevision
            dr("IDArticulo") = aj("IDArticulo")
            dr("QPrevista") = aj("QAFabricar")
            dr("FechaPrevision") = aj("FechaFin")
            If aj.Table.Columns.Contains("IDAlmacen") Then dr("IDAlmacen") = aj("IDAlmacen")
            dt.Rows.Add(dr)
        Next
        If dt.Rows.Count > 0 Then lineas.Update(dt)
    End Sub

End Class
