''' <summary>
''' Shared helpers of the project screens: the margin of a sale over its cost, and the screens of
''' other documents opened from a project's lines (an item, a purchase delivery note or invoice, a
''' sales invoice, a labour category), each through its program alias.
''' </summary>
Module ObrasGeneral

    ''' <summary>The margin in percent, by the application's margin rule (Comunes.CalcularMargen).</summary>
    Public Function CalcularMargen(ByVal dblVenta As Double, ByVal dblCoste As Double) As Double
        Dim dblMargen As Double = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.General.Comunes.DatosCalculoMargen, Double)(AddressOf Cyrinex.Expertis.Business.General.Comunes.CalcularMargen, New Cyrinex.Expertis.Business.General.Comunes.DatosCalculoMargen(dblVenta, dblCoste))
        Return xRound(dblMargen, 2)
    End Function

    Public Sub AbrirMntoArticulo(ByVal IDArticulo As Object)
        Dim strIDArticulo As String = Trim(Nz(IDArticulo, String.Empty))
        If Length(strIDArticulo) > 0 Then ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", strIDArticulo))
    End Sub

    Public Sub AbrirMntoAlbaranCompra(ByVal IDAlbaran As Object)
        If Nz(IDAlbaran, 0) > 0 Then ExpertisApp.OpenForm("MALBC", New NumberFilterItem("IDAlbaran", CInt(IDAlbaran)))
    End Sub

    Public Sub AbrirMntoFacturaCompra(ByVal IDFactura As Object)
        If Nz(IDFactura, 0) > 0 Then ExpertisApp.OpenForm("MFACC", New NumberFilterItem("IDFactura", CInt(IDFactura)))
    End Sub

    Public Sub AbrirMntoFacturaVenta(ByVal IDFactura As Object)
        If Nz(IDFactura, 0) > 0 Then ExpertisApp.OpenForm("MFACTV", New NumberFilterItem("IDFactura", CInt(IDFactura)))
    End Sub

    Public Sub AbrirMntoCategoria(ByVal IDCategoria As Object)
        Dim strIDCategoria As String = Trim(Nz(IDCategoria, String.Empty))
        If Length(strIDCategoria) > 0 Then ExpertisApp.OpenForm("MCATEGORIA", New StringFilterItem("IDCategoria", strIDCategoria))
    End Sub

    ''' <summary>
    ''' Opens a project task's screen (alias MGOTAREA): an existing task (blnExiste) on its IDTarea;
    ''' otherwise a new task, its project and work handed over in the screen's parameters.
    ''' </summary>
    Public Sub AbrirMantenimientoTarea(ByVal IDTarea As Integer, ByVal blnExiste As Boolean, ByVal IDObra As Integer, ByVal NObra As String, ByVal IDTrabajo As Integer, ByVal CodTrabajo As String, ByVal DescTrabajo As String)
        If blnExiste Then
            If IDTarea > 0 Then ExpertisApp.OpenForm("MGOTAREA", New NumberFilterItem("IDTarea", IDTarea))
        Else
            Dim hash As New Hashtable
            hash("IDObra") = IDObra
            hash("NObra") = NObra
            hash("IDTrabajo") = IDTrabajo
            hash("CodTrabajo") = CodTrabajo
            hash("DescTrabajo") = DescTrabajo
            ExpertisApp.OpenForm("MGOTAREA", Nothing, hash)
        End If
    End Sub

    ''' <summary>An asset's card (MACT).</summary>
    Public Sub AbrirMantenimientoActivo(ByVal IDActivo As Object)
        ExpertisApp.OpenForm("MACT", New StringFilterItem("IDActivo", CStr(IDActivo)))
    End Sub

    ''' <summary>
    ''' The preventive work orders' generation (MNTOGENOT) for an asset of a project's work: the orders
    ''' take the project, the work, its customer and whether they are billed.
    ''' </summary>
    Public Sub AbrirPlanificacionActivo(ByVal IDActivo As Object, ByVal IDObra As Object, ByVal IDTrabajo As Object, ByVal IDCliente As Object, ByVal Facturable As Object)
        Dim hash As New Hashtable
        hash("IDActivo") = IDActivo
        hash("IDObra") = IDObra
        hash("IDTrabajo") = IDTrabajo
        hash("IDCliente") = IDCliente
        hash("Facturable") = Facturable
        If ExpertisApp.IsFormOpen("MNTOGENOT") Then ExpertisApp.CloseForm("MNTOGENOT")
        ExpertisApp.OpenForm("MNTOGENOT", , hash)
    End Sub

    ''' <summary>The work orders (CICOMOT) of an asset for a project's work.</summary>
    Public Sub AbrirResumenOT(ByVal IDActivo As Object, ByVal IDObra As Object, ByVal IDTrabajo As Object)
        Dim f As New Filter
        f.Add(New StringFilterItem("IDActivo", CStr(IDActivo)))
        f.Add(New NumberFilterItem("IDObra", IDObra))
        f.Add(New NumberFilterItem("IDTrabajo", IDTrabajo))
        If ExpertisApp.IsFormOpen("CICOMOT") Then ExpertisApp.CloseForm("CICOMOT")
        ExpertisApp.OpenForm("CICOMOT", f)
    End Sub

End Module
