''' <summary>
''' The import of the vineyards' work reports from a sheet (005 CIImportacionPartesTrabajoFinca): each row
''' read is checked (its Error and Mensaje set) and, all rows right, made a control line of its vineyard's
''' project, on the project's work of the row's code, as GenerarPartesTrabajos makes them from a grouped report.
''' </summary>
Partial Public Class ObraParteAgrupado

    ''' <summary>
    ''' The sheets the import reads (enum rows enumBdgOrigenParteAgrupado, the screen's template type): work
    ''' done (sheet Partes: vineyard, operator, date, work, hours, observations, hour kind) or treatments
    ''' (sheet Tratamientos: vineyard, date, work, product, quantity).
    ''' </summary>
    Public Enum enumBdgOrigenParteAgrupado
        Trabajo = 0
        Tratamiento = 1
    End Enum

#Region " Importación "

    ''' <summary>The rows of a Partes sheet checked, to be made labour control lines.</summary>
    <Serializable()> Public Class dataDatosImportacionPT
        Public Datos As DataTable
        Public Sub New(ByVal Datos As DataTable)
            Me.Datos = Datos
        End Sub
    End Class

    ''' <summary>The rows of a Tratamientos sheet checked, to be made material control lines.</summary>
    <Serializable()> Public Class dataDatosImportacionMat
        Public Datos As DataTable
        Public Sub New(ByVal Datos As DataTable)
            Me.Datos = Datos
        End Sub
    End Class

    ''' <summary>
    ''' Each row of a Partes sheet with its Error and Mensaje: the date, vineyard, work (of the vineyard's
    ''' project), operator and hour kind known, and hours above 0.
    ''' </summary>
    <Task()> Public Shared Function ChequearPartes(ByVal dt As DataTable, ByVal services As ServiceProvider) As DataTable
        For Each dr As DataRow In dt.Rows
            If dr.RowState = DataRowState.Deleted Then Continue For
            Dim mensajes As New List(Of String)
            TrabajoImportado(dr, mensajes)
            If Length(dr("IDOperario")) = 0 OrElse AdminData.GetData("tbMaestroOperario", New StringFilterItem("IDOperario", dr("IDOperario")), "IDOperario").Rows.Count = 0 Then
                mensajes.Add("El Operario '" & dr("IDOperario") & "' no existe.")
            End If
            If Length(dr("IDHora")) = 0 OrElse AdminData.GetData("tbMaestroHora", New StringFilterItem("IDHora", dr("IDHora")), "IDHora").Rows.Count = 0 Then
                mensajes.Add("La Hora '" & dr("IDHora") & "' no existe.")
            End If
            If Not IsNumeric(dr("HorasRealMOD")) OrElse CDbl(Nz(dr("HorasRealMOD"), 0)) <= 0 Then mensajes.Add("Las Horas deben ser mayores que 0.")
            MarcarError(dr, mensajes)
        Next
        Return dt
    End Function

    ''' <summary>
    ''' Each row of a Tratamientos sheet with its Error and Mensaje: the date, vineyard, work (of the
    ''' vineyard's project) and product known, and a quantity above 0.
    ''' </summary>
    <Task()> Public Shared Function ChequearPartesMaterial(ByVal dt As DataTable, ByVal services As ServiceProvider) As DataTable
        For Each dr As DataRow In dt.Rows
            If dr.RowState = DataRowState.Deleted Then Continue For
            Dim mensajes As New List(Of String)
            TrabajoImportado(dr, mensajes)
            If Length(dr("IDProducto")) = 0 OrElse AdminData.GetData("tbMaestroArticulo", New StringFilterItem("IDArticulo", dr("IDProducto")), "IDArticulo").Rows.Count = 0 Then
                mensajes.Add("El Producto '" & dr("IDProducto") & "' no existe.")
            End If
            If Not IsNumeric(dr("Cantidad")) OrElse CDbl(Nz(dr("Cantidad"), 0)) <= 0 Then mensajes.Add("La Cantidad debe ser mayor que 0.")
            MarcarError(dr, mensajes)
        Next
        Return dt
    End Function

    ''' <summary>
    ''' A labour control line for each row, on its date, in its vineyard's project and work: the operator
    ''' (name, category), the hour kind, the hours, the category's latest rate for that hour kind and the
    ''' amount, the observations as its text. True when lines were written.
    ''' </summary>
    <Task()> Public Shared Function GenerarPartesTrabajosExcel(ByVal data As dataDatosImportacionPT, ByVal services As ServiceProvider) As Boolean
        Dim mod_ As DataTable = AdminData.GetData("tbObraMODControl", New NoRowsFilterItem)
        For Each dr As DataRow In data.Datos.Rows
            If dr.RowState = DataRowState.Deleted Then Continue For
            Dim n As DataRow = LineaControl(mod_, "IDLineaMODControl", dr)
            Dim op As DataRow = AdminData.GetData("tbMaestroOperario", New StringFilterItem("IDOperario", dr("IDOperario")), "IDOperario, DescOperario, IDCategoria").Rows(0)
            Dim horas As Double = CDbl(dr("HorasRealMOD"))
            Dim tasa As Double = 0
            If Length(op("IDCategoria")) > 0 Then
                Dim f As New Filter
                f.Add(New StringFilterItem("IDCategoria", op("IDCategoria")))
                f.Add(New StringFilterItem("IDHora", dr("IDHora")))
                Dim t As DataTable = AdminData.GetData("tbHoraCategoria", f, "PrecioHoraA", "FechaDesde DESC")
                If t.Rows.Count > 0 Then tasa = CDbl(Nz(t.Rows(0)("PrecioHoraA"), 0))
            End If
            n("IDOperario") = op("IDOperario") : n("DescOperario") = op("DescOperario") : n("IDCategoria") = op("IDCategoria")
            n("IDHora") = dr("IDHora")
            n("DescHora") = AdminData.GetData("tbMaestroHora", New StringFilterItem("IDHora", dr("IDHora")), "DescHora").Rows(0)("DescHora")
            n("HorasRealMod") = horas : n("TasaRealModA") = tasa : n("ImpRealModA") = xRound(horas * tasa, 2)
            n("FechaInicio") = n("Fecha")
            n("Texto") = dr("Observaciones")
        Next
        If mod_.Rows.Count = 0 Then Return False
        BusinessHelper.UpdateTable("ObraMODControl", mod_)
        Return True
    End Function

    ''' <summary>
    ''' A material control line for each row, on its date, in its vineyard's project and work: the product,
    ''' its quantity, its standard price and the amount. True when lines were written.
    ''' </summary>
    <Task()> Public Shared Function GenerarPartesMaterialExcel(ByVal data As dataDatosImportacionMat, ByVal services As ServiceProvider) As Boolean
        Dim mat As DataTable = AdminData.GetData("tbObraMaterialControl", New NoRowsFilterItem)
        For Each dr As DataRow In data.Datos.Rows
            If dr.RowState = DataRowState.Deleted Then Continue For
            Dim n As DataRow = LineaControl(mat, "IDLineaMaterialControl", dr)
            Dim art As DataRow = AdminData.GetData("tbMaestroArticulo", New StringFilterItem("IDArticulo", dr("IDProducto")), "IDArticulo, DescArticulo, PrecioEstandarA").Rows(0)
            Dim cantidad As Double = CDbl(dr("Cantidad"))
            Dim precio As Double = CDbl(Nz(art("PrecioEstandarA"), 0))
            n("IDMaterial") = art("IDArticulo") : n("DescMaterial") = art("DescArticulo")
            n("QReal") = cantidad : n("QInterna") = cantidad
            n("PrecioRealMatA") = precio : n("ImpRealMatA") = xRound(cantidad * precio, 2)
        Next
        If mat.Rows.Count = 0 Then Return False
        BusinessHelper.UpdateTable("ObraMaterialControl", mat)
        Return True
    End Function

    ''' <summary>
    ''' The work a row names (CodTrabajo) in the project of its vineyard (CFinca), with the project's id and
    ''' number; Nothing, with what is wrong added to mensajes, when the date, vineyard, project or work lacks.
    ''' </summary>
    Private Shared Function TrabajoImportado(ByVal dr As DataRow, ByVal mensajes As List(Of String)) As DataRow
        If Not IsDate(dr("Fecha")) Then mensajes.Add("La Fecha es obligatoria.")
        Dim finca As DataTable = AdminData.GetData("tbBdgFinca", New StringFilterItem("CFinca", Nz(dr("CFinca"), String.Empty)), "IDFinca")
        If finca.Rows.Count = 0 Then
            mensajes.Add("La Finca '" & dr("CFinca") & "' no existe.")
            Return Nothing
        End If
        Dim idObra As Object = ObraCampaña(finca.Rows(0)("IDFinca"))
        If Length(idObra) = 0 Then
            mensajes.Add("La Finca '" & dr("CFinca") & "' no tiene Obra.")
            Return Nothing
        End If
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDObra", idObra))
        f.Add(New StringFilterItem("CodTrabajo", Nz(dr("CodTrabajo"), String.Empty)))
        Dim trabajo As DataTable = AdminData.GetData("tbObraTrabajo", f, "IDObra, IDTrabajo, CodTrabajo, DescTrabajo")
        If trabajo.Rows.Count = 0 Then
            mensajes.Add("El Trabajo '" & dr("CodTrabajo") & "' no existe en la Obra de la Finca '" & dr("CFinca") & "'.")
            Return Nothing
        End If
        Return trabajo.Rows(0)
    End Function

    Private Shared Sub MarcarError(ByVal dr As DataRow, ByVal mensajes As List(Of String))
        dr("Error") = mensajes.Count > 0
        dr("Mensaje") = String.Join(" ", mensajes.ToArray)
    End Sub

    ''' <summary>A new control line for the row's date in its vineyard's project and work; a row in error stops the import with its message.</summary>
    Private Shared Function LineaControl(ByVal dt As DataTable, ByVal clave As String, ByVal dr As DataRow) As DataRow
        Dim mensajes As New List(Of String)
        Dim trabajo As DataRow = TrabajoImportado(dr, mensajes)
        If mensajes.Count > 0 Then ApplicationService.GenerateError(String.Join(" ", mensajes.ToArray))
        Dim obra As DataRow = AdminData.GetData("tbObraCabecera", New NumberFilterItem("IDObra", trabajo("IDObra")), "IDObra, NObra").Rows(0)
        Dim n As DataRow = Control(dt, clave, obra, CInt(trabajo("IDTrabajo")), CDate(dr("Fecha")))
        n("CodTrabajo") = trabajo("CodTrabajo")
        n("DescTrabajo") = trabajo("DescTrabajo")
        Return n
    End Function

#End Region

End Class
