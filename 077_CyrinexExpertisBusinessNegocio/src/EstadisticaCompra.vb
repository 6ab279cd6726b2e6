''' <summary>
''' The purchase statistics by month (215 CIPorAnos, EstadisticaFCAnos): what was received (delivery
''' note lines) or invoiced (invoice lines) of a year, or of two years side by side, grouped as the
''' report type chosen says, each row with its months (SEnero .. SDiciembre, STotalLinea; the second
''' year's with the suffix 2), under the filters of the screen.
''' </summary>
Public NotInheritable Class EstadisticaCompra

    Private Shared ReadOnly Meses() As String = {"Enero", "Febrero", "Marzo", "Abril", "Mayo", "Junio", "Julio", "Agosto", "Septiembre", "Octubre", "Noviembre", "Diciembre"}

    ''' <summary>
    ''' The report types the statistics offer (Tipo), each with the expressions of its key and
    ''' description (ID, Descripcion) and how its rows group and sort (GroupBy, OrderBy): by
    ''' supplier, article, family, article type, supplier's province and supplier's country.
    ''' </summary>
    Public Shared Function Tipos() As DataTable
        Dim dt As New DataTable
        For Each c As String In New String() {"Tipo", "ID", "Descripcion", "GroupBy", "OrderBy"}
            dt.Columns.Add(c, GetType(String))
        Next
        dt.Rows.Add("Proveedor", "tbMaestroProveedor.IDProveedor", "tbMaestroProveedor.DescProveedor", "tbMaestroProveedor.IDProveedor, tbMaestroProveedor.DescProveedor", "tbMaestroProveedor.IDProveedor")
        dt.Rows.Add("Artículo", "tbMaestroArticulo.IDArticulo", "tbMaestroArticulo.DescArticulo", "tbMaestroArticulo.IDArticulo, tbMaestroArticulo.DescArticulo", "tbMaestroArticulo.IDArticulo")
        dt.Rows.Add("Familia", "tbMaestroFamilia.IDFamilia", "tbMaestroFamilia.DescFamilia", "tbMaestroFamilia.IDFamilia, tbMaestroFamilia.DescFamilia", "tbMaestroFamilia.IDFamilia")
        dt.Rows.Add("Tipo de Artículo", "tbMaestroTipoArticulo.IDTipo", "tbMaestroTipoArticulo.DescTipo", "tbMaestroTipoArticulo.IDTipo, tbMaestroTipoArticulo.DescTipo", "tbMaestroTipoArticulo.IDTipo")
        dt.Rows.Add("Provincia", "tbMaestroProveedor.Provincia", "tbMaestroProveedor.Provincia", "tbMaestroProveedor.Provincia", "tbMaestroProveedor.Provincia")
        dt.Rows.Add("País", "tbMaestroPais.IDPais", "tbMaestroPais.DescPais", "tbMaestroPais.IDPais, tbMaestroPais.DescPais", "tbMaestroPais.IDPais")
        Return dt
    End Function

    ''' <summary>
    ''' The rows of the statistics: the select of the type's key and description, the months of the
    ''' field totalled (an amount or a quantity of the lines) for each year, over the lines of the
    ''' documents (tabla de líneas, de cabecera, its date and key) of those years that pass the filters.
    ''' </summary>
    Friend Shared Function PorMeses(ByVal TablaLinea As String, ByVal TablaCabecera As String, ByVal ClaveCabecera As String, ByVal CampoFecha As String, _
                                    ByVal CampoSelect As String, ByVal CampoATotalizar As String, ByVal filtro As Filter, ByVal Años() As Integer, _
                                    ByVal GroupBy As String, ByVal OrderBy As String) As DataTable
        Dim fecha As String = TablaCabecera & "." & CampoFecha
        Dim campos As New System.Text.StringBuilder(CampoSelect)
        For a As Integer = 0 To Años.Length - 1
            Dim sufijo As String = If(a = 0, String.Empty, CStr(a + 1))
            Dim año As Integer = Años(a)
            For m As Integer = 1 To 12
                campos.AppendFormat(", SUM(CASE WHEN YEAR({0}) = {1} AND MONTH({0}) = {2} THEN {3} ELSE 0 END) AS S{4}{5}", fecha, año, m, CampoATotalizar, Meses(m - 1), sufijo)
            Next
            campos.AppendFormat(", SUM(CASE WHEN YEAR({0}) = {1} THEN {2} ELSE 0 END) AS STotalLinea{3}", fecha, año, CampoATotalizar, sufijo)
        Next
        If Años.Length = 1 Then
            ' Without a second year its columns (suffix 2) come empty.
            For Each mes As String In Meses
                campos.AppendFormat(", CAST(NULL AS float) AS S{0}2", mes)
            Next
            campos.Append(", CAST(NULL AS float) AS STotalLinea2")
        End If
        Dim desde As Integer = Años.Min(), hasta As Integer = Años.Max()
        filtro.Add(New DateFilterItem(fecha, FilterOperator.GreaterThanOrEqual, New Date(desde, 1, 1)))
        filtro.Add(New DateFilterItem(fecha, FilterOperator.LessThan, New Date(hasta + 1, 1, 1)))
        Dim sql As String = "SELECT " & campos.ToString() & _
            " FROM " & TablaLinea & " INNER JOIN " & TablaCabecera & " ON " & TablaCabecera & "." & ClaveCabecera & " = " & TablaLinea & "." & ClaveCabecera & _
            " LEFT JOIN tbMaestroProveedor ON tbMaestroProveedor.IDProveedor = " & TablaCabecera & ".IDProveedor" & _
            " LEFT JOIN tbMaestroPais ON tbMaestroPais.IDPais = tbMaestroProveedor.IDPais" & _
            " LEFT JOIN tbMaestroArticulo ON tbMaestroArticulo.IDArticulo = " & TablaLinea & ".IDArticulo" & _
            " LEFT JOIN tbMaestroFamilia ON tbMaestroFamilia.IDTipo = tbMaestroArticulo.IDTipo AND tbMaestroFamilia.IDFamilia = tbMaestroArticulo.IDFamilia" & _
            " LEFT JOIN tbMaestroTipoArticulo ON tbMaestroTipoArticulo.IDTipo = tbMaestroArticulo.IDTipo" & _
            " WHERE " & AdminData.ComposeFilter(filtro) & _
            " GROUP BY " & GroupBy & " ORDER BY " & OrderBy
        Return AdminData.GetData(sql, False, False)
    End Function

    ''' <summary>The screen's filters on the article, supplier and its country, empty values left out; enumBoolean.NoInicializado leaves a yes/no filter off.</summary>
    Friend Shared Function Filtros(ByVal IDTipo As String, ByVal IDFamilia As String, ByVal IDArticulo As String, ByVal IDProveedor As String, _
                                   ByVal Provincia As String, ByVal IDZona As String, ByVal IDMercado As String, ByVal IDPais As String, _
                                   ByVal CEE As Integer, ByVal Extranjero As Integer, ByVal EmpresaGrupo As Integer) As Filter
        Dim f As New Filter
        If Length(IDTipo) > 0 Then f.Add(New StringFilterItem("tbMaestroArticulo.IDTipo", IDTipo))
        If Length(IDFamilia) > 0 Then f.Add(New StringFilterItem("tbMaestroArticulo.IDFamilia", IDFamilia))
        If Length(IDArticulo) > 0 Then f.Add(New StringFilterItem("tbMaestroArticulo.IDArticulo", IDArticulo))
        If Length(IDProveedor) > 0 Then f.Add(New StringFilterItem("tbMaestroProveedor.IDProveedor", IDProveedor))
        If Length(Provincia) > 0 Then f.Add(New StringFilterItem("tbMaestroProveedor.Provincia", Provincia))
        If Length(IDZona) > 0 Then f.Add(New StringFilterItem("tbMaestroProveedor.IDZona", IDZona))
        If Length(IDMercado) > 0 Then f.Add(New StringFilterItem("tbMaestroProveedor.IDMercado", IDMercado))
        If Length(IDPais) > 0 Then f.Add(New StringFilterItem("tbMaestroProveedor.IDPais", IDPais))
        If CEE <> CInt(enumBoolean.NoInicializado) Then f.Add(New BooleanFilterItem("tbMaestroPais.CEE", CEE = CInt(enumBoolean.Si)))
        If Extranjero <> CInt(enumBoolean.NoInicializado) Then f.Add(New BooleanFilterItem("tbMaestroPais.Extranjero", Extranjero = CInt(enumBoolean.Si)))
        If EmpresaGrupo <> CInt(enumBoolean.NoInicializado) Then f.Add(New BooleanFilterItem("tbMaestroProveedor.EmpresaGrupo", EmpresaGrupo = CInt(enumBoolean.Si)))
        Return f
    End Function

End Class
