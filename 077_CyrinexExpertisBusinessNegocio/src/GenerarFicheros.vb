''' <summary>
''' The files of the yearly declarations the treasury report screen (104) hands in: model 347
''' (operations with third parties over the year's threshold) and model 349 (intra-community
''' operations). Each is a table with one fixed-width record of 500 characters per row (column
''' Linea): the declarant's record (type 1) first, then one record per declared party (type 2).
''' The declarant is the company (tbDatosEmpresa); contact, support and substitution come from the
''' 347 parameters (347NOMCONT, 347TLFCONT, 347TSOPORT, 347DECSUST).
''' </summary>
Public Class GenerarFicheros

    Private Const cnLONGITUD_REGISTRO As Integer = 500
    ''' <summary>Yearly total from which a third party is declared in the 347.</summary>
    Private Const cnIMPORTE_MINIMO_347 As Double = 3005.06

    Private Class Declarante
        Public NIF As String
        Public Nombre As String
        Public Soporte As String
        Public Telefono As String
        Public Contacto As String
        Public Sustitutiva As Boolean
    End Class

    ''' <summary>
    ''' The 347 of the year: customers (key B) and suppliers (key A) whose yearly total reaches the
    ''' threshold, ordered by key and NIF.
    ''' </summary>
    Public Function GenerarFichero347(ByVal año As Integer) As DataTable
        Dim f As New Filter
        f.Add(New NumberFilterItem("Año", año))
        Dim dtTerceros As DataTable = New DataEngine().Filter("vNegDeclaracion347", f, Nothing, "Clave, NIF")
        Dim lista As List(Of DataRow) = (From dr As DataRow In dtTerceros.Rows _
                                        Where Math.Abs(CDbl(Nz(dr("Importe"), 0))) >= cnIMPORTE_MINIMO_347 _
                                        Select dr).ToList()

        Dim d As Declarante = LeerDeclarante()
        Dim dt As DataTable = NuevaTabla()
        Dim dblTotal As Double = lista.Sum(Function(dr As DataRow) CDbl(dr("Importe")))

        Dim cab As New Text.StringBuilder
        cab.Append("1").Append("347").Append(Numero(año, 4)).Append(Texto(d.NIF, 9)).Append(Texto(d.Nombre, 40))
        cab.Append(Texto(d.Soporte, 1)).Append(Numero(SoloDigitos(d.Telefono), 9)).Append(Texto(d.Contacto, 40))
        cab.Append("347").Append(Numero(0, 10))
        cab.Append(" ").Append(If(d.Sustitutiva, "S", " ")).Append(Numero(0, 13))
        cab.Append(Numero(lista.Count, 9)).Append(Importe(dblTotal, 15))
        Añadir(dt, cab.ToString())

        For Each dr As DataRow In lista
            Dim reg As New Text.StringBuilder
            reg.Append("2").Append("347").Append(Numero(año, 4)).Append(Texto(d.NIF, 9))
            reg.Append(Texto(CStr(dr("NIF") & String.Empty), 9)).Append(Texto(String.Empty, 9))
            reg.Append(Texto(CStr(dr("RazonSocial") & String.Empty), 40)).Append("D")
            reg.Append(Texto(String.Empty, 2)).Append(Texto(CStr(dr("IDPais") & String.Empty), 2)).Append(" ")
            reg.Append(CStr(dr("Clave"))).Append(Importe(CDbl(dr("Importe")), 15))
            Añadir(dt, reg.ToString())
        Next
        Return dt
    End Function

    ''' <summary>
    ''' The 349 of a quarter (0: the whole year) for the declarations numbered from
    ''' <paramref name="declaracionDesde"/> to <paramref name="declaracionHasta"/> of the year: one
    ''' record per operator and key (E deliveries, A acquisitions) with its total tax base, ordered by
    ''' key and operator.
    ''' </summary>
    Public Function GenerarFichero349(ByVal año As Integer, ByVal trimestre As Integer, ByVal declaracionDesde As String, ByVal declaracionHasta As String) As DataTable
        Dim f As New Filter
        f.Add(New NumberFilterItem("Año", año))
        f.Add(New NumberFilterItem("NDeclaracionIVA", FilterOperator.GreaterThanOrEqual, declaracionDesde))
        f.Add(New NumberFilterItem("NDeclaracionIVA", FilterOperator.LessThanOrEqual, declaracionHasta))
        Dim dtFacturas As DataTable = New DataEngine().Filter("vNegDeclaracion349", f, Nothing, "Clave, CodigoISO, NIF")

        Dim operadores = (From dr As DataRow In dtFacturas.Rows _
                          Group dr By Clave = CStr(dr("Clave")), Pais = CStr(dr("CodigoISO") & String.Empty), NIF = CStr(dr("NIF") & String.Empty) Into Grupo = Group _
                          Select Clave, Pais, NIF, Nombre = CStr(Grupo.First()("RazonSocial") & String.Empty), _
                                 Total = Grupo.Sum(Function(x As DataRow) CDbl(Nz(x("Importe"), 0)))).ToList()

        Dim d As Declarante = LeerDeclarante()
        Dim dt As DataTable = NuevaTabla()
        Dim strPeriodo As String = If(trimestre = 0, "0A", trimestre & "T")

        Dim cab As New Text.StringBuilder
        cab.Append("1").Append("349").Append(Numero(año, 4)).Append(Texto(d.NIF, 9)).Append(Texto(d.Nombre, 40))
        cab.Append(Texto(d.Soporte, 1)).Append(Numero(SoloDigitos(d.Telefono), 9)).Append(Texto(d.Contacto, 40))
        cab.Append("349").Append(Numero(0, 10))
        cab.Append(" ").Append(If(d.Sustitutiva, "S", " ")).Append(Numero(0, 13))
        cab.Append(strPeriodo).Append(Numero(operadores.Count, 9)).Append(Importe(operadores.Sum(Function(o) o.Total), 15))
        Añadir(dt, cab.ToString())

        For Each o In operadores
            Dim reg As New Text.StringBuilder
            reg.Append("2").Append("349").Append(Numero(año, 4)).Append(Texto(d.NIF, 9)).Append(Texto(String.Empty, 58))
            reg.Append(Texto(o.Pais & o.NIF, 17)).Append(Texto(o.Nombre, 40)).Append(o.Clave).Append(Importe(o.Total, 13, False))
            Añadir(dt, reg.ToString())
        Next
        Return dt
    End Function

#Region " Auxiliares "

    Private Function LeerDeclarante() As Declarante
        Dim d As New Declarante
        Dim dtEmpresa As DataTable = New DataEngine().Filter("tbDatosEmpresa", New Filter)
        If dtEmpresa.Rows.Count > 0 Then
            d.NIF = CStr(dtEmpresa.Rows(0)("CIF") & String.Empty)
            d.Nombre = CStr(Nz(dtEmpresa.Rows(0)("RazonSocial"), dtEmpresa.Rows(0)("DescEmpresa")) & String.Empty)
        End If
        Dim p As New Parametro
        Dim f As New Filter(FilterUnionOperator.Or)
        For Each id As String In New String() {"347NOMCONT", "347TLFCONT", "347TSOPORT", "347DECSUST"}
            f.Add(New StringFilterItem("IDParametro", id))
        Next
        For Each dr As DataRow In p.Filter(f).Rows
            Dim valor As String = CStr(dr("Valor") & String.Empty)
            Select Case CStr(dr("IDParametro")).ToUpper()
                Case "347NOMCONT" : d.Contacto = valor
                Case "347TLFCONT" : d.Telefono = valor
                Case "347TSOPORT" : d.Soporte = valor
                Case "347DECSUST" : d.Sustitutiva = (valor.Length > 0 AndAlso CBool(valor))
            End Select
        Next
        Return d
    End Function

    Private Shared Function NuevaTabla() As DataTable
        Dim dt As New DataTable("Fichero")
        dt.Columns.Add("Linea", GetType(String))
        Return dt
    End Function

    Private Shared Sub Añadir(ByVal dt As DataTable, ByVal linea As String)
        dt.Rows.Add(linea.PadRight(cnLONGITUD_REGISTRO).Substring(0, cnLONGITUD_REGISTRO))
    End Sub

    ''' <summary>Alphanumeric field: upper case, left aligned, padded with blanks or cut to its width.</summary>
    Private Shared Function Texto(ByVal valor As String, ByVal ancho As Integer) As String
        Dim s As String = (valor & String.Empty).ToUpper()
        If s.Length > ancho Then s = s.Substring(0, ancho)
        Return s.PadRight(ancho)
    End Function

    ''' <summary>Numeric field: right aligned, padded with zeros.</summary>
    Private Shared Function Numero(ByVal valor As Object, ByVal ancho As Integer) As String
        Dim s As String = valor & String.Empty
        If s.Length = 0 Then s = "0"
        If s.Length > ancho Then s = s.Substring(s.Length - ancho)
        Return s.PadLeft(ancho, "0"c)
    End Function

    Private Shared Function SoloDigitos(ByVal valor As String) As String
        Return New String((valor & String.Empty).Where(Function(c As Char) Char.IsDigit(c)).ToArray())
    End Function

    ''' <summary>
    ''' An amount in cents, zero padded to the width; with sign, a leading "N" for a negative amount
    ''' (blank otherwise) takes the first position.
    ''' </summary>
    Private Shared Function Importe(ByVal valor As Double, ByVal ancho As Integer, Optional ByVal conSigno As Boolean = True) As String
        Dim centimos As Long = CLng(Math.Round(Math.Abs(valor) * 100, MidpointRounding.AwayFromZero))
        If conSigno Then
            Return If(valor < 0, "N", " ") & Numero(centimos, ancho - 1)
        End If
        Return Numero(centimos, ancho)
    End Function

#End Region

End Class
