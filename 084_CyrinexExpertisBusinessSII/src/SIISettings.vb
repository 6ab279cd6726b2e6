' Resolves SII configuration strings by key. GetValue picks the configuration list that matches
' the tax authority from SIIParametro, then reads DescCodigo from the tbSIIListaCodigosLinea row
' with that list and code. Each named function chooses between a production key and its "Pruebas"
' variant and passes it to GetValue. Nothing is cached, so every call re-reads the authority
' parameter.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL

Module SIISettings

    ''' <summary>
    ''' These are list identifiers in tbSIIListaCodigosLinea, one for each tax-authority value
    ''' handled in GetValue.
    ''' </summary>
    Dim LISTA_CONFIG_ESTATAL As String = "LC"
    Dim LISTA_CONFIG_ARABA As String = "LC1"
    Dim LISTA_CONFIG_BIZKAIA As String = "LC2"
    Dim LISTA_CONFIG_GIPUZKOA As String = "LC3"
    Dim LISTA_CONFIG_NAVARRA As String = "LC4"

    Public Function ModoPruebas() As Boolean
        Dim oParam As New SIIParametro
        Return oParam.SIIModoPruebas
    End Function

    Public Function Hacienda() As Integer
        Dim oParam As New SIIParametro
        Return oParam.SIIHacienda
    End Function

    Public Function GetValue(ByVal key As String) As String
        Dim oFilt As New Filter

        ' A Hacienda value outside the five cases adds no IDLista filter. The key is then matched
        ' in any list, and the first row returned wins.
        Select Case SIISettings.Hacienda
            Case enumSIIHacienda.Estatal
                oFilt.Add(New FilterItem("IDLista", LISTA_CONFIG_ESTATAL))
            Case enumSIIHacienda.Araba
                oFilt.Add(New FilterItem("IDLista", LISTA_CONFIG_ARABA))
            Case enumSIIHacienda.Bizkaia
                oFilt.Add(New FilterItem("IDLista", LISTA_CONFIG_BIZKAIA))
            Case enumSIIHacienda.Gipuzkoa
                oFilt.Add(New FilterItem("IDLista", LISTA_CONFIG_GIPUZKOA))
            Case enumSIIHacienda.Navarra
                oFilt.Add(New FilterItem("IDLista", LISTA_CONFIG_NAVARRA))
        End Select

        oFilt.Add(New FilterItem("IDCodigo", key))

        Dim dt As DataTable = AdminData.GetData("tbSIIListaCodigosLinea", oFilt)

        ' A row with an empty or null DescCodigo is treated like a missing row and reported as a
        ' configuration error naming the key.
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 AndAlso Length(dt.Rows(0).Item("DescCodigo")) > 0 Then
            Return CStr(dt.Rows(0).Item("DescCodigo"))
        Else
            ApplicationService.GenerateError("No está correctamente registrada la clave {0} en el registro de configuración.", key)
        End If

    End Function

    ''' <summary>
    ''' With Pruebas True the key becomes "FacturasEmitidasPruebas", so test and production each
    ''' need their own line in the list. The functions below follow the same pattern.
    ''' </summary>
    Public Function FacturasEmitidas(ByVal Pruebas As Boolean) As String
        Dim strKey As String
        If Not Pruebas Then
            strKey = "FacturasEmitidas"
        Else
            strKey = "FacturasEmitidasPruebas"
        End If
        Return GetValue(strKey)
    End Function

    Public Function FacturasRecibidas(ByVal Pruebas As Boolean) As String
        Dim strKey As String
        If Not Pruebas Then
            strKey = "FacturasRecibidas"
        Else
            strKey = "FacturasRecibidasPruebas"
        End If
        Return GetValue(strKey)
    End Function

    Public Function BienesInversion(ByVal Pruebas As Boolean) As String
        Dim strKey As String
        If Not Pruebas Then
            strKey = "BienesInversion"
        Else
            strKey = "BienesInversionPruebas"
        End If
        Return GetValue(strKey)
    End Function

    Public Function OperacionesIntracomunitarias(ByVal Pruebas As Boolean) As String
        Dim strKey As String
        If Not Pruebas Then
            strKey = "OpIntracomunitarias"
        Else
            strKey = "OpIntracomunitariasPruebas"
        End If
        Return GetValue(strKey)
    End Function

    Public Function CobrosEmitidos(ByVal Pruebas As Boolean) As String
        Dim strKey As String
        If Not Pruebas Then
            strKey = "CobrosEmitidos"
        Else
            strKey = "CobrosEmitidosPruebas"
        End If
        Return GetValue(strKey)
    End Function

    ''' <summary>
    ''' CobrosMetalico and OpSeguros resolve the same "OpTrascendenciaTrib" keys, so they return the
    ''' same value for a given flag and authority.
    ''' </summary>
    Public Function CobrosMetalico(ByVal Pruebas As Boolean) As String
        Dim strKey As String
        If Not Pruebas Then
            strKey = "OpTrascendenciaTrib"
        Else
            strKey = "OpTrascendenciaTribPruebas"
        End If
        Return GetValue(strKey)
    End Function

    Public Function PagosRecibidos(ByVal Pruebas As Boolean) As String
        Dim strKey As String
        If Not Pruebas Then
            strKey = "PagosRecibidos"
        Else
            strKey = "PagosRecibidosPruebas"
        End If
        Return GetValue(strKey)
    End Function

    Public Function OpSeguros(ByVal Pruebas As Boolean) As String
        Dim strKey As String
        If Not Pruebas Then
            strKey = "OpTrascendenciaTrib"
        Else
            strKey = "OpTrascendenciaTribPruebas"
        End If
        Return GetValue(strKey)
    End Function

    Public Function ValidaNIFCensado(ByVal Pruebas As Boolean) As String
        Dim strKey As String
        If Not Pruebas Then
            strKey = "ValidaNIFCensado"
        Else
            strKey = "ValidaNIFCensadoPruebas"
        End If
        Return GetValue(strKey)
    End Function

End Module
