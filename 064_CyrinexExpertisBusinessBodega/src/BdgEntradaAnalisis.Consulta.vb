Partial Public Class BdgEntradaAnalisis

    ''' <summary>The template analysis whose variables become the columns, the intakes' filter, and whether
    ''' the rows are the intakes, their grower parts or their vineyards.</summary>
    <Serializable()> Public Class StGetAnalisis
        Public IDAnalisis As String
        Public Filtro As Filter
        Public Detalle As enumDetalleEntradaUva
        Public Sub New(ByVal IDAnalisis As String, ByVal Filtro As Filter, ByVal Detalle As enumDetalleEntradaUva)
            Me.IDAnalisis = IDAnalisis
            Me.Filtro = Filtro
            Me.Detalle = Detalle
        End Sub
    End Class

    ''' <summary>
    ''' One row per grape intake (vBdgCIAnalisiEntradaUvaDetallada, with its net weight), per grower part of an
    ''' intake (vBdgCIAnalisiEntradaUvaCartillista) or per vineyard of an intake (vBdgCIAnalisiEntradaUvaFinca),
    ''' these two with the declared weight as red or white, that the filter lets through; for each variable of
    ''' the template, in its order, the intake's analysed value (tbBdgEntradaAnalisis) as text (IDVariable) and,
    ''' where it is a number, as a number (IDVariable &amp; "_N").
    ''' </summary>
    <Task()> Public Shared Function GetAnalisis(ByVal data As StGetAnalisis, ByVal services As ServiceProvider) As DataTable
        Dim vista As String = "vBdgCIAnalisiEntradaUvaDetallada"
        If data.Detalle = enumDetalleEntradaUva.PartesCartillista Then vista = "vBdgCIAnalisiEntradaUvaCartillista"
        If data.Detalle = enumDetalleEntradaUva.DeclaradoEnFinca Then vista = "vBdgCIAnalisiEntradaUvaFinca"
        Dim dt As DataTable = AdminData.GetData(vista, data.Filtro, Nothing, "Fecha, NEntrada")
        Dim variables As DataTable = BdgAnalisisCabecera.ColumnasPlantilla(dt, data.IDAnalisis)
        If dt.Rows.Count = 0 OrElse variables.Rows.Count = 0 Then Return dt

        Dim entradas As New List(Of Object)
        For Each r As DataRow In dt.Rows
            If Not entradas.Contains(r("IDEntrada")) Then entradas.Add(r("IDEntrada"))
        Next
        Dim f As New Filter
        f.Add(New InListFilterItem("IDEntrada", entradas.ToArray, FilterType.Numeric))
        Dim valores As DataTable = AdminData.GetData("tbBdgEntradaAnalisis", f)
        For Each r As DataRow In dt.Rows
            For Each v As DataRow In valores.Select("IDEntrada = " & CInt(r("IDEntrada")))
                Dim id As String = CStr(v("IDVariable"))
                If Not dt.Columns.Contains(id) Then Continue For
                r(id) = v("Valor")
                Dim numero As Double
                If Length(v("Valor")) > 0 AndAlso Double.TryParse(CStr(v("Valor")).Replace(",", "."), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, numero) Then r(id & "_N") = numero
            Next
        Next
        dt.AcceptChanges()
        Return dt
    End Function

End Class
